' Drives the online order form's order list and the one order it shows. Filling the list selects a
' row; grdAufträge_MemVarSetzen copies that row's Vorgang, appointment number and GUID into member
' fields, and AuftragAnzeigen reads the order through a fresh RegieDaten.Daten into the text
' boxes. AuftragSpeichern later copies the boxes back into that same RegieAuftrag object and
' writes it, so an order must have been shown first. m_BearbeitungsStatus and m_BeimAnlegen decide
' which fields and buttons are open. The position, equipment and measured-value grids are filled
' through one ControlsBesetzen and saved through the SQL holder fields the fill calls are handed.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.RegieDaten
Imports Quatero.WebService.TelbeNia

''' <summary>
''' The list, order, position, equipment and measured-value handling of the online order form that
''' its other pieces call: the grids are filled through ControlsBesetzen, the order is read and
''' written through RegieDaten (order head KleinteilKopf, its site and billing addresses).
''' </summary>
Partial Public Class AuftragFuerWebService

    ''' <summary>
    ''' Shared by every fill method of this form, so each grid is set up by the same helper.
    ''' </summary>
    Private ReadOnly m_Ctrls As New ControlsBesetzen

    ''' <summary>
    ''' SendenEnabledCheck reads this drop-down's SelectedValue, so on the office site sending stays
    ''' off until a device with a number above zero is picked.
    ''' </summary>
    Private Sub drpGeräteSetzen()
        m_Ctrls.drpMobileGerät(cbxMobilesGerät)
    End Sub

    ''' <summary>Fills the order list and marks Vorgang in it (the first order when empty).</summary>
    Private Sub grdAufträgeSetzen(ByVal Vorgang As String, ByVal Archivierte As Boolean)
        ' The history holds the orders the fitter has finished (popUp_AuftragErledigt).
        m_Ctrls.grdAufträgeSetzen(grdAufträge, BsAufträge, bNavAufträge, m_grdAuftragSQLRe, m_Standort,
                                  "Vorgang " & If(Archivierte, "IN", "NOT IN") & " (SELECT Nummer FROM KleinteilKopf WHERE VomMonteurFreigegeben=1)")
        ' With an empty Vorgang nothing is marked and whatever row the grid selected after filling
        ' stays selected.
        If Not UtilString.IsStringLeer(Vorgang) Then ControlsBesetzen.ZeileInGridMarkieren(grdAufträge, "Vorgang", Vorgang)
        ' Called after every refill so the member fields and the shown order follow the selection;
        ' with no row selected the old values stay.
        grdAufträge_MemVarSetzen()
    End Sub

    ''' <summary>Takes the order of the selected list row into the member variables and shows it.</summary>
    Private Sub grdAufträge_MemVarSetzen()
        ' No data bound or no row selected: m_Vorgang, m_LfdNr_Termin and m_AuftragGuid keep their
        ' previous values.
        If grdAufträge.DataSource Is Nothing OrElse grdAufträge.SelectedRows.Count = 0 Then Exit Sub
        Dim Zeile As DataGridViewRow = grdAufträge.SelectedRows(0)
        m_Vorgang = UtilString.NZ(Zeile.Cells("Vorgang").Value)
        ' Appointment number and GUID are read only when the list's query supplies those columns;
        ' otherwise they keep their old values, which grdAusstattungSetzen and grdMesswerteSetzen
        ' then pass on.
        If grdAufträge.Columns.Contains("LfdNr_Termin") Then m_LfdNr_Termin = UtilString.NZ(Zeile.Cells("LfdNr_Termin").Value)
        If grdAufträge.Columns.Contains("AuftragGUID") Then m_AuftragGuid = UtilString.NZ(Zeile.Cells("AuftragGUID").Value)
        ' Always shows the order in view mode; editing is opened separately.
        AuftragAnzeigen(False)
    End Sub

    ''' <summary>Reads the order m_Vorgang and shows its head and addresses.</summary>
    Private Sub AuftragAnzeigen(ByVal Bearbeiten As Boolean)
        ' Without an order number nothing is read and the fields keep the previous order.
        If UtilString.IsStringLeer(m_Vorgang) Then Exit Sub
        ' A new Daten object each time, so m_clsDaten holds only the order shown now;
        ' AuftragSpeichern, AuftragLöschen and popUp_AuftragErledigt all work on this object.
        m_clsDaten = New Quatero.RegieDaten.Daten()
        Dim ra As Quatero.RegieDaten.RegieAuftrag = m_clsDaten.clsRegieauftrag
        ' When the fresh Daten has no RegieAuftrag, one is built for m_Vorgang and stored in it,
        ' so later saves reach the same object.
        If ra Is Nothing Then
            ra = New Quatero.RegieDaten.RegieAuftrag(m_Vorgang)
            m_clsDaten.clsRegieauftrag = ra
        End If
        ' Must run before any field is filled; every value below comes from ra after this call.
        ra.KopfLesen()
        tbxVorgang.Text = m_Vorgang
        tbxBeschreibung.Text = UtilString.NZ(ra.Auftrag.Beschreibung)
        tbxAusgeführteArbeiten.Text = UtilString.NZ(ra.Auftrag.DurchgeführteArbeiten)
        cmbStatus.Text = UtilString.NZ(ra.Auftrag.ABA_Status)
        ' The site address (suffix _B) fills the site boxes; when it is missing, those boxes and
        ' the site number and group keep their previous contents.
        If ra.AdresseArbeit IsNot Nothing Then
            AdressFelderZeigen(ra.AdresseArbeit, tbxAnrede_B, tbxName1_B, tbxName2_B, tbxName3_B, tbxStraße_B, tbxLand_B, tbxPLZ_B, tbxOrt_B, tbxTelefon_B, tbxEmail_B)
            m_ADRNummer_Baustelle = ra.AdresseArbeit.KundenNummer
            m_ADRGruppe_Baustelle = ra.AdresseArbeit.Gruppe
        End If
        If ra.AdresseRechnung IsNot Nothing Then
            AdressFelderZeigen(ra.AdresseRechnung, tbxAnrede, tbxName1, tbxName2, tbxName3, tbxStraße, tbxLand, tbxPLZ, tbxOrt, tbxTelefon, tbxEmail)
            m_ADRNummer_Rechnung = ra.AdresseRechnung.KundenNummer
            m_ADRGruppe_Rechnung = ra.AdresseRechnung.Gruppe
        End If
        ' Ends in view mode: fields locked, save and cancel off, send buttons rechecked.
        AuftragStatusAnsehenSetzen(Bearbeiten, False)
    End Sub

    ''' <summary>
    ''' Assigns by position, so the controls must come in the order Anrede, Name1, Name2, Name3,
    ''' Straße, Land, PLZ, Ort, Telefon, Email; passing more than ten controls runs past the end of
    ''' Werte.
    ''' </summary>
    Private Shared Sub AdressFelderZeigen(ByVal a As RegieAdressDaten, ParamArray Felder() As Control)
        Dim Werte() As String = {a.Anrede, a.Name1, a.Name2, a.Name3, a.Straße, a.Land, a.PLZ, a.Ort, a.Telefon, a.Email}
        For i As Integer = 0 To Felder.Length - 1
            Felder(i).Text = UtilString.NZ(Werte(i))
        Next
    End Sub

    ''' <summary>
    ''' Uses the same control order as AdressFelderZeigen and reads Felder(0) to Felder(8), so at
    ''' least nine controls must be passed.
    ''' </summary>
    Private Shared Sub AdressFelderLesen(ByVal a As RegieAdressDaten, ParamArray Felder() As Control)
        a.Anrede = Felder(0).Text : a.Name1 = Felder(1).Text : a.Name2 = Felder(2).Text : a.Name3 = Felder(3).Text
        a.Straße = Felder(4).Text : a.Land = Felder(5).Text : a.PLZ = Felder(6).Text : a.Ort = Felder(7).Text
        a.Telefon = Felder(8).Text
    End Sub

    ''' <summary>Shows the order (Bearbeiten False) or opens it for editing.</summary>
    Private Sub AuftragStatusAnsehenSetzen(ByVal Bearbeiten As Boolean, ByVal Anlegen As Boolean)
        ' This state drives MussSpeichern: any state other than Ansehen counts as editing.
        m_BearbeitungsStatus = If(Bearbeiten, BearbteitungsStatus.Bearbeiten, BearbteitungsStatus.Ansehen)
        m_BeimAnlegen = Anlegen
        AuftragEnableSetzen(Bearbeiten, Anlegen)
    End Sub

    Private Sub AuftragEnableSetzen(ByVal Bearbeiten As Boolean, ByVal Anlegen As Boolean)
        ' Anlegen opens the fields as well, so a new order can be typed in before it exists.
        MyBase.FelderEnabledSetzen("AuftragsDaten", Bearbeiten OrElse Anlegen)
        btnSpeichern.Enabled = Bearbeiten OrElse Anlegen
        btnAbbrechen.Enabled = Bearbeiten OrElse Anlegen
        ' Passes False, so the send buttons follow the order, site name and device checks instead
        ' of being forced off.
        SendenEnabledCheck(False)
    End Sub

    ''' <summary>Sending needs an order, a site name and, on the notebook, a device.</summary>
    Private Sub SendenEnabledCheck(ByVal ImmerAus As Boolean)
        ' Example: m_Vorgang "4711" with site name "Müller" gives True; an empty site name gives
        ' False whatever else is set.
        Dim Senden As Boolean = Not ImmerAus AndAlso Not UtilString.IsStringLeer(m_Vorgang) AndAlso Not UtilString.IsStringLeer(tbxName1_B.Text)
        ' Only on the office site (Buero) is a device required; without a device number above
        ' zero, sending stays off.
        If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then Senden = Senden AndAlso UtilInt.NZ(cbxMobilesGerät.SelectedValue) > 0
        btnSenden.Enabled = Senden
        btnSendenTeil.Enabled = Senden
    End Sub

    ''' <summary>
    ''' True both while editing and while creating, since only Ansehen is excluded.
    ''' </summary>
    Private ReadOnly Property MussSpeichern As Boolean
        Get
            Return m_BearbeitungsStatus <> BearbteitungsStatus.Ansehen
        End Get
    End Property

    ''' <summary>
    ''' Writes the head (work to do, work done, status) and both addresses of m_Vorgang. Returns
    ''' False when there is no order. Neuladen refreshes the list, AnsehenDanach ends editing.
    ''' </summary>
    Private Function AuftragSpeichern(ByVal Fragen As Boolean, ByVal AnsehenDanach As Boolean, ByVal Neuladen As Boolean) As Boolean
        ' m_clsDaten exists only after AuftragAnzeigen, so saving without a shown order returns
        ' False.
        If UtilString.IsStringLeer(m_Vorgang) OrElse m_clsDaten Is Nothing Then Return False
        ' With Fragen set, any answer but yes aborts and returns False without writing anything.
        If Fragen AndAlso EvrovanMsgBox.Show("Auftrag speichern", EvrovanMsgBoxStyle.ButtonYesNo) <> EvrovanMsgBoxResult.EvrovanYes Then Return False
        Dim ra As Quatero.RegieDaten.RegieAuftrag = m_clsDaten.clsRegieauftrag
        ' The boxes are copied into the object read by AuftragAnzeigen; the head is written before
        ' the addresses.
        ra.Auftrag.Beschreibung = tbxBeschreibung.Text
        ra.Auftrag.DurchgeführteArbeiten = tbxAusgeführteArbeiten.Text
        ra.Auftrag.ABA_Status = cmbStatus.Text
        ra.KopfSchreiben()
        If ra.AdresseArbeit IsNot Nothing Then
            AdressFelderLesen(ra.AdresseArbeit, tbxAnrede_B, tbxName1_B, tbxName2_B, tbxName3_B, tbxStraße_B, tbxLand_B, tbxPLZ_B, tbxOrt_B, tbxTelefon_B, tbxEmail_B)
            ' Each address is written under m_Vorgang; a missing address is skipped, not created.
            ra.AdresseArbeit.DatenSchreiben(m_Vorgang)
        End If
        If ra.AdresseRechnung IsNot Nothing Then
            AdressFelderLesen(ra.AdresseRechnung, tbxAnrede, tbxName1, tbxName2, tbxName3, tbxStraße, tbxLand, tbxPLZ, tbxOrt, tbxTelefon, tbxEmail)
            ra.AdresseRechnung.DatenSchreiben(m_Vorgang)
        End If
        ' AnsehenDanach locks the fields again after the write.
        If AnsehenDanach Then AuftragStatusAnsehenSetzen(False, False)
        ' Refilling marks m_Vorgang again, which through grdAufträge_MemVarSetzen reads and shows
        ' the order anew.
        If Neuladen Then grdAufträgeSetzen(m_Vorgang, m_ArchivierteAnzeigen)
        Return True
    End Function

    ''' <summary>Removes the order after asking, then reloads the list.</summary>
    Private Sub AuftragLöschen()
        If UtilString.IsStringLeer(m_Vorgang) OrElse m_clsDaten Is Nothing Then Exit Sub
        ' Only the yes of the delete dialog removes the order; any other answer leaves the order
        ' and the list unchanged.
        If EvrovanMsgBox.Show("Auftrag " & m_Vorgang & " löschen", EvrovanMsgBoxStyle.DialogLoeschen, "Löschen", "Abbrechen", "Auftrag löschen") = EvrovanMsgBoxResult.EvrovanYes Then
            m_clsDaten.clsRegieauftrag.Auftrag.Löschen(True)
            ' Cleared before the refill so the removed number is not marked; the list then shows
            ' whatever row it selects.
            m_Vorgang = ""
            grdAufträgeSetzen("", m_ArchivierteAnzeigen)
        End If
    End Sub

    ''' <summary>The order the fitter finished leaves the list.</summary>
    Private Sub popUp_AuftragErledigt()
        If m_clsDaten Is Nothing Then Exit Sub
        ' Setting VomMonteurFreigegeben puts the order into the set the archive filter of
        ' grdAufträgeSetzen selects, so the active list no longer shows it.
        m_clsDaten.clsRegieauftrag.Auftrag.VomMonteurFreigegeben = True
        m_clsDaten.clsRegieauftrag.Auftrag.DatenSchreiben()
        ' Refills with the current archive setting and nothing marked.
        grdAufträgeSetzen("", m_ArchivierteAnzeigen)
    End Sub

    Private Sub FelderInitBaustelle()
        ' Zero numbers mean no address is chosen; the emptied tbxName1_B also makes
        ' SendenEnabledCheck turn sending off.
        m_ADRNummer_Baustelle = 0 : m_ADRGruppe_Baustelle = 0
        For Each c As Control In New Control() {tbx_BaustelleNr, tbx_BaustelleSuchName, tbxAnrede_B, tbxName1_B, tbxName2_B, tbxName3_B, tbxStraße_B, tbxLand_B, tbxPLZ_B, tbxOrt_B, tbxTelefon_B, tbxEmail_B}
            c.Text = ""
        Next
    End Sub

    Private Sub FelderInitRechnung()
        ' Same as the site part, for the billing number, group and boxes.
        m_ADRNummer_Rechnung = 0 : m_ADRGruppe_Rechnung = 0
        For Each c As Control In New Control() {tbx_RechnungNr, tbx_RechnungSuchName, tbxAnrede, tbxName1, tbxName2, tbxName3, tbxStraße, tbxLand, tbxPLZ, tbxOrt, tbxTelefon, tbxEmail}
            c.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Only the boxes and the billing number and group members change here; the RegieAuftrag gets
    ''' them when AuftragSpeichern copies the boxes into an existing billing address.
    ''' </summary>
    Private Sub Vorgang_RechnungsAdressDatenAnzeigen(ByVal adr As Quatero.Adressen.Allgemein.Adresse)
        m_ADRNummer_Rechnung = adr.Nummer
        m_ADRGruppe_Rechnung = adr.Gruppe
        tbx_RechnungNr.Text = CStr(adr.Nummer)
        tbx_RechnungSuchName.Text = adr.SuchName
        tbxAnrede.Text = adr.Anrede : tbxName1.Text = adr.Name1 : tbxName2.Text = adr.Name2 : tbxName3.Text = adr.Name3
        tbxStraße.Text = adr.Strasse : tbxLand.Text = adr.Land : tbxPLZ.Text = adr.PLZ : tbxOrt.Text = adr.Ort
        tbxTelefon.Text = adr.Telefon : tbxEmail.Text = adr.eMail
    End Sub

    Private Sub PositionenGridSetzen()
        ' No order means no positions: the grid keeps its previous rows.
        If UtilString.IsStringLeer(m_Vorgang) Then Exit Sub
        m_Ctrls.grdPositionenSetzen(m_Vorgang, grdPositionen, bNavPositionen, bsPositionen, m_grdPositionsSQLRe)
    End Sub

    Private Sub grdPositionen_MemVarSetzen()
        If grdPositionen.SelectedRows.Count = 0 Then Exit Sub
        ' With no selection m_AktPosID keeps its old value.
        m_AktPosID = UtilInt.NZ(grdPositionen.SelectedRows(0).Cells("ID").Value)
    End Sub

    ''' <summary>Writes the grid's quantities (the only column open to editing) back to the positions.</summary>
    Private Sub grdPositionSpeichern()
        ' Does nothing until PositionenGridSetzen has filled the SQL holder.
        If m_grdPositionsSQLRe IsNot Nothing Then m_grdPositionsSQLRe.SaveChanges()
    End Sub

    Private Sub grdAusstattungSetzen()
        ' Takes both the number and the GUID of the order, so m_AuftragGuid must already be set
        ' from the list row.
        m_Ctrls.grdAusstattungSetzen(m_Vorgang, m_AuftragGuid, grdAusstattung, bNavAusstattung, BSAusstattung, m_grdAusstattungSQLRe)
    End Sub

    Private Sub grdAusstattungSpeichern()
        If m_grdAusstattungSQLRe IsNot Nothing Then
            ' The edited table is turned into XML and written for this order's GUID and number;
            ' only the equipment part is written.
            Dim ausst As New KT_ABA_Notebook(m_AuftragGuid, m_Vorgang)
            ausst.dtAusstattung = m_grdAusstattungSQLRe.DataTable
            ausst.AusstatttungXMLAusDatatableBasteln()
            ausst.Schreiben(KT_ABA_Notebook.eSchreibart.Ausstattung)
        End If
    End Sub

    Private Sub grdMesswerteSetzen()
        m_Ctrls.grdMesswerteSetzen(m_Vorgang, m_AuftragGuid, grdMesswerte, bNavMesswerte, bsMesswerte, m_grdMesswerteSQLRe, MaxMesswertID)
    End Sub

    Private Sub grdMesswerteSpeichern()
        If m_grdMesswerteSQLRe Is Nothing Then Exit Sub
        ' Set for the time of the write and reset in Finally even when the write throws, so code
        ' that checks m_BeimMesswerteSpeichern sees it only during a save.
        m_BeimMesswerteSpeichern = True
        Try
            Dim ausst As New KT_ABA_Notebook(m_AuftragGuid, m_Vorgang)
            ausst.dtMesswerte = m_grdMesswerteSQLRe.DataTable
            ausst.MesswerteXMLAusDatatableBasteln()
            ausst.Schreiben(KT_ABA_Notebook.eSchreibart.Messwerte)
        Finally
            m_BeimMesswerteSpeichern = False
        End Try
    End Sub

    ''' <summary>The options of this notebook's device (MobileGeräte): prices, billing address, editing.</summary>
    Private Sub GeräteOptionenLesen()
        ' Reads the options of the device whose number is in the global defaults
        ' (ABA_GeräteNummer).
        Using cmd As New SqlClient.SqlCommand("SELECT PreiseAnzeigen, RechnungsAdresseAnzeigen, TerminAendern, MesswerteBearbeiten, AusstattungBearbeiten FROM MobileGeräte WHERE Nummer=@Nummer")
            cmd.Parameters.AddWithValue("@Nummer", VorgabenVerwalten.globalVorgaben.ABA_GeräteNummer)
            cmd.Connection = RegieDaten.RegieAuftrag.SqlConnector.GetSqlCon
            Dim dt As DataTable = RegieDaten.RegieAuftrag.SqlConnector.GetData(cmd)
            ' Unknown device: every option keeps its current value.
            If dt.Rows.Count = 0 Then Exit Sub
            ' PreiseAnzeigen is a property; the other four options go into member fields.
            PreiseAnzeigen = UtilBool.NZ(dt.Rows(0)("PreiseAnzeigen"))
            m_RechnungsAdresseAnzeigen = UtilBool.NZ(dt.Rows(0)("RechnungsAdresseAnzeigen"))
            m_TerminÄndern = UtilBool.NZ(dt.Rows(0)("TerminAendern"))
            m_MesswerteBearbeiten = UtilBool.NZ(dt.Rows(0)("MesswerteBearbeiten"))
            m_AusstattungBearbeiten = UtilBool.NZ(dt.Rows(0)("AusstattungBearbeiten"))
        End Using
    End Sub

    Private Shared Sub LangTextLesen(ByVal Ziel As Quatero.Controls.Evrovan_RichTextBox, ByVal Langtext As String)
        ' Text that starts with the RTF header is loaded as formatted text; anything else is
        ' loaded as plain text.
        If Langtext.StartsWith("{\rtf") Then Ziel.Rtf = Langtext Else Ziel.Text = Langtext
    End Sub

    Private Shared Sub LangTextSchreiben(ByRef Langtext As String, ByVal Quelle As Quatero.Controls.Evrovan_RichTextBox)
        ' Writes back Text, the plain text of the box.
        Langtext = Quelle.Text
    End Sub

    ''' <summary>True when no article with this dealer code and order number stands in the articles.</summary>
    Private Shared Function ArtikelNeuAnlage(ByVal HKZ As String, ByVal BestellNr As String) As Boolean
        ' Counts the articles matching both the dealer code and the order number.
        Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM Artikel WHERE HKZ=@HKZ AND BestellNr=@BestellNr")
            cmd.Parameters.AddWithValue("@HKZ", HKZ)
            cmd.Parameters.AddWithValue("@BestellNr", BestellNr)
            cmd.Connection = RegieDaten.RegieAuftrag.SqlConnector.GetSqlCon
            ' A count of 0 gives True; 1 or more gives False.
            Return CInt(cmd.ExecuteScalar()) = 0
        End Using
    End Function

    ''' <summary>Puts the position's article into the articles (dealer code, order number, texts, price).</summary>
    Private Sub ArtikelAnlegen()
        Dim ins As New Quatero.Basis.Datenbank.SqlShortInsert("Artikel")
        ' When the dealer box has no value, the second argument of UtilString.NZ is used instead.
        ins.AddFeldWithValue("HKZ", UtilString.NZ(HKZ.Text, "0001"))
        ins.AddFeldWithValue("BestellNr", tbxBestellNr.Text)
        ins.AddFeldWithValue("ArtikelNummer", tbxArtikelNummer.Text)
        ' The texts are cut to 40 characters and the unit to 4; for example, a 45-character Text1
        ' keeps its first 40.
        ins.AddFeldWithValue("Text1", UtilString.Left(tbxText1.Text, 40))
        ins.AddFeldWithValue("Text2", UtilString.Left(tbxText2.Text, 40))
        ins.AddFeldWithValue("Text3", UtilString.Left(tbxText3.Text, 40))
        ins.AddFeldWithValue("MengenEinheit", UtilString.Left(cbxMengeneinheit.Text, 4))
        ins.AddFeldWithValue("Vk1", UtilDouble.NZ(tbxVk.Text))
        ins.Execute()
        ' Cleared only after the insert; if Execute throws, this line is not reached and the flag
        ' stays set.
        m_ArtikelAnlegen = False
    End Sub

End Class
