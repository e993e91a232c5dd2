Imports QuateRo.WebService.Kalender.KalenderSOAP

''' <summary>
''' The calendar client that the scheduler creates per call: it logs in with the version, customer
''' number and refresh token it was given and calls the calendar interface of the server number.
''' </summary>
Public Class KalenderClass

    Private ReadOnly _Soap As New Kalenderschnittstelle
    Private ReadOnly _Login As New LoginStruct
    Private ReadOnly _NewRefreshToken As NewRefreshTokenDelegate

    Public Sub New(ByVal Version As Double, ByVal Evrovan_ServerNr As Integer, ByVal Evrovan_KdNr As Integer, ByVal RefreshToken As String, ByVal NewRefreshToken As NewRefreshTokenDelegate)
        ServiceInit(_Soap, Evrovan_ServerNr, UrlTyp.KalenderApi)
        _Login.Version = Version
        _Login.Zertifikat = EvrovanZertifikat
        _Login.Evrovan_KdNr = Evrovan_KdNr
        _Login.RefreshToken = RefreshToken
        _NewRefreshToken = NewRefreshToken
    End Sub

    Public Function GetServerDateTime() As GetServerDateTimeResponseStruct
        Return _Soap.GetServerDateTime(_Login)
    End Function

    Public Function KalenderListe() As KalenderListeResponseStruct
        Return _Soap.KalenderListe(_Login)
    End Function

    Public Function GetAnzahlKalender() As GetAnzahlKalenderResponseStruct
        Return _Soap.GetAnzahlKalender(_Login)
    End Function

    ''' <summary>
    ''' Reads the events of one calendar changed since Changed into Terminliste (emptied first).
    ''' </summary>
    Public Function TermineLesen(ByVal KalenderID As String, ByVal Changed As Date, ByRef Terminliste As List(Of TerminStruct)) As ResponseStruct
        Dim result As TermineLesenResponseStruct = _Soap.TermineLesen(_Login, KalenderID, Changed)
        Terminliste.Clear()
        If result Is Nothing Then Return Nothing
        If result.Item IsNot Nothing Then Terminliste.AddRange(result.Item)
        Return result.Response
    End Function

    Public Function StapelEintragen(ByVal Terminliste As List(Of TerminStruct)) As ResponseStruct
        Dim result As StapelEintragenResponseStruct = _Soap.StapelEintragen(_Login, Terminliste.ToArray())
        If result Is Nothing Then Return Nothing
        Return result.Response
    End Function

    Public Function Stapellöschen(ByVal Löschliste As List(Of TerminLöschStruct)) As ResponseStruct
        Return _Soap.StapelLoeschen(_Login, Löschliste.ToArray())
    End Function

End Class
