' Shows and edits the twelve user-defined selection fields of one address, stored per address
' group and number in the AdressenUserdef table. Loading reads the field captions and the distinct
' values already used in the group into the combo boxes, then binds the combos to an editable
' result set through bsSelektion. SetDataChangesToMain hands pending edits to the main form, and
' ShowAdresse reuses that cached result for the same address in edit or create mode, so unsaved
' input survives reloading. A commit in the header form's subgroup combo reloads captions and
' value lists for the new group and keeps the typed values.
Imports Quatero.Basis.Forms
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Imports BelleTra.Adressen.Allgemein


Public Class AdrDetailsSelektion
    Inherits EvrovanForm
    Implements IAdrDetailForm
    Private m_Adresse As Adresse
    Private m_MainForm As AdrMain
    ''' <summary>
    ''' Editable result whose DataTable backs bsSelektion. It is either queried fresh or taken over
    ''' from the main form's AdrSqlReSelektion.
    ''' </summary>
    Private m_SqlRe As Quatero.Basis.Datenbank.SqlConnectResult
    ''' <summary>
    ''' This group, not m_Adresse.Gruppe, drives the caption and value-list queries. After a
    ''' subgroup change in the header form the two can differ.
    ''' </summary>
    Private m_UnterGruppe As Integer        '//Wird hier gesetzt, damit die Userdef-Combo richtig gefüllt wird.
    ''' <summary>
    ''' Stays Nothing when the main form's header holder contains another form type. Subgroup
    ''' changes are then not observed.
    ''' </summary>
    Private m_KopfForm As AdrDetailsKopf

#Region "Eigenschaften"
    Public Property Adresse() As Adresse Implements IAdrDetailForm.Adresse
        Get
            Return m_Adresse
        End Get
        Set(ByVal value As Adresse)
            m_Adresse = value
        End Set
    End Property

    Public Property SqlRe() As Quatero.Basis.Datenbank.SqlConnectResult Implements IAdrDetailForm.SqlRe
        Get
            Return m_SqlRe
        End Get
        Set(ByVal value As Quatero.Basis.Datenbank.SqlConnectResult)
            m_SqlRe = value
        End Set
    End Property

#End Region


#Region "Konstruktor"
    ''' <summary>
    ''' Nachlesen runs before the group is read, so m_UnterGruppe starts from the reloaded address.
    ''' </summary>
    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        MyBase.New()
        InitializeComponent()

        Me.EvrovanFormAutoBackColorEnabled = False

        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormMouseDownEnabled = True
        ' Right-clicks on the form are routed to Form_MouseDown, which opens the tree's popup
        ' menu.
        Me.EvrovanFormMouseDownOption.MouseDownEvent = New System.Windows.Forms.MouseEventHandler(AddressOf Me.Form_MouseDown)
        Me.BackColor = Color.Transparent

        m_Adresse = nAdresse
        m_MainForm = nMainForm

        Me.m_MainForm.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.AdressenSelektion
        m_Adresse.Nachlesen()
        m_KopfForm = TryCast(m_MainForm.SubFormHolderKopf.SubForm, AdrDetailsKopf)
        If m_KopfForm IsNot Nothing Then
            ' Assigning the WithEvents field attaches the SelectionChangeCommitted handler below
            ' to the header combo.
            m_KopfFormUntergruppenCombo = m_KopfForm.cmbUnterGruppe
        End If
        m_UnterGruppe = m_Adresse.Gruppe
    End Sub
#End Region

#Region "Eignes Form Loading"
    ''' <summary>
    ''' ShowAdresse without an argument keeps the address passed to the constructor.
    ''' </summary>
    Private Sub AdrDetailsSelektion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadFormular()
        ShowAdresse()
    End Sub

    ''' <summary>
    ''' Closing pushes the current edits to the main form so they can be picked up again when the
    ''' form is reopened.
    ''' </summary>
    Private Sub AdrDetailsSelektion_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetDataChangesToMain()
    End Sub
#End Region

