' Lets the user build a filter for either local or web orders and hands it back as a WHERE-style
' condition string. The constructor stores a callback and the data source kind, then fills the
' controls with defaults. FilterBasteln turns the control state into the condition, used both for
' the live order count in lblAnzahlAufträge and, via the callback, when the user applies the
' filter. BeimStart holds back count queries until Load has run, so defaults set during
' construction trigger no lookups.
Imports Quatero.Basis.Datentypen
Imports Quatero.RegieDaten
Imports Quatero.WebService.TelbeNia


Partial Public Class Warenkorb_Filter
    Inherits Basis.Forms.EvrovanForm


#Region "EVENTS"

    ''' <summary>
    ''' Any data source kind other than Lokal or WEB keeps the existing window title.
    ''' </summary>
    Private Sub ÜberschriftSetzen()

        If m_FilterFür = RegieDaten.RegieAuftrag.DatenStandOrt.Lokal Then
            Me.Text = "Lokale Aufträge filtern"
        ElseIf m_FilterFür = RegieDaten.RegieAuftrag.DatenStandOrt.WEB Then
            Me.Text = "Internet Aufträge filtern"
        End If

    End Sub

    Private Sub Warenkorb_Filter_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ' Cleared before the first count, because AnzAufträgeAnzeigen does nothing while BeimStart
        ' is True.
        Me.BeimStart = False
        AnzAufträgeAnzeigen()
        ÜberschriftSetzen()
    End Sub
#End Region

#Region "METHODEN"
    Private m_FilterCallBack As delFilterSetzen
    Private m_FilterFür As RegieDaten.RegieAuftrag.DatenStandOrt
    ''' <summary>
    ''' Fills the status, fitter and location dropdowns.
    ''' </summary>
    Private m_cls_ctrls As New ControlsBesetzen
    ''' <summary>
    ''' While True, any CheckedChanged events raised by ctrlsBesetzen reach AnzAufträgeAnzeigen
    ''' without running a count query.
    ''' </summary>
    Private BeimStart As Boolean = True

    Public Sub New(ByVal FilterCallBack As delFilterSetzen, ByVal FilterArt As RegieDaten.RegieAuftrag.DatenStandOrt)
        MyBase.New()

        InitializeComponent()
        Me.m_FilterCallBack = FilterCallBack
        Me.m_FilterFür = FilterArt

        ctrlsBesetzen()

    End Sub

    ''' <summary>
    ''' Refills the status dropdown so it reflects the current StartusAnzeigenAb value.
    ''' </summary>
    Public Sub StatusAnzeigeUpdate()
        'aktueller StatusFilter wird übernommen.
        m_cls_ctrls.drpStatustSetzen(Me.cbxStatus, Me.StartusAnzeigenAb)
    End Sub

    ''' <summary>
    ''' All three "all" boxes start checked, so the first filter holds no date, fitter or location
    ''' clause.
    ''' </summary>
    Private Sub ctrlsBesetzen()
        '1. zeitraum
        Me.Zeitraum.Text = "heute"
        '2. Status (Nummerisch aufgelistet)
        m_cls_ctrls.drpStatustSetzen(Me.cbxStatus, Me.StartusAnzeigenAb)
        'Kontrollkästchen
        Me.chk_AlleMonteur.Checked = True
        Me.chk_AlleOrt.Checked = True
        Me.chk_AlleDatum.Checked = True
        Me.cbxStatus.Visible = True
    End Sub


    Private Function FilterBasteln() As String
        Dim strRtn As String = ""
        Dim StatusTyp As NotebookAbgleich.StatusTyp
        Dim dtmVon As Date
        Dim dtmBis As Date

        ' Starts with an always-true term so each later clause can simply append " AND ...", and
        ' an empty selection still yields a valid condition.
        strRtn = "1=1"


        '1. Zeitraum
        If Not Me.chk_AlleDatum.Checked AndAlso Not Me.Zeitraum Is Nothing AndAlso Me.Zeitraum.Items.Count <> 0 Then


            dtmVon = Me.Zeitraum.GetEingrenzung.Von
            dtmBis = Me.Zeitraum.GetEingrenzung.Bis

            ' Local orders filter on Termin, web orders on LetzteAenderung. Both bounds are
            ' inclusive and are written with Date.ToString, so the text follows the current
            ' culture's date format.
            If m_FilterFür = RegieDaten.RegieAuftrag.DatenStandOrt.Lokal Then
                strRtn += " AND Termin>=cast('" & dtmVon.ToString & "' as datetime) AND Termin<=cast('" & dtmBis.ToString & "' as datetime)"
            Else
                strRtn += " AND LetzteAenderung>=cast('" & dtmVon.ToString & "' as datetime) AND LetzteAenderung<=cast('" & dtmBis.ToString & "' as datetime)"
            End If
        End If

        '2. Monteur
        If Not Me.chk_AlleMonteur.Checked Then
            ' Local orders filter on the employee number, web orders on FuerMitarbeiterNr,
            ' matching the different lists filled in chk_AlleMonteur_CheckedChanged.
            If m_FilterFür = RegieDaten.RegieAuftrag.DatenStandOrt.Lokal Then
                'MonteurNummer
                strRtn += " AND AngestelltenNr=" & UtilInt.NZ(Me.cbxMitarbeiter.SelectedValue)
            Else
                strRtn += " AND FuerMitarbeiterNr=" & UtilInt.NZ(Me.cbxMitarbeiter.SelectedValue)
            End If

        End If

        '3. Ort
        If Not Me.chk_AlleOrt.Checked Then
            ' Single quotes in the location are doubled, so a value like O'Brien becomes
            ' 'O''Brien' inside the string literal.
            strRtn += " AND Arbeit_Ort='" & Replace(Basis.Datentypen.UtilString.NZ(Me.cbxOrt.SelectedValue), "'", "''") & "'"
        End If

        '4. Status
        If m_FilterFür = RegieDaten.RegieAuftrag.DatenStandOrt.WEB Then
            StatusTyp = UtilInt.NZ(Me.cbxStatus.SelectedValue)
            If StatusTyp <> 0 Then
                strRtn += " AND Status=" & StatusTyp
            End If
        End If

        Return strRtn
    End Function
#End Region


#Region "Properties"

    ''' <summary>
    ''' Receives the finished condition string from btnFilterAnwenden_Click.
    ''' </summary>
    Public Delegate Sub delFilterSetzen(ByVal strFilter As String)

    ''' <summary>
    ''' Defaults to 0, which FilterBasteln treats as "no status restriction".
    ''' </summary>
    Public Property StartusAnzeigenAb() As NotebookAbgleich.StatusTyp = CType(0, NotebookAbgleich.StatusTyp)
    
#End Region

    Private Sub btnFilterAnwenden_Click(sender As System.Object, e As System.EventArgs) Handles btnFilterAnwenden.Click
        ' The filter is built and handed over before the form closes.
        m_FilterCallBack.Invoke(FilterBasteln)
        Me.Close()
    End Sub

    Private Sub chk_AlleMonteur_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AlleMonteur.CheckedChanged
        If chk_AlleMonteur.Checked Then
            Me.cbxMitarbeiter.Text = ""
            Me.cbxMitarbeiter.Enabled = False
        Else
            ' Local filters list fitters, web filters list mobile devices. The list is refilled
            ' each time the box is unchecked.
            If m_FilterFür = RegieDaten.RegieAuftrag.DatenStandOrt.Lokal Then
                Me.m_cls_ctrls.drpMonteurSetzen(Me.cbxMitarbeiter)

            Else
                Me.m_cls_ctrls.drpMobileGerät(Me.cbxMitarbeiter)
            End If
            Me.cbxMitarbeiter.Enabled = True
        End If

        AnzAufträgeAnzeigen()
    End Sub

    Private Sub chk_AlleOrt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AlleOrt.CheckedChanged
        If chk_AlleOrt.Checked Then
            Me.cbxOrt.Text = ""
            Me.cbxOrt.Enabled = False
        Else
            Me.m_cls_ctrls.drpOrtSetzen(Me.cbxOrt)
            Me.cbxOrt.Enabled = True
        End If
        AnzAufträgeAnzeigen()
    End Sub

    Private Sub chk_AlleDatum_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AlleDatum.CheckedChanged

        Me.Zeitraum.Enabled = Not chk_AlleDatum.Checked
        Me.VonDatum.Enabled = Not chk_AlleDatum.Checked
        Me.BisDatum.Enabled = Not chk_AlleDatum.Checked

        AnzAufträgeAnzeigen()
    End Sub

    Private Sub AnzAufträgeAnzeigen()
        If Not Me.BeimStart Then


            ' For web orders the filter is assigned before AnzahlWebAufträge is read, so the count
            ' is taken after the filter is set.
            If (m_FilterFür = RegieDaten.RegieAuftrag.DatenStandOrt.Lokal) Then
                Dim cls_Auftrag As New RegieDaten.RegieAuftrag
                Me.lblAnzahlAufträge.Text = cls_Auftrag.AnzahlAufträgeErmitteln(FilterBasteln)
            ElseIf m_FilterFür = RegieDaten.RegieAuftrag.DatenStandOrt.WEB Then

                Dim cls_WarenKorb As New EvrovanWarenKorb.AuftragsListe
                cls_WarenKorb.FilterFürAuftragsliste = FilterBasteln()
                Me.lblAnzahlAufträge.Text = cls_WarenKorb.AnzahlWebAufträge
            End If

        End If
    End Sub

    Private Sub lblAnzahlAufträge_DoubleClick(sender As Object, e As System.EventArgs) Handles lblAnzahlAufträge.DoubleClick
        AnzAufträgeAnzeigen()
    End Sub

    Private Sub VonDatum_ValueChanged(sender As System.Object, e As System.EventArgs) Handles BisDatum.ValueChanged, VonDatum.ValueChanged
        AnzAufträgeAnzeigen()
    End Sub

    Private Sub cbxMitarbeiter_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles cbxMitarbeiter.SelectionChangeCommitted, cbxOrt.SelectionChangeCommitted, cbxStatus.SelectionChangeCommitted
        AnzAufträgeAnzeigen()
    End Sub

    Private Sub Warenkorb_Filter_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Me.BeimStart = False
        ' Applied after Load has filled the status dropdown, so the preset value can be selected.
        Me.cbxStatus.SelectedValue = Me.StartusAnzeigenAb
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

   
End Class
