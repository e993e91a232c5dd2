Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class AdressenPLZProvider

  Public Shared Function GetCountAdressenPLZ(nPLZ As String) As Integer
    Return AdrConnect.SqlConnector.DCount("PLZ", "AdressenPLZ", "PLZ='" & Replace(nPLZ, "'", "''") & "'")
  End Function

  Public Shared Function GetCountAdressenOrt(nOrt As String) As Integer
    Return AdrConnect.SqlConnector.DCount("Ort", "AdressenPLZ", "Ort='" & Replace(nOrt, "'", "''") & "'")
  End Function

  Public Shared Sub AdressenPLZErweiternChecken(nPLZ As String, nOrt As String)
    ' A Nothing argument becomes an empty string for this count, but the inserted row receives the
    ' arguments as they were passed.
    Dim iCount = AdrConnect.SqlConnector.DCount("PLZ", "AdressenPLZ", "PLZ='" & Replace(UtilString.NZ(nPLZ), "'", "''") & "' AND Ort='" & Replace(UtilString.NZ(nOrt), "'", "''") & "'")

    If iCount <= 0 Then
      Dim objNeues As New AdressePLZ
      objNeues.PLZ = nPLZ
      objNeues.Ort = nOrt
      objNeues.Vorwahl = ""
      objNeues.Eigen = True
      objNeues.Version = 0
      objNeues.Anlegen()
    End If
  End Sub

End Class
