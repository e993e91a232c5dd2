' Binds the letter and recipient records held by frmKurzBriefMain to this form's fields, fills the
' recipient from an address, keeps a salutation at the head of the editor text, and saves, prints
' and collapses the form's groups. Anlegen and BriefLaden feed rows into the two binding sources
' through DatenIn, which wires the fields only on its first call per record kind. Speichern first
' pushes the field values into the rows, then saves the letter, stamps its ID on every recipient
' row, saves those, and reloads everything from the database. Drucken always saves before
' printing, so the print works on stored data. m_AnredeImText is shared between Anlegen,
' BriefLaden and BriefanredeFormat so that a salutation the form inserted can later be found and
' swapped.
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports BelleTra.Adressen.Allgemein

''' <summary>
''' The letter window's work: binding the letter and recipient records of frmKurzBriefMain,
''' address, salutation, saving, printing through the Access host, templates and signatures.
''' </summary>
Partial Public Class frmKurzBrief

    ''' <summary>
    ''' The salutation this form last placed at the start of the editor. Nothing means no such
    ''' salutation is known, so BriefanredeFormat inserts a salutation rather than replacing one.
    ''' </summary>
    Private m_AnredeImText As String

    ''' <summary>
    ''' Loads the query into the letter (brief) or recipient record and points bs at its table.
    ''' The fields are bound on the first load only; later loads swap the data.
    ''' </summary>
    Public Sub DatenIn(strsql As String, bs As BindingSource, Optional brief As Boolean = False)
        ' The SQL string is sent unchanged on the shared connection, with no parameters, so
        ' callers must build it complete.
        DatenIn(New SqlCommand(strsql, BriefConnect.SqlConnector.GetSqlCon), bs, brief)
    End Sub

    ''' <summary>
    ''' brief chooses which record holder receives the result, SqlReBrief or SqlReUser. The fields,
    ''' however, are always bound to m_FrmKurzbriefMain's BS_Brief or BS_User, so they follow the
    ''' data only when bs is that same source.
    ''' </summary>
    Public Sub DatenIn(cmd As SqlCommand, bs As BindingSource, Optional brief As Boolean = False)
        If brief Then
            SqlReBrief = BriefConnect.SqlConnector.GetDataEdit(cmd)
            bs.DataSource = SqlReBrief.DataTable
            ' Binding the same property twice throws, so the fields are wired once. Because they
            ' are bound through the BindingSource, later loads only need to replace its
            ' DataSource.
            If Not GebundenBrief Then
                FelderBindenBrief()
                GebundenBrief = True
            End If
        Else
            SqlReUser = BriefConnect.SqlConnector.GetDataEdit(cmd)
            bs.DataSource = SqlReUser.DataTable
            If Not Gebunden Then
                FelderBinden()
                Gebunden = True
            End If
        End If
    End Sub

    Private Sub FelderBinden()
        Dim bs As BindingSource = m_FrmKurzbriefMain.BS_User
        ' With OnPropertyChanged, each keystroke is written to the row, so these columns are
        ' current even without leaving the field.
        txtAnrede.DataBindings.Add("Text", bs, "Anrede", True, DataSourceUpdateMode.OnPropertyChanged)
        txtName1.DataBindings.Add("Text", bs, "Name1", True, DataSourceUpdateMode.OnPropertyChanged)
        txtName2.DataBindings.Add("Text", bs, "Name2", True, DataSourceUpdateMode.OnPropertyChanged)
        txtzuHänden.DataBindings.Add("Text", bs, "zuHänden", True, DataSourceUpdateMode.OnPropertyChanged)
        txtStraße.DataBindings.Add("Text", bs, "Straße", True, DataSourceUpdateMode.OnPropertyChanged)
        txtPLZ.DataBindings.Add("Text", bs, "PLZ", True, DataSourceUpdateMode.OnPropertyChanged)
        txtOrt.DataBindings.Add("Text", bs, "Ort", True, DataSourceUpdateMode.OnPropertyChanged)
        txtLand.DataBindings.Add("Text", bs, "Land", True, DataSourceUpdateMode.OnPropertyChanged)
        txtKundenNr.DataBindings.Add("Text", bs, "KundenNr", True, DataSourceUpdateMode.OnPropertyChanged)
        ' This binding uses the default update mode, which writes on validation, and the text
        ' box's parseInput handles Parse. Its value therefore reaches the row only on leaving the
        ' field or through FelderSchreiben.
        Dim nbindingIhreN As New Binding("Text", bs, "IhreNachricht")
        AddHandler nbindingIhreN.Parse, AddressOf txtIhreNachricht.parseInput
        txtIhreNachricht.DataBindings.Add(nbindingIhreN)
        txtIZeichen.DataBindings.Add("Text", bs, "IhrZeichen", True, DataSourceUpdateMode.OnPropertyChanged)
        txtUserID.DataBindings.Add("Text", bs, "ID", True, DataSourceUpdateMode.OnPropertyChanged)
        txtFax.DataBindings.Add("Text", bs, "Fax", True, DataSourceUpdateMode.OnPropertyChanged)
        txtTel.DataBindings.Add("Text", bs, "Tel", True, DataSourceUpdateMode.OnPropertyChanged)
        txteMail.DataBindings.Add("Text", bs, "eMail", True, DataSourceUpdateMode.OnPropertyChanged)
        txtGruppe.DataBindings.Add("Text", bs, "KundenGr", True, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Private Sub FelderBindenBrief()
        Dim bs As BindingSource = m_FrmKurzbriefMain.BS_Brief
        Dim nbindingDatum As New Binding("Text", bs, "Datum")
        AddHandler nbindingDatum.Parse, AddressOf txtDatum.parseInput
        txtDatum.DataBindings.Add(nbindingDatum)
        txtSachbearbeiter.DataBindings.Add("Text", bs, "Sachbearbeiter", True, DataSourceUpdateMode.OnPropertyChanged)
        txtBetreff.DataBindings.Add("Text", bs, "Betreff", True, DataSourceUpdateMode.OnPropertyChanged)
        txtRegieVorgang.DataBindings.Add("Text", bs, "RegieVorgang", True, DataSourceUpdateMode.OnPropertyChanged)
        txtProjektVorgang.DataBindings.Add("Text", bs, "ProjektVorgang", True, DataSourceUpdateMode.OnPropertyChanged)
        txtBestellVorgang.DataBindings.Add("Text", bs, "BestellVorgang", True, DataSourceUpdateMode.OnPropertyChanged)
        txtID.DataBindings.Add("Text", bs, "BriefID", True, DataSourceUpdateMode.OnPropertyChanged)
        txtUZeichen.DataBindings.Add("Text", bs, "UnserZeichen", True, DataSourceUpdateMode.OnPropertyChanged)
        Dim nbindingUnsereN As New Binding("Text", bs, "UnsereNachricht")
        AddHandler nbindingUnsereN.Parse, AddressOf txtUnsereNachricht.parseInput
        txtUnsereNachricht.DataBindings.Add(nbindingUnsereN)
        ' The editor's Rtf is bound to the RTF column, but Speichern also writes RTF and RTFText
        ' directly from the editor before saving.
        EditorForm.RTBEditor.DataBindings.Add("Rtf", bs, "RTF")
    End Sub

    ''' <summary>Starts a new letter: an empty letter record with one empty recipient.</summary>
    Public Sub Anlegen()
        ' Each source gets a fresh row, which becomes current. The new letter row has no BriefID,
        ' and Speichern uses that to recognise a first save.
        m_FrmKurzbriefMain.BS_Brief.AddNew()
        m_FrmKurzbriefMain.BS_User.AddNew()
        ' The date is set on the row rather than on txtDatum, so the binding shows it and it is
        ' saved even if the field is never touched.
        CType(m_FrmKurzbriefMain.BS_Brief.Current, DataRowView)("Datum") = Date.Today
        ' Forgetting the previous salutation makes BriefanredeFormat insert the general one
        ' instead of replacing text from the last letter.
        m_AnredeImText = Nothing
        BriefanredeFormat()
    End Sub

    ''' <summary>Opens the saved letter BriefID with its first recipient.</summary>
    Public Sub BriefLaden(ByVal BriefID As Integer)
        ' gedrucktam is loaded with the record although no field shows it, so the row carries the
        ' value the database holds.
        Dim cmd As New SqlCommand("SELECT BriefID,Sachbearbeiter,Betreff,RTFText,Datum,RegieVorgang,ProjektVorgang,BestellVorgang,RTF,gedrucktam,UnserZeichen,UnsereNachricht FROM KurzBriefBrief WHERE BriefID = @BriefID", BriefConnect.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@BriefID", BriefID)
        DatenIn(cmd, m_FrmKurzbriefMain.BS_Brief, True)
        ' Every recipient row of the letter is loaded. The fields show the current row, which is
        ' the first one after loading.
        cmd = New SqlCommand("SELECT ID,KundenNr,BriefId,Anrede,Name1,Name2,Name3,zuHänden,Straße,PLZ,Ort,Land,IhrZeichen,IhreNachricht,Fax,Tel,eMail,KundenGr FROM KurzBriefUser WHERE BriefId = @BriefID", BriefConnect.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@BriefID", BriefID)
        DatenIn(cmd, m_FrmKurzbriefMain.BS_User, False)
        ' A loaded letter is treated as unedited: the salutation marker and all change flags are
        ' reset.
        m_AnredeImText = Nothing
        EditorForm.propVerändert = False
        TextWurdeGeaendert = False
        verändert = False
    End Sub

    ''' <summary>
    ''' Fills the recipient from the address Nummer of the group chosen in CBGruppe (Kunde,
    ''' Personal, Lieferanten); the salutation of the address opens the letter.
    ''' </summary>
    Public Sub Adr_Suchen(ByVal AdrNr As Integer, ByVal AdrGr As Integer)
        ' The group number is cast to AdrGruppe, and Nachlesen reads the address before its
        ' properties are copied.
        Dim adr As New Adresse(AdrNr, CType(AdrGr, AdrGruppe))
        adr.Nachlesen()
        ' Every address field of the current recipient row is overwritten, including KundenNr and
        ' KundenGr, so a later list filtered by address finds this letter.
        Dim row As DataRowView = CType(m_FrmKurzbriefMain.BS_User.Current, DataRowView)
        row("Anrede") = adr.Anrede
        row("Name1") = adr.Name1
        row("Name2") = adr.Name2
        row("zuHänden") = adr.zuHänden
        row("Straße") = adr.Strasse
        row("PLZ") = adr.PLZ
        row("Ort") = adr.Ort
        row("Land") = adr.Land
        row("eMail") = adr.eMail
        row("Fax") = adr.Fax
        row("Tel") = adr.Telefon
        row("KundenNr") = adr.Nummer
        row("KundenGr") = AdrGr
        ' Forces the bound text boxes to reread the row, so the values written through the row
        ' view show at once.
        m_FrmKurzbriefMain.BS_User.ResetCurrentItem()
        m_Briefanrede = adr.Briefanrede
        BriefanredeFormat()
    End Sub

    ''' <summary>
    ''' Index 1 maps to Personal and 2 to Lieferant. Index 0, and -1 when nothing is chosen, fall
    ''' back to Kunde.
    ''' </summary>
    Private Function GewaehlteGruppe() As AdrGruppe
        Select Case CBGruppe.SelectedIndex
            Case 1 : Return AdrGruppe.Personal
            Case 2 : Return AdrGruppe.Lieferant
            Case Else : Return AdrGruppe.Kunde
        End Select
    End Function

    ''' <summary>
    ''' The letter opens with the address's salutation, or the general one without it. A
    ''' salutation this form put in before is replaced, the rest of the text stays.
    ''' </summary>
    Private Sub BriefanredeFormat()
        ' When m_Briefanrede is empty by UtilString.IsStringLeer, the general salutation of 30
        ' characters is used.
        Dim anrede As String = If(UtilString.IsStringLeer(m_Briefanrede), "Sehr geehrte Damen und Herren,", m_Briefanrede)
        Dim rtb As RichTextBox = EditorForm.RTBEditor
        ' Example: the form put "Sehr geehrte Damen und Herren," at the start. Then characters 0
        ' to 29 are selected and replaced by the new salutation, and the two line feeds and the
        ' body after them stay.
        If m_AnredeImText IsNot Nothing AndAlso rtb.Text.StartsWith(m_AnredeImText) Then
            rtb.Select(0, m_AnredeImText.Length)
            rtb.SelectedText = anrede
        ElseIf Not rtb.Text.StartsWith(anrede) Then
            rtb.Select(0, 0)
            rtb.SelectedText = anrede & vbLf & vbLf
        End If
        ' Remembered so the next call can find and swap exactly this text.
        m_AnredeImText = anrede
        BriefanredeDa = True
    End Sub

    ''' <summary>
    ''' Saves the letter, then its recipient under the letter's ID, and reads both back.
    ''' </summary>
    Public Sub Speichern()
        ' Bindings that write only on validation would otherwise lose a value still being typed.
        ' This must come before EndEdit.
        FelderSchreiben(Me)
        Dim briefRow As DataRowView = CType(m_FrmKurzbriefMain.BS_Brief.Current, DataRowView)
        If IsDBNull(briefRow("Datum")) Then briefRow("Datum") = Date.Today
        briefRow("RTF") = EditorForm.RTBEditor.Rtf
        briefRow("RTFText") = EditorForm.RTBEditor.Text
        ' Commits the pending edit of the current row so that the save sees its changes.
        m_FrmKurzbriefMain.BS_Brief.EndEdit()
        SqlReBrief.DataTable = m_FrmKurzbriefMain.BS_Brief.DataSource
        ' If the letter cannot be saved, the recipients are not saved either, because they would
        ' have no letter ID to point to.
        If Not SqlReBrief.SaveChanges() Then Exit Sub

        Dim briefID As Integer
        ' A new letter row may still lack its ID after the save; in that case the ID is read from
        ' the server with SELECT @@IDENTITY. A letter that was already stored keeps its own ID.
        If IsDBNull(briefRow("BriefID")) Then
            briefID = CInt(BriefConnect.SqlConnector.GetOneValue(New SqlCommand("SELECT @@IDENTITY", BriefConnect.SqlConnector.GetSqlCon)))
        Else
            briefID = CInt(briefRow("BriefID"))
        End If

        m_FrmKurzbriefMain.BS_User.EndEdit()
        ' Deleted rows are skipped because their fields cannot be read. The Equals test leaves
        ' rows that already carry the ID unmodified.
        For Each userRow As DataRow In CType(m_FrmKurzbriefMain.BS_User.DataSource, DataTable).Rows
            If userRow.RowState <> DataRowState.Deleted AndAlso Not Equals(userRow("BriefId"), briefID) Then userRow("BriefId") = briefID
        Next
        SqlReUser.DataTable = m_FrmKurzbriefMain.BS_User.DataSource
        SqlReUser.SaveChanges()

        SuchWertGridNeu = briefID
        ' Reloading replaces the rows with what the database now holds, including the new ID, and
        ' resets the change flags.
        BriefLaden(briefID)
        m_FrmKurzbriefMain.GridBriefeLaden()
    End Sub

    ''' <summary>Writes what the fields show into their records, as leaving each field would.</summary>
    Private Shared Sub FelderSchreiben(ByVal parent As Control)
        ' Recurses through every nested control, and WriteValue pushes each bound value into its
        ' row whatever the binding's update mode.
        For Each c As Control In parent.Controls
            For Each b As Binding In c.DataBindings
                b.WriteValue()
            Next
            FelderSchreiben(c)
        Next
    End Sub

    ''' <summary>
    ''' SpeichernClick is True only while Speichern runs; if Speichern throws, it stays True.
    ''' </summary>
    Public Sub InDBSpeichern()
        SpeichernClick = True
        Speichern()
        SpeichernClick = False
    End Sub

    ''' <summary>
    ''' Prints or previews the letter through the Access host's macro KurzBrief_Drucken, after
    ''' saving it, with the number of its recipients.
    ''' </summary>
    Public Sub Drucken(ByVal Vorschau As Boolean)
        InDBSpeichern()
        ' An empty txtID after saving means the letter has no ID, so nothing is printed.
        If UtilString.IsStringLeer(txtID.Text) Then Exit Sub
        ' The number of recipient rows stored for the letter is passed to the macro.
        Dim cmd As New SqlCommand("SELECT COUNT(BriefID) FROM KurzBriefUser WHERE BriefID = @BriefID", BriefConnect.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@BriefID", CInt(txtID.Text))
        Dim anzahl As Integer = CInt(BriefConnect.SqlConnector.GetOneValue(cmd))
        ' In test mode only a message appears, but a non-preview call still stamps the print date
        ' below.
        If App.IsTest Then
            MsgBox("Access starten!")
        Else
            Me.Cursor = Cursors.WaitCursor
            ' No archive in the book trade: arch is False.
            App.AccessApplication.Run("KurzBrief_Drucken", txtID.Text, cmbVorlage.SelectedIndex, Vorschau, anzahl, False, txtUserID.Text)
            Me.Cursor = Cursors.Default
        End If
        ' Only real printing stamps gedrucktam; a preview leaves it unchanged.
        If Not Vorschau Then
            cmd = New SqlCommand("UPDATE KurzBriefBrief SET gedrucktam = @GedrucktAm WHERE BriefID = @BriefID", BriefConnect.SqlConnector.GetSqlCon)
            cmd.Parameters.AddWithValue("@GedrucktAm", Date.Now)
            cmd.Parameters.AddWithValue("@BriefID", CInt(txtID.Text))
            cmd.ExecuteNonQuery()
            ' Read back, as 003's setGedruckAM does (RefreshFelder): the adapter compares gedrucktam when the letter is saved again.
            BriefLaden(CInt(txtID.Text))
        End If
    End Sub

    ''' <summary>
    ''' Locking sets bearbeiten to False and labels both buttons "Bearbeiten". FunktionTyp then
    ''' decides whether the next cmdFunktionen click saves.
    ''' </summary>
    Private Sub FelderSperren(ByVal sperren As Boolean)
        bearbeiten = Not sperren
        For Each t As TextBoxBase In New TextBoxBase() {txtAnrede, txtKundenNr, txtName1, txtName2, txtzuHänden, txtStraße, txtLand, txtPLZ, txtOrt,
                txtUZeichen, txtIZeichen, txtUnsereNachricht, txtIhreNachricht, txtSachbearbeiter, txtDatum, txtBetreff, txtFax, txtTel, txteMail,
                txtRegieVorgang, txtBestellVorgang, txtProjektVorgang}
            t.ReadOnly = sperren
        Next
        EditorForm.RTBEditorReadOnly(sperren)
        CBSachbearbeiter.Enabled = Not sperren
        CBGruppe.Enabled = Not sperren
        cmdBearbeiten.Text = If(sperren, "Bearbeiten", "Ansehen")
        FunktionTyp = If(sperren, cmdFunktionenTyp.FunktionBearbeiten, cmdFunktionenTyp.FunktionSpeichern)
        cmdFunktionen.Text = If(sperren, "Bearbeiten", "Speichern")
    End Sub

    ''' <summary>Switches between viewing and editing.</summary>
    Public Sub FelderBearbeiten()
        ' Toggles the mode. When bearbeiten is True, FelderSperren(True) locks the fields and sets
        ' it to False; the next call unlocks them again.
        FelderSperren(bearbeiten)
    End Sub

#Region " Ereignisse "

    Private Sub cmdAdrSuchen_Click(sender As Object, e As EventArgs) Handles cmdAdrSuchen.Click
        ' The number is checked before CInt, so an empty or non-numeric entry never reaches
        ' Adr_Suchen.
        If UtilString.IsStringLeer(txtKundenNr.Text) OrElse Not IsNumeric(txtKundenNr.Text) Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Bitte eine Adressnummer eingeben!")
            Exit Sub
        End If
        Adr_Suchen(CInt(txtKundenNr.Text), GewaehlteGruppe())
    End Sub

    Private Sub cmdSpeichern_Click(sender As Object, e As EventArgs) Handles cmdSpeichern.Click
        InDBSpeichern()
    End Sub

    Private Sub cmdBearbeiten_Click(sender As Object, e As EventArgs) Handles cmdBearbeiten.Click
        FelderBearbeiten()
    End Sub

    ''' <summary>Editing saves on the second click and locks the fields again.</summary>
    Private Sub cmdFunktionen_Click(sender As Object, e As EventArgs) Handles cmdFunktionen.Click
        ' In editing mode FunktionTyp is FunktionSpeichern, so the click saves and then locks the
        ' fields. In viewing mode it only unlocks them.
        If FunktionTyp = cmdFunktionenTyp.FunktionSpeichern Then InDBSpeichern()
        FelderBearbeiten()
    End Sub

    Private Sub cmdDrucken_Click(sender As Object, e As EventArgs) Handles cmdDrucken.Click
        Drucken(False)
    End Sub

    Private Sub cmdVorschau_Click(sender As Object, e As EventArgs) Handles cmdVorschau.Click
        Drucken(True)
    End Sub

    Private Sub cmdVorlage_Click(sender As Object, e As EventArgs) Handles cmdVorlage.Click
        Using f As New frmKurzBriefVorlagen
            f.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>The letter's print template (form 6810 of the letter program), the one printing uses, in the Access host's print wizard.</summary>
    Private Sub cmdEditBriefVorlage_Click(sender As Object, e As EventArgs) Handles cmdEditBriefVorlage.Click
        ' cmbVorlage.SelectedIndex is passed just as in Drucken, so the template edited here is
        ' the one that is printed.
        If App.IsTest Then MsgBox("Access starten!") Else App.AccessApplication.Run("OpenDruckenWizzard", 6810, cmbVorlage.SelectedIndex)
    End Sub

    Private Sub cmdSignatur_Click(sender As Object, e As EventArgs) Handles cmdSignatur.Click
        Using f As New frmKurzBriefSignatur(UserID)
            f.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>The text templates are listed when the list is opened.</summary>
    Private Sub ComboBoxVorlage_Click(sender As Object, e As EventArgs) Handles ComboBoxVorlage.Click
        ' The list is reloaded on every click, so templates changed in frmKurzBriefVorlagen appear
        ' the next time it is opened.
        ComboBoxVorlage.DataSource = BriefConnect.SqlConnector.GetData("SELECT ID, Bezeichnung, Vorlagetexte, Betreff FROM KurzBriefVorlageTexte ORDER BY Sort, Bezeichnung")
        ComboBoxVorlage.DisplayMember = "Bezeichnung"
        ComboBoxVorlage.ValueMember = "ID"
    End Sub

    ''' <summary>A chosen template is appended to the text; its subject fills an empty one.</summary>
    Private Sub ComboBoxVorlage_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBoxVorlage.SelectionChangeCommitted
        ' With a DataTable as data source, the item is a DataRowView. Anything else is ignored.
        Dim row As DataRowView = TryCast(ComboBoxVorlage.SelectedItem, DataRowView)
        If row Is Nothing Then Exit Sub
        TextAnhaengen(UtilString.NZ(row("Vorlagetexte")))
        If UtilString.IsStringLeer(txtBetreff.Text) Then txtBetreff.Text = UtilString.NZ(row("Betreff"))
    End Sub

    ''' <summary>The signatures of the user are listed when the list is opened.</summary>
    Private Sub CBSignatur_Click(sender As Object, e As EventArgs) Handles CBSignatur.Click
        Dim cmd As New SqlCommand("SELECT ID, Bezeichnung, Signaturtext FROM KurzBriefSignaturen WHERE UserID = @UserID", BriefConnect.SqlConnector.GetSqlCon)
        ' Without a current user ID, UtilInt.NZ falls back to 0.
        cmd.Parameters.AddWithValue("@UserID", UtilInt.NZ(ZugriffRecht.GetCurrentUserID(), 0))
        CBSignatur.DataSource = BriefConnect.SqlConnector.GetData(cmd)
        CBSignatur.DisplayMember = "Bezeichnung"
        CBSignatur.ValueMember = "ID"
    End Sub

    Private Sub CBSignatur_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CBSignatur.SelectionChangeCommitted
        Dim row As DataRowView = TryCast(CBSignatur.SelectedItem, DataRowView)
        If row IsNot Nothing Then TextAnhaengen(UtilString.NZ(row("Signaturtext")))
    End Sub

    Private Sub TextAnhaengen(ByVal strAppend As String)
        With EditorForm.RTBEditor
            ' The editor's Rtf is rebuilt with the string appended, and the caret is moved to the
            ' end of the text.
            .Rtf = frmRTF.AppendString(.Rtf, strAppend)
            .SelectionStart = .Text.Length
        End With
    End Sub

    ''' <summary>The clerks (the staff addresses) are listed when the list is entered.</summary>
    Private Sub CBSachbearbeiter_Enter(sender As Object, e As EventArgs) Handles CBSachbearbeiter.Enter
        ' The list is loaded only on the first entry. The typed text is saved and restored because
        ' setting DataSource changes what the box shows.
        If CBSachbearbeiter.DataSource IsNot Nothing Then Exit Sub
        Dim text As String = CBSachbearbeiter.Text
        CBSachbearbeiter.DataSource = BriefConnect.SqlConnector.GetData("SELECT Nummer, SuchName FROM Adressen WHERE Gruppe = 4")
        CBSachbearbeiter.DisplayMember = "SuchName"
        CBSachbearbeiter.ValueMember = "Nummer"
        CBSachbearbeiter.Text = text
    End Sub

    Private Sub Feld_Enter(sender As Object, e As EventArgs) Handles txtAnrede.Enter, txtBetreff.Enter, txtDatum.Enter, txtIZeichen.Enter, txtIhreNachricht.Enter,
            txtLand.Enter, txtName1.Enter, txtName2.Enter, txtOrt.Enter, txtPLZ.Enter, txtSachbearbeiter.Enter, txtStraße.Enter, txtUZeichen.Enter,
            txtUnsereNachricht.Enter, txtzuHänden.Enter
        ' The text on entering is kept so that Feld_Leave can tell whether the field was changed.
        TextEnter = CType(sender, Control).Text
    End Sub

    ''' <summary>A field left with another text than it was entered with marks the letter changed.</summary>
    Private Sub Feld_Leave(sender As Object, e As EventArgs) Handles txtAnrede.Leave, txtBetreff.Leave, txtDatum.Leave, txtIZeichen.Leave, txtIhreNachricht.Leave,
            txtLand.Leave, txtName1.Leave, txtName2.Leave, txtOrt.Leave, txtPLZ.Leave, txtSachbearbeiter.Leave, txtStraße.Leave, txtUZeichen.Leave,
            txtUnsereNachricht.Leave, txtzuHänden.Leave
        TextLeave = CType(sender, Control).Text
        ' Only the listed fields set verändert here. Retyping the same text counts as unchanged.
        If TextEnter <> TextLeave Then verändert = True
    End Sub

    ''' <summary>The zoom follows the slider once the user has taken it, and is kept.</summary>
    Private Sub Zoom_MouseDown(sender As Object, e As MouseEventArgs) Handles Zoom.MouseDown
        ' ValueChanged also fires when code sets Value, so changes are ignored until the user
        ' presses on the slider.
        AllowZoom = True
    End Sub

    Private Sub Zoom_ValueChanged(sender As Object, e As EventArgs) Handles Zoom.ValueChanged
        If Not AllowZoom Then Exit Sub
        ' Dividing in VB yields a Double, so a slider value of 150 gives a zoom factor of 1.5,
        ' which is also saved.
        EditorForm.ZoomFaktor = Zoom.Value / 100
        RegistryDouble.SaveSetting(RegistrySection.BriefKopf, "ZoomFaktor", Zoom.Value / 100)
    End Sub

    Private Sub AdrHeaderLabel_Click(sender As Object, e As EventArgs) Handles AdrHeaderLabel.Click, cmdAusblenden.Click
        lbl1Click()
    End Sub

    Private Sub ZoomHeaderLabel_Click(sender As Object, e As EventArgs) Handles ZoomHeaderLabel.Click, cmdAusblenden2.Click
        lbl2Click()
    End Sub

#End Region

    ''' <summary>
    ''' Collapses the address group to its header (17 pixels), the group below and the editor
    ''' taking the room, or opens it again; the state is kept.
    ''' </summary>
    Private Sub lbl1Click()
        ' AdrBoxState 0 means open. Example: a group 120 high shrinks to 17, so the group below
        ' and the editor move up by 103 and the editor grows by 103.
        If AdrBoxState = 0 Then
            klappenSize1 = GBoxAdr.Height
            GBoxAdr.Height = 17
            AdrHeaderLabel.Text = "+"
            GBoxZ.Top -= (klappenSize1 - 17)
            GBoxEditor.Top -= (klappenSize1 - 17)
            GBoxEditor.Height += (klappenSize1 - 17)
            ' The collapsed header shows the non-empty address parts joined by commas.
            GBoxAdr.Text = String.Join(", ", New String() {txtName1.Text, txtName2.Text, txtzuHänden.Text, txtStraße.Text, txtPLZ.Text, txtOrt.Text}.Where(Function(s) s <> ""))
            AdrBoxState = 1
            RegistryBool.SaveSetting(RegistrySection.BriefKopf, "GBoxAdrVis", True)
            RegistryDouble.SaveSetting(RegistrySection.BriefKopf, "GBoxAdrHeight", klappenSize1)
        Else
            ' Reopening uses the height stored at collapse and reverses the same offsets.
            GBoxAdr.Height = klappenSize1
            AdrHeaderLabel.Text = "-"
            GBoxZ.Top += (klappenSize1 - 17)
            GBoxEditor.Top += (klappenSize1 - 17)
            GBoxEditor.Height -= (klappenSize1 - 17)
            GBoxAdr.Text = " "
            AdrBoxState = 0
            RegistryBool.SaveSetting(RegistrySection.BriefKopf, "GBoxAdrVis", False)
        End If
    End Sub

    ''' <summary>The same for the group of signs, dates and subject; only the editor lies below.</summary>
    Private Sub lbl2Click()
        ' ZoomBoxState 0 means open. The collapsed header shows the subject, and the editor alone
        ' takes the freed height.
        If ZoomBoxState = 0 Then
            klappenSize2 = GBoxZ.Height
            GBoxZ.Height = 17
            ZoomHeaderLabel.Text = "+"
            GBoxEditor.Top -= (klappenSize2 - 17)
            GBoxEditor.Height += (klappenSize2 - 17)
            GBoxZ.Text = txtBetreff.Text
            ZoomBoxState = 1
            RegistryBool.SaveSetting(RegistrySection.BriefKopf, "GBoxZVis", True)
            RegistryDouble.SaveSetting(RegistrySection.BriefKopf, "GBoxZHeight", klappenSize2)
        Else
            GBoxZ.Height = klappenSize2
            ZoomHeaderLabel.Text = "-"
            GBoxEditor.Top += (klappenSize2 - 17)
            GBoxEditor.Height -= (klappenSize2 - 17)
            GBoxZ.Text = " "
            ZoomBoxState = 0
            RegistryBool.SaveSetting(RegistrySection.BriefKopf, "GBoxZVis", False)
        End If
    End Sub

End Class
