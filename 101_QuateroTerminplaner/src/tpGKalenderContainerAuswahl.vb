' Shows a modal dialog that lists the appointments whose Terminplaner and Google calendar versions
' differ in the sync container, and lets the user settle each row individually or in bulk.
' OpenAuswahlDialog fetches the differences and opens the form only when there are rows. ShowData
' binds them to the grid, and each change of the current row loads both versions of that entry
' into the two detail groups through ShowDetails. Every decision writes to the container through
' GKalenderContainerTerminProvider, sets the row's MeldID to Ausgewählt and counts it in
' _CountAusgewählt, which SetButtonFocus compares with the row count to enable OK. Closing with
' any result other than OK resets the container selection.
Imports Quatero.Basis.Datenbank

Public Class tpGKalenderContainerAuswahl

#Region "Members"
    ''' <summary>
    ''' Holds the last container results loaded by ShowDetails for the current row. Their DataTables
    ''' are the data sources of bsTerminplaner and bsGoogleKalender and are replaced on every row
    ''' change.
    ''' </summary>
    Private _SqlReTerminplaner As SqlConnectResult
    Private _SqlReGoogleKal As SqlConnectResult
    ''' <summary>
    ''' Counts the rows marked Ausgewählt in this dialog, raised once per row by SetCurrentMeldungOK
    ''' and StapelVerarbeiten. When it equals bsTermineAuswahl.Count, SetButtonFocus treats every
    ''' row as decided.
    ''' </summary>
    Private _CountAusgewählt As Integer = 0
    ''' <summary>
    ''' Holds the differences shown in the grid. It is Nothing when the parameterless constructor is
    ''' used, and ShowData then fetches them itself.
    ''' </summary>
    Private _ResultDiff As GKalenderContainerTerminProvider.ResultGetDifferenzen
    Private _ImageDelete As Image
#End Region

