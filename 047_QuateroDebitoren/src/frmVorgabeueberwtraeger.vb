' Edits the print templates for bank transfers, stored as rows of the ÜberweisungsAusdrucke table,
' and the related transfer presets. The constructor runs LoadFormular before the Load event, which
' binds the table to the controls through bs. Load then moves bs to the stored template number and
' clears Init. X/Y offsets are stored in twips but edited in millimetres through the *_Anzeige
' boxes, with two helpers converting each way. On close, if values are to be saved, the offsets
' are written back, the table is saved, and either the form number or the selector's template
' number is stored, depending on chkDrke.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Public Class frmVorgabeUeberwtraeger

    Private InitVorlagen As Boolean = False
    Private Const DrkUeberw As Integer = 6000
    ''' <summary>
    ''' Edit result created in LoadFormular; FormClosed uses it to push the bound table's changes
    ''' back to the database.
    ''' </summary>
    Private SqlRe As SqlConnectResult
    ''' <summary>
    ''' Stays True until Load ends, so chkDrke changes during construction and loading do not create
    ''' form types.
    ''' </summary>
    Private Init As Boolean = True

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadFormular()

    End Sub

    Private Sub frmVorgabeUeberwtraeger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim FormId As Integer

        ' Falls back to 1 when no preset is stored.
        Dim vorgabeFormIdAktuell As Integer = VorgabeInt.GetVorgabewert("ueberwVorlageNummer", 1)

        ' Walks bs from its current row until FormId matches. With FormIds 1, 3, 5 and a preset of
        ' 3, it reads 1, moves on, reads 3 and stops on the second row. With no match, it ends on
        ' the last row.
        For i As Integer = 0 To bs.Count - 1

            FormId = UtilControlsCore.GetPropertyInt(bs, "FormId")
            If FormId = vorgabeFormIdAktuell Then
                Exit For
            End If
            bs.MoveNext()

        Next

        SetDTAUSDateinameVisibility()

        Init = False

    End Sub

    Private Sub frmVorgabeUeberwtraeger_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The millimetre display values are converted back into the twips fields first, so that
        ' the save includes them.
        If MyBase.VorgabeFormSaveValues = True Then

            ÜberweisungXY_Setzen()

            If SqlRe IsNot Nothing Then
                ' Commits the pending edit of the current row; otherwise the last change would not
                ' reach the DataTable before SaveChanges.
                bs.EndEdit()
                SqlRe.DataTable = bs.DataSource
                SqlRe.SaveChanges()
            End If

            If chkDrke.Checked = False Then

                txtFormId.Visible = True
                TabControl1.SelectedTab = TabControl1.TabPages("TabUeberweisung")
                ' An empty form number leaves the stored preset unchanged.
                If Not UtilString.IsStringLeer(txtFormId.Text) Then
                    VorgabeInt.SaveVorgabewert("ueberwVorlageNummer", txtFormId.Text)
                End If
            Else
                ' In template mode, the selector's template number is stored instead of the form
                ' number.
                VorgabeInt.SaveVorgabewert("ueberwVorlage", ctlVorlageAuswahl.evrovanVorlageNr, 1)
            End If

        End If

    End Sub

    Public Sub LoadFormular()

        LoadUeberwAnsicht()

        LadeVorlagen()

        SqlRe = DebiConnect.SqlConnector.GetDataEdit("SELECT FormId, Beschreibung, EigeneBankVerb_Debi, EigeneBankVerb_Kredi, X_Überweisung, Y_Überweisung, KonfigDatei FROM ÜberweisungsAusdrucke")

        ' These defaults fill rows added through the navigator: no offset and both bank-account
        ' flags set.
        SqlRe.DataTable.Columns("X_Überweisung").DefaultValue = 0
        SqlRe.DataTable.Columns("Y_Überweisung").DefaultValue = 0
        SqlRe.DataTable.Columns("EigeneBankVerb_Debi").DefaultValue = True
        SqlRe.DataTable.Columns("EigeneBankVerb_Kredi").DefaultValue = True
        bs.DataSource = SqlRe.DataTable

        bNavVorlagen.BindingSource = bs

        ''''' databinding
        txtFormId.DataBindings.Add("Text", bs, "FormId")
        txtBeschreibung.DataBindings.Add("Text", bs, "Beschreibung")
        txtVorlagedatei.DataBindings.Add("Text", bs, "KonfigDatei")
        txtUeberweisungX.DataBindings.Add("Text", bs, "X_Überweisung")
        txtUeberweisungY.DataBindings.Add("Text", bs, "Y_Überweisung")
        ' With formatting enabled, the Boolean columns are converted to and from CheckState.
        chkDebitorenAusgeben.DataBindings.Add("CheckState", bs, "EigeneBankVerb_Debi", True)
        chkKreditorenAusgeben.DataBindings.Add("CheckState", bs, "EigeneBankVerb_Kredi", True)

    End Sub

    Private Sub chkDrke_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDrke.CheckedChanged

        ' Form types are created only when the box is checked by the user after loading;
        ' unchecking only updates the view.
        If chkDrke.Checked AndAlso Not Init Then
            ' init
            CreateÜberwFormulartypen()
        End If

        LoadUeberwAnsicht()

    End Sub

    Private Sub btnFormulartypErstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFormulartypErstellen.Click
        CreateÜberwFormulartypen()
    End Sub

    Private Sub CreateÜberwFormulartypen()

        Dim sb As New FiBu.ÜberweisungDruckProvider
        sb.CreateFormulartyp()


    End Sub

    ''' <summary>
    ''' Each row change recomputes the millimetre display from that row's stored twips.
    ''' </summary>
    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged

        ÜberweisungXY_AnsichtSetzen()

    End Sub

    ''' <summary>
    ''' Edits in either display box are converted to twips at once, so the bound fields follow the
    ''' input.
    ''' </summary>
    Private Sub txtUeberweisung_Anzeige_TextWurdeGeaendert(ByVal sender As Object, ByVal e As EventArgs) Handles txtUeberweisungX_Anzeige.TextWurdeGeaendert, txtUeberweisungY_Anzeige.TextWurdeGeaendert
        ÜberweisungXY_Setzen()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        ÜberweisungXY_AnsichtSetzen()

    End Sub

    Private Sub btnCFGAuswahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFGAuswahl.Click

        Dim dlg As New OpenFileDialog
        dlg.Filter = "Konfigurationsdatei (*.DEF)|*.DEF"
        dlg.InitialDirectory = IxmeTo.UtilDienst.GetDatenDbPath() + "CFG"
        dlg.ShowDialog()

        ' A cancelled dialog leaves FileName empty, so the current file name is kept.
        If UtilString.IsStringLeer(dlg.FileName) = False Then
            ' Only the file name is stored; btnBearbeiten_Click rebuilds the full path from the
            ' data path plus "CFG\".
            txtVorlagedatei.Text = IxmeTo.UtilDienst.GetFileName(dlg.FileName)
        End If


    End Sub

    Private Sub btnBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBearbeiten.Click

        If VorgabeApp.AccessApplication IsNot Nothing Then
            VorgabeApp.AccessApplication.Run("EditTextFile", IxmeTo.UtilDienst.GetDatenDbPath() + "CFG\" + txtVorlagedatei.Text)
        End If

    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click

        ' The default button is "Nicht löschen". The removal reaches the database only through
        ' SaveChanges when the form is closed with saving.
        If EvrovanMsgBox.Show("Aktuelle Überweisungsvorlage", EvrovanMsgBoxStyle.ButtonYesNoCustum + EvrovanMsgBoxStyle.PictureInformation + EvrovanMsgBoxStyle.DefaultButtonNo, "Löschen", "Nicht löschen", "KreditorenVorgaben", "ÜberwVorlLoeschen") = EvrovanMsgBoxResult.EvrovanYes Then
            ' Guards against RemoveCurrent on an empty list.
            If Me.bs.Count > 0 Then
                Me.bs.RemoveCurrent()
            End If
        End If


    End Sub

    ''' <summary>
    ''' drucken
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click

        If VorgabeApp.AccessApplication IsNot Nothing Then

            Dim vorlageNr As Integer = -1
            Dim formNr As Integer

            txtFormId.Visible = True
            ' An empty or invalid form number becomes 0.
            formNr = UtilInt.NZ(txtFormId.Text, 0)
            txtFormId.Visible = False

            ' In template mode, form number 0 and the selector's template number (default 1) are
            ' passed. Otherwise the template number stays -1 and the current row's FormId is used.
            If chkDrke.Checked = True Then

                vorlageNr = UtilInt.NZ(ctlVorlageAuswahl.evrovanVorlageNr, 1)
                formNr = 0  '' vorlagen formnr

            End If

            VorgabeApp.AccessApplication.Run("ÜberweisungsAusruckTest", formNr, vorlageNr)


        End If


    End Sub

    Private Sub btnPlatzhalterDebi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterDebi.Click

        '' platzhalter auswahl
        Dim sqlPlatz As String
        Dim dtPlatz As DataTable
        Dim f As FormData

        ' Reads the column names of DebiVerw_Rechnungen and AdressenUserdef from the SQL Server
        ' system catalogs. UNION ALL keeps names that occur in both tables twice.
        sqlPlatz = "SELECT [name] AS [Felder] " & _
        "FROM syscolumns " & _
        "WHERE id = " & _
        " (SELECT id FROM sysobjects WHERE type = 'U' AND [NAME] = 'DebiVerw_Rechnungen') " & _
        " UNION ALL " & _
        " SELECT [name] AS [Felder] " & _
        "FROM syscolumns " & _
        "WHERE id = " & _
        "  (SELECT id FROM sysobjects WHERE type = 'U' AND [NAME] = 'AdressenUserdef')"
        dtPlatz = DebiConnect.SqlConnector.GetData(sqlPlatz)

        f = New FormData(dtPlatz, False, "Debitoren Platzhalter")
        f.Height = 500
        f.Width = 250
        f.SelectDatenSatzMode = True

        If f.ShowDialog = DialogResult.OK Then
            If f.DataGridView.SelectedRows.Count > 0 Then
                ' Appends the chosen column name in brackets, preceded by a space, to the existing
                ' text.
                txtDebiVZ3.Text &= " [" & f.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End If
        End If

    End Sub

    Private Sub btnPlatzhalterKredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterKredi.Click

        '' platzhalter auswahl
        Dim sqlPlatz As String
        Dim dtPlatz As DataTable
        Dim f As FormData

        ' Same placeholder query as for debtors, but over KrediVerw_Rechnungen and
        ' AdressenUserdef.
        sqlPlatz = "SELECT [name] AS [Felder] " & _
        "FROM syscolumns " & _
        "WHERE id = " & _
        " (SELECT id FROM sysobjects WHERE type = 'U' AND [NAME] = 'KrediVerw_Rechnungen') " & _
        " UNION ALL " & _
        " SELECT [name] AS [Felder] " & _
        "FROM syscolumns " & _
        "WHERE id = " & _
        "  (SELECT id FROM sysobjects WHERE type = 'U' AND [NAME] = 'AdressenUserdef')"
        dtPlatz = DebiConnect.SqlConnector.GetData(sqlPlatz)

        f = New FormData(dtPlatz, False, "Kreditoren Platzhalter")
        f.Height = 500
        f.Width = 250
        f.SelectDatenSatzMode = True

        If f.ShowDialog = DialogResult.OK Then
            If f.DataGridView.SelectedRows.Count > 0 Then
                txtKrediVZ3.Text &= " [" & f.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End If
        End If

    End Sub

    Private Sub LadeVorlagen()


        Me.ctlVorlageAuswahl.evrovanDatenpfad = App.ProgPfad.DatenPfad
        Me.ctlVorlageAuswahl.evrovanLokalerPfad = App.ProgPfad.LokalerPfad
        ' Uses template 1 when no preset is stored.
        Me.ctlVorlageAuswahl.evrovanVorlageNr = VorgabeInt.GetVorgabewert("ueberwVorlage", 1)

    End Sub

    Private Sub LoadUeberwAnsicht()

        ' Shows the template selector only in template mode; grpVorlagen visibility is set from
        ' the same flag.
        ctlVorlageAuswahl.Visible = chkDrke.Checked
        Me.grpVorlagen.Visible = UtilBool.Change(chkDrke.Checked)

    End Sub

    Private Sub ÜberweisungXY_AnsichtSetzen()

        ' Converts twips to centimetres and then, times 10, to millimetres, rounded to one
        ' decimal. 1440 twips (one inch) gives 2.54 cm and is shown as 25.4.
        txtUeberweisungX_Anzeige.Text = Math.Round(IxmeTo.UtilSystem.twips_to_cm(UtilDouble.NZ(txtUeberweisungX.Text)) * 10, 1)
        txtUeberweisungY_Anzeige.Text = Math.Round(IxmeTo.UtilSystem.twips_to_cm(UtilDouble.NZ(txtUeberweisungY.Text)) * 10, 1)

    End Sub

    Private Sub ÜberweisungXY_Setzen()

        ' The reverse of the display conversion: millimetres divided by 10 give centimetres, which
        ' are then converted to twips. 25.4 gives 2.54 cm, which gives 1440 twips.
        txtUeberweisungX.Text = IxmeTo.UtilSystem.cm_to_twips(UtilDouble.NZ(txtUeberweisungX_Anzeige.Text) / 10)
        txtUeberweisungY.Text = IxmeTo.UtilSystem.cm_to_twips(UtilDouble.NZ(txtUeberweisungY_Anzeige.Text) / 10)

    End Sub

    Private Sub SetDTAUSDateinameVisibility()
        ' DTAUS Datentyp 
        If grpAusgabeformat.VorgabeSelectedValue = 0 Then ' DTAUS
            grpDTAUSDateiname.Visible = True
        Else
            grpDTAUSDateiname.Visible = False
        End If
    End Sub

    Private Sub EvrovanRadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvrovanRadioButton2.CheckedChanged, EvrovanRadioButton1.CheckedChanged
        SetDTAUSDateinameVisibility()
    End Sub
End Class
