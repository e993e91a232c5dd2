' Handles the item lines (positions) of a time-and-material order shown in this form, plus address
' copying, reading the current technician and loading the hours subform. The add-item button
' checks the order number and creates or saves the item, then PositionFelderBesetzen turns the
' input fields into a PositionsSatz. ArtikelInRegieSpeichern writes that record into the current
' order. The grid is then refreshed and PositionsInit resets the inputs. tbxID, m_ArtikelIdent and
' m_Standort carry state between these steps: tbxID decides whether a line is added or edited, and
' m_Standort switches workshop-specific behaviour.
Option Strict OFF

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.WebService.TelbeNia
Imports Quatero.Adressen.Allgemein
Imports Quatero.RegieDaten

Partial Public Class AuftragFuerWebService
    Inherits EvrovanForm

    ''' <summary>
    ''' Writes one PositionsSatz into the current order's positions. If the ID is empty, a new
    ''' material line is added; otherwise the line with that ID is opened with EditArtikel. The
    ''' fields are then copied over and DatenSchreiben is called last, after every field is set.
    ''' Both PositionFelderBesetzen overloads end here.
    ''' </summary>
    Private Sub ArtikelInRegieSpeichern(ByVal artikelDaten As PositionsSatz)

        Dim reg_pos As New RegiePositionen(Me.m_clsDaten.clsRegieauftrag.Auftrag, "")

        If UtilInt.NumLeer(artikelDaten.ID) = True Then
            reg_pos.Positionen.AddArtikel_Material()
        Else
            reg_pos.Positionen.ID = artikelDaten.ID
            reg_pos.Positionen.EditArtikel()
        End If

        With reg_pos.Positionen
            .ArtikelIdent = UtilInt.NZ(artikelDaten.ArtikelIdent)

            ' An empty HKZ becomes "0001" before it is cut to 4 characters. For example, "000123"
            ' is stored as "0001".
            If UtilString.IsStringLeer(artikelDaten.HKZ) Then
                artikelDaten.HKZ = "0001"
            End If

            .HKZ = UtilString.Left(UtilString.NZ(artikelDaten.HKZ, "0001"), 4)
            ' Kennziffer defaults to "AP". The order and item numbers are cut to 15 characters,
            ' Text1 to Text3 to 40, and the unit to 4. Langtext is copied at full length.
            .Kennziffer = UtilString.NZ(artikelDaten.Kennziffer, "AP")
            .BestellNummer = UtilString.Left(UtilString.NZ(artikelDaten.BestellNummer), 15)
            .Stueck = UtilDouble.NZ(artikelDaten.Stueck)
            .Text1 = UtilString.Left(UtilString.NZ(artikelDaten.Text1), 40)
            .Text2 = UtilString.Left(UtilString.NZ(artikelDaten.Text2), 40)
            .Text3 = UtilString.Left(UtilString.NZ(artikelDaten.Text3), 40)
            .Langtext = UtilString.NZ(artikelDaten.Langtext)
            .MengenEinheit = UtilString.Left(UtilString.NZ(artikelDaten.MengenEinheit), 4)
            .Vk1 = UtilDouble.NZ(artikelDaten.Vk1)
            ' Vk2 is filled from Vk1, so both price fields of the stored line hold the same value.
            .Vk2 = UtilDouble.NZ(artikelDaten.Vk1)
            .ArtikelNummer = UtilString.Left(UtilString.NZ(artikelDaten.ArtikelNummer), 15)
            .DatenSchreiben()
        End With
    End Sub

    ''' <summary>
    ''' Resets or fills the line inputs. With no table, the defaults are HKZ "0001", quantity 1,
    ''' price 0 and type "AP". If AusPosTabelle is True and a grid row is selected, that row's
    ''' values overwrite the defaults, including its ID. A later save then edits that line instead
    ''' of adding one.
    ''' </summary>
    Private Sub PositionsInit(Optional ByVal dt As DataTable = Nothing, Optional ByVal AusPosTabelle As Boolean = False)

        ' An ID of 0 makes ArtikelInRegieSpeichern add a new line. Only the grid branch below sets
        ' a real ID.
        tbxID.Text = 0

        If dt Is Nothing Then
            HKZ.Text = "0001"
            tbxRevNummer.Text = ""
            tbxArtikelNummer.Text = ""
            tbxMenge.Text = 1
            tbxVk.Text = 0
            cmbArtikelArt.Text = "AP"
            tbxBestellNr.Text = ""
            tbxText1.Text = ""
            tbxText2.Text = ""
            tbxText3.Text = ""
            tbxLangtext.FormatText = ""
            tbxLangtext.Text = ""
            cbxMengeneinheit.Text = ""
            tbxMenge.Focus()
            If AusPosTabelle = True Then
                If grdPositionen.SelectedRows.Count > 0 Then
                    HKZ.Text = UtilString.NZ(grdPositionen.SelectedRows(0).Cells("HKZ").Value)
                    tbxID.Text = UtilInt.NZ(grdPositionen.SelectedRows(0).Cells("ID").Value)
                    tbxMenge.Text = UtilDouble.NZ(grdPositionen.SelectedRows(0).Cells("Stueck").Value)
                    tbxVk.Text = UtilDouble.NZ(grdPositionen.SelectedRows(0).Cells("Preis").Value)
                    cmbArtikelArt.Text = UtilString.NZ(grdPositionen.SelectedRows(0).Cells("Kennziffer").Value)
                    tbxRevNummer.Text = UtilString.NZ(grdPositionen.SelectedRows(0).Cells("ArtikelIdent").Value)
                    tbxArtikelNummer.Text = UtilString.NZ(grdPositionen.SelectedRows(0).Cells("ArtikelNummer").Value)
                    tbxBestellNr.Text = UtilString.NZ(grdPositionen.SelectedRows(0).Cells("Bestellnummer").Value)
                    tbxText1.Text = UtilString.NZ(grdPositionen.SelectedRows(0).Cells("Text1").Value)
                    tbxText2.Text = UtilString.NZ(grdPositionen.SelectedRows(0).Cells("Text2").Value)
                    tbxText3.Text = UtilString.NZ(grdPositionen.SelectedRows(0).Cells("Text3").Value)
                    LangTextLesen(tbxLangtext, UtilString.NZ(grdPositionen.SelectedRows(0).Cells("Langtext").Value))
                    cbxMengeneinheit.Text = UtilString.NZ(grdPositionen.SelectedRows(0).Cells("MengenEinheit").Value)
                    tbxMenge.Focus()
                End If
            End If

        Else
            ' Only the first row of dt is read, so the table must hold at least one row. tbxID
            ' stays 0 here, so saving these values adds a new line.
            HKZ.Text = UtilString.NZ(dt.Rows(0)("HKZ"))
            tbxMenge.Text = UtilDouble.NZ(dt.Rows(0)("Menge"))
            tbxVk.Text = UtilDouble.NZ(dt.Rows(0)("ListenVK"))
            tbxRevNummer.Text = UtilString.NZ(dt.Rows(0)("RevNummer"))
            tbxArtikelNummer.Text = UtilString.NZ(dt.Rows(0)("ArtikelNummer"))
            cmbArtikelArt.Text = "AP"
            ' A KZ of 60 selects "LP"; any other KZ value keeps "AP".
            If UtilInt.NZ(dt.Rows(0)("KZ")) = 60 Then
                cmbArtikelArt.Text = "LP"
            End If
            tbxBestellNr.Text = UtilString.NZ(dt.Rows(0)("Bestellnr"))
            tbxText1.Text = UtilString.NZ(dt.Rows(0)("Text1"))
            tbxText2.Text = UtilString.NZ(dt.Rows(0)("Text2"))
            tbxText3.Text = UtilString.NZ(dt.Rows(0)("Text3"))
            LangTextLesen(tbxLangtext, UtilString.NZ(dt.Rows(0)("Langtext")))
            cbxMengeneinheit.Text = UtilString.NZ(dt.Rows(0)("MengenEinheit"))
            tbxMenge.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Steps on click: check the order number, then check or create the item, then check the
    ''' quantity, then write the line, refresh the grid and reset the inputs. An empty order number
    ''' skips the item lookup and uses ident 0. If the item is unknown, the user chooses to create
    ''' it or to continue with order number "manuell" and ident 0. A known item has its data saved
    ''' through ArtikelDatenSpeichern.
    ''' </summary>
    Private Sub btnArtikelzuAuftrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArtikelzuAuftrag.Click

        Dim manuell_generated As Boolean = False

        If UtilString.IsStringLeer(tbxBestellNr.Text) Then
            EvrovanMsgBox.Show("Es wurde keine Bestellnummer angegeben. Artikel wird lokal nicht gespeichert", EvrovanMsgBoxStyle.ButtonOKOnly, "OK", "", "ABAWEB_Artikellokal", "speichern", "Manueller Artikel")
            manuell_generated = True
            tbxBestellNr.Text = "Note_generated"
            m_ArtikelIdent = 0
        End If

        If UtilString.IsStringLeer(HKZ.Text) Then
            HKZ.Text = "0001"
        End If

        If manuell_generated = False Then
            m_ArtikelAnlegen = ArtikelNeuAnlage(HKZ.Text, tbxBestellNr.Text)
            If m_ArtikelAnlegen = True Then
                Dim msgboxresult As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Dieser Artikel ist noch nicht in der Datenbank gespeichert", EvrovanMsgBoxStyle.ButtonYesNo, "Artikel anlegen", "nicht anlegen", "Artikeldaten speichern")
                If msgboxresult = EvrovanMsgBoxResult.EvrovanYes Then
                    ArtikelAnlegen()
                Else
                    manuell_generated = True
                    tbxBestellNr.Text = "manuell"
                    m_ArtikelIdent = 0
                End If
            Else
                ArtikelDatenSpeichern()
            End If
        End If

        ' This check runs after the item step above. Leaving here keeps every input as it is, so
        ' the user can enter a quantity and click again.
        If UtilDouble.NumLeer(tbxMenge.Text) Then
            EvrovanMsgBox.Show("Bitte geben Sie die Menge an", EvrovanMsgBoxStyle.ButtonOKOnly)
            tbxMenge.Focus()
            Exit Sub
        End If

        PositionFelderBesetzen()

        PositionenGridSetzen()

        ' Resetting with no table restores the defaults and ID 0, so the next click adds a new
        ' line instead of editing the previous one.
        PositionsInit(Nothing, False)
    End Sub

    ''' <summary>
    ''' Adds one line per table row, each written separately through ArtikelInRegieSpeichern. KZ 60
    ''' gives "LP", all other values give "AP". Both prices come from the Brutto column. The ident
    ''' comes from Nummer.
    ''' </summary>
    Private Sub PositionFelderBesetzen(ByVal dt As DataTable)

        For Each row As DataRow In dt.Rows
            Dim artikel_daten As New PositionsSatz
            artikel_daten.HKZ = UtilString.NZ(row("HKZ"), "")
            artikel_daten.BestellNummer = UtilString.NZ(row("BestellNr"))
            artikel_daten.ArtikelNummer = UtilString.NZ(row("ArtikelNummer"))
            If UtilInt.NZ(row("KZ"), 0) = 60 Then
                artikel_daten.Kennziffer = "LP"
            Else
                artikel_daten.Kennziffer = "AP"
            End If
            artikel_daten.Stueck = UtilDouble.NZ(row("Menge"))
            artikel_daten.Text1 = UtilString.NZ(row("text1"))
            artikel_daten.Text2 = UtilString.NZ(row("text2"))
            artikel_daten.Text3 = UtilString.NZ(row("text3"))
            artikel_daten.Langtext = UtilString.NZ(row("Langtext"))
            artikel_daten.MengenEinheit = UtilString.NZ(row("Mengeneinheit"))
            artikel_daten.Vk1 = UtilDouble.NZ(row("Brutto"))
            artikel_daten.Vk2 = UtilDouble.NZ(row("Brutto"))
            artikel_daten.ArtikelIdent = UtilInt.NZ(row("Nummer"))
            ' In workshop mode a non-empty RevNummer replaces Nummer as the ident. For example,
            ' Nummer 120 with RevNummer 7 gives ident 7 in the workshop, but 120 elsewhere.
            If Me.m_Standort = NotebookAbgleich.AuftragsTyp.Werkstatt And UtilInt.NumLeer(row("RevNummer")) = False Then
                artikel_daten.ArtikelIdent = UtilInt.NZ(row("RevNummer"))
            End If
            ArtikelInRegieSpeichern(artikel_daten)
        Next
    End Sub

    ''' <summary>
    ''' Builds the line from the input fields with the same length limits. The ID from tbxID decides
    ''' between add and edit. The ident comes from m_ArtikelIdent, which the item step on the button
    ''' click has set.
    ''' </summary>
    Private Sub PositionFelderBesetzen()

        Dim artikel_daten As New PositionsSatz
        artikel_daten.HKZ = UtilString.Left(UtilString.NZ(HKZ.Text, ""), 4)
        artikel_daten.BestellNummer = UtilString.Left(UtilString.NZ(tbxBestellNr.Text), 15)
        artikel_daten.ArtikelNummer = UtilString.Left(UtilString.NZ(tbxArtikelNummer.Text), 15)
        artikel_daten.ArtikelIdent = UtilInt.NZ(m_ArtikelIdent)
        artikel_daten.Kennziffer = UtilString.NZ(cmbArtikelArt.Text, "AP")
        artikel_daten.Stueck = UtilDouble.NZ(tbxMenge.Text)
        artikel_daten.Text1 = UtilString.Left(UtilString.NZ(tbxText1.Text), 40)
        artikel_daten.Text2 = UtilString.Left(UtilString.NZ(tbxText2.Text), 40)
        artikel_daten.Text3 = UtilString.Left(UtilString.NZ(tbxText3.Text), 40)
        LangTextSchreiben(artikel_daten.Langtext, tbxLangtext)
        artikel_daten.MengenEinheit = UtilString.Left(UtilString.NZ(cbxMengeneinheit.Text), 4)
        artikel_daten.Vk1 = UtilDouble.NZ(tbxVk.Text)
        artikel_daten.Vk2 = UtilDouble.NZ(tbxVk.Text)
        artikel_daten.ID = UtilInt.NZ(tbxID.Text)
        ' As in the table overload, a non-empty revision number overrides the item ident in
        ' workshop mode.
        If Me.m_Standort = NotebookAbgleich.AuftragsTyp.Werkstatt And UtilInt.NumLeer(tbxRevNummer.Text) = False Then
            artikel_daten.ArtikelIdent = UtilInt.NZ(tbxRevNummer.Text)
        End If

        ArtikelInRegieSpeichern(artikel_daten)
    End Sub

    ''' <summary>
    ''' Enter or Tab in the quantity box moves focus to the add button.
    ''' </summary>
    Private Sub tbxMenge_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxMenge.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            btnArtikelzuAuftrag.Focus()
        End If
    End Sub

    Private Sub LoadComboBaustelle()

    End Sub

    Private Sub LoadComboRechnung()

    End Sub

    ''' <summary>
    ''' Makes the invoice address a copy of the site address: number and group, then each text field
    ''' one to one. It only takes the current contents of the site fields, so those must be filled
    ''' first.
    ''' </summary>
    Private Sub RechnungGleichBaustelle()

        m_ADRNummer_Rechnung = m_ADRNummer_Baustelle
        m_ADRGruppe_Rechnung = m_ADRGruppe_Baustelle

        tbx_RechnungNr.Text = UtilString.NZ(tbx_BaustelleNr.Text)
        tbx_RechnungSuchName.Text = UtilString.NZ(tbx_BaustelleSuchName.Text)
        tbxAnrede.Text = UtilString.NZ(tbxAnrede_B.Text)
        tbxName1.Text = UtilString.NZ(tbxName1_B.Text)
        tbxName2.Text = UtilString.NZ(tbxName2_B.Text)
        tbxName3.Text = UtilString.NZ(tbxName3_B.Text)
        tbxStraße.Text = UtilString.NZ(tbxStraße_B.Text)
        tbxLand.Text = UtilString.NZ(tbxLand_B.Text)
        tbxPLZ.Text = UtilString.NZ(tbxPLZ_B.Text)
        tbxOrt.Text = UtilString.NZ(tbxOrt_B.Text)
        tbxTelefon.Text = UtilString.NZ(tbxTelefon_B.Text)
        tbxEmail.Text = UtilString.NZ(tbxEmail_B.Text)

    End Sub

    ''' <summary>
    ''' Stores the site address number and group and fills the site text boxes. These fields are
    ''' what RechnungGleichBaustelle later copies.
    ''' </summary>
    Private Sub BaustelleAdressFelderLesen(ByVal adr As Quatero.Adressen.Allgemein.Adresse)

        m_ADRNummer_Baustelle = adr.Nummer
        m_ADRGruppe_Baustelle = adr.Gruppe

        tbxAnrede_B.Text = adr.Anrede
        tbxName1_B.Text = adr.Name1
        tbxName2_B.Text = adr.Name2
        tbxName3_B.Text = adr.Name3
        tbxStraße_B.Text = adr.Strasse
        tbxLand_B.Text = adr.Land
        tbxPLZ_B.Text = adr.PLZ
        tbxOrt_B.Text = adr.Ort
        tbxTelefon_B.Text = adr.Telefon
        tbxEmail_B.Text = adr.eMail

        ' History text is generated only in cloud mode, only when the box is empty and only when
        ' not loading (m_BeimLaden False). Existing or loaded history is never overwritten.
        If UtilString.IsStringLeer(tbxHistorie.Text) And m_BeimLaden = False Then
            If m_Standort = NotebookAbgleich.AuftragsTyp.Cloud Then
                tbxHistorie.Text = UtilString.NZ(RegieDaten.AllgemeineFunktionen.MakeABAHistorieText(m_Vorgang, m_AusstattungsNummer, adr.Nummer, adr.Gruppe))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns False only in workshop mode when no technician is found and the user agrees to open
    ''' user management; a restart is then requested. If the user declines, the result is True
    ''' without a technician. The device number stays 1 unless a technician is found, in which case
    ''' the configured device number is used and shown in the title.
    ''' </summary>
    Private Function MonteurLesen() As Boolean

        MonteurLesen = True

        m_GeräteNummer = 1
        If m_Standort = NotebookAbgleich.AuftragsTyp.Werkstatt = True Then
            If clsAllgemein.MonteurLesen() = True Then
                m_Monteur = clsAllgemein.MonteurName
                m_MonteurNummer = clsAllgemein.MonteurNummer
                m_GeräteNummer = VorgabenVerwalten.globalVorgaben.ABA_GeräteNummer
                Me.Text = "Aktueller Monteur: " & m_MonteurNummer & ", " & m_Monteur & " auf Notebook: " & m_GeräteNummer
            Else
                If EvrovanMsgBox.Show("Es wird versucht, die Benutzerverwaltung zu starten. Sollten Sie nicht über die erforderlichen Zugriffsrechte verfügen, wenden Sie sich bitte an ihren Administrator", EvrovanMsgBoxStyle.ButtonYesNo, "Benutzerverwaltung", "später zuordnen", "Kein Personal zugewiesen") = EvrovanMsgBoxResult.EvrovanYes Then
                    VorgabeApp.OpenVorgabewerte("Allgemein", "Benutzer", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
                    VorgabenVerwalten.globalVorgabenNachlesen()
                    EvrovanMsgBox.Show("Bitte starten Sie das Programm neu", EvrovanMsgBoxStyle.ButtonOKOnly)
                    MonteurLesen = False
                End If
            End If
        Else
            Me.Text = "Arbeitsaufträge bearbeiten"
        End If
    End Function

    ''' <summary>
    ''' With Init True the hours subform gets an empty process number. Otherwise
    ''' grdAufträge_MemVarSetzen runs first so that m_Vorgang matches the current grid selection.
    ''' </summary>
    Private Sub StundenFormLaden(Optional ByVal Init As Boolean = False)

        Dim vorgang As String

        If Init = False Then
            grdAufträge_MemVarSetzen()
            vorgang = m_Vorgang
        Else
            vorgang = ""
        End If

        ' The subform is created once. Later calls reuse it: they update its process, appointment
        ' and technician numbers, then reload its grid with grdStundenSetzen(0).
        If subFrmStunden.SubForm Is Nothing Then
            Me.subFrmStunden.SubForm = New frmStunden(UtilString.NZ(vorgang), UtilString.NZ(m_LfdNr_Termin), m_MonteurNummer, m_Standort)
        Else
            With TryCast(subFrmStunden.SubForm, frmStunden)
                .VorgangNummer = UtilString.NZ(vorgang)
                .LfdNr_Termin_Auftrag = UtilString.NZ(m_LfdNr_Termin)
                .MonteurNummer = m_MonteurNummer
                .grdStundenSetzen(0)
            End With
        End If

        ' The hours fields are editable unless the edit status is view-only (Ansehen).
        MyBase.FelderEnabledSetzen("StundenDaten;", m_BearbeitungsStatus <> BearbteitungsStatus.Ansehen)

    End Sub
End Class