#Region "Form Load"
    ''' <summary>
    ''' Returns Cancel without showing the form when no result or no table comes back. Returns OK
    ''' without showing it when the table has zero rows. Otherwise it returns whatever the dialog
    ''' closes with.
    ''' </summary>
    Public Shared Function OpenAuswahlDialog() As DialogResult

        Dim Result As GKalenderContainerTerminProvider.ResultGetDifferenzen = GKalenderContainerTerminProvider.Container_GetDifferenzen
        If Result Is Nothing OrElse Result.TableDiffSätze Is Nothing Then Return Windows.Forms.DialogResult.Cancel

        If Result.TableDiffSätze.Rows.Count > 0 Then
            Dim frmAuswahl As New tpGKalenderContainerAuswahl(Result)
            Return frmAuswahl.ShowDialog
        Else : Return Windows.Forms.DialogResult.OK
        End If
    End Function

    Public Sub New()

        ' Passes Nothing so the designer path still works; ShowData then loads the differences on
        ' Load.
        Me.New(Nothing)

    End Sub

    Public Sub New(ByVal nResultDiff As GKalenderContainerTerminProvider.ResultGetDifferenzen)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        _ResultDiff = nResultDiff
        ' Loaded once here and reused by SetButtonsGleichzeitigText for every row flagged as
        ' deleted.
        _ImageDelete = Basis.App.Bilder.GetMenueImage("Minus")

    End Sub

    Private Sub tpGKalenderContainerAuswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ShowData()

        ' The group caption tells which deletion rows are included. With NichtAnzeigen the bulk
        ' delete buttons are hidden even if ShowData left them visible.
        Select Case tpGKalenderAbgleichProvider.Abgleich_LöschSätzeOption
            Case tpGKalenderAbgleichProvider.LöschSätzeOption.NichtAnzeigen
                Me.grpTermineAuswahl.Text = "Gleichzeitige  Änderung"
                Me.btnAlleLöschenBestätigen.Visible = False
                Me.btnAlleNichtLöschen.Visible = False
            Case tpGKalenderAbgleichProvider.LöschSätzeOption.GoogleLöschTermineAnzeigen
                Me.grpTermineAuswahl.Text = "Gleichzeitige  Änderung - Google gelöscht"
            Case tpGKalenderAbgleichProvider.LöschSätzeOption.TerminplanerLöschTermineAnzeigen
                Me.grpTermineAuswahl.Text = "Gleichzeitige  Änderung - Terminplaner gelöscht"
            Case tpGKalenderAbgleichProvider.LöschSätzeOption.AlleLöschTermineAnzeigen
                Me.grpTermineAuswahl.Text = "Gleichzeitige  Änderung - Google gelöscht - Terminplaner gelöscht"
        End Select

    End Sub

    Private Sub tpGKalenderContainerAuswahl_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Focus can only move to a visible control, so the initial focus is set in Shown rather
        ' than in Load.
        SetButtonFocus()

    End Sub

#End Region

#Region "Form Closing"
    Private Sub tpGKalenderContainerAuswahl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any close without OK, whether through Abbrechen or the window's close box, rolls back
        ' the container selection and reports Cancel to OpenAuswahlDialog.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            ResetContainer()
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If

    End Sub

#End Region

#Region "Private Methoden"
    Private Sub ShowData()
        If _ResultDiff Is Nothing Then _ResultDiff = GKalenderContainerTerminProvider.Container_GetDifferenzen
        If _ResultDiff Is Nothing Then Exit Sub

        ' Row changes on this binding source drive ShowDetails through its CurrentChanged handler.
        Me.bsTermineAuswahl.DataSource = _ResultDiff.TableDiffSätze
        Me.bNavTermineAuswahl.BindingSource = Me.bsTermineAuswahl

        Me.grdTermineAuswahl.DataSource = Me.bsTermineAuswahl
        Me.grdTermineAuswahl.EvrovanDGVColsNotInvisible = New String() {"MeldID", "ID", "IDLöschSatz", "LfdNr", "EventID", "KalenderID"}
        ' Sorting ascending by Meldung keeps rows of the same message kind together before the
        ' first row is selected.
        Me.grdTermineAuswahl.Sort(Me.grdTermineAuswahl.Columns("Meldung"), System.ComponentModel.ListSortDirection.Ascending)
        Me.grdTermineAuswahl.SelectRow(0)

        lblTP_AnzahlNeu.Text = _ResultDiff.TP_AnzahlNeu
        lblTP_Bearbeitet.Text = _ResultDiff.TP_AnzahlBearbeitet
        lblTP_Gelöscht.Text = _ResultDiff.TP_AnzahlGelöscht
        lblGK_Neu.Text = _ResultDiff.GK_AnzahlNeu
        lblGK_Bearbeitet.Text = _ResultDiff.GK_AnzahlBearbeitet
        lblGK_Gelöscht.Text = _ResultDiff.GK_AnzahlGelöscht

        ' The bulk delete buttons are useful only when at least one side reports deletions. With
        ' TP 0 and GK 0 deleted, both buttons are hidden.
        If _ResultDiff.TP_AnzahlGelöscht <= 0 AndAlso _ResultDiff.GK_AnzahlGelöscht <= 0 Then
            Me.btnAlleLöschenBestätigen.Visible = False
            Me.btnAlleNichtLöschen.Visible = False
        End If

        ' Without edits on either side, the bulk use buttons are hidden. If the delete buttons are
        ' still visible, they move into the freed positions so no gap is left.
        If _ResultDiff.TP_AnzahlBearbeitet <= 0 AndAlso _ResultDiff.GK_AnzahlBearbeitet <= 0 Then
            Me.btnAlleTerminplaner.Visible = False
            Me.btnAlleGoogle.Visible = False

            If Me.btnAlleLöschenBestätigen.Visible AndAlso Me.btnAlleNichtLöschen.Visible Then
                Me.btnAlleLöschenBestätigen.Location = New Point(Me.btnAlleTerminplaner.Location.X, Me.btnAlleTerminplaner.Location.Y)
                Me.btnAlleNichtLöschen.Location = New Point(Me.btnAlleGoogle.Location.X, Me.btnAlleGoogle.Location.Y)
            End If
        End If
    End Sub

    Private Sub bsTermineAuswahl_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bsTermineAuswahl.CurrentChanged
        ShowDetails()

    End Sub

    ''' <summary>
    ''' Loads the Terminplaner and Google versions of the current difference row from the container
    ''' and shows them side by side. It then sets which row buttons appear and what their captions
    ''' say.
    ''' </summary>
    Private Sub ShowDetails()
        Dim LfdNr As Integer = Basis.FormsCore.UtilControlsCore.GetPropertyInt(Me.bsTermineAuswahl, "LfdNr")
        _SqlReTerminplaner = GKalenderContainerTerminProvider.GetContainerDataByLfdNr(tpGKalenderAbgleichProvider.TerminAbleichArt.TerminplanerTermin, LfdNr)
        _SqlReGoogleKal = GKalenderContainerTerminProvider.GetContainerDataByLfdNr(tpGKalenderAbgleichProvider.TerminAbleichArt.GoogleTermin, LfdNr)

        ' On later rows only these data sources change; the text box bindings added below keep
        ' pointing at the same binding sources.
        Me.bsTerminplaner.DataSource = _SqlReTerminplaner.DataTable
        Me.bsGoogleKalender.DataSource = _SqlReGoogleKal.DataTable

        Me.grpTerminplaner.Visible = True
        Me.grpGoogle.Visible = True

        ' Bindings are added on the first call only. Binding the same control property a second
        ' time would throw an ArgumentException.
        If Me.txtTPKalender.DataBindings.Count <= 0 Then

            Me.txtTPKalender.DataBindings.Add("Text", Me.bsTerminplaner, "Personal_Arbeitsmittel")
            Me.txtTPBeschreibung.DataBindings.Add("Text", Me.bsTerminplaner, "Beschreibung")
            ' The dates are formatted for display, and DataSourceUpdateMode.Never keeps typed text
            ' from being written back to the row.
            Me.txtTPAnfang.DataBindings.Add("Text", Me.bsTerminplaner, "Anfang", True, DataSourceUpdateMode.Never, String.Empty, "dd.MM.yyyy HH:mm")
            Me.txtTPEnde.DataBindings.Add("Text", Me.bsTerminplaner, "Ende", True, DataSourceUpdateMode.Never, String.Empty, "dd.MM.yyyy HH:mm")
            Me.txtTPKunde.DataBindings.Add("Text", Me.bsTerminplaner, "Name")
            Me.txtTPGeändert.DataBindings.Add("Text", Me.bsTerminplaner, "Geändert")

            Me.txtGKKalender.DataBindings.Add("Text", Me.bsGoogleKalender, "Personal_Arbeitsmittel")
            Me.txtGKBeschreibung.DataBindings.Add("Text", Me.bsGoogleKalender, "Beschreibung")
            Me.txtGKAnfang.DataBindings.Add("Text", Me.bsGoogleKalender, "Anfang", True, DataSourceUpdateMode.Never, String.Empty, "dd.MM.yyyy HH:mm")
            Me.txtGKEnde.DataBindings.Add("Text", Me.bsGoogleKalender, "Ende", True, DataSourceUpdateMode.Never, String.Empty, "dd.MM.yyyy HH:mm")
            Me.txtGKKunde.DataBindings.Add("Text", Me.bsGoogleKalender, "Name")
            Me.txtGKGeändert.DataBindings.Add("Text", Me.bsGoogleKalender, "Geändert")
        End If

        ' Order matters: SetButtonsStatus tests and compares the bound text boxes, so the bindings
        ' must already show the new row.
        SetButtonsStatus()
        SetButtonsGleichzeitigText()
    End Sub

    ''' <summary>
    ''' On simultaneous changes, a side flagged as deleted turns its use button into a delete button
    ''' with the minus image.
    ''' </summary>
    Private Sub SetButtonsGleichzeitigText()
        Dim MeldID As Integer = Basis.FormsCore.UtilControlsCore.GetPropertyInt(Me.bsTermineAuswahl, "MeldID")

        If MeldID = GKalenderContainerTerminProvider.MeldungOption.GleichzeitigeÄnderung Then
            Dim TPGelöscht As Boolean = Basis.FormsCore.UtilControlsCore.GetPropertyBool(Me.bsTermineAuswahl, "TpGelöscht")
            Dim GoogleGelöscht As Boolean = Basis.FormsCore.UtilControlsCore.GetPropertyBool(Me.bsTermineAuswahl, "GoogleGelöscht")
            Dim Found As Boolean

            If TPGelöscht Then
                btnTPverwenden.Text = "Termin löschen"
                btnTPverwenden.Image = _ImageDelete
                Found = True
            End If
            If GoogleGelöscht Then
                btnGKverwenden.Text = "Termin löschen"
                btnGKverwenden.Image = _ImageDelete
                Found = True
            End If

            ' Once either flag is found the method returns, so a side without a flag keeps the
            ' caption and image it had before. The default captions are restored only when neither
            ' flag is set or the row is another kind.
            If Found Then Exit Sub

        End If

        btnTPverwenden.Text = "&Terminplaner verwenden"
        btnTPverwenden.Image = Nothing

        btnGKverwenden.Text = "&Google verwenden"
        btnGKverwenden.Image = Nothing

    End Sub
    ''' <summary>
    ''' Starts with all six row buttons hidden and shows only those that match MeldID. Rows already
    ''' set to Ausgewählt match neither branch and so show no buttons, which is how a decided row
    ''' locks.
    ''' </summary>
    Private Sub SetButtonsStatus()
        Dim Status As String = Basis.FormsCore.UtilControlsCore.GetProperty(Me.bsTermineAuswahl, "Status")
        Dim MeldID As Integer = Basis.FormsCore.UtilControlsCore.GetPropertyInt(Me.bsTermineAuswahl, "MeldID")

        Dim ShowBoth As Boolean = True

        Me.btnTPverwenden.Visible = False
        Me.btnTPLöschBestätigung.Visible = False
        Me.btnTPLöschNicht.Visible = False
        Me.btnGKverwenden.Visible = False
        Me.btnGKLöschBestätigung.Visible = False
        Me.btnGKLöschNicht.Visible = False

        If MeldID = GKalenderContainerTerminProvider.MeldungOption.GoogleKalenderGelöscht OrElse MeldID = GKalenderContainerTerminProvider.MeldungOption.TerminplanerGelöscht Then
            SetUnterschiedeMarkierung(False)
            If MeldID <> GKalenderContainerTerminProvider.MeldungOption.Ausgewählt Then
                Me.btnTPLöschBestätigung.Visible = True
                Me.btnTPLöschNicht.Visible = True
                Me.btnGKLöschBestätigung.Visible = True
                Me.btnGKLöschNicht.Visible = True
            End If
            ' When the Terminplaner side has no calendar text, its group is hidden and the Google
            ' group takes its place. ShowBoth then skips the restacking at the end.
            If Basis.Datentypen.UtilString.IsStringLeer(Me.txtTPKalender.Text) Then Me.grpTerminplaner.Visible = False : Me.grpGoogle.Location = New Point(Me.grpTerminplaner.Location.X, Me.grpTerminplaner.Location.Y) : ShowBoth = False
            If Basis.Datentypen.UtilString.IsStringLeer(Me.txtGKKalender.Text) Then Me.grpGoogle.Visible = False
        ElseIf MeldID = GKalenderContainerTerminProvider.MeldungOption.GleichzeitigeÄnderung Then
            SetUnterschiedeMarkierung(False)
            ' Highlighting only colours fields that differ and never resets matching ones, so the
            ' reset call before it clears colours left over from the previous row.
            SetUnterschiedeMarkierung(True)
            Me.btnTPverwenden.Visible = True
            Me.btnGKverwenden.Visible = True
        End If

        ' Places the Google group 4 pixels below the Terminplaner group. For example, Y 10 with
        ' height 150 puts the Google group at Y 164.
        If ShowBoth Then Me.grpGoogle.Location = New Point(Me.grpGoogle.Location.X, Me.grpTerminplaner.Location.Y + Me.grpTerminplaner.Height + 4)
    End Sub

    Private Sub SetButtonFocus()
        ' When the number of decisions reaches the row count, for example 5 of 5, the bulk buttons
        ' are disabled and OK is enabled and focused.
        If _CountAusgewählt = bsTermineAuswahl.Count Then
            Me.btnAlleTerminplaner.Enabled = False
            Me.btnAlleGoogle.Enabled = False
            Me.btnAlleLöschenBestätigen.Enabled = False
            Me.btnAlleNichtLöschen.Enabled = False
            Me.btnOK.Enabled = True
            Me.btnOK.Focus()
        End If

        ' The row buttons are checked afterwards in a fixed order, so any row button that is still
        ' visible takes focus away from OK.
        If Me.btnTPverwenden.Visible Then
            Me.btnTPverwenden.Focus()
        ElseIf Me.btnGKverwenden.Visible Then
            Me.btnGKverwenden.Focus()
        ElseIf Me.btnGKLöschBestätigung.Visible Then
            Me.btnGKLöschBestätigung.Focus()
        ElseIf Me.btnTPLöschBestätigung.Visible Then
            Me.btnTPLöschBestätigung.Focus()
        End If
    End Sub

    ''' <summary>
    ''' With True, five field pairs are compared by their displayed text, so dates are compared in
    ''' the dd.MM.yyyy HH:mm format and Geändert is never compared. With False, all ten boxes get
    ''' the default back colour.
    ''' </summary>
    Private Sub SetUnterschiedeMarkierung(ByVal Enabled As Boolean)
        If Enabled Then
            If Basis.Datentypen.UtilString.NZ(Me.txtTPKalender.Text) <> Basis.Datentypen.UtilString.NZ(Me.txtGKKalender.Text) Then
                Me.txtTPKalender.BackColor = Color.LightBlue
                Me.txtGKKalender.BackColor = Color.LightBlue
            End If

            If Basis.Datentypen.UtilString.NZ(Me.txtTPBeschreibung.Text) <> Basis.Datentypen.UtilString.NZ(Me.txtGKBeschreibung.Text) Then
                Me.txtTPBeschreibung.BackColor = Color.LightBlue
                Me.txtGKBeschreibung.BackColor = Color.LightBlue
            End If

            If Basis.Datentypen.UtilString.NZ(Me.txtTPAnfang.Text) <> Basis.Datentypen.UtilString.NZ(Me.txtGKAnfang.Text) Then
                Me.txtTPAnfang.BackColor = Color.LightBlue
                Me.txtGKAnfang.BackColor = Color.LightBlue
            End If

            If Basis.Datentypen.UtilString.NZ(Me.txtTPEnde.Text) <> Basis.Datentypen.UtilString.NZ(Me.txtGKEnde.Text) Then
                Me.txtTPEnde.BackColor = Color.LightBlue
                Me.txtGKEnde.BackColor = Color.LightBlue
            End If

            If Basis.Datentypen.UtilString.NZ(Me.txtTPKunde.Text) <> Basis.Datentypen.UtilString.NZ(Me.txtGKKunde.Text) Then
                Me.txtTPKunde.BackColor = Color.LightBlue
                Me.txtGKKunde.BackColor = Color.LightBlue
            End If
        Else
            Me.txtTPKalender.BackColor = Control.DefaultBackColor
            Me.txtTPBeschreibung.BackColor = Control.DefaultBackColor
            Me.txtTPAnfang.BackColor = Control.DefaultBackColor
            Me.txtTPEnde.BackColor = Control.DefaultBackColor
            Me.txtTPKunde.BackColor = Control.DefaultBackColor

            Me.txtGKKalender.BackColor = Control.DefaultBackColor
            Me.txtGKBeschreibung.BackColor = Control.DefaultBackColor
            Me.txtGKAnfang.BackColor = Control.DefaultBackColor
            Me.txtGKEnde.BackColor = Control.DefaultBackColor
            Me.txtGKKunde.BackColor = Control.DefaultBackColor
        End If
    End Sub

