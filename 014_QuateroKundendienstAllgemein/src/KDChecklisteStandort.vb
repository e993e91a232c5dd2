' Holds one location row of a checklist object and inserts it into KD_CheckListenStandorte. ID is
' set only when the provider reads rows back, because Anlegen writes no ID column.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class KDChecklisteStandort

	Public Property ID As Integer
	Public Property ChecklistenObjektID As Integer
	Public Property ZeilenNr As Integer
	Public Property Bezeichnung As String

#Region "Konstruktor"
	Public Sub New()

	End Sub

#End Region
#Region "CRUD Methoden"

	Public Sub Anlegen()
		Dim ins As New SqlShortInsert("KD_CheckListenStandorte")
		ins.AddFeldWithValue("ChecklistenObjektID", Me.ChecklistenObjektID)
		ins.AddFeldWithValue("ZeilenNr", ZeilenNr)
		' Bezeichnung goes through UtilString.NZLeft with 50 before it is stored.
		ins.AddFeldWithValue("Bezeichnung", UtilString.NZLeft(Me.Bezeichnung, 50))
		ins.Execute()
	End Sub

#End Region

End Class
