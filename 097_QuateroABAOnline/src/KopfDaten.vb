' Edits the header data of one order: either its work-site address or its billing address, plus
' the order's work texts, dates, time and status. Set m_VorgangNummer and call AuftragAnzeigen
' first; it loads the Daten object into m_clsDaten, and every later read and save uses that
' object. Key presses and input events set two change flags. DatenSpeichern then writes only the
' flagged parts, when the form is left or the work view is switched. The caption of
' grpArbeitsstelle decides which address is shown, and m_Adresse records that choice for saving.
Option Compare Text

Imports Quatero.Basis, Quatero.Controls, Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms


Public Class KopfDaten
    Inherits EvrovanForm

    ''' <summary>
    ''' m_Arbeiten starts at Auszuführende, and btnArbeitenWechesln_Click toggles it together with
    ''' which work text box is visible.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent() Aufruf hinzu.
        m_Arbeiten = Arbeiten.Auszuführende
    End Sub

    ''' <summary>
    ''' Tells which of the two work text boxes is currently shown.
    ''' </summary>
    Enum Arbeiten As Integer
        Auszuführende = 1
        Ausgeführt = 2
    End Enum

    ''' <summary>
    ''' Must be set before AuftragAnzeigen, because it is the key for loading the order and for
    ''' writing both addresses.
    ''' </summary>
    Public m_VorgangNummer As String

    '
    'Unterscgriftsdaten frei geben
    '
    Public Sub BearbeitungsStatusSetzen(ByVal BearbeitungZulassen As Boolean)
        ' The address switch button is added to the base form's ControlsDoNotEnabledSetzen
        ' collection before ControlsEnabled changes. Each call adds it again.
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnAnschriftWechseln)
        EvrovanFormContorlsEnabledOption.ControlsEnabled = BearbeitungZulassen
    End Sub
    '
    'Die Linie am unteren Textbox-Rand malen
    '
    Private Sub grpAuftraggeber_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grpArbeitsstelle.Paint
        ' Although named for Auftraggeber, this handles grpArbeitsstelle.Paint and underlines all
        ' ten address boxes. Errors are shown in a message box instead of escaping the paint
        ' event.
        Try
            '
            UtilControls.EingabeFeldUnterstreichen(e, tbxAnrede)
            UtilControls.EingabeFeldUnterstreichen(e, tbxName1)
            UtilControls.EingabeFeldUnterstreichen(e, tbxName2)
            UtilControls.EingabeFeldUnterstreichen(e, tbxName3)
            UtilControls.EingabeFeldUnterstreichen(e, tbxLand)
            UtilControls.EingabeFeldUnterstreichen(e, tbxStraße)
            UtilControls.EingabeFeldUnterstreichen(e, tbxPLZ)
            UtilControls.EingabeFeldUnterstreichen(e, tbxOrt)
            UtilControls.EingabeFeldUnterstreichen(e, tbxHandy)
            UtilControls.EingabeFeldUnterstreichen(e, tbxTelefon)
            '
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    '
    Private Sub CombosSetzen()
        ' Called from the Load handler, so the combo is filled once, when the form loads.
        Dim clsSetzen As ControlsBesetzen = New ControlsBesetzen()
        clsSetzen.AuszuführendeArbeitenComboSetzen(cboAuszuführendeArbeiten)
    End Sub
    '
    Private Sub AdessDatenZumSpeichernZuweisen(ByRef clsAdressen As Object)
        ' clsAdressen is typed Object, so these property sets are late-bound. A target without one
        ' of these properties fails only at run time.
        With clsAdressen
            .Anrede = tbxAnrede.Text
            .Name1 = tbxName1.Text
            .Name2 = tbxName2.Text
            .Name3 = tbxName3.Text
            .Straße = tbxStraße.Text
            .Land = tbxLand.Text
            .PLZ = tbxPLZ.Text
            .Ort = tbxOrt.Text
            .Handy = tbxHandy.Text
            .Telefon = tbxTelefon.Text
        End With
        ' The flag is cleared only after datenSchreiben returns. If the write throws, the flag
        ' stays True and a later DatenSpeichern tries again.
        clsAdressen.datenSchreiben(m_VorgangNummer)
        m_AdresseWurdeGeändert = False
    End Sub
    '
    Private Sub AdressDatenSpeichern()
        ' Chooses the target from m_Adresse, which was set when the address was displayed, not
        ' from the current caption.
        If m_Adresse = ABA_GlobaleVariablen.RegieAdresseArt.Arbeitsstelle Then
            AdessDatenZumSpeichernZuweisen(m_clsDaten.clsRegieauftrag.AdresseArbeit)
        Else
            AdessDatenZumSpeichernZuweisen(m_clsDaten.clsRegieauftrag.AdresseRechnung)
        End If
    End Sub
    '
    Private Sub AdessDatenZumLesenZuweisen(ByVal clsAdressen As Object)
        ' Filling the boxes does not reset m_AdresseWurdeGeändert. It is cleared only after a
        ' save.
        With clsAdressen
            tbxAnrede.text = NZ(.Anrede)
            tbxName1.text = NZ(.Name1)
            tbxName2.text = NZ(.Name2)
            tbxName3.text = NZ(.Name3)
            tbxStraße.text = NZ(.Straße)
            tbxLand.text = NZ(.Land)
            tbxPLZ.text = NZ(.PLZ)
            tbxOrt.text = NZ(.Ort)
            tbxHandy.text = NZ(.Handy)
            tbxTelefon.text = NZ(.Telefon)
        End With
    End Sub
    '
    Private Sub AdressDatenAnzeigen()
        ' Adresse anzeigen
        If grpArbeitsstelle.Text = "Arbeitsstelle" Then
            ' Because Option Compare Text is on, the caption test is case-insensitive. Any caption
            ' other than Arbeitsstelle selects the billing address.
            m_Adresse = ABA_GlobaleVariablen.RegieAdresseArt.Arbeitsstelle
            AdessDatenZumLesenZuweisen(m_clsDaten.clsRegieauftrag.AdresseArbeit)
        Else
            m_Adresse = ABA_GlobaleVariablen.RegieAdresseArt.Rechnung
            AdessDatenZumLesenZuweisen(m_clsDaten.clsRegieauftrag.AdresseRechnung)
        End If
    End Sub
    '
    Private m_clsDaten As Quatero.RegieDaten.Daten
    ''' <summary>
    ''' Set by the constructor and by the work view toggle.
    ''' </summary>
    Private m_Arbeiten As Arbeiten
    ''' <summary>
    ''' Records which address the boxes currently show, so AdressDatenSpeichern writes the text back
    ''' to the same address object.
    ''' </summary>
    Private m_Adresse As ABA_GlobaleVariablen.RegieAdresseArt
    '
    Public Sub AuftragSpeichern()
        ' Auftrag speichern
        With m_clsDaten.clsRegieauftrag
            '
            .Auftrag.ArbeitsauftragBemerkung = NZ(tbxAuszuführendeArbeiten.Text)
            ' Both work texts are copied whichever box is visible, so switching views never loses
            ' the hidden text.
            .Auftrag.DurchgeführteArbeiten = NZ(tbxAusgegführteArbeiten.Text)
            ' Date and time text go through UtilDate.NZ, while the plain text fields use NZ.
            .Auftrag.Termin = UtilDate.NZ(datTermin.Text)
            .Auftrag.Zeit = UtilDate.NZ(tbxZeit.Text)
            .Auftrag.Erteilt_Am = UtilDate.NZ(datErteiltAm.Text)
            .Auftrag.ABA_Status = NZ(cmbStatus.Text)
            ' One DatenSchreiben call writes every order field. The change flag is reset only
            ' after it returns.
            .Auftrag.DatenSchreiben()
            '
            m_AuftragsdatenWurdenGeändert = False
        End With
    End Sub
    Public Sub AuftragAnzeigen(Optional ByVal MitPlausiCheck As Boolean = True)
        ' Each call builds a fresh Daten object and replaces m_clsDaten. Unsaved edits held in the
        ' old object are dropped, and neither change flag is reset here.
        Dim clsDaten As New RegieDaten.Daten(m_VorgangNummer)
        m_clsDaten = clsDaten
        m_clsDaten.AuftragLesen()
        'Adressdaten auf Vollständigkgeit prüfen
        If MitPlausiCheck = True Then
            ' Runs on the newly read data before anything is displayed. Passing False skips it.
            PlausibilitätCheck.AdressePrüfen(m_clsDaten, 3, True)
        End If
        ' Adresse anzeigen
        AdressDatenAnzeigen()
        '
        With m_clsDaten.clsRegieauftrag.Auftrag
            '
            tbxAuszuführendeArbeiten.text = .ArbeitsauftragBemerkung
            tbxAusgegführteArbeiten.text = .DurchgeführteArbeiten
            ' Dates and time are assigned as stored, with no conversion back from the UtilDate.NZ
            ' form used when saving.
            datTermin.text = .Termin
            tbxZeit.text = .Zeit
            datErteiltAm.text = .Erteilt_Am
            cmbStatus.text = .ABA_Status
            '
        End With
    End Sub
    ''' <summary>
    ''' Saves the shown address without checking m_AdresseWurdeGeändert, then flips the caption,
    ''' then reloads. For example, with caption Arbeitsstelle: the boxes are written to
    ''' AdresseArbeit, the caption becomes Rechnungsadresse, and AdresseRechnung is loaded with
    ''' m_Adresse set to Rechnung.
    ''' </summary>
    Private Sub btnAnschriftWechseln_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnschriftWechseln.Click
        ' Adresse speichern
        AdressDatenSpeichern()
        '
        If grpArbeitsstelle.Text = "Arbeitsstelle" Then
            ' Save must happen before this flip, because the reload that follows overwrites the
            ' boxes and m_Adresse.
            grpArbeitsstelle.Text = "Rechnungsadresse"
        Else
            grpArbeitsstelle.Text = "Arbeitsstelle"
        End If
        ' Adresse anzeigen
        AdressDatenAnzeigen()
    End Sub
    '
    Private Sub btnArbeitenWechesln_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArbeitenWechesln.Click
        ' Arbeiten Speichern
        DatenSpeichern()
        '
        If btnArbeitenWechesln.Text = "zu ausgeführten Arbeiten wechseln" Then
            ' The button caption itself serves as the state, so it must stay exactly equal to the
            ' text tested above.
            btnArbeitenWechesln.Text = "zu auszuführenden Arbeiten wechseln"
            grpArbeiten.Text = "Ausgeführte Arbeiten"
            tbxAuszuführendeArbeiten.Visible = False
            tbxAusgegführteArbeiten.Visible = True
            ' This branch shows the done-work box. The Else branch returns to the to-do box.
            m_Arbeiten = Arbeiten.Ausgeführt
        Else
            btnArbeitenWechesln.Text = "zu ausgeführten Arbeiten wechseln"
            grpArbeiten.Text = "Auszuführende Arbeiten"
            tbxAuszuführendeArbeiten.Visible = True
            tbxAusgegführteArbeiten.Visible = False
            m_Arbeiten = Arbeiten.Auszuführende
        End If

    End Sub
    '
    Private Sub grpWeitereDaten_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grpWeitereDaten.Paint
        '
        UtilControls.EingabeFeldUnterstreichen(e, tbxZeitspanne)
        ' Underlines the time and date inputs in the second group box.
        UtilControls.EingabeFeldUnterstreichen(e, tbxZeit)
        UtilControls.EingabeFeldUnterstreichen(e, datTermin)
        UtilControls.EingabeFeldUnterstreichen(e, datErteiltAm)
        '
    End Sub
    '
    Private Sub KopfDaten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Combos setzen
        CombosSetzen()
    End Sub
    '
    Private Sub cboAuszuführendeArbeiten_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAuszuführendeArbeiten.SelectionChangeCommitted
        ' SelectedItem is read late-bound and must expose Col1. The chosen text replaces the to-do
        ' text box content, and this handler sets no change flag itself.
        tbxAuszuführendeArbeiten.text = cboAuszuführendeArbeiten.SelectedItem.Col1.ToString()
    End Sub
    '
    Private m_AdresseWurdeGeändert As Boolean = False
    ''' <summary>
    ''' Both flags are set by the input handlers below and cleared only by a successful write.
    ''' </summary>
    Private m_AuftragsdatenWurdenGeändert As Boolean = False
    '
    Public Function DatenSpeichern(Optional ByVal MitFrage As Boolean = False) As Boolean
        Try
            ' Returns True unless an exception occurs. A refused save question still returns True.
            DatenSpeichern = True
            ' The address is saved without asking, even when MitFrage is True.
            If m_AdresseWurdeGeändert = True Then
                AdressDatenSpeichern()
            End If
            If m_AuftragsdatenWurdenGeändert = True Then
                Dim Speichern As Boolean = True
                ' When the user answers No, the flag stays True, so the order data counts as
                ' changed until saved or reloaded.
                If MitFrage = True Then
                    Speichern = (EvrovanMsgBox.Show("Auftragsdaten wurden geändert", _
                                       EvrovanMsgBoxStyle.ButtonYesNo, _
                                       "geänderte Daten speichern", _
                                       "nicht speichern", _
                                       "Änderungen") = EvrovanMsgBoxResult.EvrovanYes)
                End If
                If Speichern = True Then
                    AuftragSpeichern()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Signals failure to callers after showing the exception text.
            DatenSpeichern = False
        End Try
    End Function
    '
    Private Sub KopfDaten_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' Adrssdaten, wenn geändert speichern
        DatenSpeichern()
    End Sub
    '
    Private Sub Adresse_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxAnrede.TextDurchEingabeGeaendert, _
                                                                                                              tbxName1.TextDurchEingabeGeaendert, _
                                                                                                              tbxName2.TextDurchEingabeGeaendert, _
                                                                                                              tbxName3.TextDurchEingabeGeaendert, _
                                                                                                              tbxStraße.TextDurchEingabeGeaendert, _
                                                                                                              tbxLand.TextDurchEingabeGeaendert, _
                                                                                                              tbxPLZ.TextDurchEingabeGeaendert, _
                                                                                                              tbxOrt.TextDurchEingabeGeaendert, _
                                                                                                              tbxHandy.TextDurchEingabeGeaendert, _
                                                                                                              tbxTelefon.TextDurchEingabeGeaendert
        ' The TextDurchEingabeGeaendert event of every address box lands here.
        m_AdresseWurdeGeändert = True
    End Sub
    '
    Private Sub Auftrag_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxAuszuführendeArbeiten.TextDurchEingabeGeaendert, _
                                                                                                                tbxAusgegführteArbeiten.TextDurchEingabeGeaendert, _
                                                                                                                datErteiltAm.TextDurchEingabeGeaendert, _
                                                                                                                tbxZeit.TextDurchEingabeGeaendert, _
                                                                                                                datTermin.TextDurchEingabeGeaendert, _
                                                                                                                cmbStatus.TextWurdeGeaendert, _
                                                                                                                chkAnrufen.CheckStateChanged
        ' Status text changes and the chkAnrufen state change also mark the order data as changed.
        m_AuftragsdatenWurdenGeändert = True
    End Sub
    '
    Private Sub Adresse_InFeldWasEingegeben(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxAnrede.KeyDown, tbxName1.KeyDown, tbxName2.KeyDown, tbxName3.KeyDown, tbxStraße.KeyDown, tbxLand.KeyDown, tbxPLZ.KeyDown, tbxOrt.KeyDown, tbxHandy.KeyDown, tbxTelefon.KeyDown
        ' Enter and Tab are ignored. Any other key, including arrows or Shift, marks the address
        ' as changed, even when the text stays the same.
        If e.KeyCode = Keys.Enter Then
        ElseIf e.KeyCode = Keys.Tab Then
        Else
            m_AdresseWurdeGeändert = True
        End If
    End Sub
    '
    Private Sub Auftrag_InFeldWasEingegeben(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxAuszuführendeArbeiten.KeyDown, tbxAusgegführteArbeiten.KeyDown, datErteiltAm.KeyDown, tbxZeit.KeyDown, datTermin.KeyDown, cmbStatus.KeyDown
        If e.KeyCode = Keys.Enter Then
        ElseIf e.KeyCode = Keys.Tab Then
        Else
            ' Uses the same key rule as the address handler: every key except Enter and Tab marks
            ' the order data as changed.
            m_AuftragsdatenWurdenGeändert = True
        End If
    End Sub
    '
End Class
