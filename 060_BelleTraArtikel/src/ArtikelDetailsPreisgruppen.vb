' Shows and edits the price-group rows of one article (table Artikel_Preisgruppen) as a detail
' view inside ArtikelMain. ShowArtikel takes the rows from the main form's cached SqlConnectResult
' or from the database, then binds them to the grid and navigator through bsPreisgruppen.
' SetDataChangesToMain commits pending edits and stores the table and current article back in the
' main form. In edit or create mode, switching views and returning therefore keeps unsaved
' changes. Prev/next buttons move the selection in the main form's tree, and the add button
' refuses bundle articles.
Imports Belletra
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports BelleTra.Artikel.Allgemein
Imports BelleTra.Artikel.Reservierung
Imports BelleTra.Artikel.Daten

Public Class ArtikelDetailsPreisgruppen
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelDetailForm


    ''' <summary>
    ''' Stores the article and the main form. ShowArtikel dereferences m_MainForm without a null
    ''' check, so nMainForm must not be Nothing.
    ''' </summary>
    Public Sub New(nArtikel As Artikel, nMainForm As ArtikelMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        'Hintergrundfarbe nie Setzen, da Sonst falsch
        Me.EvrovanFormAutoBackColorEnabled = False

        'Alle Controls außer Liste standartmäßig auf Disabled Setzen
        Me.EvrovanFormControlsEnabledSetzen = True

        'Traffic Lights nicht mit Disablen
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        ' The navigation buttons stay out of the automatic disabling, so the tree can still be
        ' browsed while the form is read-only.
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)

        Me.EvrovanFormMouseDownEnabled = True

        'Kein Backcolor
        Me.BackColor = Color.Transparent

        'ESC-Button wegklicken
        Me.EvrovanFormTabWithEnterExcludeControls.Add(btnNext)


        Me.m_Artikel = nArtikel
        Me.m_MainForm = nMainForm



    End Sub

    Private m_Artikel As Artikel
    Private m_MainForm As ArtikelMain
    ''' <summary>
    ''' Holds the rows currently bound. After a cache hit it is the same object as the main form's
    ''' ArtikelSQLRePreisgruppen.
    ''' </summary>
    Private m_SqlRe As SqlConnectResult

