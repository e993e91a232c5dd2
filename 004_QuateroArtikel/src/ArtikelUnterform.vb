' Loads the first ten article rows into a grid, a navigator and two text boxes that all share one
' binding source, so they follow the same current row, and fills two combo boxes with group 4
' addresses.
Imports Quatero.Artikel.Daten

Public Class ArtikelUnterform

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        BindingSource1.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 10 * FROM Artikel")
        DataGridView1.DataSource = BindingSource1
        BindingNavigator1.BindingSource = BindingSource1
        ' Binding through BindingSource1 makes this box follow the row picked in the grid or
        ' navigator.
        txtBestellNr.DataBindings.Add("Text", BindingSource1, "BestellNr")
        txtText1.DataBindings.Add("Text", BindingSource1, "Text1")
        Dim tblCombo As DataTable
        tblCombo = Artikel_SqlConnector.SqlConnector.GetData("Select Name1, Nummer FROM Adressen WHERE Gruppe=4")
        ComboBox1.DataSource = tblCombo
        ComboBox1.DisplayMember = "Name1"
        ComboBox1.ValueMember = "Nummer"
        ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList
        Dim tblCombo2 As DataTable
        ' A second table keeps the two combo boxes from sharing one current position.
        tblCombo2 = Artikel_SqlConnector.SqlConnector.GetData("Select Name1, Nummer FROM Adressen WHERE Gruppe=4")
        ComboBox2.DataSource = tblCombo2
        ComboBox2.DisplayMember = "Name1"
        ComboBox2.ValueMember = "Nummer"


    End Sub


End Class
