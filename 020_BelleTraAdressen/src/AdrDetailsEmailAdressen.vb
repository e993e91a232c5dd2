' Shows and edits the e-mail rows of one address in a grid. The grid is bound through
' bsEmailAdressen to the DataTable of m_SqlRe. ShowAdresse either reuses the result the main form
' is holding for the same address number while it is editing or creating, or loads a fresh
' editable result filtered by the address's group and number. SetDataChangesToMain commits grid
' edits and hands the result and the address back to the main form; it runs on close and before
' such a reuse, which is how edits survive switching views. The enabled state of btnEnabledStatus
' serves as the edit-mode flag for grid colours, read-only columns, the navigator and the popup
' items.
Imports BelleTra.Adressen.Allgemein.AdrConnect
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen.UtilString
Imports Belletra.Basis.UtilMail

Public Class AdrDetailsEmailAdressen
    Inherits EvrovanForm
    Implements IAdrDetailForm

    ''' <summary>
    ''' The address whose e-mails are shown; it changes only through a non-Nothing argument to
    ''' ShowAdresse or through the Adresse property.
    ''' </summary>
    Private m_Adresse As Adresse
    Private m_MainForm As AdrMain

    ''' <summary>
    ''' Editable result whose DataTable backs the grid; when reused, it is the same object the main
    ''' form holds in AdrSqlReEmailAdressen.
    ''' </summary>
    Private m_SqlRe As SqlConnectResult

    Private m_OpenFileImage As System.Drawing.Image
    Private m_OpenFolderImage As System.Drawing.Image

    Public Sub New(nAdresse As Adresse, nMainForm As AdrMain)
        InitializeComponent()
        EvrovanFormAutoBackColorEnabled = False
        EvrovanFormControlsEnabledSetzen = True
        ' The grid and the prev/next buttons are added to the list of controls named as excluded
        ' from the base form's enabled setting; grid editing is switched in
        ' btnEnabledStatus_EnabledChanged instead.
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(grdEmailAdressen)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        EvrovanFormMouseDownEnabled = True
        ' Right clicks on the form itself are routed to Form_MouseDown.
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Me.Form_MouseDown

        Me.BackColor = Color.Transparent

        m_Adresse = nAdresse
        m_MainForm = nMainForm

        m_OpenFileImage = App.Bilder.GetMenueImage("OpenFile")
        m_OpenFolderImage = App.Bilder.GetMenueImage("OpenFolder")

    End Sub

    Private Sub AdrDetailsEmailAdressen_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowAdresse()
        setDeleteItemsEnabled()
    End Sub

    Private Sub AdrDetailsEmailAdressen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SetDataChangesToMain()
    End Sub

    Private Sub ShowAdresse()
        ShowAdresse(Nothing)
    End Sub

    ''' <summary>
    ''' A Nothing argument, as used by Load and RefreshAfterCancel, keeps m_Adresse and only
    ''' rebinds.
    ''' </summary>
    Public Sub ShowAdresse(nAdresse As Adresse) Implements IAdrDetailForm.ShowAdresse

        ' Setzt alle bisher gemachten Änderungen (AdrSqlReEmailAdressen) zurück, wenn nach einem Cancel die neue 
        ' Adresse die gleiche Id hat wie die letzte Anzeige
        ' Ansonsten muss die momentante Adresse hochgezogen werden, bevor die neue geschrieben wird.
        If Not m_Adresse Is Nothing _
        AndAlso Not nAdresse Is Nothing _
        AndAlso (m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten _
        OrElse m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Anlegen) _
        AndAlso nAdresse.Nummer = m_Adresse.Nummer _
        Then
            ' Example: while address number 4711 is being edited, ShowAdresse is called again with
            ' number 4711; the grid edits are flushed to the main form first, so the reuse branch
            ' below picks them up instead of dropping them.
            SetDataChangesToMain()
        End If

        If Not nAdresse Is Nothing Then
            m_Adresse = nAdresse
        End If
        ' Reuse requires that the main form's current address has the same number as m_Adresse,
        ' since SetDataChangesToMain stores both together; otherwise the rows are reloaded from
        ' the database.
        If Not m_MainForm.AdrCurrentAdresse Is Nothing _
        AndAlso Not m_MainForm.AdrSqlReEmailAdressen Is Nothing _
        AndAlso m_MainForm.AdrCurrentAdresse.Nummer = m_Adresse.Nummer _
        AndAlso (m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Anlegen) _
        Then
            ' Kann aus dem Adrformular holen
            m_SqlRe = m_MainForm.AdrSqlReEmailAdressen
        Else
            ' SqlDatatable muss neu erstellt werden.
            m_SqlRe = AdrConnect.SqlConnector.GetDataEdit("SELECT * FROM Adressen_Email " _
            & " WHERE AdrGruppe=" & m_Adresse.Gruppe _
            & " And AdrNummer=" & m_Adresse.Nummer _
            & " ORDER BY ID")
            ' These defaults let a row added through the grid or popup belong to this address,
            ' with e-mail type 0 and ID 0, without any user input.
            m_SqlRe.DataTable.Columns("AdrGruppe").DefaultValue = m_Adresse.Gruppe
            m_SqlRe.DataTable.Columns("AdrNummer").DefaultValue = m_Adresse.Nummer
            m_SqlRe.DataTable.Columns("EmailTyp").DefaultValue = 0 'EmailAdresse
            m_SqlRe.DataTable.Columns("ID").DefaultValue = 0
        End If

        ' The type combo column is filled before the grid is bound, so EmailTyp values can be
        ' shown as their Bezeichnung.
        drpKopfArtBesetzen()

        bsEmailAdressen.DataSource = m_SqlRe.DataTable
        bNavEmailAdressen.BindingSource = bsEmailAdressen
        grdEmailAdressen.AutoGenerateColumns = False
        ' Clearing DataSource first makes the grid rebind even when the same BindingSource is
        ' assigned again.
        grdEmailAdressen.DataSource = Nothing
        grdEmailAdressen.DataSource = bsEmailAdressen

    End Sub

    Private Sub drpKopfArtBesetzen()
        Dim cntrl As New ControlsBesetzen
        ' Hier als DataTable und nicht als DataReader, da ansonsten ein Fehler 
        ' beim Wechsel des Focus kommt, da die Verbindung noch offen ist.
        Dim clDT As New DataTable
        Dim cl As DataGridViewComboBoxColumn
        cntrl.MakeEmailTypenDT_FürDropDown(clDT)
        ' The combo column stores EmailTyp and displays Bezeichnung from the lookup table.
        cl = grdEmailAdressen.Columns("colEmailTyp")
        With cl
            .DataSource = clDT
            .DisplayMember = "Bezeichnung"
            .ValueMember = "EmailTyp"
        End With
    End Sub

    Private Sub Form_MouseDown(sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Acts only on the right button and only when the main form and its tree exist.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Not (m_MainForm Is Nothing OrElse m_MainForm.AdrBaum Is Nothing) Then
            m_MainForm.AdrBaum.CreatePopUpMenue(Me, False)
        End If
    End Sub

    Private Sub grdHyperlinks_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEmailAdressen.CellContentClick
        Dim Pfad As String
        ' Skips the header row (index -1) and the grid's placeholder row for new entries.
        If e.RowIndex >= 0 AndAlso Not grdEmailAdressen.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex = grdEmailAdressen.Columns.Item("colBtnSendMail").Index Then
                ' The cell value is passed through NZ, and a $Daten$ placeholder is expanded
                ' before the mail is started with the address's salutation.
                Pfad = GetPfadAllgemein(NZ(grdEmailAdressen.Item("colEmail", e.RowIndex).Value))
                SendeMail(NZ(Pfad), "", m_Adresse.Briefanrede, True)
            End If
        End If
    End Sub

    Private Sub grdHyperlinks_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdEmailAdressen.CellMouseDown
        If e.RowIndex >= 0 AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
            grdEmailAdressen.SelectRow(e.RowIndex)
            Dim frm As New Quatero.Basis.Forms.PopUp(Me)
            ' Both popup items are enabled only in edit mode, i.e. while btnEnabledStatus is
            ' enabled.
            frm.AddItem("Anlegen", "Plus", AddressOf popUp_Anlegen_Click, btnEnabledStatus.Enabled)
            frm.AddItem("Löschen", "Minus", AddressOf popUp_Löschen_Click, btnEnabledStatus.Enabled)
            frm.Show()
        End If
    End Sub

    Private Sub btnEnabledStatus_EnabledChanged(sender As Object, e As EventArgs) Handles btnEnabledStatus.EnabledChanged
        ' Wenn die Editierfunktion erlaubt ist, dann werden die Spalten weiß gezeichnet,
        ' ansonsten in grau
        If btnEnabledStatus.Enabled Then
            ' Only colours change here; colID is never made writable below and keeps its designed
            ' ReadOnly setting.
            grdEmailAdressen.Columns.Item("colID").DefaultCellStyle.BackColor = Color.White
            grdEmailAdressen.Columns.Item("colEmailTyp").DefaultCellStyle.BackColor = Color.White
            grdEmailAdressen.Columns.Item("colEmail").DefaultCellStyle.BackColor = Color.White
            grdEmailAdressen.Columns.Item("colBtnSendMail").DefaultCellStyle.BackColor = Color.White
        Else
            grdEmailAdressen.Columns.Item("colID").DefaultCellStyle.BackColor = Color.LightGray
            grdEmailAdressen.Columns.Item("colEmailTyp").DefaultCellStyle.BackColor = Color.LightGray
            grdEmailAdressen.Columns.Item("colEmail").DefaultCellStyle.BackColor = Color.LightGray
            grdEmailAdressen.Columns.Item("colBtnSendMail").DefaultCellStyle.BackColor = Color.LightGray
        End If

        ' Navigator nur aktiv, wenn auch im ReadWrite Modus
        bNavEmailAdressen.Enabled = btnEnabledStatus.Enabled
        grdEmailAdressen.Columns.Item("colEmailTyp").ReadOnly = Not btnEnabledStatus.Enabled
        grdEmailAdressen.Columns.Item("colEmail").ReadOnly = Not btnEnabledStatus.Enabled
        grdEmailAdressen.Columns.Item("colBtnSendMail").ReadOnly = Not btnEnabledStatus.Enabled
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        Löschen()
    End Sub

    Private Sub Löschen()

        ' With no rows there is nothing to delete, so no prompt is shown.
        If bsEmailAdressen.Count = 0 Then
            Exit Sub
        End If

        If EvrovanMsgBox.Show("Aktuellen Datensatz wirklich löschen?",
        EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.DefaultButtonNo + EvrovanMsgBoxStyle.PictureInformation,
        "Löschen",
        "Nicht löschen",
        "AdrEmailAdressen", "Löschen", "Frage") = EvrovanMsgBoxResult.EvrovanYes Then
            ' Removes the current row from the bound DataTable only; the change reaches the main
            ' form through m_SqlRe in SetDataChangesToMain.
            bsEmailAdressen.RemoveCurrent()
            ' The row count has changed, so the delete button state is recalculated.
            setDeleteItemsEnabled()
        End If

    End Sub

    ''' <summary>
    ''' Example: with DatenPfad P, "$Daten$\list.txt" becomes "P\list.txt"; an empty name or a
    ''' missing ProgPfad returns the input unchanged.
    ''' </summary>
    Private Function GetPfadAllgemein(DateiName As String) As String
        If IsStringLeer(DateiName) OrElse App.ProgPfad Is Nothing Then
            Return DateiName
        Else
            Return DateiName.Replace("$Daten$", App.ProgPfad.DatenPfad)
        End If
    End Function

    Public Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain
        ' Commits a cell still being edited so it is in the DataTable before the handoff.
        bsEmailAdressen.EndEdit()
        If Not m_SqlRe Is Nothing Then
            m_SqlRe.DataTable = bsEmailAdressen.DataSource
            ' The main form now holds this result, and ShowAdresse can reuse it for the same
            ' address.
            m_MainForm.AdrSqlReEmailAdressen = m_SqlRe
        End If
        ' Stored together with the result; ShowAdresse compares this address's Nummer to decide
        ' whether the result may be reused.
        m_MainForm.AdrCurrentAdresse = m_Adresse
    End Sub

    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel
        ' Rebinds for the current address; whether the main form's result is reused or rows are
        ' reloaded depends on its state after the cancel.
        ShowAdresse()
    End Sub

    Protected Sub popUp_Anlegen_Click(sender As Object, e As EventArgs)
        ' The new row gets the column defaults set in ShowAdresse.
        bsEmailAdressen.AddNew()
    End Sub

    Protected Sub popUp_Löschen_Click(sender As Object, e As EventArgs)
        Löschen()
    End Sub

    Protected Sub setDeleteItemsEnabled()
        ' Keeps the navigator's delete item in line with whether any row exists.
        If bsEmailAdressen.Count = 0 Then
            BindingNavigatorDeleteItem.Enabled = False
        Else
            BindingNavigatorDeleteItem.Enabled = True
        End If
    End Sub

    Public Property Adresse As Adresse Implements IAdrDetailForm.Adresse
        Get
            Return m_Adresse
        End Get
        Set(value As Adresse)
            m_Adresse = value
        End Set
    End Property

    Public Property SqlRe As SqlConnectResult Implements IAdrDetailForm.SqlRe
        Get
            Return m_SqlRe
        End Get
        Set(value As SqlConnectResult)
            m_SqlRe = value
        End Set
    End Property

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If Not (m_MainForm Is Nothing OrElse m_MainForm.AdrBaum Is Nothing) Then
            ' Moves the main form's tree to the Kontakt detail node; btnPrev does the same for
            ' Konto.
            m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.Kontakt)
        End If
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If Not (m_MainForm Is Nothing OrElse m_MainForm.AdrBaum Is Nothing) Then
            m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.Konto)
        End If
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddNewItem.Click
        ' Adding a row is done by the navigator itself; this only updates the delete item.
        setDeleteItemsEnabled()
    End Sub

End Class