#Region "Navigieren"
    ''' <summary>
    ''' Captions are cleared first, so fields without a caption row for the group stay blank. Each
    ''' caption row with Nummer n fills cmbUserdefn and lblUserdefn, looked up by name inside
    ''' grpSelektion; for example, Nummer 3 fills cmbUserdef3 and lblUserdef3. Combos whose number
    ''' has no caption row keep their previous list.
    ''' </summary>
    Private Sub LoadFormular()
        Me.Cursor = Cursors.WaitCursor

        BeschriftungsFelderLeeren()

        ''Alle Beschriftungen der Userdef-Felder laden und Combo befüllen
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData("SELECT Nummer, Bezeichnung " & _
                                                 "FROM AdressenUserdefBezeichnung " & _
                                                 " WHERE Gruppe=" & m_UnterGruppe, False)

        Dim r As DataRow
        For Each r In dt.Rows
            Dim nUserdef As Integer = UtilInt.NZ(r.Item("Nummer"))
            LoadUserDefCombo(nUserdef)
            Dim lbl As Label = TryCast(Me.Controls("grpSelektion").Controls("lblUserdef" & nUserdef), Label)
            If lbl IsNot Nothing Then
                lbl.Text = UtilString.NZ(r.Item("Bezeichnung"))
            End If
        Next

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The list always starts with a NULL row so an empty choice exists. When AnsichtStatus is 0,
    ''' that row is the only entry. Otherwise the list adds the sorted, distinct, non-null values of
    ''' column UserdefN from all addresses of the current group; for example, UserdefID 5 reads
    ''' Userdef5.
    ''' </summary>
    Private Sub LoadUserDefCombo(ByVal UserdefID As Integer)
        Dim sql As String = "SELECT NULL As FeldN "
        If m_MainForm IsNot Nothing AndAlso m_MainForm.AnsichtStatus <> 0 Then
            sql = sql & " UNION ALL SELECT DISTINCT AdressenUserdef.Userdef" & UserdefID & " AS FeldN " & _
                        " FROM AdressenUserdef INNER JOIN Adressen " & _
                        " ON  AdressenUserdef.AdrGruppe=Adressen.Gruppe AND AdressenUserdef.AdrNummer=Adressen.Nummer " & _
                        " WHERE(AdressenUserdef.Userdef" & UserdefID & " Is Not Null And Adressen.Gruppe=" & m_UnterGruppe & ") " & _
                        " ORDER BY FeldN"
        End If

        Dim cmbTemp As Quatero.Controls.EvrovanComboBox = TryCast(Me.Controls("grpSelektion").Controls("cmbUserdef" & UserdefID), Quatero.Controls.EvrovanComboBox)

        If cmbTemp IsNot Nothing Then
            cmbTemp.SetDataSourceFast(AdrConnect.SqlConnector.GetData(sql, False))
        End If

    End Sub

    Private Sub ShowAdresse()
        ShowAdresse(Nothing)
    End Sub

    ''' <summary>
    ''' When the same address number is shown again during editing or creating, the current edits
    ''' are flushed to the main form first, so the cached result checked below is up to date.
    ''' </summary>
    Public Sub ShowAdresse(ByVal nAdresse As Adresse) Implements IAdrDetailForm.ShowAdresse
        If m_Adresse IsNot Nothing AndAlso _
            nAdresse IsNot Nothing AndAlso _
            (m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten OrElse _
             m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Anlegen) AndAlso _
            nAdresse.Nummer = m_Adresse.Nummer Then
            SetDataChangesToMain()
        End If

        If nAdresse IsNot Nothing Then
            m_Adresse = nAdresse
        End If
        m_Adresse.Nachlesen()
        If nAdresse IsNot Nothing Then
            m_UnterGruppe = nAdresse.Gruppe
        End If
        LoadFormular()

        ' The main form's cached result is reused only when its address has the same Nummer as the
        ' current one and the view is in edit or create mode. Otherwise the row is read from the
        ' database.
        If m_MainForm.AdrCurrentAdresse IsNot Nothing AndAlso _
            m_MainForm.AdrSqlReSelektion IsNot Nothing AndAlso _
            m_MainForm.AdrCurrentAdresse.Nummer = m_Adresse.Nummer AndAlso _
           (m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten OrElse _
            m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Anlegen) Then

            'Vorhandene Daten laden, weil Daten schon bearbeitet wurden!
            m_SqlRe = m_MainForm.AdrSqlReSelektion
        Else
            'Laden des Datensatzes
            m_SqlRe = AdrConnect.SqlConnector.GetDataEdit( _
                "SELECT *" & _
                " FROM AdressenUserdef" & _
                " WHERE AdrNummer=" & m_Adresse.Nummer & " AND AdrGruppe=" & m_Adresse.Gruppe)

            'Wenn kein Datensatz existiert, wird ein Leersatz hinzugefügt.
            If m_SqlRe.DataTable.Rows.Count <= 0 Then
                ' An empty row is inserted and the query repeated, so the bindings get a row to
                ' edit.
                m_Adresse.AnlegenSelektionLeerSatz()
                m_SqlRe = AdrConnect.SqlConnector.GetDataEdit( _
                    "SELECT *" & _
                    " FROM AdressenUserdef" & _
                    " WHERE AdrNummer=" & m_Adresse.Nummer & " AND AdrGruppe=" & m_Adresse.Gruppe)
            End If
        End If

        'Bind to Datasource
        bsSelektion.DataSource = m_SqlRe.DataTable

        'Bindings erstellen
        If cmbUserdef1.DataBindings.Count <= 0 Then
            ' Bindings are created once, with cmbUserdef1 serving as the marker. Later calls only
            ' swap bsSelektion.DataSource.
            cmbUserdef1.DataBindings.Add("Text", bsSelektion, "Userdef1")
            cmbUserdef2.DataBindings.Add("Text", bsSelektion, "Userdef2")
            cmbUserdef3.DataBindings.Add("Text", bsSelektion, "Userdef3")
            cmbUserdef4.DataBindings.Add("Text", bsSelektion, "Userdef4")
            cmbUserdef5.DataBindings.Add("Text", bsSelektion, "Userdef5")
            cmbUserdef6.DataBindings.Add("Text", bsSelektion, "Userdef6")
            cmbUserdef7.DataBindings.Add("Text", bsSelektion, "Userdef7")
            cmbUserdef8.DataBindings.Add("Text", bsSelektion, "Userdef8")
            cmbUserdef9.DataBindings.Add("Text", bsSelektion, "Userdef9")
            cmbUserdef10.DataBindings.Add("Text", bsSelektion, "Userdef10")
            ' Fields 11 and 12 are shown as dd.MM.yyyy, written back on validation, and a null
            ' value is shown as an empty string.
            cmbUserdef11.DataBindings.Add("Text", bsSelektion, "Userdef11", True, DataSourceUpdateMode.OnValidation, "", "dd.MM.yyyy")
            cmbUserdef12.DataBindings.Add("Text", bsSelektion, "Userdef12", True, DataSourceUpdateMode.OnValidation, "", "dd.MM.yyyy")

        End If
        ' Makes the combos re-read the values from the new data source; False means the schema did
        ' not change.
        bsSelektion.ResetBindings(False)

    End Sub

    Private WithEvents m_KopfFormUntergruppenCombo As ComboBox
    Private Sub m_KopfFormUntergruppenCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_KopfFormUntergruppenCombo.SelectionChangeCommitted
        ' Commits while the form is hidden are ignored and leave m_UnterGruppe unchanged.
        If Not Me.Visible Then
            Return
        End If
        If m_KopfFormUntergruppenCombo IsNot Nothing AndAlso m_KopfFormUntergruppenCombo.SelectedValue IsNot Nothing Then


            ' Only the group used for captions and value lists changes here. m_Adresse and its
            ' Gruppe stay as they are.
            m_UnterGruppe = CInt(m_KopfFormUntergruppenCombo.SelectedValue)

            'Wert der Combo für die neue Adresse merken!
            'Da in der LoadFormular-Methode das DataSource der Combo neu erzeugt wird, muss dessen Wert auf jeden Fall wieder
            'gesetzt werden.
            Dim sel As New AdrSelektion
            sel.AdrGruppe = Me.m_Adresse.Gruppe
            sel.AdrNummer = Me.m_Adresse.Nummer
            sel.Userdef1 = cmbUserdef1.Text
            sel.Userdef2 = cmbUserdef2.Text
            sel.Userdef3 = cmbUserdef3.Text
            sel.Userdef4 = cmbUserdef4.Text
            sel.Userdef5 = cmbUserdef5.Text
            sel.Userdef6 = cmbUserdef6.Text
            sel.Userdef7 = cmbUserdef7.Text
            sel.Userdef8 = cmbUserdef8.Text
            sel.Userdef9 = cmbUserdef9.Text
            sel.Userdef10 = cmbUserdef10.Text
            sel.Userdef11 = cmbUserdef11.Text
            sel.Userdef12 = cmbUserdef12.Text

            ' Reloads captions and value lists for the new group. The snapshot taken above is
            ' written back to the combos afterwards.
            LoadFormular()


            'Wert der Combo für die neue Adresse wieder setzen
            cmbUserdef1.Text = sel.Userdef1
            cmbUserdef2.Text = sel.Userdef2
            cmbUserdef3.Text = sel.Userdef3
            cmbUserdef4.Text = sel.Userdef4
            cmbUserdef5.Text = sel.Userdef5
            cmbUserdef6.Text = sel.Userdef6
            cmbUserdef7.Text = sel.Userdef7
            cmbUserdef8.Text = sel.Userdef8
            cmbUserdef9.Text = sel.Userdef9
            cmbUserdef10.Text = sel.Userdef10
            cmbUserdef11.Text = sel.Userdef11
            cmbUserdef12.Text = sel.Userdef12


        End If
    End Sub


    ''' <summary>
    ''' Only a right-click acts, and only when the main form and its AdrBaum exist.
    ''' </summary>
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'Wenn Rechtsklick, Kontextmenü aufrufen
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If m_MainForm IsNot Nothing AndAlso m_MainForm.AdrBaum IsNot Nothing Then
                m_MainForm.AdrBaum.CreatePopUpMenue(Me, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives every caption a blank start before LoadFormular sets the captions the current group
    ''' defines.
    ''' </summary>
    Private Sub BeschriftungsFelderLeeren()
        lblUserdef1.Text = ""
        lblUserdef2.Text = ""
        lblUserdef3.Text = ""
        lblUserdef4.Text = ""
        lblUserdef5.Text = ""
        lblUserdef6.Text = ""
        lblUserdef7.Text = ""
        lblUserdef8.Text = ""
        lblUserdef9.Text = ""
        lblUserdef10.Text = ""
        lblUserdef11.Text = ""
        lblUserdef12.Text = ""
    End Sub
#End Region

#Region "Schnittstelle IAdrDetailsForm"
    ''' <summary>
    ''' EndEdit commits the values still pending in the controls into the current DataTable row
    ''' before the result and the address are handed to the main form. No database write happens in
    ''' this method.
    ''' </summary>
    Public Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain
        ''Änderungen aus den Controls übernehmen und an das Hauptformular übergeben
        bsSelektion.EndEdit()
        m_MainForm.AdrSqlReSelektion = m_SqlRe
        m_MainForm.AdrCurrentAdresse = m_Adresse
    End Sub

    ''' <summary>
    ''' Reloads the current address; whether cached or fresh data is used follows the checks in
    ''' ShowAdresse.
    ''' </summary>
    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel
        'Neu laden
        ShowAdresse()
    End Sub
#End Region

    ''' <summary>
    ''' Non-empty text that UtilDate.NZ cannot convert yields the fallback date 12/31/2999, which
    ''' triggers the warning. e.Cancel is not set, so the text is kept and focus can move on.
    ''' </summary>
    Private Sub cmbUserdefDatum_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbUserdef11.Validating, cmbUserdef12.Validating
        Dim comboTemp As ComboBox = TryCast(sender, ComboBox)
        Dim datTemp As Date
        If comboTemp IsNot Nothing AndAlso Not (UtilString.IsStringLeer(comboTemp.Text)) Then
            datTemp = UtilDate.NZ(comboTemp.Text, #12/31/2999#)
            If datTemp = #12/31/2999# Then
                MsgBox("Der Wert '" & comboTemp.Text & "' ist kein gültiges Datum!" & vbCrLf & "Bitte geben Sie ein gültes Datum im Format 'TT.MM.JJJJ' ein.", MsgBoxStyle.Exclamation, "Hinweis")
            End If
        End If
    End Sub
End Class
