' STAND-IN: the COM entry (InteropStart) of the Belletra subscription program, a separate program of
' the program's maker that can't be had here. Only the members the article screens call: init takes
' the registry company as the real entry would; with no subscription program to open, the call that
' would open a subscription does nothing.
Public Class InteropStart

    Public ReadOnly Property RegistryFirma As String = ""

    Public Sub init(RegistryFirma As String)
        _RegistryFirma = RegistryFirma
    End Sub

    ''' <summary>Would open the subscription with this number.</summary>
    Public Sub OpenAboVorgang(AboNummer As Long)
    End Sub
End Class
