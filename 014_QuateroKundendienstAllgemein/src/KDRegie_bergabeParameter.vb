''' <summary>
''' Holds settings passed together: the RegieArt kind, a flag and new date for due dates, and the
''' KalkulationsArt; it has no behaviour of its own.
''' </summary>
Public Class KDRegieÜbergabeParameter

#Region "Properties"

    ''' <summary>
    ''' Until assigned, this holds 0, which matches no RegieArt member.
    ''' </summary>
    Public Property ÜbergabeRegieArt As RegieArt


    Public Property FälligkeitenHochsätzen As Boolean

    Public Property FälligkeitsDatumNeu As DateTime

    Public Enum RegieArt
        WartungsAuftrag = 1
        WartungsRechnung = 2
        Arbeitsauftrag = 3
    End Enum

    Public Enum KalkulationsArt
        ''' <summary>
        ''' Undefiniert is 0, so VK_KalkulationsArt equals it until set.
        ''' </summary>
        Undefiniert = 0
        Listenpreise = 1
        Zuschlagspreise = 2
    End Enum


    Public Property VK_KalkulationsArt As KalkulationsArt

#End Region

End Class
