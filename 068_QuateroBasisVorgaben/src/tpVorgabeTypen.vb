''' <summary>
''' Lets the user edit the pm_Objekttypen rows whose Eigener is 1 in a grid and navigator that share
''' the binding source bs. Deleting a row is refused while GetObjektCount reports assignments. Edits
''' are written back through SqlRe when the form closes, and only if VorgabeFormSaveValues is set.
''' </summary>
Public Class tpVorgabeTypen
    Private SqlRe As Datenbank.SqlConnectResult

    Public Sub New()
        InitializeComponent()
        SqlRe = DbConnect.SqlConnector.GetDataEdit("SELECT TypId, Bezeichnung, Eigener FROM pm_Objekttypen WHERE Eigener=1")
        ' New rows get TypId values counting up by one from GetNextNummer. Eigener defaults to 1,
        ' so added rows match the query's filter.
        SqlRe.DataTable.Columns("TypId").AutoIncrementSeed = Terminplaner.Allgemein.tpObjekttyp.GetNextNummer
        SqlRe.DataTable.Columns("TypId").AutoIncrement = True
        SqlRe.DataTable.Columns("TypId").AutoIncrementStep = 1
        SqlRe.DataTable.Columns("Eigener").DefaultValue = 1
        bs.DataSource = SqlRe.DataTable
        grdTypen.AutoGenerateColumns = False
        grdTypen.DataSource = bs
        bNavTerminarten.BindingSource = bs
    End Sub

    Private Sub tpVorgabeTypen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues Then
            If SqlRe IsNot Nothing Then
                ' Commits a pending cell edit so it is included in the saved table.
                grdTypen.EndEdit()
                SqlRe.DataTable = CType(bs.DataSource, DataTable)
                SqlRe.SaveChanges()
            End If
        End If
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        Dim objtyp As New Terminplaner.Allgemein.tpObjekttyp
        Dim drv As DataRowView = CType(bs.Current, DataRowView)
        If drv Is Nothing Then
            Exit Sub
        End If
        ' -1 is passed to NZ as the fallback id for the usage lookup.
        objtyp.TypId = CInt(Basis.Datentypen.UtilString.NZ(drv("TypId").ToString, -1))
        Dim anz As Integer = objtyp.GetObjektCount
        ' Unused types are only removed from bs here. The database sees the deletion when the form
        ' closes.
        If anz > 0 Then
            MsgBox("Typ kann nicht gelöscht werden, da er " & CStr(anz) & " mal Personal/Arbeitsmittel zugewiesen ist!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Exit Sub
        End If
        If bs.Count > 0 Then
            bs.RemoveCurrent()
        End If
    End Sub
End Class