#End Region

#Region "CellPainting"
    Private Sub grdTermineAuswahl_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdTermineAuswahl.CellPainting
        ' The column header row has index -1 and is skipped.
        If e.RowIndex < 0 Then Return

        Dim grid As DataGridView = TryCast(sender, DataGridView)
        If grid Is Nothing Then Return

        Dim MeldID As Integer = Basis.Datentypen.UtilInt.NZ(grid("MeldID", e.RowIndex).Value)

        ' A negative MeldID leaves the cell style untouched.
        If MeldID < 0 Then Exit Sub

        e.CellStyle.SelectionForeColor = Color.Black
        ' Black selection text is set first for the coloured kinds; MeldID 0 then overrides it
        ' with the grid defaults.
        If MeldID = 0 Then
            e.CellStyle.BackColor = grid.DefaultCellStyle.BackColor
            e.CellStyle.SelectionBackColor = grid.DefaultCellStyle.SelectionBackColor
            e.CellStyle.SelectionForeColor = grid.DefaultCellStyle.SelectionForeColor
        ElseIf MeldID = GKalenderContainerTerminProvider.MeldungOption.GleichzeitigeÄnderung Then
            e.CellStyle.BackColor = Color.LightBlue
            ' RGB builds a Win32 colour value, which FromWin32 turns into the darker selected
            ' shade.
            e.CellStyle.SelectionBackColor = System.Drawing.ColorTranslator.FromWin32(RGB(116, 162, 181))
        ElseIf MeldID = GKalenderContainerTerminProvider.MeldungOption.GoogleKalenderGelöscht OrElse MeldID = GKalenderContainerTerminProvider.MeldungOption.TerminplanerGelöscht Then
            e.CellStyle.BackColor = Color.LightCoral
            e.CellStyle.SelectionBackColor = Color.IndianRed
        End If

    End Sub

