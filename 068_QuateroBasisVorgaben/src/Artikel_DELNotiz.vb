' Loads the rows of Artikel_Rohstoffe_DelNotiz into an editable grid when the form opens and
' writes changes back each time the user leaves a row. Loading must run first, because it creates
' the shared query result and table that saving reuses.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class Artikel_DELNotiz
    Dim sqlRe_DELNotiz As SqlConnectResult
    Dim sqlDt_DelNotiz As DataTable

#Region "grdDelNotiz"

    Private Sub grdDelNotizSpeichern()
        ' Commits any pending edit from the binding source into the table, so SaveChanges sees it.
        BS_DelNotiz.EndEdit()
        sqlRe_DELNotiz.DataTable = sqlDt_DelNotiz
        sqlRe_DELNotiz.SaveChanges()
    End Sub

    Private Sub grdDelNotizSetzen()
        ' The alias Rohstoffnotierung is the column name used for the settings below.
        sqlRe_DELNotiz = DbConnect.SqlConnector.GetDataEdit( _
                                        "SELECT " & _
                                        "ID, " & _
                                        "Merker, " & _
                                        "DEL_Notiz AS Rohstoffnotierung " & _
                                        "FROM Artikel_Rohstoffe_DelNotiz " & _
                                        "ORDER BY InterneID")
        sqlDt_DelNotiz = sqlRe_DELNotiz.DataTable
        BS_DelNotiz.DataSource = sqlDt_DelNotiz
        grdDelNotiz.DataSource = sqlRe_DELNotiz.DataTable

        grdDelNotiz.Columns("ID").Visible = False
        grdDelNotiz.Columns("Merker").ReadOnly = True
        grdDelNotiz.Columns("Rohstoffnotierung").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' For example, 1234.5 displays as "1234.50 €".
        grdDelNotiz.Columns("Rohstoffnotierung").DefaultCellStyle.Format = "#####0.00 €"

    End Sub


#End Region

#Region "Artikel_DELNotiz"

    Private Sub Artikel_DELNotiz_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        grdDelNotizSetzen()
    End Sub


#End Region

#Region "Ereignisse"

    ''' <summary>
    ''' Fires after the user leaves a row, so every edited row is saved.
    ''' </summary>
    Private Sub grdDelNotiz_RowValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDelNotiz.RowValidated
        grdDelNotizSpeichern()
    End Sub


#End Region

End Class
