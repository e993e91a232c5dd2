' Lets the user review and complete this computer's pending bank payment rows, either debtor
' direct debits or creditor transfers, before they are written as a DTAUS or SEPA file or printed
' as transfer slips. The constructor takes the view and reads the stored output format.
' LoadFormular then loads the rows into SqlRe, and SetDaten binds the grid and text boxes to them
' through the BindingSource bs. Every edit is pushed back into the DataTable and all rows are
' rechecked: that check enables the confirm buttons, and the same rule colours the grid rows.
' Confirming saves through SqlRe, stores the chosen template in Vorlage and closes with
' DialogResult.OK.
Imports Quatero.FiBu.FiBuConnect
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls.Etiketten
Imports Quatero.DruckEngine
Imports Quatero.Basis.Datentypen

Public Class BankDTAUS
    Inherits EvrovanForm

    ''' <summary>
    ''' KreditorenUeberweisung loads the same creditor data as Kreditoren and also switches the form
    ''' to printing transfer slips.
    ''' </summary>
    Public Enum Ansicht As Integer
        Debitoren = 0
        Kreditoren = 1
        KreditorenUeberweisung = 4
    End Enum

    ''' <summary>
    ''' Stays True until the Shown event, so checkbox changes made while the form is being built do
    ''' not reload the template list.
    ''' </summary>
    Private m_Init As Boolean = True
    Private m_Ansicht As Ansicht
    Private m_Vorlage As Integer
    ''' <summary>
    ''' The constructor replaces this with the stored setting "BankAusgabeFormatTyp", which falls
    ''' back to 0.
    ''' </summary>
    Private m_BankFormatOption As BankAusgabeFormatTyp = BankAusgabeFormatTyp.DTAUS
    ''' <summary>
    ''' LadeVorlagen sets this to True and LadeVorlagenAccessBerichte sets it to False, so it
    ''' records which template list cmbFormular currently holds.
    ''' </summary>
    Private m_ÜberweisungenÜberDrke As Boolean

    ''' <summary>
    ''' Editable query result. Its DataTable is the data of bs, and SaveChanges writes the user's
    ''' edits back.
    ''' </summary>
    Private SqlRe As Basis.Datenbank.SqlConnectResult

    ''' <summary>
    ''' FormStatus value used to select the transfer templates from Auftrag_Formular_Neu.
    ''' </summary>
    Private Const DrkÜberweisung As Integer = 6000

    Public Sub New(ByVal Ansicht As Ansicht)

        InitializeComponent()

        m_Ansicht = Ansicht
        ' Must be read before LoadFormular, which uses the format to choose the visible field
        ' groups, the title and the button text.
        m_BankFormatOption = DirectCast(VorgabeInt.GetVorgabewert("BankAusgabeFormatTyp", 0), BankAusgabeFormatTyp)
        LoadFormular()
    End Sub

    ''' <summary>
    ''' The sequence text can only be translated once the bindings show the first row. m_Init is
    ''' cleared afterwards, so later checkbox changes reload templates.
    ''' </summary>
    Private Sub BankDTAUS_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        SetLastschriftSequenzViewState()
        m_Init = False
    End Sub

    ''' <summary>
    ''' Both queries are limited to the current computer id and build BetragKomplett by joining
    ''' euros and cents with a comma, for example 12 and 50 become "12,50". SetDaten runs first and
    ''' hides all grid columns, so the number column shown afterwards stays visible.
    ''' </summary>
    Private Sub LoadFormular()

        If m_Ansicht = Ansicht.Debitoren Then
            SqlRe = FiBuConnect.SqlConnector.GetDataEdit("SELECT d.*, CONVERT(varchar,d.BetragEUR) + ',' + CONVERT(varchar,d.BetragEURCent) As BetragKomplett FROM DebiVerw_DTAUS As d WHERE RechnerId='" & FiBuConnect.SqlConnector.GetSqlComputerId & "'")
            SetDaten()
            grdNavigation.Columns("KundNummer").Visible = True
            ' The same Auftraggeber and Empfänger columns are bound in both views, so only the
            ' group captions swap.
            grpBank1.Text = "Absender"
            grpBank2.Text = "Empfänger"
        ElseIf m_Ansicht = Ansicht.Kreditoren Or m_Ansicht = Ansicht.KreditorenUeberweisung Then
            SqlRe = FiBuConnect.SqlConnector.GetDataEdit("SELECT k.*, CONVERT(varchar,k.BetragEUR) + ',' + CONVERT(varchar,k.BetragEURCent) As BetragKomplett FROM Auftrag_Kreditoren_VarDTDaten As k WHERE k.RechnerId='" & FiBuConnect.SqlConnector.GetSqlComputerId & "'")
            SetDaten()
            grdNavigation.Columns("LiefNummer").Visible = True
            grpBank1.Text = "Empfänger"
            grpBank2.Text = "Absender"
        End If

        ' The transfer view hides the third purpose line and removes it from the tab order,
        ' matching the Enter handling in txtVZ2_KeyDown.
        If m_Ansicht = Ansicht.KreditorenUeberweisung Then
            Me.Text = "Überweisungsträger erstellen"
            btnDTAUS.Visible = False
            btnDrucken.Visible = True
            lblVorlage.Visible = True
            cmbFormular.Visible = True
            btnAssistent.Visible = True
            lblVZ3.Visible = False
            txtVZ3.Visible = False
            txtVZ3.TabStop = False

            ' The checkbox for switching template sources is shown only when the drawing engine is
            ' available. Otherwise only the other template list is offered.
            If ÜberweisungDruckProvider.ÜberweisungenDruckengine Then
                LadeVorlagen()
                chkÜbwAusgabeÜberDrke.Visible = True
            Else
                LadeVorlagenAccessBerichte()
            End If
        Else
            If m_BankFormatOption = Quatero.FiBu.BankAusgabeFormatTyp.DTAUS Then
                Me.Text = "DTAUS erstellen"
            ElseIf m_BankFormatOption = BankAusgabeFormatTyp.SEPA Then
                Me.Text = "SEPA-Datei erstellen"
            End If
        End If

        ' If the stored format is neither DTAUS nor SEPA, no group is toggled and the default
        ' title and button text remain. The SEPA direct-debit group, holding the mandate fields,
        ' appears only in the debtor view.
        If m_BankFormatOption = Quatero.FiBu.BankAusgabeFormatTyp.DTAUS Then
            FelderEinAusBlenden("GruppeDTAUS", True)
            FelderEinAusBlenden("GruppeSEPA", False)
            FelderEinAusBlenden("GruppeSEPALastschrift", False)
            btnDTAUS.Text = "&DTAUS schreiben"
        ElseIf m_BankFormatOption = BankAusgabeFormatTyp.SEPA Then
            FelderEinAusBlenden("GruppeDTAUS", False)
            FelderEinAusBlenden("GruppeSEPA", True)
            If m_Ansicht = Ansicht.Debitoren Then
                FelderEinAusBlenden("GruppeSEPALastschrift", True)
            Else
                FelderEinAusBlenden("GruppeSEPALastschrift", False)
            End If
            btnDTAUS.Text = "&SEPA schreiben"
        End If
    End Sub

    ''' <summary>
    ''' Requires SqlRe to be loaded already. Every binding goes through bs, so grid navigation moves
    ''' all text boxes to the same row.
    ''' </summary>
    Private Sub SetDaten()

        bs.DataSource = SqlRe.DataTable
        grdNavigation.DataSource = bs
        bNavAuswahl.BindingSource = bs

        If m_Ansicht = Ansicht.Debitoren Then
            grdNavigation.Columns("Empfänger").HeaderText = "Absender"

            txtMandatsNr.DataBindings.Add("Text", bs, "Mandatsnummer")
            txtMandatsdatum.DataBindings.Add("Text", bs, "MandatsDatum", True, DataSourceUpdateMode.OnPropertyChanged, String.Empty, "dd.MM.yyyy")
            ' The box is made visible only while its binding is added.
            ' SetLastschriftSequenzViewState repeats this pattern when it reads the box's Text.
            txtLastschriftSequenz.Visible = True
            txtLastschriftSequenz.DataBindings.Add("Text", bs, "Lastschriftsequenz")
            txtLastschriftSequenz.Visible = False

        End If

        ' Sender details and the amount are read-only, so only receiver data and purpose lines can
        ' be edited here.
        txtAbsName.ReadOnly = True
        txtAbsKontoNr.ReadOnly = True
        txtAbsBLZ.ReadOnly = True
        txtAbsIBAN.ReadOnly = True
        txtAbsBIC.ReadOnly = True
        txtAbsGläubigerID.ReadOnly = True
        txtBetrag.ReadOnly = True

        txtEmpfName.DataBindings.Add("Text", bs, "Empfänger")
        txtEmpfKontoNr.DataBindings.Add("Text", bs, "EmpfKonto")
        txtEmpfBLZ.DataBindings.Add("Text", bs, "EmpfBLZ")
        txtEmpfIBAN.DataBindings.Add("Text", bs, "EmpfIBAN")
        txtEmpfBIC.DataBindings.Add("Text", bs, "EmpfBIC")
        txtAbsName.DataBindings.Add("Text", bs, "Auftraggeber")
        txtAbsKontoNr.DataBindings.Add("Text", bs, "AuftrKonto")
        txtAbsBLZ.DataBindings.Add("Text", bs, "AuftrBLZ")
        txtAbsIBAN.DataBindings.Add("Text", bs, "AuftrIBAN")
        txtAbsBIC.DataBindings.Add("Text", bs, "AuftrBIC")
        txtAbsGläubigerID.DataBindings.Add("Text", bs, "GläubigerID")
        txtBetrag.DataBindings.Add("Text", bs, "BetragKomplett")
        txtVZ1.DataBindings.Add("Text", bs, "Verwendg1")
        txtVZ2.DataBindings.Add("Text", bs, "Verwendg2")
        txtVZ3.DataBindings.Add("Text", bs, "Verwendg3")

        ' The grid shows only invoice number, receiver and amount, plus the number column
        ' LoadFormular adds. The column menu is turned off so hidden columns cannot be shown
        ' again.
        grdNavigation.SetColumnsVisible(False)
        grdNavigation.EvrovanDGVShowColumnsMenue = False
        grdNavigation.Columns("RechNr").Visible = True
        grdNavigation.Columns("Empfänger").Visible = True
        grdNavigation.Columns("BetragKomplett").Visible = True
        grdNavigation.Columns("BetragKomplett").HeaderText = "Betrag"

        ' Sets the starting button state from the rows just loaded.
        DTAUSButtonEnabled()
    End Sub

    ''' <summary>
    ''' Turns the current row's SEPA sequence code into readable text. This happens only for debtor
    ''' rows in SEPA format. A null value goes through NZ, and any unknown code clears the display.
    ''' </summary>
    Private Sub SetLastschriftSequenzViewState()

        If m_Ansicht = Ansicht.Debitoren Then
            If m_BankFormatOption = BankAusgabeFormatTyp.SEPA Then
                txtLastschriftSequenz.Visible = True
                Select Case NZ(txtLastschriftSequenz.Text).ToUpper
                    Case "FRST"
                        txtLastschriftSequenzView.Text = "Ersteinzug WIEDERKEHRENDEN"
                    Case "RCUR"
                        txtLastschriftSequenzView.Text = "Folgeeinzug WIEDERKEHRENDEN"
                    Case "FNAL"
                        txtLastschriftSequenzView.Text = "Letzter Einzug WIEDERKEHRENDEN"
                    Case "OOFF"
                        txtLastschriftSequenzView.Text = "EINMALIGER Einzug"
                    Case Else
                        txtLastschriftSequenzView.Text = ""
                End Select
                txtLastschriftSequenz.Visible = False
            End If
        End If

    End Sub


    ''' <summary>
    ''' Enter moves from the first purpose line to the second.
    ''' </summary>
    Private Sub txtVZ1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtVZ1.KeyDown

        If e.KeyCode() = Keys.Enter Then
            txtVZ2.Focus()
        End If

    End Sub


    ''' <summary>
    ''' In the transfer view the third line is hidden, so Enter leaves the focus where it is.
    ''' </summary>
    Private Sub txtVZ2_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtVZ2.KeyDown

        If e.KeyCode() = Keys.Enter Then
            If m_Ansicht <> Ansicht.KreditorenUeberweisung Then
                txtVZ3.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared by the file and print buttons. EndEdit commits the current row's pending edit before
    ''' saving. If saving fails the form stays open. Vorlage falls back to 1 when no template is
    ''' selected, as in views where cmbFormular is never filled.
    ''' </summary>
    Private Sub btnDTAUS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDTAUS.Click, btnDrucken.Click

        bs.EndEdit()

        If Not SqlRe.SaveChanges() Then Exit Sub

        m_Vorlage = UtilInt.NZ(cmbFormular.SelectedValue, 1)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAssistent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssistent.Click
        ' Opens the settings tree at the transfer and bank file node. The template list here is
        ' not reloaded afterwards.
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Allgemein, "Überweisung/Bankdatei", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    End Sub

    ''' <summary>
    ''' Keeps the sequence text in step with the selected row.
    ''' </summary>
    Private Sub bs_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bs.CurrentChanged

        SetLastschriftSequenzViewState()

    End Sub

    ''' <summary>
    ''' IBAN, BIC and creditor ID react to TextDurchEingabeGeaendert, the other fields to
    ''' TextWurdeGeaendert. EndEdit pushes the value into the DataTable so Felderausgefüllt sees it,
    ''' and Invalidate repaints the row colours.
    ''' </summary>
    Private Sub Felder_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAbsName.TextWurdeGeaendert, _
                                                                                                       txtAbsKontoNr.TextWurdeGeaendert, _
                                                                                                       txtAbsBLZ.TextWurdeGeaendert, _
                                                                                                       txtAbsIBAN.TextDurchEingabeGeaendert, _
                                                                                                       txtEmpfIBAN.TextDurchEingabeGeaendert, _
                                                                                                       txtEmpfName.TextWurdeGeaendert, _
                                                                                                       txtEmpfKontoNr.TextWurdeGeaendert, _
                                                                                                       txtEmpfBLZ.TextWurdeGeaendert, _
                                                                                                       txtAbsBIC.TextDurchEingabeGeaendert, _
                                                                                                       txtEmpfBIC.TextDurchEingabeGeaendert, _
                                                                                                       txtAbsGläubigerID.TextDurchEingabeGeaendert, _
                                                                                                       txtVZ3.TextWurdeGeaendert, _
                                                                                                       txtVZ2.TextWurdeGeaendert, _
                                                                                                       txtBetrag.TextWurdeGeaendert, _
                                                                                                       txtVZ1.TextWurdeGeaendert

        bs.EndEdit()
        grdNavigation.Invalidate()

        DTAUSButtonEnabled()
    End Sub

    ''' <summary>
    ''' Both confirm buttons are always switched together from the check over all rows.
    ''' </summary>
    Private Sub DTAUSButtonEnabled()

        If Felderausgefüllt() Then
            btnDTAUS.Enabled = True
            btnDrucken.Enabled = True
        Else
            btnDTAUS.Enabled = False
            btnDrucken.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Clears DataSource before setting it so the combo rebinds to the new table. It then
    ''' preselects the stored "ueberwVorlage", or 1 if that setting is missing.
    ''' </summary>
    Private Sub LadeVorlagen()
        m_ÜberweisungenÜberDrke = True
        cmbFormular.DataSource = Nothing
        cmbFormular.DataSource = FiBuConnect.SqlConnector.GetData("SELECT f.FormNummer, f.VorlagenBez FROM Auftrag_Formular_Neu As f WHERE f.FormStatus=" & DrkÜberweisung)
        cmbFormular.DisplayMember = "VorlagenBez"
        cmbFormular.ValueMember = "FormNummer"
        cmbFormular.SelectedValue = UtilInt.NZ(VorgabeInt.GetVorgabewert("ueberwVorlage", 1), 1)
    End Sub

    ''' <summary>
    ''' Same as LadeVorlagen, but reads the other template table and preselects the setting
    ''' "ueberwVorlageNummer", default 1.
    ''' </summary>
    Private Sub LadeVorlagenAccessBerichte()
        m_ÜberweisungenÜberDrke = False
        cmbFormular.DataSource = Nothing
        cmbFormular.DataSource = FiBuConnect.SqlConnector.GetData("SELECT DISTINCT ÜberweisungsAusdrucke.FormID, ÜberweisungsAusdrucke.Beschreibung FROM ÜberweisungsAusdrucke")
        cmbFormular.DisplayMember = "Beschreibung"
        cmbFormular.ValueMember = "FormID"
        cmbFormular.SelectedValue = VorgabeInt.GetVorgabewert("ueberwVorlageNummer", 1)
    End Sub

    ''' <summary>
    ''' Ignored while m_Init is True, so only user changes made after Shown reload the list.
    ''' </summary>
    Private Sub chkÜbwAusgabeÜberDrke_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkÜbwAusgabeÜberDrke.CheckedChanged
        If Not m_Init Then
            If chkÜbwAusgabeÜberDrke.Checked Then
                LadeVorlagen()
            Else
                LadeVorlagenAccessBerichte()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Checks every row, not just the current one, and returns False at the first missing required
    ''' value. Receiver, sender and the first purpose line are always required. Account and bank
    ''' code are required when the format value is 0, and IBAN and BIC when the format is SEPA. An
    ''' empty table returns True. Example: in SEPA, one row without EmpfBIC gives False and both
    ''' buttons are disabled.
    ''' </summary>
    Private Function Felderausgefüllt() As Boolean

        Dim dt As DataTable = SqlRe.DataTable

        For Each r As DataRow In dt.Rows

            If IsStringLeer(r.Item("Empfänger")) Then
                Return False
            End If

            If IsStringLeer(r.Item("EmpfKonto")) AndAlso m_BankFormatOption = 0 Then
                Return False
            End If

            If IsStringLeer(r.Item("EmpfBLZ")) AndAlso m_BankFormatOption = 0 Then
                Return False
            End If

            If IsStringLeer(r.Item("EmpfIBAN")) AndAlso m_BankFormatOption = BankAusgabeFormatTyp.SEPA Then
                Return False
            End If

            If IsStringLeer(r.Item("EmpfBIC")) AndAlso m_BankFormatOption = BankAusgabeFormatTyp.SEPA Then
                Return False
            End If

            If IsStringLeer(r.Item("Auftraggeber")) Then
                Return False
            End If

            If IsStringLeer(r.Item("AuftrKonto")) AndAlso m_BankFormatOption = 0 Then
                Return False
            End If

            If IsStringLeer(r.Item("AuftrBLZ")) AndAlso m_BankFormatOption = 0 Then
                Return False
            End If

            If IsStringLeer(r.Item("AuftrIBAN")) AndAlso m_BankFormatOption = BankAusgabeFormatTyp.SEPA Then
                Return False
            End If

            If IsStringLeer(r.Item("AuftrBIC")) AndAlso m_BankFormatOption = BankAusgabeFormatTyp.SEPA Then
                Return False
            End If

            If IsStringLeer(r.Item("Verwendg1")) Then
                Return False
            End If

        Next
        Return True

    End Function

    ''' <summary>
    ''' Colours each row with the same rule as Felderausgefüllt. RowIndex -1, the header row, is
    ''' skipped. AndAlso binds more tightly than OrElse, so each format condition applies only to
    ''' its own field.
    ''' </summary>
    Private Sub grdNavigation_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdNavigation.CellPainting
        If e.RowIndex >= 0 Then
            If IsStringLeer(grdNavigation.Rows(e.RowIndex).Cells("Empfänger").Value) OrElse _
               IsStringLeer(grdNavigation.Rows(e.RowIndex).Cells("EmpfKonto").Value) AndAlso m_BankFormatOption = 0 OrElse _
               IsStringLeer(grdNavigation.Rows(e.RowIndex).Cells("EmpfBLZ").Value) AndAlso m_BankFormatOption = 0 OrElse _
               IsStringLeer(grdNavigation.Rows(e.RowIndex).Cells("EmpfIBAN").Value) AndAlso m_BankFormatOption = BankAusgabeFormatTyp.SEPA OrElse _
               IsStringLeer(grdNavigation.Rows(e.RowIndex).Cells("EmpfBIC").Value) AndAlso m_BankFormatOption = BankAusgabeFormatTyp.SEPA OrElse _
               IsStringLeer(grdNavigation.Rows(e.RowIndex).Cells("Auftraggeber").Value) OrElse _
               IsStringLeer(grdNavigation.Rows(e.RowIndex).Cells("AuftrKonto").Value) AndAlso m_BankFormatOption = 0 OrElse _
               IsStringLeer(grdNavigation.Rows(e.RowIndex).Cells("AuftrBLZ").Value) AndAlso m_BankFormatOption = 0 OrElse _
               IsStringLeer(grdNavigation.Rows(e.RowIndex).Cells("AuftrIBAN").Value) AndAlso m_BankFormatOption = BankAusgabeFormatTyp.SEPA OrElse _
               IsStringLeer(grdNavigation.Rows(e.RowIndex).Cells("AuftrBIC").Value) AndAlso m_BankFormatOption = BankAusgabeFormatTyp.SEPA OrElse _
               IsStringLeer(grdNavigation.Rows(e.RowIndex).Cells("Verwendg1").Value) Then

                e.CellStyle.BackColor = Color.LightCoral
                e.CellStyle.SelectionBackColor = Color.IndianRed
            Else
                e.CellStyle.BackColor = Color.LightGreen
                e.CellStyle.SelectionBackColor = Color.MediumSeaGreen
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set on confirm from the selected template value, and read by the caller after an OK result.
    ''' </summary>
    Public Property Vorlage() As Integer
        Get
            Return m_Vorlage
        End Get
        Set(ByVal Value As Integer)
            m_Vorlage = Value
        End Set
    End Property

    ''' <summary>
    ''' Reports which template list was loaded last, and so how the number in Vorlage should be
    ''' read.
    ''' </summary>
    Public ReadOnly Property ÜberweisungÜberDruckengine As Boolean
        Get
            Return m_ÜberweisungenÜberDrke
        End Get

    End Property
End Class