#Region "Publics"

    Public Sub ShowArtikel(nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel

        Dim sql As String = ""

        ' In edit or create mode, reshowing the same article first pushes the current edits to the
        ' main form. For example, if ident 42 is shown and ShowArtikel(42) is called in
        ' Bearbeiten, the table is cached and then picked up again by the cache check below
        ' instead of being reloaded.
        If Not Me.m_Artikel Is Nothing AndAlso Not nArtikel Is Nothing _
            AndAlso (Me.m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) _
            AndAlso nArtikel.ArtikelIdent = Me.m_Artikel.ArtikelIdent Then

            Me.SetDataChangesToMain()

        End If

        If Not nArtikel Is Nothing Then
            Me.m_Artikel = nArtikel
        End If

        'Prüfen Ob Artikel Preisgruppen vorher bereits aufgerufen wurden     

        If m_MainForm.ArtikelCurrentArtikel IsNot Nothing _
            AndAlso m_MainForm.ArtikelSQLRePreisgruppen IsNot Nothing _
            AndAlso m_MainForm.ArtikelCurrentArtikel.ArtikelIdent = Me.m_Artikel.ArtikelIdent _
            AndAlso (Me.m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) Then
            'wenn ja ohne Datenbank laden

            Me.m_SqlRe = Me.m_MainForm.ArtikelSQLRePreisgruppen

        Else
            'Wenn nein dann Preisgruppen zu Artikel laden        
            sql = "SELECT * FROM Artikel_Preisgruppen WHERE Artikelident=" & Me.m_Artikel.ArtikelIdent
            ' This database path is taken in view mode, for a different article, or when nothing
            ' is cached yet.
            Me.m_SqlRe = ArtikelConnect.SqlConnector.GetDataEdit(sql)
        End If

        If Not nArtikel Is Nothing Then
            Me.m_Artikel = nArtikel
        End If


        Me.m_Artikel.Nachlesen(False)

        If Not Me.m_SqlRe Is Nothing Then

            ' These defaults mean rows added through the navigator or AddNew get this article's
            ' ident and zero in all five price columns.
            Me.m_SqlRe.DataTable.Columns("Artikelident").DefaultValue = Me.m_Artikel.ArtikelIdent
            Me.m_SqlRe.DataTable.Columns("VK_Gruppe1").DefaultValue = 0
            Me.m_SqlRe.DataTable.Columns("VK_Gruppe2").DefaultValue = 0
            Me.m_SqlRe.DataTable.Columns("VK_Gruppe3").DefaultValue = 0
            Me.m_SqlRe.DataTable.Columns("VK_Gruppe4").DefaultValue = 0
            Me.m_SqlRe.DataTable.Columns("VK_Gruppe5").DefaultValue = 0


            ' Both data sources are cleared before the new table is attached, so grid and binding
            ' source drop the previous binding first.
            grdPreisgruppen.DataSource = Nothing
            bsPreisgruppen.DataSource = Nothing


            bsPreisgruppen.DataSource = Me.m_SqlRe.DataTable
            Me.bNavPreisgruppen.BindingSource = Me.bsPreisgruppen

            ' Only the designer-defined columns are shown; none are generated from the table.
            Me.grdPreisgruppen.AutoGenerateColumns = False
            Me.grdPreisgruppen.DataSource = Me.bsPreisgruppen

        End If


    End Sub

    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain

        ' Commits the edit in progress into the DataTable. Without this, the last edited cell
        ' would not reach the main form.
        Me.bsPreisgruppen.EndEdit()

        If Not Me.m_SqlRe Is Nothing Then
            Me.m_SqlRe.DataTable = CType(Me.bsPreisgruppen.DataSource, DataTable)

            Me.m_MainForm.ArtikelSQLRePreisgruppen = Me.m_SqlRe

        End If

        ' Recording the article here is what lets the ident comparison in ShowArtikel detect a
        ' cache hit later.
        Me.m_MainForm.ArtikelCurrentArtikel = Me.m_Artikel


    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click


        ' Does nothing when the main form or its tree is missing.
        If Not Me.m_MainForm Is Nothing AndAlso Not Me.m_MainForm.ArtikelBaum Is Nothing Then
            Me.m_MainForm.ArtikelBaum.SelectPrevNote()
        End If

    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click

        If Not Me.m_MainForm Is Nothing AndAlso Not Me.m_MainForm.ArtikelBaum Is Nothing Then
            Me.m_MainForm.ArtikelBaum.SelectNextNote()
        End If

    End Sub

#End Region

#Region "Interface Impl."


    ''' <summary>
    ''' Setzt/Ruft den Artikel auf dem dieses UC basiert auf (IArtikelDetailControl)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel

    ''' <summary>
    ''' Aktualisiert das UserControl, da die Bearbeitung abgebrochen wurde (IArtikelDetailControl)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel

    End Sub

    ''' <summary>
    ''' Setzt/Ruft Ruft die Daten des Subfenster für den Artikel
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SqlRe As SqlConnectResult Implements IArtikelDetailForm.SqlRe

    ''' <summary>
    ''' Setzt das Delete Item des Navigators auf Enabled, wenn Einträge vorhanden sind
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub setDeleteItemsEnabled()

        ' The delete item is enabled only while the binding source holds at least one row.
        If Me.bsPreisgruppen.Count > 0 Then

            Me.BindingNavigatorDeleteItem.Enabled = True

        Else

            Me.BindingNavigatorDeleteItem.Enabled = False

        End If


    End Sub

    ''' <summary>
    ''' The enabled state of btnEnabledStatus is mirrored here. The Artikelident column turns white
    ''' or light gray, and the navigator follows the same state.
    ''' </summary>
    Private Sub btnEnabledStatus_EnabledChanged(sender As Object, e As EventArgs) Handles btnEnabledStatus.EnabledChanged

        If Me.btnEnabledStatus.Enabled Then

            Me.grdPreisgruppen.Columns("Artikelident").DefaultCellStyle.BackColor = Color.White

        Else

            Me.grdPreisgruppen.Columns("Artikelident").DefaultCellStyle.BackColor = Color.LightGray

        End If

        Me.bNavPreisgruppen.Enabled = Me.btnEnabledStatus.Enabled

    End Sub

#End Region

#Region "Grid/Navigator"


    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click

        Me.Löschen()

    End Sub

    Private Sub Löschen()

        ' The confirmation dialog has No as its default button, so pressing Enter does not delete.
        Dim msgRe As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Aktuellen Datensatz wirklich löschen?",
                                                              EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.DefaultButtonNo,
                                                              "Löschen", "Nicht löschen", "ArtikelDetailsPreisgrupen", "Löschen", "Frage")

        If msgRe = EvrovanMsgBoxResult.EvrovanYes Then

            ' Removes the current row from the bound table and then updates the delete item to
            ' match the remaining count.
            Me.bsPreisgruppen.RemoveCurrent()
            Me.setDeleteItemsEnabled()

        End If

    End Sub

    Private Sub cmd_AddEntry_Click(sender As Object, e As EventArgs) Handles cmd_AddEntry.Click


        ' Bundle articles get a message and no row is added.
        If Me.m_Artikel.isBundleArtikel Then

            MsgBox("Preisgruppen für Bundles sind nicht möglich. Aktion wird abgebrochen")

        Else

            ' A row is added only when the grid is empty, so this button never creates a second
            ' price-group row.
            If Me.grdPreisgruppen.Rows.Count = 0 Then
                Me.bsPreisgruppen.AddNew()
            End If

        End If

    End Sub

#End Region


#Region "Grid"

    ''' <summary>
    ''' Having this empty handler suppresses the DataGridView's default error dialog for invalid
    ''' cell values.
    ''' </summary>
    Private Sub grdBundle_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdPreisgruppen.DataError

    End Sub

    Private Sub grdBundle_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdPreisgruppen.CellEndEdit

        'Dieser Bereich läuft nach Beendigung der Bearbeitung einer Zelle ab.

    End Sub

#End Region

End Class
