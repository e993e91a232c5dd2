' Maps one row of the AdrGruppe table, keyed by Nummer. Nachlesen fills Gruppe and NeueAdrNummer
' from that row, and Speichern writes both back through an update filtered on the same Nummer. Set
' Nummer before calling either one. Nachlesen leaves the properties unchanged when no row matches.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class AdresseUnterGruppe

  Public Sub New()
  End Sub

  Public Sub New(nNummer As Integer)
    Me.Nummer = nNummer
  End Sub

  Public Sub Nachlesen()
    Dim dTb = AdrConnect.SqlConnector.GetData("SELECT * FROM AdrGruppe WHERE Nummer=" & Me.Nummer)
    If Not dTb Is Nothing AndAlso dTb.Rows.Count > 0 Then
      Gruppe = UtilString.NZ(dTb.Rows(0)("Gruppe"))
      NeueAdrNummer = UtilInt.NZ(dTb.Rows(0)("NeueAdrNummer"))
    End If
  End Sub

  Public Sub Speichern()
    Dim objShort As New SqlShortUpdate("AdrGruppe", "Nummer=" & Me.Nummer)
    ' NZLeft limits Gruppe to 30 characters before it is written.
    objShort.AddFeldWithValue("Gruppe", UtilString.NZLeft(Me.Gruppe, 30))
    objShort.AddFeldWithValue("NeueAdrNummer", Me.NeueAdrNummer)
    objShort.Execute()
  End Sub

  Public Property Nummer As Integer
  Public Property Gruppe As String
  Public Property NeueAdrNummer As Integer

End Class