#End Region

#Region "Button Actions"
    ''' <summary>
    ''' Choosing Google passes the Terminplaner kind, and choosing the Terminplaner passes the
    ''' Google kind, each with False. Rows with LfdNr 0 or less are neither written nor marked.
    ''' </summary>
    Private Sub btnGKverwenden_Click(sender As System.Object, e As System.EventArgs) Handles btnGKverwenden.Click
        Dim LfdNr As Integer = Basis.FormsCore.UtilControlsCore.GetPropertyInt(Me.bsTermineAuswahl, "LfdNr")

        If LfdNr > 0 Then
            GKalenderContainerTerminProvider.SetContainerAuswahlByLfdNr(False, LfdNr, tpGKalenderAbgleichProvider.TerminAbleichArt.TerminplanerTermin)

            Dim MeldID As Integer = Basis.FormsCore.UtilControlsCore.GetPropertyInt(Me.bsTermineAuswahl, "MeldID")
            If MeldID = GKalenderContainerTerminProvider.MeldungOption.GleichzeitigeÄnderung Then
                Dim TpGelöscht As Boolean = (Basis.FormsCore.UtilControlsCore.GetPropertyBool(Me.bsTermineAuswahl, "TpGelöscht"))

                ' When the Terminplaner side is flagged as deleted on a simultaneous change, the
                ' ID of the current Google detail row is given the status Neu.
                If TpGelöscht Then
                    'tpGIDContainer aktualisieren
                    Dim IDTpGelöscht As Integer = Basis.FormsCore.UtilControlsCore.GetPropertyInt(Me.bsGoogleKalender, "ID")
                    GKalenderContainerTerminProvider.SetContainerAbgleichStatus(IDTpGelöscht, tpGKalenderAbgleichProvider.TerminAbgleichStatus.Neu)
                End If
            End If

            SetCurrentMeldungOK()
        End If
    End Sub

    Private Sub btnTPverwenden_Click(sender As System.Object, e As System.EventArgs) Handles btnTPverwenden.Click
        Dim LfdNr As Integer = Basis.FormsCore.UtilControlsCore.GetPropertyInt(Me.bsTermineAuswahl, "LfdNr")

        If LfdNr > 0 Then
            GKalenderContainerTerminProvider.SetContainerAuswahlByLfdNr(False, LfdNr, tpGKalenderAbgleichProvider.TerminAbleichArt.GoogleTermin)
            SetCurrentMeldungOK()
        End If
    End Sub

    ''' <summary>
    ''' Confirming a deletion makes no container call; the row is only marked and counted.
    ''' </summary>
    Private Sub btnTPLöschBestätigung_Click(sender As System.Object, e As System.EventArgs) Handles btnTPLöschBestätigung.Click
        SetCurrentMeldungOK()
    End Sub

    ''' <summary>
    ''' Declining the Terminplaner deletion passes the Terminplaner kind, while btnGKLöschNicht
    ''' passes the Google kind.
    ''' </summary>
    Private Sub btnTPLöschNicht_Click(sender As System.Object, e As System.EventArgs) Handles btnTPLöschNicht.Click
        Dim LfdNr As Integer = Basis.FormsCore.UtilControlsCore.GetPropertyInt(Me.bsTermineAuswahl, "LfdNr")

        If LfdNr > 0 Then
            GKalenderContainerTerminProvider.SetContainerAuswahlByLfdNr(False, LfdNr, tpGKalenderAbgleichProvider.TerminAbleichArt.TerminplanerTermin)
            SetCurrentMeldungOK()
        End If
    End Sub

    Private Sub btnGKLöschBestätigung_Click(sender As System.Object, e As System.EventArgs) Handles btnGKLöschBestätigung.Click
        SetCurrentMeldungOK()
    End Sub

    Private Sub btnGKLöschNicht_Click(sender As System.Object, e As System.EventArgs) Handles btnGKLöschNicht.Click
        Dim LfdNr As Integer = Basis.FormsCore.UtilControlsCore.GetPropertyInt(Me.bsTermineAuswahl, "LfdNr")

        If LfdNr > 0 Then
            GKalenderContainerTerminProvider.SetContainerAuswahlByLfdNr(False, LfdNr, tpGKalenderAbgleichProvider.TerminAbleichArt.GoogleTermin)
            SetCurrentMeldungOK()
        End If
    End Sub

    Private Sub btnAlleTerminplaner_Click(sender As System.Object, e As System.EventArgs) Handles btnAlleTerminplaner.Click
        ' Both bulk buttons of the pair are disabled before processing so the batch cannot run
        ' twice. SetButtonsStatus then refreshes the current row, whose MeldID may just have
        ' changed.
        Me.btnAlleTerminplaner.Enabled = False
        Me.btnAlleGoogle.Enabled = False
        StapelVerarbeiten(StapelVerarbeitOption.AlleTerminplaner)
        SetButtonsStatus()
        SetButtonFocus()
    End Sub

    Private Sub btnAlleGoogle_Click(sender As System.Object, e As System.EventArgs) Handles btnAlleGoogle.Click
        Me.btnAlleTerminplaner.Enabled = False
        Me.btnAlleGoogle.Enabled = False
        StapelVerarbeiten(StapelVerarbeitOption.AlleGoogle)
        SetButtonsStatus()
        SetButtonFocus()
    End Sub

    Private Sub btnAlleLöschenBestätigen_Click(sender As System.Object, e As System.EventArgs) Handles btnAlleLöschenBestätigen.Click
        Me.btnAlleLöschenBestätigen.Enabled = False
        Me.btnAlleNichtLöschen.Enabled = False
        StapelVerarbeiten(StapelVerarbeitOption.AlleLöschBestätigen)
        SetButtonsStatus()
        SetButtonFocus()
    End Sub

    Private Sub btnAlleNichtLöschen_Click(sender As System.Object, e As System.EventArgs) Handles btnAlleNichtLöschen.Click
        Me.btnAlleLöschenBestätigen.Enabled = False
        Me.btnAlleNichtLöschen.Enabled = False
        StapelVerarbeiten(StapelVerarbeitOption.AlleNichtLöschen)
        SetButtonsStatus()
        SetButtonFocus()
    End Sub

    Private Enum StapelVerarbeitOption
        AlleTerminplaner = 0
        AlleGoogle = 1
        AlleLöschBestätigen = 3
        AlleNichtLöschen = 4
    End Enum


    ''' <summary>
    ''' Applies one decision to every grid row whose MeldID matches the chosen option. Each matching
    ''' row is marked Ausgewählt and counted, with the same container calls the single-row buttons
    ''' make.
    ''' </summary>
    Private Sub StapelVerarbeiten(ByVal VerarbeitOpt As StapelVerarbeitOption)
        Dim MeldID1 As GKalenderContainerTerminProvider.MeldungOption
        Dim MeldID2 As GKalenderContainerTerminProvider.MeldungOption
        ' Each option maps to the two MeldID values it handles. For the use-all options both
        ' values are the same; the delete options cover both deletion kinds together.
        Select Case VerarbeitOpt
            Case StapelVerarbeitOption.AlleTerminplaner, StapelVerarbeitOption.AlleGoogle

                MeldID1 = GKalenderContainerTerminProvider.MeldungOption.GleichzeitigeÄnderung
                MeldID2 = GKalenderContainerTerminProvider.MeldungOption.GleichzeitigeÄnderung
            Case StapelVerarbeitOption.AlleLöschBestätigen, StapelVerarbeitOption.AlleNichtLöschen
                MeldID1 = GKalenderContainerTerminProvider.MeldungOption.TerminplanerGelöscht
                MeldID2 = GKalenderContainerTerminProvider.MeldungOption.GoogleKalenderGelöscht
        End Select

        For Each tmpgridRow As DataGridViewRow In Me.grdTermineAuswahl.Rows
            If tmpgridRow Is Nothing Then Continue For

            Dim MeldID As Integer = Basis.Datentypen.UtilInt.NZ(tmpgridRow.Cells("MeldID").Value)
            If MeldID <> MeldID1 AndAlso MeldID <> MeldID2 Then Continue For

            ' The row is marked and counted even when its LfdNr is 0 or less and no container call
            ' follows.
            tmpgridRow.Cells("MeldID").Value = GKalenderContainerTerminProvider.MeldungOption.Ausgewählt
            _CountAusgewählt += 1

            Dim LfdNr As Integer = Basis.Datentypen.UtilInt.NZ(tmpgridRow.Cells("LfdNr").Value)
            If LfdNr > 0 Then
                Select Case VerarbeitOpt
                    Case StapelVerarbeitOption.AlleTerminplaner
                        ' Uses the same call as btnTPverwenden_Click, and the AlleGoogle case
                        ' below uses the same call as btnGKverwenden_Click.
                        GKalenderContainerTerminProvider.SetContainerAuswahlByLfdNr(False, LfdNr, tpGKalenderAbgleichProvider.TerminAbleichArt.GoogleTermin)
                    Case StapelVerarbeitOption.AlleGoogle
                        GKalenderContainerTerminProvider.SetContainerAuswahlByLfdNr(False, LfdNr, tpGKalenderAbgleichProvider.TerminAbleichArt.TerminplanerTermin)
                    Case StapelVerarbeitOption.AlleLöschBestätigen
                        ' nichts machen 
                    Case StapelVerarbeitOption.AlleNichtLöschen
                        ' Uses the overload without a kind, unlike the single-row decline buttons,
                        ' which each pass one.
                        GKalenderContainerTerminProvider.SetContainerAuswahlByLfdNr(False, LfdNr)
                End Select
            End If

        Next

        ' EndEdit commits the changed cells, and Refresh repaints the grid so CellPainting shows
        ' the new colours.
        Me.grdTermineAuswahl.EndEdit()
        Me.grdTermineAuswahl.Refresh()

        Me.bsTerminplaner.EndEdit()
        Me.bsGoogleKalender.EndEdit()
    End Sub

