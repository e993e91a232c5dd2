Imports Quatero.Basis.Forms
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Projektauftrag.Datenzugriff

Namespace Global.Quatero.Projektauftrag.PosBearbeitungTools

    ''' <summary>
    ''' Deletes a credit note, a part invoice or the bookings of a project order for the Access
    ''' front end. frmDebitorLoeschenFrage (Quelle 2 = project order) asks first and deletes the
    ''' receivables, cost-monitoring and statistics bookings the user keeps ticked; only on its Yes
    ''' is the credit note or part invoice removed from the order. With
    ''' SchliessenWennKeineBuchungen the question closes by itself with Yes when no booking exists.
    ''' </summary>
    Public Class clsAuftragLoeschen

        Private Const Quelle As Integer = 2

        Public Shared Function GutschriftLoeschen(ByVal AuftragNr As String, ByVal GutschriftNr As String, ByVal SchliessenWennKeineBuchungen As Boolean) As Boolean
            If Not BuchungenLoeschen(80, AuftragNr, GutschriftNr, SchliessenWennKeineBuchungen) Then Return False
            Using objAuftrag As New clsProjektauftrag(AuftragNr, False)
                objAuftrag.GutschriftLöschen(GutschriftNr)
            End Using
            Return True
        End Function

        Public Shared Function AbschlagrechnungLoeschen(ByVal AuftragNr As String, ByVal RechnungNr As String, ByVal SchliessenWennKeineBuchungen As Boolean) As Boolean
            If Not BuchungenLoeschen(60, AuftragNr, RechnungNr, SchliessenWennKeineBuchungen) Then Return False
            Using objAuftrag As New clsProjektauftrag(AuftragNr, False)
                objAuftrag.AbschlagsrechnungLöschen(RechnungNr)
            End Using
            Return True
        End Function

        Public Shared Function AuftragBuchungenLoeschen(ByVal AuftragNr As String) As Boolean
            Return BuchungenLoeschen(0, AuftragNr, "", False)
        End Function

        Private Shared Function BuchungenLoeschen(ByVal Art As Integer, ByVal AuftragNr As String, ByVal RechGutschriftNr As String, ByVal SchliessenWennKeineBuchungen As Boolean) As Boolean
            Using F As New frmDebitorLoeschenFrage
                F.SetInfoText("AUFTR_Del", Art, Quelle, RechGutschriftNr, AuftragNr, True, True, True, SchliessenWennKeineBuchungen)
                F.ShowDialog()
                Return F.Result = EvrovanMsgBoxResult.EvrovanYes
            End Using
        End Function

    End Class

End Namespace
