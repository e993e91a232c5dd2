' Lets the user pick one of several customer-service batch lists or forms and print or preview it
' for the batch currently filtered in a parent form. SetAnsicht stores the batch option and calls
' LoadFormular, which fills the list combo and sets the template control. Drucken then dispatches
' on the selected form number to KDDruckProvider or KDRegieProvider. The Get helpers read sorting,
' filter and creation option from the parent's embedded KDStapelEingrVorschau sub-form. Printing a
' work order also raises the batch due dates, hands the batch to Regie and refreshes the preview.
Imports quatero.druckengine
Imports quatero.druckengine.interfaces
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.RegieDaten


Public Class KDStapelListen
    Implements IKDStapelForm

    ''' <summary>
    ''' Context supplied by SetAnsicht or the property; LoadFormular, Drucken and every helper below
    ''' read the parent form and filter through it.
    ''' </summary>
    Private m_KDStapelOption As KDStapelOption

    Public Sub New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Writes the graphics checkbox to the same registry section and key that LoadFormular reads,
    ''' so the choice carries over to the next opening.
    ''' </summary>
    Private Sub KDStapelListen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        'Registry speichern
        Basis.Registry.RegistryBool.SaveSetting(Basis.Registry.RegistrySection.Messwerte, "MesswerteGrafikDrucken", Me.chkGrafikDrucken.Checked)
    End Sub
    ''' <summary>
    ''' Setting the option here also rebuilds the list, whereas the KDStapelOption property setter
    ''' only stores it.
    ''' </summary>
    Public Sub SetAnsicht(ByVal nKDStapelOption As KDStapelOption) Implements IKDStapelForm.SetAnsicht
        m_KDStapelOption = nKDStapelOption
        LoadFormular()
    End Sub

    ''' <summary>
    ''' The work-order entry depends on the batch's purpose. For a Regie handover it is the Regie
    ''' RMS form for a credit note (Gutschrift) and the Regie KD form otherwise. In all other cases
    ''' it is the normal KD work-order form, with the postage variant as the preselected value and
    ''' template form.
    ''' </summary>
    Private Sub LoadFormular()
        Dim nKDListeFormularNr As Integer
        Dim nArbeitsauftragsbelegFormularNr As String

        If Not m_KDStapelOption Is Nothing AndAlso m_KDStapelOption.KDStapelVerwendungAuswahl = KDStapelProvider.KDStapelVerwendung.RegieÜbergabe Then
            ' With no Regie process number in the filter, GetAktuelleRegieVorgangsArt returns
            ' Wartungsauftrag, so this branch picks the Regie KD form.
            If GetAktuelleRegieVorgangsArt() = RegieDaten.RegieAuftrag.RegieArten.Gutschrift Then
                nArbeitsauftragsbelegFormularNr = CStr(DE_FormNr_RegieArbeitsbeleg_RMS)
                nKDListeFormularNr = DE_FormNr_RegieArbeitsbeleg_RMS
            Else
                nArbeitsauftragsbelegFormularNr = CStr(DE_FormNr_RegieArbeitsbeleg_KD)
                nKDListeFormularNr = DE_FormNr_RegieArbeitsbeleg_KD
            End If
        Else
            nArbeitsauftragsbelegFormularNr = CStr(DE_FormNr_KDArbeitsAuftrag)
            nKDListeFormularNr = DE_FormNr_KDArbeitsAuftrag_Porto
        End If

        ' The value list alternates form number and display name, separated by semicolons, giving
        ' six entries. Only the work-order number changes between calls.
        cmbListen.SetWerteliste(CStr(DE_FormNr_KDKurzliste) _
        & ";" & KD_FormularName_Kurzliste _
        & ";" & CStr(DE_FormNr_KDAusstattungsliste) _
        & ";" & KD_FormularName_Ausstattung _
        & ";" & nArbeitsauftragsbelegFormularNr _
        & ";" & KD_FormularName_ArbeitsWartungsAuftrag _
        & ";" & CStr(DE_FormNr_KDMesswerteliste) _
        & ";" & KD_FormularName_Messwerte _
        & ";" & CStr(DE_FormNr_Checkliste) _
        & ";" & KD_FormularName_CheckListe _
        & ";" & CStr(DE_FormNr_IndividuelleCheckliste) _
        & ";" & KD_FormularName_individueleCheckListe)

        cmbListen.SelectedValue = nKDListeFormularNr

        ' Points the template control at the data and local program paths, then at the chosen form
        ' with template 1, before the user picks anything.
        ctlVorlage.evrovanDatenpfad = basis.App.ProgPfad.DatenPfad
        ctlVorlage.evrovanLokalerPfad = basis.App.ProgPfad.LokalerPfad
        ctlVorlage.evrovanFormNummer = nKDListeFormularNr
        ctlVorlage.evrovanVorlageNr = 1

        ' Defaults to unchecked when no registry value has been saved yet.
        chkGrafikDrucken.Checked = Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.Messwerte, "MesswerteGrafikDrucken", False)

    End Sub

    Private Sub btnVorschau_Click(sender As System.Object, e As System.EventArgs) Handles btnVorschau.Click
        Drucken(True)
    End Sub
    Private Sub btnDrucken_Click(sender As System.Object, e As System.EventArgs) Handles btnDrucken.Click
        Drucken(False)
    End Sub

    Private Sub Drucken(ByVal nVorschau As Boolean)
        Dim nKDListeID As Integer

        ' The parent's filter selection is saved before any print call, so the providers work on
        ' the latest restriction.
        Cursor = Cursors.WaitCursor

        'Eingrenzung ein letztes Mal speichern
        m_KDStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()

        'Liste drucken
        Dim nDruckProvider As New KDDruckProvider

        nKDListeID = UtilInt.NZ(cmbListen.SelectedValue)

        ' A form number that matches no case prints nothing, but it still reaches the follow-up
        ' check below.
        Select Case CType(nKDListeID, DE_FormNr_SKD)
            Case DE_FormNr_SKD.DE_FormNr_KDAusstattungsliste
                'Ausstattung drucken
                nDruckProvider.Drucken_Ausstattung(nVorschau, GetAktuelleStapelErstellOption, ctlVorlage.evrovanVorlageNr, GetSortierung)

            Case DE_FormNr_SKD.DE_FormNr_KDKurzliste
                'Kurzliste drucken
                nDruckProvider.Drucken_KurzListe(nVorschau, GetAktuelleStapelErstellOption, ctlVorlage.evrovanVorlageNr, GetSortierung, GetKDFilter)


            Case DE_FormNr_SKD.DE_FormNr_KDArbeitsAuftrag
                'Arbeitsauftragsbeleg drucken
                nDruckProvider.Drucken_Arbeitsauftrag(nVorschau, GetAktuelleStapelErstellOption, ctlVorlage.evrovanVorlageNr, GetSortierung)

            ' Both Regie forms print through KDRegieProvider with parameters taken from the first
            ' work order of the batch, not through KDDruckProvider.
            Case DE_FormNr_SKD.DE_FormNr_RegieArbeitsbeleg_KD, DE_FormNr_SKD.DE_FormNr_RegieArbeitsbeleg_RMS
                Dim nRegieDruckProvider As New KDRegieProvider
                'Regie-Arbeitsauftragsbeleg drucken
                nRegieDruckProvider.KD_RegieArbeitsauftragDrucken(GetAktuelleRegieVorgangParams, nVorschau, ctlVorlage.evrovanVorlageNr)

            ' Only this list receives the graphics flag. The checkbox is visible only while this
            ' form is selected.
            Case DE_FormNr_SKD.DE_FormNr_KDMesswerteliste
                nDruckProvider.Drucken_MesswerteStapel(nVorschau, GetAktuelleStapelErstellOption, ctlVorlage.evrovanVorlageNr, GetSortierung, chkGrafikDrucken.Checked)

            Case DE_FormNr_SKD.DE_FormNr_Checkliste
                nDruckProvider.Drucken_CheckListeDrke(nVorschau, GetAktuelleStapelErstellOption, ctlVorlage.evrovanVorlageNr)

            Case DE_FormNr_SKD.DE_FormNr_IndividuelleCheckliste
                nDruckProvider.Drucken_IndividuelleCheckListeDrke(nVorschau, GetAktuelleStapelErstellOption, ctlVorlage.evrovanVorlageNr)

        End Select

        ' Runs directly after the print call, for the KD work order and the Regie KD form only.
        ' The Regie RMS credit-note form neither raises due dates nor hands anything to Regie.
        If nKDListeID = DE_FormNr_SKD.DE_FormNr_KDArbeitsAuftrag OrElse nKDListeID = DE_FormNr_SKD.DE_FormNr_RegieArbeitsbeleg_KD Then

            'Fälligkeit hochsetzen bei erfolgreichem Druck des Arbeitsbeleges / Ausdruck Porto
            Dim nStapelErstellopt = GetAktuelleStapelErstellOption()
            ' One creation option is fetched once and passed to both calls, so the due-date raise
            ' and the Regie handover act on the same batch selection.
            KDConnect.KD_StapelFälligkeitenHochsetzen(nStapelErstellopt, True)

            'Daten an die Regie senden
            Dim nRegieProvider As New KDRegieProvider
            nRegieProvider.KD_StapelAnRegieÜbergeben(nStapelErstellopt, True, KDRegieÜbergabeParameter.KalkulationsArt.Zuschlagspreise)
            ' Reloads the preview so that it shows the updated due dates.
            StapelShowData()
        End If



        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each helper below follows the same path, option, parent form, SubFormHolder1, then a cast to
    ''' KDStapelEingrVorschau, and falls back when any link is missing.
    ''' </summary>
    Private Function GetSortierung() As KDDruckProviderBasis.DruckSortierung
        If Not m_KDStapelOption Is Nothing AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing AndAlso m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm IsNot Nothing Then
            Dim nForm = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If Not nForm Is Nothing Then
                Return nForm.GetDruckSortierung
            End If
        End If
        Return Nothing
    End Function
    Private Function GetErweitertFilter() As AdrEingrenzFilterErweitert
        If Not m_KDStapelOption Is Nothing AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing AndAlso m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm IsNot Nothing Then
            Dim nForm = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If Not nForm Is Nothing Then
                Return nForm.ErweitertFilter
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Goes one level deeper than the other helpers, into the preview's restriction holder, and
    ''' asks its IKDStapelEingrForm for the filter. Only the short list uses this filter.
    ''' </summary>
    Private Function GetKDFilter() As KDStapelProvider.KDEingrFilter
        If Not m_KDStapelOption Is Nothing AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing AndAlso m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm IsNot Nothing Then
            Dim nForm = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If Not nForm Is Nothing Then
                Dim eForm = TryCast(nForm.FormHolderEingrenzung.SubForm, IKDStapelEingrForm)
                If Not eForm Is Nothing Then
                    Return eForm.GetFilter
                End If
            End If
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Falls back to TabelleStapel instead of Nothing when the preview sub-form cannot be reached.
    ''' </summary>
    Private Function GetAktuelleStapelErstellOption() As KDStapelProvider.KDStapelErstellenOption
        If Not m_KDStapelOption Is Nothing AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing AndAlso m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm IsNot Nothing Then
            Dim nForm = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If Not nForm Is Nothing Then
                Return nForm.StapelErstellOption
            End If
        End If

        Return KDStapelProvider.KDStapelErstellenOption.TabelleStapel
    End Function
    Private Sub StapelShowData()
        If Not m_KDStapelOption Is Nothing AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing AndAlso m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm IsNot Nothing Then
            Dim nForm = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If Not nForm Is Nothing Then
                nForm.ShowData(True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads only row 0 of the extended work-order table. With no table or no rows, the parameters
    ''' keep their default values.
    ''' </summary>
    Private Function GetAktuelleRegieVorgangParams() As KDRegieProvider.VorgangDruckParameter
        Dim nRegieDruckParam As New KDRegieProvider.VorgangDruckParameter
        Dim tblAA As DataTable = KDConnect.KD_GetArbeitsaufträgeStapelErweitert(GetAktuelleStapelErstellOption, Nothing, True)
        If Not tblAA Is Nothing Then
            If tblAA.Rows.Count > 0 Then
                nRegieDruckParam.VorgangsNr = UtilString.NZ(tblAA.Rows(0)("KT_VorgangsNr"))
                nRegieDruckParam.AnlageID = UtilInt.NZ(tblAA.Rows(0)("AusstattungsNummer"))
                nRegieDruckParam.ChecklistenID = UtilInt.NZ(tblAA.Rows(0)("CheckListenID"))
            End If
        End If
        Return nRegieDruckParam

    End Function
    ''' <summary>
    ''' A Regie process number in the batch filter decides the type through KDRegieProvider. Without
    ''' one the result is Wartungsauftrag.
    ''' </summary>
    Private Function GetAktuelleRegieVorgangsArt() As RegieDaten.RegieAuftrag.RegieArten
        If Not m_KDStapelOption Is Nothing AndAlso Not m_KDStapelOption.KDStapelFilter Is Nothing AndAlso Not UtilString.IsStringLeer(m_KDStapelOption.KDStapelFilter.RegieVorgangsNr) Then
            Return KDRegieProvider.GetVorgangArt(m_KDStapelOption.KDStapelFilter.RegieVorgangsNr)
        End If
        Return RegieDaten.RegieAuftrag.RegieArten.Wartungsauftrag
    End Function

    ''' <summary>
    ''' Switching lists points the template control at the new form and resets the template number
    ''' to 1.
    ''' </summary>
    Private Sub cmbListen_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbListen.SelectionChangeCommitted
        ctlVorlage.evrovanFormNummer = UtilInt.NZ(cmbListen.SelectedValue)
        ctlVorlage.evrovanVorlageNr = 1

        If UtilInt.NZ(cmbListen.SelectedValue) = DE_FormNr_SKD.DE_FormNr_KDMesswerteliste Then
            chkGrafikDrucken.Visible = True
        Else
            chkGrafikDrucken.Visible = False
        End If
    End Sub

    Public Property KDStapelOption() As KDStapelOption
        Get
            KDStapelOption = m_KDStapelOption
        End Get
        Set(ByVal value As KDStapelOption)
            m_KDStapelOption = value
        End Set
    End Property
End Class
