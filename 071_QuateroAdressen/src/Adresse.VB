Imports Quatero.Adressen.Allgemein
Imports Quatero.KundenInfoSystem.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Textverarbeitung.KurzBrief
Imports Quatero.Basis.Datenbank
Imports Quatero.KundenInfoSystem
Imports Quatero.Basis.Datentypen
Imports Quatero.Docbox.Allgemein
Imports System.IO
Imports Quatero.Basis.IxmeTo.UtilDienst
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Dokumente
Imports Quatero.Elo

Public Class Adresse
    Inherits Quatero.Adressen.Allgemein.Adresse
    Const KD_OBJECTTYP_ADRESSE As Integer = 1
    Const KD_OBJECTTYP_MESSWERTE As Integer = 3
    Const KD_OBJECTTYP_FAELLIGKEITEN As Integer = 4
    Const KD_OBJECTTYP_POSITIONEN As Integer = 6
    Const KD_OBJECTTYP_HYPERLINKS As Integer = 7

    Public Enum NummerÄndernOption
        AdressNummerÄndern
        AdressenZusammenführen
    End Enum

    Public Enum AdressELONamenÄndernOption
        Name1
        Name2
        Suchname
    End Enum

    ''' ******************************************************************************
    ''' <summary>
    ''' Erstellend es neues Adress-Objekt.
    ''' </summary>
    ''' *****************************************************************************
    Public Sub New()
    End Sub

    ''' ******************************************************************************
    ''' <summary>
    ''' Konstruktor für neues Adress-Objekt.
    ''' </summary>
    ''' <param name="Nummer">Adressnummer.</param>
    ''' <param name="Gruppe">Adressgruppe.</param>
    ''' *****************************************************************************
    Public Sub New(ByVal Nummer As Integer, ByVal Gruppe As AdrGruppe)
        m_Nummer = Nummer
        m_Gruppe = Gruppe
    End Sub

    ''' ********************************************************************************************************************************
    ''' <summary>
    ''' Erzeugt neues Adresse-Objekt mit dem naechsten Adresse-Objekt
    ''' </summary>
    ''' <returns>neues Adresse-Objekt mit dem naechsten Adresse-Objekt der Id liste nAdresseIDListe</returns>
    ''' <remarks>Die Position in der Adreslist nAdrListe geht weiter</remarks>
    ''' *******************************************************************************************************************************
    Public Function GetNextAdresse() As Adresse
        Dim oTemp As Quatero.Adressen.Allgemein.Adresse

        oTemp = GetNextBaseAdresse()
        If Not oTemp Is Nothing Then
            Return New Adresse(oTemp.Nummer, oTemp.Gruppe)
        End If
        Return Nothing
    End Function

    ''' ********************************************************************************************************************************
    ''' <summary>
    ''' Erzeugt neues Adresse-Objekt mit dem vorherigen Adresse-Objekt
    ''' </summary>
    ''' <returns>neues Adresse-Objekt mit dem vorherigen Adresse-Objekt der Id liste nAdresseIDListe</returns>
    ''' <remarks>Die Position in der Adreslist nAdrListe geht nach hinten				</remarks>
    ''' *******************************************************************************************************************************
    Public Function GetPreviousAdresse() As Adresse
        Dim oTemp As Quatero.Adressen.Allgemein.Adresse

        oTemp = GetPreviousBaseAdresse()
        If Not oTemp Is Nothing Then
            Return New Adresse(oTemp.Nummer, oTemp.Gruppe)
        End If
        Return Nothing
    End Function

    ''' **********************************************************************************************
    ''' <summary>
    ''' Schnell Drucken Adresse.
    ''' </summary>
    ''' <returns>True, wenn eine Schnelldruck-Vorlage verfügbar ist, false sonst.</returns>
    ''' **********************************************************************************************
    Public Function SchnellDrucken() As Boolean
        Dim ListenArt As Integer

        ' Einstellungen vom Administrator werden verwendet. 
        ' Für jeden Benutzer gelten die Einstellungen die als Vorgabe eingestellt wurden.
        ListenArt = VorgabeInt.GetVorgabewert("Adressen_SchnelldruckListenArt", 2)

        Select Case ListenArt
            Case 3
                MsgBox("Wordapp-Drucken ist im aktuellem Programm nicht möglich. " + vbNewLine + "Sellen Sie Word auf Liste um.", MsgBoxStyle.Exclamation, "Hinweis")
                VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Adressen, "Drucken", False, Nothing, 0)
                Return True

            Case 1
                AdrStapelSerienbrief.UserVorlageText = VorgabeStr.GetVorgabewert("Adressen_SchnelldruckListenName")
                With AdrMain.Create(m_Gruppe)
                    .OpenStapelverarbeitungSerienbrief(Me)
                End With

            Case 2
                Dim listAuswahl As Integer = VorgabeInt.GetVorgabewert("Adressen_SchnelldruckListenName", 2)
                If listAuswahl > 5 OrElse listAuswahl < 1 Then listAuswahl = 2
                Dim druckvorlage As Integer = VorgabeInt.GetVorgabewert("AdrSchnellDruckVorlage", 1)

                Nachlesen() ' wird benötigt für Druck 

                Dim dctr As New AdrDrucken

                Select Case listAuswahl
                    Case 1 ' Telefonliste
                        dctr.Drucken_TelefonListe(Me, True, druckvorlage)

                    Case 2 ' Datenblatt
                        dctr.Drucken_Datenblatt(Me, True, druckvorlage, VorgabeBool.GetVorgabewert("Adressen_SchnelldrkAusstattDruck", False))

                    Case 3 ' Kurzliste
                        dctr.Drucken_KurzListe(Me, True, druckvorlage)

                    Case 4 ' Notizliste
                        dctr.Drucken_NotizListe(Me, True, druckvorlage, -1, VorgabeBool.GetVorgabewert("Adressen_SchnelldrkWiedervorlage", False))

                    Case 5 ' Statistik
                        Dim rptStatSummen = Me.GetAdrStatistikSummen

                        ' Ohne Reorganisation alle Datensätze
                        dctr.Drucken_Statistik(True, Me, rptStatSummen, New DateRange(New Date(1899, 12, 31), New Date(2999, 12, 31)), druckvorlage)

                End Select
        End Select

        Return True
    End Function

    ''' **********************************************************************************************
    ''' <summary>
    ''' Dokumentenverzeichnis für die Adress- oder Personal-Dokumenten wird erstellt.
    ''' </summary>
    ''' **********************************************************************************************
    Public Sub CreateDokumentenPfad() ' Baustein2019
        Directory.CreateDirectory(GetDokumentenPfad())
    End Sub

    ''' **********************************************************************************************
    ''' <summary>
    ''' Kopiert die die gerade angezeigte Adresse.
    ''' </summary>
    ''' **********************************************************************************************
    Public Function Kopieren(Optional ByVal nDetailsKopierenMeldung As Boolean = False) As Boolean
        Dim nAdrKopieAuswahlOpt As AdrKopieAuswahlOption
        Dim oSource As New Quatero.Adressen.Adresse(Nummer, Gruppe)

        If nDetailsKopierenMeldung = True Then
            Dim dctrNachfrageKopiereDetails As New AdrKopieAuswahl(m_Gruppe)
            dctrNachfrageKopiereDetails.grpKD.Enabled = oSource.ExistsKundendienst()

            If dctrNachfrageKopiereDetails.ShowDialog() = DialogResult.Cancel Then
                Return False
            Else
                nAdrKopieAuswahlOpt = dctrNachfrageKopiereDetails.AuswahlOption
            End If
        Else
            nAdrKopieAuswahlOpt = New AdrKopieAuswahlOption(m_Gruppe)
            nAdrKopieAuswahlOpt.LoadLocalDefaultOptionen()
        End If

        If Not SetNeueNummer(False) Then
            MsgBox("Fehlerhafte Gruppe. Kopieren wird beendet.", MsgBoxStyle.Critical)
            Return False
        End If

        ' Adressen und Telefonnummern kopieren
        AdrConnect.AdresseKopieren(oSource.Nummer, Me, nAdrKopieAuswahlOpt)

        ' Dokumente kopieren
        If nAdrKopieAuswahlOpt.CopyAdrDokumente Then
            KopierenDokumente(oSource, Me)
        End If

        If nAdrKopieAuswahlOpt.CopyKDAnlagen = True AndAlso m_Gruppe = AdrGruppe.Kunde Then
            KopierenKundendienst(oSource, Me)
        End If
        Return True
    End Function

    ''' **********************************************************************************************
    ''' <summary>
    ''' Kopieren der Dokumente von der Vorlagen-Adresse in die neue Adresse.
    ''' </summary>
    ''' <param name="nAdrToCopy">Adressen-Objekt der Vorlagen-Adresse.</param>
    ''' <param name="nAdrNeu">Adressen-Objekt der neuen Adresse.</param>
    ''' <returns>true - Kopierung erfolgreich
    ''' false - Fehlerhaftes Kopieren </returns>
    ''' **********************************************************************************************
    Private Function KopierenDokumente(ByVal nAdrToCopy As Adresse, nAdrNeu As Adresse) As Boolean
        Try
            Dim pad As String = nAdrNeu.GetDokumentenPfad() 'Baustein2019
            Dim padVorgabe As String = nAdrToCopy.GetDokumentenPfad() 'Baustein2019
            If Directory.Exists(padVorgabe) Then
                If Directory.GetFileSystemEntries(padVorgabe).Length > 0 Then
                    If Directory.Exists(pad) Then Directory.Delete(pad, True)
                    CopyAll(padVorgabe, pad)
                End If
            Else
                ' noch kein Dokumentenordner vorhanden -> da ist auch nichts zu kopieren
            End If
            Return True
        Catch ex As Exception
            EvrovanErrorBox.Show("Adresse", "KopierenDokumente", ex.Message)
            Return False
        End Try
    End Function

    ''' **********************************************************************************************
    ''' <summary>
    ''' Kopieren der Kundendienst-Daten von der Vorlagen-Adresse in die neue Adresse
    ''' </summary>
    ''' **********************************************************************************************
    Private Function KopierenKundendienst(ByVal nAdrToCopy As Adresse, nAdrNeu As Adresse) As Boolean
        Dim intNeueBaumID As Integer
        Dim intChildBaumID As Integer
        Dim intBaumID As Integer

        intBaumID = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Adresse, nAdrToCopy.Nummer)
        If intBaumID <= 0 Then
            Return True
        End If

        ' Unteradresse
        intChildBaumID = KDBaumProviderBasis.GetChildBaumID(intBaumID, KDObjectTyp.Adresse)
        If intChildBaumID > 0 Then
            MsgBox("Die Adresse hat im Baum Unteradressen." +
                   vbNewLine + vbNewLine +
                   "Kundendienst Daten können nicht kopiert werden.",
                   MsgBoxStyle.Exclamation, "Kundendienst kopieren")
            Return True
        End If

        intNeueBaumID = KDBaumProviderBasis.AddChild(0, KDObjectTyp.Adresse, nAdrNeu.Nummer)
        KDBaumProviderBasis.BaumKopieren(intBaumID, intNeueBaumID, True)
        Return True
    End Function

    ''' ************************************************************************************************************************
    ''' <summary>
    ''' Ändert die Nummer in Adressen, die allen vorkommen. Nicht in AdressenUserdef!
    ''' </summary>
    ''' ***********************************************************************************************************************
    Public Shared Sub NummerÄndern(ByVal nNummerÄndernOption As NummerÄndernOption, ByVal nAdrNeu As Adresse, ByVal nAdrAlt As Adresse)

        Dim sCmd As SqlClient.SqlCommand
        Dim nTelNr As Integer
        Dim ids As DataTable
        Dim fds As DataTable
        Dim fdsd As SqlConnectResult

        If (nAdrNeu.Nummer = nAdrAlt.Nummer) AndAlso (nAdrNeu.Gruppe = nAdrAlt.Gruppe) Then
            MsgBox("Neue und alte Adresse haben die gleiche Nummer!" & vbCrLf & "Vorgang wurde abgebrochen.", MsgBoxStyle.Exclamation, "Adresse Nummer ändern")
            Exit Sub
        End If

        ' Commands erzeugen

        sCmd = AdrConnect.SqlConnector.CreateSqlCommand()
        sCmd.CommandType = CommandType.Text
        sCmd.Parameters.AddWithValue("@AdrNummerNeu", nAdrNeu.Nummer)
        sCmd.Parameters.AddWithValue("@AdrGruppeNeu", nAdrNeu.Gruppe)
        sCmd.Parameters.AddWithValue("@AdrNummerAlt", nAdrAlt.Nummer)
        sCmd.Parameters.AddWithValue("@AdrGruppeAlt", nAdrAlt.Gruppe)

        ' Nummer ändern AdressenLogbuch
        sCmd.CommandText = "UPDATE AdressenLogbuch SET AdrNummer=@AdrNummerNeu " & _
                           "WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
        sCmd.ExecuteNonQuery()

        ' Nummer ändern AdressenStatistik
        sCmd.CommandText = "UPDATE AdressenStatistik SET AdrNummer=@AdrNummerNeu " & _
                           "WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
        sCmd.ExecuteNonQuery()

        ' Nummer ändern AdressenStatistik
        sCmd.CommandText = "UPDATE AdressenStatistik SET VerrechnungMit_AdrNummer=@AdrNummerNeu " & _
                           "WHERE VerrechnungMit_AdrNummer=@AdrNummerAlt AND VerrechnungMit_AdrGruppe=@AdrGruppeAlt"
        sCmd.ExecuteNonQuery()

        ' Nummer ändern AdressenHyperlinks
        sCmd.CommandText = "UPDATE AdressenHyperlinks SET AdrNummer=@AdrNummerNeu " & _
                           "WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
        sCmd.ExecuteNonQuery()

        ' Nummer ändern AdressenInteressen
        If AdrConnect.SqlConnector.DCount("InteressenID", "AdressenInteressen", "AdrNr=" & nAdrNeu.Nummer & " AND AdrGruppe=" & nAdrNeu.Gruppe) > 0 Then
            sCmd.CommandText = "DELETE FROM AdressenInteressen WHERE AdrNr=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
            sCmd.ExecuteNonQuery()
        Else
            sCmd.CommandText = "UPDATE AdressenInteressen SET AdrNr=@AdrNummerNeu " & _
                               "WHERE AdrNr=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
            sCmd.ExecuteNonQuery()
        End If

        ' Nummer ändern KleBo-Userdaten
        sCmd.CommandText = "UPDATE KurzBriefUser SET KundenNr=@AdrNummerNeu " & _
                           "WHERE KundenNr=@AdrNummerAlt AND KundenGr=@AdrGruppeAlt"
        sCmd.ExecuteNonQuery()

        ' Nummer ändern Auftrag-Adr
        sCmd.CommandText = "UPDATE Auftrag_Adr SET AdrNummer=@AdrNummerNeu " & _
                           "WHERE AdrGruppe=@AdrGruppeAlt AND AdrNummer=@AdrNummerAlt"
        sCmd.ExecuteNonQuery()

        If nAdrAlt.Gruppe = AdrGruppe.Kunde Then
            ' Nummer ändern Projekte

            sCmd.CommandText = "UPDATE Projekte SET AdrBaustelle=@AdrNummerNeu WHERE AdrBaustelle=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            sCmd.CommandText = "UPDATE Projekte SET AdrKunde=@AdrNummerNeu WHERE AdrKunde=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            sCmd.CommandText = "UPDATE Projekte SET AdrBetreiber=@AdrNummerNeu WHERE AdrBetreiber=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            sCmd.CommandText = "UPDATE Projekte SET AdrAuftragAnschrift=@AdrNummerNeu WHERE AdrAuftragAnschrift=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            ' Nummer ändern Kundendienst
            If nNummerÄndernOption = NummerÄndernOption.AdressenZusammenführen Then
                ' Baum hat kein BaumObjektKey, Merge Adressen
                KD_AdrNummerZusammenführen(nAdrAlt.Nummer, nAdrNeu.Nummer)
            Else
                sCmd.CommandText = "UPDATE KD_Baum SET ObjektID=@AdrNummerNeu WHERE Typ=" & KD_OBJECTTYP_ADRESSE & " AND ObjektID=@AdrNummerAlt"
                sCmd.ExecuteNonQuery()

                sCmd.CommandText = "UPDATE KD_Positionen_Kopf SET Rech_AdrNummer=@AdrNummerNeu WHERE Rech_AdrNummer=@AdrNummerAlt"
                sCmd.ExecuteNonQuery()
            End If


            ' Nummer ändern Debitoren
            If DebiKredi_NeueFinanzmoduleAktiviert() Then


                sCmd.CommandText = "UPDATE DebiVerw_Buchungen SET KdNr=@AdrNummerNeu WHERE KdNr=@AdrNummerAlt"
                sCmd.ExecuteNonQuery()

                sCmd.CommandText = "UPDATE DebiVerw_Rechnungen SET KdNr=@AdrNummerNeu WHERE KdNr=@AdrNummerAlt"
                sCmd.ExecuteNonQuery()

                sCmd.CommandText = "UPDATE DebiVerw_Sicherheiten SET KdNr=@AdrNummerNeu WHERE KdNr=@AdrNummerAlt"
                sCmd.ExecuteNonQuery()

                sCmd.CommandText = "UPDATE DebiVerw_AdressenStatistik SET KdNr=@AdrNummerNeu WHERE KdNr=@AdrNummerAlt"
                sCmd.ExecuteNonQuery()


                ' Nummer ändern Kreditoren
                sCmd.CommandText = "UPDATE KrediVerw_Buchungen SET LiefNr=@AdrNummerNeu WHERE LiefNr=@AdrNummerAlt"
                sCmd.ExecuteNonQuery()

                sCmd.CommandText = "UPDATE KrediVerw_Rechnungen SET LiefNr=@AdrNummerNeu WHERE LiefNr=@AdrNummerAlt"
                sCmd.ExecuteNonQuery()

                sCmd.CommandText = "UPDATE KrediVerw_VerbuchteGutschriften SET LiefNr=@AdrNummerNeu WHERE LiefNr=@AdrNummerAlt"
                sCmd.ExecuteNonQuery()


                sCmd.CommandText = "UPDATE Auftrag_Kreditoren_SplittNachkalk SET LiefNummer=@AdrNummerNeu WHERE LiefNummer=@AdrNummerAlt"
                sCmd.ExecuteNonQuery()

            End If

            ' Nummer ändern Projektmanagement
            sCmd.CommandText = "UPDATE pm_TeilaufgabenKundenVerknüpfung SET KundenNr=@AdrNummerNeu WHERE KundenNr=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            sCmd.CommandText = "UPDATE pm_Parkplatz SET KundenNr=@AdrNummerNeu WHERE KundenNr=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            ' Nummer KT_AuftragsAnnahme_Park ändern
            sCmd.CommandText = "UPDATE KT_AuftragsAnnahme_Park SET KundenNummer=@AdrNummerNeu WHERE KundenNummer=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            ' Nummer KT_AuftragsAnnahme_Park ändern
            sCmd.CommandText = "UPDATE KT_AuftragsAnnahme_Park SET B_KundenNummer=@AdrNummerNeu WHERE B_KundenNummer=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            ' Nummer ändern Handwerkertabelle im Schleppern und Niederspannungsrechner
            sCmd.CommandText = "UPDATE Händler SET KundenNummer='" & nAdrNeu.Nummer & "' WHERE isnull(Kundennummer, '')='" & nAdrAlt.Nummer & "'"
            sCmd.ExecuteNonQuery()

            ' Nummer ändern Werkverzeichnis
            sCmd.CommandText = "UPDATE WV_StandortBaum SET AdressID=@AdrNummerNeu WHERE AdressID=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            sCmd.CommandText = "UPDATE WV_Fahrzeug SET HaendlerNr=@AdrNummerNeu WHERE HaendlerNr=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            sCmd.CommandText = "UPDATE WV_Werkzeug SET HaendlerNr=@AdrNummerNeu WHERE HaendlerNr=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            ELO_NummerÄndern(nAdrAlt, nAdrNeu)

        ElseIf nAdrAlt.Gruppe = AdrGruppe.Personal Then
            'Zeiterfassung
            sCmd.CommandText = "UPDATE pm_Ressourcen SET AngestelltenNr='" & nAdrNeu.Nummer & "' WHERE isnull(AngestelltenNr, '')='" & nAdrAlt.Nummer & "'"
            sCmd.ExecuteNonQuery()
            If AdrConnect.SqlConnector.DCount("Nummer", "AdressenOutlookKalender", "Nummer=" & nAdrNeu.Nummer & " AND Gruppe=" & CStr(nAdrNeu.Gruppe)) > 0 Then
                sCmd.CommandText = "DELETE AdressenOutlookKalender WHERE Nummer=@AdrNummerAlt AND Gruppe=@AdrGruppeAlt"
                sCmd.ExecuteNonQuery()
            Else
                sCmd.CommandText = "UPDATE AdressenOutlookKalender SET Nummer=@AdrNummerNeu WHERE Nummer=@AdrNummerAlt AND Gruppe=@AdrGruppeAlt"
                sCmd.ExecuteNonQuery()
            End If
            If AdrConnect.SqlConnector.DCount("ModellID", "ZF_Personal_SollArbeitszeiten", "AdrNummer=" & nAdrNeu.Nummer & " AND AdrGruppe=" & CStr(nAdrNeu.Gruppe)) > 0 Then
                ' Diese Adresse hat schon ein Zeitmodell, Zeitmodell ALT kann nicht auch noch verlinkt werden
                sCmd.CommandText = "DELETE ZF_Personal_SollArbeitszeiten WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                sCmd.ExecuteNonQuery()

            Else
                sCmd.CommandText = "UPDATE ZF_Personal_SollArbeitszeiten SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                sCmd.ExecuteNonQuery()

            End If

            sCmd.CommandText = "UPDATE ZF_Personal_Zeiten SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
            sCmd.ExecuteNonQuery()

            sCmd.CommandText = "UPDATE ZF_Personal_Ausloese SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
            sCmd.ExecuteNonQuery()

            sCmd.CommandText = "UPDATE ZeitErf_Monatsabschluß SET AdrNr=@AdrNummerNeu WHERE AdrNr=@AdrNummerAlt AND AdrGrp=@AdrGruppeAlt"
            sCmd.ExecuteNonQuery()

            'Projektmanagement
            sCmd.CommandText = "UPDATE pm_Objekte SET AngestelltenNr=@AdrNummerNeu WHERE AngestelltenNr=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

            'Werkverzeichnis
            sCmd.CommandText = "UPDATE WV_Fahrzeug SET FahrerNr=@AdrNummerNeu WHERE FahrerNr=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()
            sCmd.CommandText = "UPDATE WV_WerkzeugVerleih SET Entleiher=@AdrNummerNeu WHERE Entleiher=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()
            sCmd.CommandText = "UPDATE WV_WerkzeugVerleihProtokoll SET Entleiher=@AdrNummerNeu WHERE Entleiher=@AdrNummerAlt"
            sCmd.ExecuteNonQuery()

        End If

        ' Nummer ändern Bestellverwaltung


        sCmd.CommandText = "UPDATE BestellKopf SET KundenNummer=@AdrNummerNeu, Gruppe=@AdrGruppeNeu WHERE Gruppe=@AdrGruppeAlt AND Kundennummer=@AdrNummerAlt"
        sCmd.ExecuteNonQuery()

        sCmd.CommandText = "UPDATE BestellKopf SET B_KundenNummer=@AdrNummerNeu, B_Gruppe=@AdrGruppeNeu WHERE B_Gruppe=@AdrGruppeAlt AND B_Kundennummer=@AdrNummerAlt"
        sCmd.ExecuteNonQuery()

        sCmd.CommandText = "UPDATE BestellKopf SET L_KundenNummer=@AdrNummerNeu, L_Gruppe=@AdrGruppeNeu WHERE L_Gruppe=@AdrGruppeAlt AND L_Kundennummer=@AdrNummerAlt"
        sCmd.ExecuteNonQuery()

        ' Nummer ändern Kleinteileverwaltung

        sCmd.CommandText = "UPDATE KleinteilKopf SET KundenNummer=@AdrNummerNeu, Gruppe=@AdrGruppeNeu WHERE Gruppe=@AdrGruppeAlt AND Kundennummer=@AdrNummerAlt"
        sCmd.ExecuteNonQuery()

        sCmd.CommandText = "UPDATE KleinteilKopf SET B_KundenNummer=@AdrNummerNeu, B_Gruppe=@AdrGruppeNeu WHERE B_Gruppe=@AdrGruppeAlt AND B_KundenNummer=@AdrNummerAlt"
        sCmd.ExecuteNonQuery()

        sCmd.CommandText = "UPDATE KleinteilKopf SET WB_KundenNummer=@AdrNummerNeu, WB_Gruppe=@AdrGruppeNeu WHERE WB_Gruppe=@AdrGruppeAlt AND WB_KundenNummer=@AdrNummerAlt"
        sCmd.ExecuteNonQuery()

        ' Nummer ändern Kostenstellen-Verknüpfung
        sCmd.CommandText = "UPDATE Projekt_KST_AdrVerknüpfung SET AdrGruppe=@AdrGruppeNeu, AdrNummer=@AdrNummerNeu WHERE AdrGruppe=@AdrGruppeAlt AND AdrNummer=@AdrNummerAlt"
        sCmd.ExecuteNonQuery()


        If nNummerÄndernOption = NummerÄndernOption.AdressenZusammenführen Then
            ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, String.Format("Adresse {0} und Adresse {1} wurden zusammengeführt.", nAdrNeu.Nummer, nAdrAlt.Nummer), ProgLog.Wichtigkeit.unkritisch)
            ' Bei der Verschmelzung wird die alte Adresse in die neue integriert. Alle Eintragungen der alten Adresse (Nummer) werden in die neue verschoben. Also Telefonnummern, Dokumente etc.

            ' beim Zusammenführen muss die Zeilennummer anders ermittelt werden
            sCmd.CommandText = "SELECT TOP 1 ZeilenNr FROM Telefon WHERE AdrGruppe=@AdrGruppeNeu AND AdrNummer=@AdrNummerNeu ORDER BY ZeilenNr DESC"
            ids = AdrConnect.SqlConnector.GetData(sCmd)
            If Not ids Is Nothing AndAlso ids.Rows.Count > 0 Then
                nTelNr = Val(UtilInt.NZ(ids.Rows(0)("ZeilenNr")))
                nTelNr = Int(nTelNr / 10) * 10 + 10
            Else
                nTelNr = -1
            End If

            If nTelNr = -1 Then
                sCmd.CommandText = "UPDATE Telefon SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                sCmd.ExecuteNonQuery()
            Else
                ' Telefonnummern
                sCmd.CommandText = "SELECT ID, AdrGruppe, AdrNummer, ZeilenNr FROM Telefon WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                fdsd = AdrConnect.SqlConnector.GetDataEdit(sCmd)
                If Not fdsd Is Nothing AndAlso Not fdsd.DataTable Is Nothing Then
                    For Each dr As DataRow In fdsd.DataTable.Rows
                        dr("AdrNummer") = nAdrNeu.Nummer
                        dr("ZeilenNr") = nTelNr
                        nTelNr = nTelNr + 10
                    Next
                    fdsd.SaveChanges()
                End If
            End If

            sCmd.CommandText = "SELECT * FROM AdressenUserdef WHERE AdrGruppe=@AdrGruppeNeu AND AdrNummer=@AdrNummerNeu " & _
                               "AND ( LEN(isnull(Userdef1,''))>0 OR LEN(isnull(Userdef2,''))>0 OR LEN(isnull(Userdef3,''))>0 OR LEN(isnull(Userdef4,''))>0 OR  " & _
                               " LEN(isnull(Userdef5,''))>0 OR LEN(isnull(Userdef6,''))>0 OR LEN(isnull(Userdef7,''))>0 OR LEN(isnull(Userdef8,''))>0 OR  " & _
                               " LEN(isnull(Userdef9,''))>0 OR LEN(isnull(Userdef10,''))>0 OR isnull(Userdef11,'')<>'' OR isnull(Userdef12,'')<>'')"
            fds = AdrConnect.SqlConnector.GetData(sCmd)
            If Not fds Is Nothing AndAlso fds.Rows.Count > 0 Then
                ' AdressenUserdef
                sCmd.CommandText = "DELETE FROM AdressenUserdef WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                sCmd.ExecuteNonQuery()
            Else
                sCmd.CommandText = "DELETE FROM AdressenUserdef WHERE AdrNummer=@AdrNummerNeu AND AdrGruppe=@AdrGruppeNeu"
                sCmd.ExecuteNonQuery()

                ' AdressenUserdef
                sCmd.CommandText = "UPDATE AdressenUserdef SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                sCmd.ExecuteNonQuery()
            End If

            Try
                Dim pad As String = nAdrNeu.GetDokumentenPfad() 'Baustein2019
                Dim padVorgabe As String = nAdrAlt.GetDokumentenPfad() 'Baustein2019

                If (Directory.Exists(padVorgabe) AndAlso Directory.GetFileSystemEntries(padVorgabe).Length > 0) OrElse _
                   (Directory.Exists(pad) AndAlso Directory.GetFileSystemEntries(pad).Length > 0) Then
                    Dim puffer() As String = Nothing
                    Dim puffer2() As String = Nothing

                    If Directory.Exists(pad) Then
                        puffer = Directory.GetFileSystemEntries(pad)
                    End If

                    If Directory.Exists(padVorgabe) Then
                        puffer2 = Directory.GetFileSystemEntries(padVorgabe)
                    End If

                    If Not puffer2 Is Nothing AndAlso puffer2.Length > 0 AndAlso (puffer Is Nothing OrElse puffer.Length <= 0) Then
                        If Directory.Exists(pad) Then Directory.Delete(pad, True)
                        Directory.Move(padVorgabe, pad)
                    Else
                        ' Dokumente von der alten Adresse werden in die neue Adresse integriert.
                        ' Wenn eine Datei gleichen Namens schon ex., wird diese umbenannt, mit nummerischen Ergänzung

                        ' 1.) die Dateien in eine Array Variabel einlesen
                        ' 2.) die Dateien int die neue Adresse verschieben

                        Dim dir() As String = Directory.GetFiles(padVorgabe) ' Ermitteln alle Dateien die in die Überarbeitet Adresse Übernommen werden sollen.
                        Dim ScDi() As String = Directory.GetDirectories(padVorgabe) ' Sammeln von allen Verzeichnissen
                        Dim ok As Boolean
                        Dim Zaehler As Integer = 0
                        Dim fiInfo As IO.FileInfo

                        ' Dateien verschieben
                        For Each Datei As String In dir

                            Dim FileNewName As String
                            Zaehler = 0
                            ok = False

                            Do Until ok
                                Select Case Zaehler
                                    Case 0
                                        FileNewName = pad + "\" + GetFileName(Datei)
                                        If File.Exists(FileNewName) = False Then
                                            IO.File.Move(padVorgabe + "\" + GetFileName(Datei), FileNewName)
                                            ok = True
                                        End If
                                    Case Else
                                        fiInfo = New FileInfo(Datei)

                                        FileNewName = pad + "\" + fiInfo.Name.Replace(fiInfo.Extension, "") + "(" + CStr(Zaehler) + ")" + fiInfo.Extension
                                        If File.Exists(FileNewName) = False Then
                                            IO.File.Move(padVorgabe + "\" + GetFileName(Datei), FileNewName)
                                            ok = True
                                        End If
                                End Select

                                Zaehler += 1
                            Loop
                        Next
                    End If
                End If

                DokumenteNummerÄndern(nAdrAlt, nAdrNeu)
            Catch ex As Exception
                EvrovanErrorBox.Show("Adresse", "NummerÄndern", ex.Message)
            End Try

            nAdrAlt.Löschen(False)


        Else
            ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, String.Format("Adresse Nummer {0} wurde auf Adresse Nummer {1} geändert.", nAdrAlt.Nummer, nAdrNeu.Nummer), ProgLog.Wichtigkeit.unkritisch)

            ' AdressenUserdef
            sCmd.CommandText = "DELETE FROM AdressenUserdef WHERE AdrNummer=@AdrNummerNeu AND AdrGruppe=@AdrGruppeNeu"
            sCmd.ExecuteNonQuery()

            ' AdressenUserdef
            sCmd.CommandText = "UPDATE AdressenUserdef SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
            sCmd.ExecuteNonQuery()

            ' Telefonnummern
            sCmd.CommandText = "UPDATE Telefon SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
            sCmd.ExecuteNonQuery()

            ' Dokumentenordner umbenennen
            Try
                Dim pad As String = nAdrNeu.GetDokumentenPfad() 'Baustein2019
                Dim padVorgabe As String = nAdrAlt.GetDokumentenPfad() 'Baustein2019

                If Directory.Exists(padVorgabe) AndAlso Directory.GetFileSystemEntries(padVorgabe).Length > 0 Then
                    If Directory.Exists(pad) Then Directory.Delete(pad, True)
                    Directory.Move(padVorgabe, pad)
                End If

                DokumenteNummerÄndern(nAdrAlt, nAdrNeu)
            Catch ex As Exception
                EvrovanErrorBox.Show("Adresse", "NummerÄndern", ex.Message)
            End Try

        End If

        sCmd.Parameters.AddWithValue("@Datum", DateTime.Now)
        sCmd.Parameters.AddWithValue("@Art", nNummerÄndernOption)
        sCmd.Parameters.AddWithValue("@Uebernommen", 0)
        sCmd.CommandText = "INSERT INTO AdrNummerAenderungenLog (NrNeu, NrAlt, Datum, Uebernommen, Art) VALUES (@AdrNummerNeu, @AdrNummerAlt, @Datum, @Uebernommen, @Art)"
        sCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Dokumentenverzeichnis von Adresse/Personal jeweils nach dem Nummernreorganisierung aktualisieren
    ''' </summary>
    ''' <param name="nAdrAlt">Die Adresse vor der Nummernänderung</param>
    Private Shared Sub DokumenteNummerÄndern(nAdrAlt As Adresse, nAdrNeu As Adresse)
        ' Dokumentendatenbank aktualisieren
        Dim fdo As New Quatero.Dokumente.Daten.Verarbeitung
        If nAdrAlt.Gruppe = AdrGruppe.Kunde Then
            fdo.KundenReorgStarten(nAdrAlt.GetDokumentenPfad(), nAdrAlt.Nummer) 'Baustein2019
            fdo.KundenReorgStarten(nAdrNeu.GetDokumentenPfad(), nAdrNeu.Nummer) 'Baustein2019
        ElseIf nAdrAlt.Gruppe = AdrGruppe.Personal Then
            fdo.PersonalReorgStarten(nAdrAlt.GetDokumentenPfad(), nAdrAlt.Nummer) 'Baustein2019
            fdo.PersonalReorgStarten(nAdrNeu.GetDokumentenPfad(), nAdrNeu.Nummer) 'Baustein2019
        End If

        ' Dokument-Adressverknüpfung aktualisieren
        Dim sCmd As SqlClient.SqlCommand
        sCmd = AdrConnect.SqlConnector.CreateSqlCommand()
        sCmd.CommandType = CommandType.Text
        sCmd.Parameters.AddWithValue("@AdrNummerNeu", nAdrNeu.Nummer)
        sCmd.Parameters.AddWithValue("@AdrGruppeNeu", nAdrNeu.Gruppe)
        sCmd.Parameters.AddWithValue("@AdrNummerAlt", nAdrAlt.Nummer)
        sCmd.Parameters.AddWithValue("@AdrGruppeAlt", nAdrAlt.Gruppe)
        sCmd.CommandText = "UPDATE Dokumente_Adressen SET AdressNr=@AdrNummerNeu WHERE AdressNr=@AdrNummerAlt AND AdressGrp=@AdrGruppeNeu"
        sCmd.ExecuteNonQuery()
    End Sub

    Private Shared Function DebiKredi_NeueFinanzmoduleAktiviert() As Boolean
        Const Debitoren As Double = 12
        Dim value As Double

        value = VorgabeDouble.GetVorgabewert("EvrovanModul_Debitoren", 10)
        If value = Debitoren Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Shared Function KD_GetBaumIDFromObjektID(Typ As Integer, ObjektID As Integer) As Integer
        Return UtilInt.NZ(AdrConnect.SqlConnector.DLookUp("BaumID", "KD_Baum", "Typ=" & CInt(Typ) & " AND ObjektID=" & ObjektID))
    End Function

    Private Shared Function KD_GetDirectChildID(Typ As Integer, BaumID As Integer) As Integer
        Return UtilInt.NZ(AdrConnect.SqlConnector.DLookUp("BaumID", "KD_Baum", "ParentID=" & CInt(BaumID) & " AND Typ=" & CInt(Typ)))
    End Function

    Private Shared Sub KD_AdrNummerZusammenführen(AdrNummerAlt As Integer, AdrNummerNeu As Integer)
        Dim BaumIDAlt As Integer
        Dim BaumIDNeu As Integer
        Dim ChildIDAlt As Integer
        Dim ChildIDNeu As Integer

        BaumIDAlt = KD_GetBaumIDFromObjektID(KD_OBJECTTYP_ADRESSE, AdrNummerAlt)
        If BaumIDAlt = 0 Then Exit Sub

        BaumIDNeu = KD_GetBaumIDFromObjektID(KD_OBJECTTYP_ADRESSE, AdrNummerNeu)
        If BaumIDNeu = 0 Then
            ' Adr2 hat noch keinen Eintrag im Kundendienst-Baum, Baum der alten Adresse umhängen

            ' Assoziation der Adresse steht auf Kopfdaten
            AdrConnect.SqlConnector.RunSql("UPDATE KD_Baum SET ObjektID=" & AdrNummerNeu & " WHERE Typ=" & KD_OBJECTTYP_ADRESSE & " AND ObjektID=" & AdrNummerAlt)

            ' Positionen bestehht bereits im Kopf und muss auch ersetzt werden
            AdrConnect.SqlConnector.RunSql("UPDATE KD_Positionen_Kopf SET Rech_AdrNummer=" & AdrNummerNeu & " WHERE Rech_AdrNummer=" & AdrNummerAlt)
            Exit Sub
        End If

        ' Messwert Gruppe
        ChildIDAlt = KD_GetDirectChildID(KD_OBJECTTYP_MESSWERTE, BaumIDAlt)
        ChildIDNeu = KD_GetDirectChildID(KD_OBJECTTYP_MESSWERTE, BaumIDNeu)
        If ChildIDAlt AndAlso ChildIDNeu Then
            AdrConnect.SqlConnector.RunSql("DELETE FROM KD_Baum WHERE BaumID=" & ChildIDAlt)
            AdrConnect.SqlConnector.RunSql("UPDATE KD_Baum SET ParentID=" & ChildIDNeu & " WHERE ParentID=" & ChildIDAlt)
            AdrConnect.SqlConnector.RunSql("UPDATE KD_Meßwerte SET BaumID=" & ChildIDNeu & " WHERE BaumID=" & ChildIDAlt)
        End If

        ' Fälligkeiten
        ChildIDAlt = KD_GetDirectChildID(KD_OBJECTTYP_FAELLIGKEITEN, BaumIDAlt)
        ChildIDNeu = KD_GetDirectChildID(KD_OBJECTTYP_FAELLIGKEITEN, BaumIDNeu)
        If ChildIDAlt AndAlso ChildIDNeu Then
            AdrConnect.SqlConnector.RunSql("DELETE FROM KD_Baum WHERE BaumID=" & ChildIDAlt)
            AdrConnect.SqlConnector.RunSql("UPDATE KD_Baum SET ParentID=" & ChildIDNeu & " WHERE ParentID=" & ChildIDAlt)
            AdrConnect.SqlConnector.RunSql("UPDATE KD_Meßwerte SET BaumID=" & ChildIDNeu & " WHERE BaumID=" & ChildIDAlt)
        End If


        ' Positionen
        ChildIDAlt = KD_GetDirectChildID(KD_OBJECTTYP_POSITIONEN, BaumIDAlt)
        ChildIDNeu = KD_GetDirectChildID(KD_OBJECTTYP_POSITIONEN, BaumIDNeu)
        If ChildIDAlt AndAlso ChildIDNeu Then
            AdrConnect.SqlConnector.RunSql("DELETE FROM KD_Baum WHERE BaumID=" & ChildIDAlt)
            AdrConnect.SqlConnector.RunSql("UPDATE KD_Baum SET ParentID=" & ChildIDNeu & " WHERE ParentID=" & ChildIDAlt)
            AdrConnect.SqlConnector.RunSql("UPDATE KD_Meßwerte SET BaumID=" & ChildIDNeu & " WHERE BaumID=" & ChildIDAlt)
        End If

        ' Hyperlinks
        ChildIDAlt = KD_GetDirectChildID(KD_OBJECTTYP_HYPERLINKS, BaumIDAlt)
        ChildIDNeu = KD_GetDirectChildID(KD_OBJECTTYP_HYPERLINKS, BaumIDNeu)
        If ChildIDAlt AndAlso ChildIDNeu Then
            Dim nNachricht As String = "Es sind zwei mal Hyperlinks im Kundendienst." & vbCrLf & vbCrLf & _
                                       "Bitte Adresse " & AdrNummerNeu & " im Kundendienst bereinigen und Baum auf Konsistenz prüfen."
            MsgBox(nNachricht, MsgBoxStyle.Information, "Kundendienst zusammenführen")
        End If

        ' Alles vom alten Baum auf den neuen ummounten
        AdrConnect.SqlConnector.RunSql("DELETE FROM KD_Baum WHERE BaumID=" & BaumIDAlt)
        AdrConnect.SqlConnector.RunSql("UPDATE KD_Baum SET ParentID=" & BaumIDNeu & " WHERE ParentID=" & BaumIDAlt)

    End Sub

    ''' ****************************************************************************************************************************
    ''' <summary>
    ''' In Elo kann eine Adressnummer im Bereich "Kunde" geändert werden
    ''' </summary>
    ''' <param name="nAdrAlt">Die Adresse</param>
    ''' *****************************************************************************************************************************
    Public Shared Function ELO_NummerÄndern(nAdrAlt As Adresse, nAdrNeu As Adresse) As Boolean
        Dim oDctrELO As AdrNummerÄndernElo
        Dim oElo As Elo.ELO
        Dim oELOVorgaben As ELOVorgaben

        If nAdrNeu Is Nothing OrElse nAdrAlt Is Nothing Then
            Return False
        End If

        If nAdrNeu.Gruppe = AdrGruppe.Personal OrElse nAdrAlt.Gruppe = AdrGruppe.Personal Then
            Return False
        End If

        oELOVorgaben = New ELOVorgaben
        If Not oELOVorgaben.ArchivierungAktiv Then
            Exit Function
        End If

        oDctrELO = New AdrNummerÄndernElo(AdrNummerÄndernElo.FeldTextOption.NummerText)
        oDctrELO.Show()

        oElo = New Elo.ELO
        If Not oElo.Starten(Elo.ELO.WindowState.MINIMIZE) Then
            oDctrELO.Close()
            Return False
        End If

        oElo.Feldinhalt_Aendern(Elo.ELO.FeldName.KdNr, nAdrAlt.Nummer.ToString, nAdrNeu.Nummer.ToString)
        oDctrELO.Close()
        Return True
    End Function

    ''' ****************************************************************************************************************************
    ''' <summary>
    ''' In Elo kann ein Adressname im Bereich "Kunde" geändert werden
    ''' </summary>
    ''' <param name="nAdr">Die Adresse</param>
    ''' *****************************************************************************************************************************
    Public Shared Function ELO_NameÄndern(nAdrELONameÄndernOpt As AdressELONamenÄndernOption, nAdr As Adresse) As Boolean
        Dim oDctrELO As AdrNummerÄndernElo
        Dim oElo As Elo.ELO
        Dim eloVorgaben As ELOVorgaben
        Dim eloRegister As Elo.ELO.RegisterAblage
        Dim strAdrName As String

        If nAdr Is Nothing Then
            Return False
        End If

        If nAdr.Gruppe = AdrGruppe.Personal Then
            Return False
        End If

        eloVorgaben = New ELOVorgaben
        If Not eloVorgaben.ArchivierungAktiv Then
            Return False
        End If

        eloRegister = eloVorgaben.Register
        If CInt(eloRegister) <> CInt(nAdrELONameÄndernOpt) Then
            Return False
        Else
            strAdrName = ""
            Select Case eloRegister
                Case Elo.ELO.RegisterAblage.Name1
                    strAdrName = nAdr.Name1
                Case Elo.ELO.RegisterAblage.Name2
                    strAdrName = nAdr.Name2
                Case Elo.ELO.RegisterAblage.Suchname
                    strAdrName = nAdr.SuchName
                Case Else
                    Return False
            End Select

            If UtilString.IsStringLeer(strAdrName) Then
                Return False
            End If

            If EvrovanMsgBox.Show("Möchten Sie den Namen auch in ELO abgleichen?", EvrovanMsgBoxStyle.ButtonYesNo, "Abgleichen", "Nicht abgleichen", "Adressen", "ELONameAbgleich", "ELO Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then
                oDctrELO = New AdrNummerÄndernElo(AdrNummerÄndernElo.FeldTextOption.NameText)
                oDctrELO.Show()
                oElo = New Elo.ELO
                If Not oElo.Starten(Elo.ELO.WindowState.MINIMIZE) Then
                    oDctrELO.Close()
                    Return False
                End If
                oElo.FeldAdressName_Aendern(nAdr.Nummer, strAdrName)
                oDctrELO.Close()
                Return True
            Else
                Return False
            End If
        End If
    End Function

End Class
