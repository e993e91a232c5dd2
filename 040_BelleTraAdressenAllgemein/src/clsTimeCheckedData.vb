Namespace Global.Belletra.Basis
    ''' <summary>
    ''' A value read through the given function and kept for a while: Data reads it again once the
    ''' value is older than the refresh interval (one minute), so a changed setting is seen soon
    ''' without a database call on each use.
    ''' </summary>
    Public Class clsTimeCheckedData(Of T)
        Private Shared ReadOnly Gueltigkeit As TimeSpan = TimeSpan.FromMinutes(1)
        Private ReadOnly m_Laden As Func(Of T)
        Private m_Data As T
        Private m_GeladenAm As Date = Date.MinValue

        Public Sub New(ByVal Laden As Func(Of T))
            m_Laden = Laden
        End Sub

        Public ReadOnly Property Data As T
            Get
                If Date.Now - m_GeladenAm > Gueltigkeit Then
                    m_Data = m_Laden()
                    m_GeladenAm = Date.Now
                End If
                Return m_Data
            End Get
        End Property
    End Class
End Namespace