#End Region

    ''' <summary>
    ''' Marks the selected grid row as decided, counts it, hides its buttons and advances to the
    ''' next row. Nothing happens when no row is selected.
    ''' </summary>
    Private Sub SetCurrentMeldungOK()
        If Me.grdTermineAuswahl.SelectedRows.Count > 0 Then

            Me.grdTermineAuswahl.SelectedRows(0).Cells("MeldID").Value = GKalenderContainerTerminProvider.MeldungOption.Ausgewählt
            Me.grdTermineAuswahl.EndEdit()
            Me.grdTermineAuswahl.Refresh()

            Me.bsTerminplaner.EndEdit()
            Me.bsGoogleKalender.EndEdit()

            _CountAusgewählt += 1

            ' With MeldID now set to Ausgewählt, SetButtonsStatus hides this row's buttons before
            ' moving on.
            SetButtonsStatus()

            ' MoveNext raises CurrentChanged, which loads the next row through ShowDetails. On the
            ' last row the position stays the same and the details are not reloaded.
            Me.bsTermineAuswahl.MoveNext()

            SetButtonFocus()
        End If

    End Sub

#Region "OK Cancel"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor appear before the form closes.
        Application.DoEvents()
        ' Setting OK before Close keeps FormClosing from resetting the container.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Called from FormClosing on every close that is not OK. It passes True, where the individual
    ''' decisions pass False.
    ''' </summary>
    Private Sub ResetContainer()
        GKalenderContainerTerminProvider.SetContainerAuswahl(True)
    End Sub

#End Region

End Class
