' Represents one postal-code entry of AdressenPLZ, read, inserted, updated and deleted by ID. An
' ID of -1 marks an object that is not yet tied to a row. Speichern and Löschen do nothing while
' ID is -1, and Anlegen inserts a row without reading back the new ID. When ID is -1, Nachlesen
' finds the row by PLZ or by Ort alone, and only when AdressenPLZProvider counts exactly one row
' with that value.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class AdressePLZ

  Public Sub New()
    ID = -1
  End Sub

  Public Sub New(nID As Integer)
    ID = -1
    Me.ID = nID
  End Sub

  Public Sub New(nPLZ As String)
    ID = -1
    Me.PLZ = nPLZ
  End Sub

  ''' <summary>
  ''' Returns False only when neither PLZ nor Ort identifies a single row. When ID is set, it
  ''' returns True even if no row matched, and the properties then keep their values.
  ''' </summary>
  Public Function Nachlesen() As Boolean
    Dim dTb As DataTable
    If ID <> -1 Then
      dTb = AdrConnect.SqlConnector.GetData("SELECT * FROM AdressenPLZ WHERE ID=" & ID)
    Else
      ' Example: if PLZ matches two rows, the count is 2, so no lookup happens and False is
      ' returned. Ort is tried only when PLZ is Nothing.
      If PLZ IsNot Nothing AndAlso AdressenPLZProvider.GetCountAdressenPLZ(Me.PLZ) = 1 Then
        ' Single quotes are doubled so the value stays inside the SQL string literal.
        dTb = AdrConnect.SqlConnector.GetData("SELECT * FROM AdressenPLZ WHERE PLZ='" & Replace(Me.PLZ, "'", "''") & "'")
      ElseIf PLZ Is Nothing AndAlso Me.Ort IsNot Nothing AndAlso AdressenPLZProvider.GetCountAdressenOrt(Me.Ort) = 1 Then
        dTb = AdrConnect.SqlConnector.GetData("SELECT * FROM AdressenPLZ WHERE Ort='" & Replace(Me.Ort, "'", "''") & "'")
      Else
        Return False
      End If
    End If

    If dTb IsNot Nothing AndAlso dTb.Rows.Count > 0 Then
      ID = UtilInt.NZ(dTb.Rows(0)("ID"))
      PLZ = UtilString.NZ(dTb.Rows(0)("PLZ"))
      Ort = UtilString.NZ(dTb.Rows(0)("Ort"))
      Vorwahl = UtilString.NZ(dTb.Rows(0)("Vorwahl"))
      Eigen = UtilBool.NZ(dTb.Rows(0)("Eigen"))
      Version = UtilDouble.NZ(dTb.Rows(0)("Version"))
    End If

    Return True
  End Function

  Public Sub Anlegen()
    Dim objShort As New SqlShortInsert("AdressenPLZ")
    objShort.AddFeldWithValue("PLZ", UtilString.NZLeft(Me.PLZ, 10))
    objShort.AddFeldWithValue("Ort", UtilString.NZLeft(Me.Ort, 50))
    objShort.AddFeldWithValue("Vorwahl", UtilString.NZLeft(Me.Vorwahl, 10))
    objShort.AddFeldWithValue("Eigen", UtilBool.NZ(Me.Eigen))
    objShort.AddFeldWithValue("Version", UtilDouble.NZ(Me.Version))

    objShort.Execute()
  End Sub

  Public Sub Speichern()
    If ID <> -1 Then
      Dim objShort As New SqlShortUpdate("AdressenPLZ", "ID=" & ID)
      objShort.AddFeldWithValue("PLZ", UtilString.NZLeft(Me.PLZ, 10))
      objShort.AddFeldWithValue("Ort", UtilString.NZLeft(Me.Ort, 50))
      objShort.AddFeldWithValue("Vorwahl", UtilString.NZLeft(Me.Vorwahl, 10))
      objShort.AddFeldWithValue("Eigen", UtilBool.NZ(Me.Eigen))
      objShort.AddFeldWithValue("Version", UtilDouble.NZ(Me.Version))
      objShort.Execute()
    End If
  End Sub

  Public Sub Löschen()
    If ID <> -1 Then
      AdrConnect.SqlConnector.RunSql("DELETE FROM AdressenPLZ WHERE ID=" & ID)
    End If
  End Sub

  Public Property ID As Integer
  Public Property PLZ As String
  Public Property Ort As String
  Public Property Vorwahl As String
  Public Property Eigen As Boolean
  Public Property Version As Double

End Class
