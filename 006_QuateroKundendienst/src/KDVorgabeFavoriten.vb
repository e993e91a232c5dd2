' Shows and edits rows with a negative AnlageID from a table chosen per macro, filtered by line
' number, in a bound grid. Choosing a macro loads the line combo, which loads the grid. The grid
' is bound through a binding source to the editable result kept in _SqlReFavoriten, which
' Speichern writes back. Pending changes are saved before each reload, and on close when
' VorgabeFormSaveValues is set. The shared SelectedAnlageMakroID lets a caller preselect a macro
' for the next opening.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Kundendienst.Allgemein

Public Class KDVorgabeFavoriten

    ''' <summary>
    ''' Shared by all instances. A value of -1 means no macro is preselected. LoadFormular uses any
    ''' other value once and then resets it.
    ''' </summary>
    Private Shared _SelectedAnlageMakroID As Integer

    Public Shared Property SelectedAnlageMakroID() As Integer
        Get
            Return _SelectedAnlageMakroID
        End Get
        Set(ByVal value As Integer)
            _SelectedAnlageMakroID = value
        End Set
    End Property

    Shared Sub New()
        SelectedAnlageMakroID = -1
    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        Me.InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadFormular()

    End Sub


    Private Sub KDVorgabeFavoriten_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.cmbAnlage.Focus()

    End Sub

    Private Sub KDVorgabeFavoriten_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing writes changes only when this flag is true; otherwise unsaved grid edits are
        ' dropped.
        If VorgabeFormSaveValues Then Speichern()
    End Sub

    Private Sub LoadFormular()
        Me.cmbAnlage.DataSource = KDConnect.SqlConnector.GetData("SELECT [MakroID], [Bezeichnung] FROM [KD_MakrosKopf] ORDER BY [MakroID]")
        Me.cmbAnlage.DisplayMember = "Bezeichnung"
        Me.cmbAnlage.ValueMember = "MakroID"

        ' Resetting after use keeps a later opening from reusing an old preselection.
        If Not SelectedAnlageMakroID = -1 Then
            Me.cmbAnlage.SelectedValue = SelectedAnlageMakroID
            SelectedAnlageMakroID = -1
        End If

        LoadZeilenCombo(CInt(UtilInt.NZ(Me.cmbAnlage.SelectedValue)))

        Return
    End Sub


    Private Sub LoadZeilenCombo(ByVal MakroID As Integer)
        ' With no valid macro selected, the line combo and grid stay unbound, so Speichern has
        ' nothing to write.
        If MakroID <= 0 Then Return
        Dim TbName As String = KDAusstattungProvider.GetAusstattungsTableName(MakroID)

        ' Prepends a -1 "Alle" entry ahead of the distinct line numbers. Selecting -1 next makes
        ' ShowFavoriten start unfiltered.
        Me.cmbZeile.DataSource = KDConnect.SqlConnector.GetData("SELECT -1 As ZeilenNr, 'Alle' AS Beschreibung UNION ALL SELECT DISTINCT ZeilenNr, CONVERT(nvarchar(50), ZeilenNr) AS Beschreibung  FROM [" + TbName + "] WHERE AnlageID<0 ")
        Me.cmbZeile.DisplayMember = "Beschreibung"
        Me.cmbZeile.ValueMember = "ZeilenNr"
        Me.cmbZeile.SelectedValue = -1

        ShowFavoriten(MakroID, CInt(UtilInt.NZ(Me.cmbZeile.SelectedValue)))

        Return
    End Sub

    Private Sub ShowFavoriten(ByVal MakroID As Integer, ByVal ZeilenNr As Integer)
        Dim TbName As String = KDAusstattungProvider.GetAusstattungsTableName(MakroID)

        ' With -1 the OR term is true, so every row is returned. With 3, only rows whose ZeilenNr
        ' is 3 are returned.
        _SqlReFavoriten = KDConnect.SqlConnector.GetDataEdit("SELECT " + KDAusstattungProvider.GetSelectFelderFromAusstattung(MakroID) + " FROM [" + TbName + "]  WHERE AnlageID<0 AND (ZeilenNr=" + CStr(ZeilenNr) + " OR " + CStr(ZeilenNr) + "=-1) ORDER BY ZeilenNr")

        ' New grid rows count down from the provider's seed. A seed of -7 gives -7, -8, and so on.
        Me._SqlReFavoriten.DataTable.Columns("AnlageID").AutoIncrement = True
        Me._SqlReFavoriten.DataTable.Columns("AnlageID").AutoIncrementSeed = Quatero.Kundendienst.KDAusstattungFavoritenProvider.GetNeueFavoritenID(MakroID)
        Me._SqlReFavoriten.DataTable.Columns("AnlageID").AutoIncrementStep = -1

        If ZeilenNr = -1 Then
            Me._SqlReFavoriten.DataTable.Columns("ZeilenNr").DefaultValue = 1
        Else
            Me._SqlReFavoriten.DataTable.Columns("ZeilenNr").DefaultValue = ZeilenNr
        End If

        Me.bsFavoriten.DataSource = Me._SqlReFavoriten.DataTable
        Me.bNavFavoriten.BindingSource = Me.bsFavoriten
        ' Clearing the source first makes the grid rebuild its columns for the new table, which
        ' can have different fields per macro.
        Me.grdFavoriten.DataSource = Nothing
        Me.grdFavoriten.DataSource = Me.bsFavoriten

        Me.grdFavoriten.Columns("ID").Visible = False
        Me.grdFavoriten.Columns("AnlageID").Visible = False

        Return
    End Sub

    Private Sub cmbAnlage_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbAnlage.SelectionChangeCommitted
        ' Saves before reloading so that edits to the previous table are not lost when
        ' _SqlReFavoriten is replaced.
        Speichern()
        LoadZeilenCombo(CInt(UtilInt.NZ(Me.cmbAnlage.SelectedValue)))
    End Sub

    Private Sub cmbZeile_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbZeile.SelectionChangeCommitted
        Speichern()
        ShowFavoriten(CInt(UtilInt.NZ(Me.cmbAnlage.SelectedValue)), CInt(UtilInt.NZ(Me.cmbZeile.SelectedValue)))
    End Sub

    Private Sub btnZeileLöschen_Click(sender As Object, e As EventArgs) Handles btnZeileLöschen.Click

        Dim res As EvrovanMsgBoxResult
        res = EvrovanMsgBox.Show("Zeile wirklich löschen?", 21114, "Löschen", "Nicht löschen", "KDVorgabeFavoriten", "ZeileLöschen", "Achtung")

        ' The row is removed only from the bound table; the deletion reaches the database on the
        ' next Speichern.
        If res = 6 Then
            Me.bsFavoriten.RemoveCurrent()
        End If


    End Sub

    Private Sub Speichern()
        If Not _SqlReFavoriten Is Nothing Then
            ' Ends pending edits in the binding source and grid so that SaveChanges includes the
            ' current cell.
            Me.bsFavoriten.EndEdit()
            Me.grdFavoriten.EndEdit()
            Me._SqlReFavoriten.SaveChanges()
        End If
    End Sub


    Private _SqlReFavoriten As SqlConnectResult


    Private Sub grdFavoriten_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdFavoriten.DataError
        ' Cancelling stops the grid's default error dialog and keeps the invalid edit in the cell.
        e.Cancel = True
    End Sub

End Class
