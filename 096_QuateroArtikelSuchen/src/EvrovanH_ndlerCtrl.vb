' User control pairing a dealer grid with a navigator bar; the grid is swapped through a property,
' and loading or RefreshBinding connects the navigator to the grid's binding source only once it
' has data.
Imports Quatero.Artikel.Utilities

Public Class EvrovanHändlerCtrl

    Public Property grdHändler() As EvrovanHändlerGridView
        Get
            Return HändlerGrid
        End Get
        Set(ByVal value As EvrovanHändlerGridView)
            HändlerGrid = value
        End Set
    End Property

    ''' <summary>
    ''' Binding für Navigator zuweisen
    ''' </summary>
    Sub RefreshBinding()
        If HändlerGrid.BS_Händler.DataSource IsNot Nothing Then
            bNavHändler.BindingSource = HändlerGrid.BS_Händler
            bNavHändler.Refresh()
        End If
    End Sub

    Private Sub EvrovanHändlerCtrl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If HändlerGrid.BS_Händler.DataSource IsNot Nothing Then
            bNavHändler.BindingSource = HändlerGrid.BS_Händler
            ' Counts "Nummer" in "Artikel" with an empty criteria string, shown without decimals
            ' and with digit grouping; only set when a data source exists.
            tbxAnzArtikel.Text = FormatNumber(Basis.Datentypen.UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DCount("Nummer", "Artikel", "")), 0, TriState.UseDefault, TriState.UseDefault, TriState.True)
        End If
    End Sub
End Class
