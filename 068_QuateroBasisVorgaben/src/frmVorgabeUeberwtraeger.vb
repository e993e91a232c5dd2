' A settings form for bank transfer print templates, with two modes chosen by chkDrke: direct
' layouts with an X/Y offset, or templates from a separate designer. When chkDrke is not checked,
' the rows of ÜberweisungsAusdrucke are edited through the binding source bs and saved on close.
' The X/Y positions are stored in twips but edited in tenths of a centimetre, so the handlers
' convert in both directions. The fields Init and InitVorlagen decide when events may run their
' work, and designer actions go through the automation object VorgabeApp.AccessApplication.
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis

Public Class frmVorgabeUeberwtraeger

    ''' <summary>
    ''' Set only after the template wizard has run; from then on, each time the template combo gets
    ''' focus its list is reloaded.
    ''' </summary>
    Dim InitVorlagen As Boolean = False

    ''' <summary>
    ''' Used both as the FormStatus filter for the template list and as the first argument to the
    ''' template wizard.
    ''' </summary>
    Private Const DrkUeberw As Integer = 6000

    ''' <summary>
    ''' Created in LoadFormular and used again on close, where the edited DataTable is written back
    ''' through it.
    ''' </summary>
    Dim SqlRe As SqlConnectResult

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Runs before the Load event, so bs already holds its rows when
        ' frmVorgabeUeberwtraeger_Load positions it.
        LoadFormular()
    End Sub
    ' Init soll feststellen, ob das Laden des Formulars geade läuft, deshalb wird Init am Ende hier auf false gesetzt.
    ' Danach kann es zur Ausführung von Ereignissefunktionen kommen. 
    Dim Init As Boolean = True

    Private Sub frmVorgabeUeberwtraeger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        Dim ID As Integer
        ' The stored FormId defaults to 1 when no value has been saved yet.
        ID = VorgabeInt.GetVorgabewert("ueberwVorlageNummer", 1)

        ' Moves forward record by record until FormId matches. If nothing matches, bs ends on its
        ' last record. Init is cleared only after this, so the position changes cause no side
        ' effects.
        For i = 0 To bs.Count - 1
            If FormsCore.UtilControlsCore.GetPropertyInt(bs, "FormId") = ID Then
                Exit For
            End If
            bs.MoveNext()
        Next
        Init = False
    End Sub

    Private Sub frmVorgabeUeberwtraeger_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) _
     Handles Me.FormClosed
        ' The display fields are written back into the twips fields first, then EndEdit commits
        ' the pending edit into the DataTable so that SaveChanges sees it.
        If VorgabeFormSaveValues Then
            ÜberweisungXY_Setzen()
            If Not SqlRe Is Nothing Then
                bs.EndEdit()
                SqlRe.DataTable = CType(bs.DataSource, DataTable)
                SqlRe.SaveChanges()
            End If

            If Not Me.chkDrke.Checked Then
                ' txtFormId is made visible and its tab selected before its Text is read;
                ' btnDrucken_Click uses the same visibility toggle.
                Me.txtFormId.Visible = True
                Me.TabControl1.SelectedTab = Me.TabControl1.TabPages("TabUeberweisung")
                If Not UtilString.IsStringLeer(txtFormId.Text) Then
                    VorgabeInt.SaveVorgabewert("ueberwVorlageNummer", CInt(Me.txtFormId.Text))
                End If

            End If
        End If
    End Sub

    Public Sub LoadFormular()

        ' Visibility is set and the template list filled before the ÜberweisungsAusdrucke rows are
        ' bound.
        LoadUeberwAnsicht()

        LadeVorlagen()

        SqlRe = DbConnect.SqlConnector.GetDataEdit("SELECT FormId, Beschreibung, EigeneBankVerb_Debi, EigeneBankVerb_Kredi, X_Überweisung, Y_Überweisung, KonfigDatei FROM ÜberweisungsAusdrucke")
        ' These defaults apply to rows added through the navigator, so new rows start with zero
        ' offsets and both checkboxes set.
        SqlRe.DataTable.Columns("X_Überweisung").DefaultValue = 0
        SqlRe.DataTable.Columns("Y_Überweisung").DefaultValue = 0
        SqlRe.DataTable.Columns("EigeneBankVerb_Debi").DefaultValue = True
        SqlRe.DataTable.Columns("EigeneBankVerb_Kredi").DefaultValue = True
        bs.DataSource = SqlRe.DataTable
        bNavVorlagen.BindingSource = bs
        Me.txtFormId.DataBindings.Add("Text", bs, "FormId")
        Me.txtBeschreibung.DataBindings.Add("Text", bs, "Beschreibung")
        Me.txtVorlagedatei.DataBindings.Add("Text", bs, "KonfigDatei")
        Me.txtUeberweisungX.DataBindings.Add("Text", bs, "X_Überweisung")
        Me.txtUeberweisungY.DataBindings.Add("Text", bs, "Y_Überweisung")
        ' The final True turns on formatting, which converts the bit columns to CheckState values.
        chkDebitorenAusgeben.DataBindings.Add("CheckState", bs, "EigeneBankVerb_Debi", True)
        chkKreditorenAusgeben.DataBindings.Add("CheckState", bs, "EigeneBankVerb_Kredi", True)
    End Sub


    Private Sub btnFormualrassisten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFormualrassisten.Click
        If Not VorgabeApp.AccessApplication Is Nothing Then
            Try
                Dim f As String
                f = RegistryStr.RegistryFirma

                ' The main form is minimized while the wizard runs; the Finally block restores it
                ' even if Run throws.
                Me.VorgabeMainForm.WindowState = FormWindowState.Minimized

                ' The selected template number falls back to 1 when nothing is selected.
                VorgabeApp.AccessApplication.Run("OpenDruckenWizzard", DrkUeberw, UtilString.NZ(Me.cmbDrkeVorlage.SelectedValue, 1))
                InitVorlagen = True
            Catch ex As Exception
                Throw ex
            Finally
                Me.VorgabeMainForm.WindowState = FormWindowState.Normal
            End Try
        End If
    End Sub

    Private Sub cmbDrkeVorlage_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDrkeVorlage.GotFocus
        If InitVorlagen Then
            LadeVorlagen()
        End If
    End Sub

    Private Sub chkDrke_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDrke.CheckedChanged
        ' Only reacts to checking, only when the combo is bound to a DataTable, and only after
        ' loading (Init False). The view is refreshed in every case.
        If Me.chkDrke.Checked AndAlso Not Me.cmbDrkeVorlage.DataSource Is Nothing AndAlso TypeOf Me.cmbDrkeVorlage.DataSource Is DataTable AndAlso Not Init Then
            CreateÜberwFormulartypen()
        End If
        LoadUeberwAnsicht()
    End Sub

    Private Sub btnFormulartypErstellen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFormulartypErstellen.Click
        CreateÜberwFormulartypen()
    End Sub

    Private Sub CreateÜberwFormulartypen()
        ' Without the automation object the form types cannot be created, and only a message is
        ' shown.
        If Not VorgabeApp.AccessApplication Is Nothing Then
            VorgabeApp.AccessApplication.Run("CreateFormulartypen")
            LadeVorlagen()
        Else
            MsgBox("Geht nur über Access!")
        End If
    End Sub

    Private Sub bs_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged
        ÜberweisungXY_AnsichtSetzen()
    End Sub

    Private Sub txtUeberweisung_Anzeige_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUeberweisungX_Anzeige.TextWurdeGeaendert, _
    txtUeberweisungY_Anzeige.TextWurdeGeaendert

        ÜberweisungXY_Setzen()

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ÜberweisungXY_AnsichtSetzen()
    End Sub

    Private Sub btnCFGAuswahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFGAuswahl.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Konfigurationsdatei (*.DEF)|*.DEF"
        dlg.InitialDirectory = UtilDienst.GetDatenDbPath & "CFG"
        dlg.ShowDialog()
        ' A cancelled dialog leaves FileName empty, so the field stays unchanged. Only the file
        ' name is stored, and btnBearbeiten_Click rebuilds the path with the CFG folder.
        If Not UtilString.IsStringLeer(dlg.FileName) Then
            Me.txtVorlagedatei.Text = UtilDienst.GetFileName(dlg.FileName)
        End If

    End Sub

    Private Sub btnBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBearbeiten.Click
        If Not VorgabeApp.AccessApplication Is Nothing Then
            VorgabeApp.AccessApplication.Run("EditTextFile", UtilDienst.GetDatenDbPath() & "CFG\" & Me.txtVorlagedatei.Text)
        End If

    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click

        If EvrovanMsgBox.Show("Aktuelle Überweisungsvorlage", EvrovanMsgBoxStyle.PictureInformation + EvrovanMsgBoxStyle.DefaultButtonNo _
        + MsgBoxStyle.YesNo, "Löschen", ("Nicht löschen"), "KreditorenVorgaben", "ÜberwVorlLoeschen") = MsgBoxResult.Yes Then
            ' The removal stays in the DataTable and is written to the database only when the form
            ' is closed.
            If bs.Count > 0 Then
                bs.RemoveCurrent()
            End If
        End If
    End Sub

    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        Dim FormId, ctlDrkeVorlage As Integer

        If Not VorgabeApp.AccessApplication Is Nothing Then

            ' -1 means no template. In template mode the template number is used and FormId is set
            ' to 0, so only one of the two values is meaningful.
            ctlDrkeVorlage = -1
            Me.txtFormId.Visible = True
            FormId = CInt(UtilInt.NZ(Me.txtFormId.Text, 0))
            Me.txtFormId.Visible = False

            If Me.chkDrke.Checked Then
                ctlDrkeVorlage = CInt(UtilInt.NZ(Me.cmbDrkeVorlage.SelectedValue, 1))
                FormId = 0
            End If

            VorgabeApp.AccessApplication.Run("ÜberweisungsAusruckTest", FormId, ctlDrkeVorlage)

        End If

    End Sub

    Private Sub btnPlatzhalterDebi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterDebi.Click
        Dim Dtb As DataTable
        ' Lists the column names of DebiVerw_Rechnungen and AdressenUserdef from the system
        ' catalog tables; UNION ALL keeps names that appear in both.
        Dtb = DbConnect.SqlConnector.GetData("SELECT [name] AS [Felder] FROM syscolumns WHERE id = " & _
                                    " (SELECT id FROM sysobjects WHERE type = 'U' AND [NAME] = 'DebiVerw_Rechnungen') " & _
                                    " UNION ALL " & _
                                    " SELECT [name] AS [Felder] FROM syscolumns WHERE id =  " & _
                                    " (SELECT id FROM sysobjects WHERE type = 'U' AND [NAME] = 'AdressenUserdef')")


        Dim frmAuswahl As New FormData(Dtb, False, "Debitoren Platzhalter")
        frmAuswahl.Height = 500
        frmAuswahl.Width = 250
        frmAuswahl.SelectDatenSatzMode = True
        If frmAuswahl.ShowDialog = DialogResult.OK Then
            If frmAuswahl.DataGridView.SelectedRows.Count > 0 Then
                ' Only the first selected row is used, and its column name is appended in brackets
                ' as a placeholder.
                Me.txtDebiVZ2.Text &= " [" & frmAuswahl.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End If
        End If

    End Sub

    Private Sub btnPlatzhalterKredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterKredi.Click
        Dim Dtb As DataTable

        ' Same as the debtor list, but with the columns of KrediVerw_Rechnungen, and the result
        ' goes into txtKrediVZ2.
        Dtb = DbConnect.SqlConnector.GetData("SELECT [name] AS [Felder] FROM syscolumns WHERE id = " & _
                                    " (SELECT id FROM sysobjects WHERE type = 'U' AND [NAME] = 'KrediVerw_Rechnungen') " & _
                                    " UNION ALL " & _
                                    " SELECT [name] AS [Felder] FROM syscolumns WHERE id =  " & _
                                    " (SELECT id FROM sysobjects WHERE type = 'U' AND [NAME] = 'AdressenUserdef')")

        Dim frmAuswahl As New FormData(Dtb, False, "Kreditoren Platzhalter")
        frmAuswahl.Height = 500
        frmAuswahl.Width = 250
        frmAuswahl.SelectDatenSatzMode = True
        If frmAuswahl.ShowDialog = DialogResult.OK Then
            If frmAuswahl.DataGridView.SelectedRows.Count > 0 Then
                Me.txtKrediVZ2.Text &= " [" & frmAuswahl.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End If
        End If

    End Sub
#Region "Funktionen"
    Private Sub LadeVorlagen()

        ' Only templates whose FormStatus equals DrkUeberw are offered. The preselection comes
        ' from the stored value "ueberwVorlage", with 1 as the default.
        Me.cmbDrkeVorlage.DataSource = DbConnect.SqlConnector.GetData("SELECT f.FormNummer, f.VorlagenBez FROM Auftrag_Formular_Neu As f WHERE f.FormStatus=" & DrkUeberw)
        Me.cmbDrkeVorlage.DisplayMember = "VorlagenBez"
        Me.cmbDrkeVorlage.ValueMember = "FormNummer"
        Me.cmbDrkeVorlage.SelectedValue = VorgabeInt.GetVorgabewert("ueberwVorlage", 1)

    End Sub
    Private Sub LoadUeberwAnsicht()
        ' The template controls follow the checkbox. The visibility of grpVorlagen is set from
        ' UtilBool.Change applied to the same state.
        cmbDrkeVorlage.Visible = chkDrke.Checked
        btnFormualrassisten.Visible = chkDrke.Checked
        grpVorlagen.Visible = UtilBool.Change(chkDrke.Checked)
        btnFormulartypErstellen.Visible = chkDrke.Checked
    End Sub
    Private Sub ÜberweisungXY_AnsichtSetzen()
        ' Twips are shown in tenths of a centimetre with one decimal, for example a conversion
        ' result of 1.234 cm is shown as 12.3.
        Me.txtUeberweisungX_Anzeige.Text = Math.Round(UtilSystem.twips_to_cm _
        (UtilDouble.NZ(Me.txtUeberweisungX.Text)) * 10, 1)
        Me.txtUeberweisungY_Anzeige.Text = Math.Round(UtilSystem.twips_to_cm _
        (UtilDouble.NZ(Me.txtUeberweisungY.Text)) * 10, 1)
    End Sub
    Private Sub ÜberweisungXY_Setzen()
        ' Divides the display value by 10 before converting to twips, so 12.3 becomes 1.23 cm.
        ' Rounding in the display step means a round trip can change the stored twips slightly.
        Me.txtUeberweisungX.Text = CStr(UtilSystem.cm_to_twips(UtilDouble.NZ(Me.txtUeberweisungX_Anzeige.Text) / 10))
        Me.txtUeberweisungY.Text = CStr(UtilSystem.cm_to_twips(UtilDouble.NZ(Me.txtUeberweisungY_Anzeige.Text) / 10))
    End Sub
#End Region

End Class
