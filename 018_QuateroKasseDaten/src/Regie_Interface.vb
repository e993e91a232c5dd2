Imports Quatero.Basis.WPF

''' <summary>
''' Hands a register receipt to the main program's order module (Regie), which turns it into an
''' invoice or a delivery note for the receipt's address, the way the register asks the main
''' program for other work (EvrovanWpfAccessAufruf, as clsDaten_KundenReservierungen does). The
''' function of the main program is named after the method; the arguments are register, receipt,
''' address group and number. False when the main program could not be reached.
''' </summary>
Public Class Regie_Interface
    Public Property KassenNr As Integer
    Public Property BelegNr As Integer
    Public Property AdrNummer As Integer
    Public Property AdrGruppe As Short

    Public Sub New(KassenNr As Integer, BelegNr As Integer)
        Me.KassenNr = KassenNr
        Me.BelegNr = BelegNr
    End Sub

    Public Function KassenvorgangInRechnungWandeln() As Boolean
        Return Wandeln(NameOf(KassenvorgangInRechnungWandeln))
    End Function

    Public Function KassenvorgangInLieferscheinWandeln() As Boolean
        Return Wandeln(NameOf(KassenvorgangInLieferscheinWandeln))
    End Function

    Private Function Wandeln(Funktion As String) As Boolean
        Dim Aufruf As New EvrovanWpfAccessAufruf
        Aufruf.RunFunctionWithArgs(Funktion, KassenNr, BelegNr, AdrGruppe, AdrNummer)
        Return Not Aufruf.NDdeError
    End Function
End Class
