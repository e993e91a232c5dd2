' Holds a note for a Regie work order and writes it as one row of KT_ABA_Termin when Anlegen is
' called, with Nummer passed through NZLeft with length 10 and LfdNr with length 2.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class RegieAuftragTermin

    Public Property Nummer As String
    Public Property LfdNr As String
    Public Property ArbeitsauftragBemerkung As String

    Public Sub Anlegen()

        Dim sql As New SqlShortInsert("KT_ABA_Termin")
        sql.AddFeldWithValue("Nummer", UtilString.NZLeft(Nummer, 10))
        sql.AddFeldWithValue("LfdNr", UtilString.NZLeft(LfdNr, 2))
        sql.AddFeldWithValue("ArbeitsauftragBemerkung", UtilString.NZ(ArbeitsauftragBemerkung))
        sql.Execute()
    End Sub

End Class
