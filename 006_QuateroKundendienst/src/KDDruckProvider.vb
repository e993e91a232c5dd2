' Builds the data for the customer-service print forms, hands it to the print engine, and
' registers those form types with sample data. Each CreateFormulartyp_ method runs a one-row
' constant query or builds header tables so the form designer sees every variable, then registers
' layout files under a FormularTyp number. The Drucken_ methods read the selected rows of the
' working batch table for this computer, turn each row into a header DataSet and a position
' DataSet, and add both as a document to clsDruckAllgemein. Column aliases such as [Adresse.Name1]
' are the layout variable names, so sample queries and real queries must keep identical aliases.
Imports quatero.Druckengine.Interfaces
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

''' <summary>
''' Has no fields of its own beyond a constant, so every method can run on a fresh instance, as
''' CreateKundendienstFormulartypen does. The Drucken_ methods that take a BaumID first build the
''' batch themselves; the others expect it to have been filled beforehand for the given
''' StapelErstellOption.
''' </summary>
Public Class KDDruckProvider
    Inherits KDDruckProviderBasis

#Region "Konstanten"
    ''' <summary>
    ''' Number of free fields per equipment row and of column captions. Both the designer sample and
    ''' the real print query emit exactly Feld1..Feld25 and SpaltenBezeichnung1..25 from this value,
    ''' so changing it changes the variable set on both sides at once.
    ''' </summary>
    Public Const AUSSTATTUNG_MAX_DRUCK_SPALTEN As Integer = 25
#End Region

#Region "Formulartyp Kurzliste"
    ''' <summary>
    ''' Registers the short-list form type with one main layout and three extra layouts. It uses a
    ''' header DataSet built from a hard-coded filter and a single constant row shaped exactly like
    ''' the real Drucken_KurzListe query, so the designer offers the same variables. It returns True
    ''' on every path.
    ''' </summary>
    Public Function CreateFormulartyp_Kurzliste() As Boolean
        'Test-DataSet
        Dim DruckEingrenzung As New KDStapelProvider.KDEingrFilter
        DruckEingrenzung.AusstattungsBezeichnung = "Heizung"
        DruckEingrenzung.FälligBezeichnung = "Hauptinspektion"
        DruckEingrenzung.FälligDatum = New DateRange(New Date(2014, 1, 1), New Date(2014, 12, 31))
        DruckEingrenzung.VertragBezeichnung = "Wartungsvertrag"
        DruckEingrenzung.VertragDatumAbschluss = New DateRange(New Date(2014, 1, 1), New Date(2014, 12, 31))
        DruckEingrenzung.VertragDatumEnde = New DateRange(New Date(2018, 1, 1), New Date(2018, 12, 31))
        ' Uses the same helper as the real print, so the header columns seen in the designer
        ' cannot drift from those filled at print time.
        Dim dsKopf As DataSet = CreateKopfDataSet_KurzListe("Kundendienst Kurzliste", _
                                                            New DruckSortierung("SuchName", DruckSortierung.SortRichtungOption.ASC), _
                                                            DruckEingrenzung)

        Dim cmd As System.Data.SqlClient.SqlCommand
        cmd = KDConnect.SqlConnector.CreateSqlCommand
        ' Constant sample row; TOP 1 FROM Adressen only serves as a row source, so an empty
        ' Adressen table yields an empty sample table. Dates here are already strings in the same
        ' dd.mm.yyyy text form the real query produces with CONVERT style 104, and the HTML column
        ' holds a header-only table so the layout can be designed around it.
        cmd.CommandText = " SELECT TOP 1 10889 As [Adresse.AdrNummer], 'Mustermann' As [Adresse.Suchname], 'Mustermann, Max' As [Adresse.Name1], " & _
        " 'Max Mustermann' As [Adresse.Name2], 8 As [Adresse.UnterGruppe], 'Wobau-Kunde' As [Adresse.UnterGruppeText], " & _
        " '97076' As [Adresse.PLZ], 'Würzburg' As [Adresse.Ort], 'Hauptstraße 12' As [Adresse.Straße], 'D' As [Adresse.Land], " & _
        " '0123 456780' As [Adresse.Telefon], '0123 4567830' As [Adresse.Fax], '0150 1234567' As [Adresse.Mobil], " & _
        " 'Familie Mustermann' As [Adresse.Name3], 'mustermann@mail.example' As [Adresse.eMail], " & _
        " 'www.softwarehaus.example' As [Adresse.Website], 'Herr' As [Adresse.Anrede], 'Mustermann Verwalter' As [Adresse.zuHänden], " & _
        " 'Sachbearbeiter1' As [Adresse.Sachbearbeiter], 'Sehr geehrte Damen und Herren, ' As [Adresse.Briefanrede], 'Bitte Daten nachprüfen.' As [Adresse.ExterneBemerkung],  " & _
        " 'Interne Informationen.' As [Adresse.InterneBemerkung], " & _
        " 'Sparkasse' As [Konto.Bankname], '123456789' As [Konto.BankKontoNummer], " & _
        " '79050000' As [Konto.BLZ], 'SPAKDE55001' As [Konto.BIC], 'DE0079050000123456789' As [Konto.IBAN], 'Max Mustermann' As [Konto.KontoInhaber],  " & _
        " 'nein' As [Konto.BankeinzugText], " & _
        " 'FreierText1' As [Userdef.Wert1], 'FreierText2' As [Userdef.Wert2], 'FreierText3' As [Userdef.Wert3], " & _
        " 'FreierText4' As [Userdef.Wert4], 'FreierText5' As [Userdef.Wert5], 'FreierText6' As [Userdef.Wert6], " & _
        " 'FreierText7' As [Userdef.Wert7], 'FreierText8' As [Userdef.Wert8], 'FreierText9' As [Userdef.Wert9], " & _
        " 'FreierText10' As [Userdef.Wert10], 'FreierDatumText11' As [Userdef.Wert11], 'FreierDatumText12' As [Userdef.Wert12], " & _
        " 133 As AusstattungsNummer, 'Heizkessel' As AusstattungsBezeichnung, " & _
        " 645 As BaumID, 4 As MakroID, 21 As CheckListenID, 53 As [Vertrag.VertragsID], 1 As [Vertrag.VorherAnrufen], " & _
        " 'Wartungsvertrag' As [Vertrag.Bezeichnung], '01.02.2014' As [Vertrag.Abschluss], '31.01.2018' As [Vertrag.Ende], 'Sondervertrag für Wobau Kunde.' As [Vertrag.Bemerkung], " & _
        " 85 As [Fälligkeit.FällID], '15.03.2014' As [Fälligkeit.Fälligkeit], '15.03.2015' As [Fälligkeit.NeueFälligkeit], 'Hauptinspektion' As [Fälligkeit.Bezeichnung],  " & _
        " 1 As [Fälligkeit.Wartung], 1 As [Fälligkeit.Rechnung], 5 As [Fälligkeit.Intervall], 'jährlich' As [Fälligkeit.IntervallText], 2 As [Fälligkeit.PlanDauer], " & _
        " 678 As [Positionen.PositionsID], 'V02' As [Positionen.VorTextNummer], 'S01' As [Positionen.SchlussTextNummer], 'Z04' As [Positionen.ZahlTextNummer],  " & _
        " 'Ausdehnungsgefäß erneuern' As [Positionen.Bemerkung], 'Genossenschaft Wohnmodern' As [Positionen.Vertreten], " & _
        " '<table>" & _
        " <tr>" & _
        " <th>Nr</th>" & _
        " <th>HKZ</th>" & _
        " <th>BestellNummer</th>" & _
        " <th>Menge</th>" & _
        " <th>VK</th>" & _
        " <th>Paket</th>" & _
        " <th>LöschKenz</th>" & _
        " </tr>" & _
        " </table>' As [Positionen.PositionenTabelleHTML],  " & _
        " 'V1400567' As [Regie.VorgangsNr], 'AA100205' As [Regie.AuftragsNr], 'Peter Beispiel' As [Regie.Monteur], 1 As [Regie.VorherAnrufen], " & _
        " '24.02.2014 13:30' As [Regie.Wunschtermin], '10.02.2014' As [Regie.ErteiltAm], 'Herr Muster' As [Regie.ErteiltDurch], 'telefonisch' As [Regie.ErteiltWie], " & _
        " 'erfasst' As [Regie.ABAStatus], 2 As [Regie.TerminDauer], 8 As [Regie.TerminArt], 'Elektro' As [Regie.Gewerk], 'P049789' As [Regie.ProjektNr], " & _
        " 50048 As [AdresseRech.AdrNummer], 'Softwarehaus' As [AdresseRech.SuchName], 'Firma' As [AdresseRech.Anrede], 'Quatero GmbH & Co. KG' As [AdresseRech.Name1], " & _
        " 'Software Solutions' As [AdresseRech.Name2], 'Software Name3' As [AdresseRech.Name3], 'Industriestraße 11' As [AdresseRech.Straße], 'D' As [AdresseRech.Land], '97076' As [AdresseRech.PLZ],  " & _
        " 'Würzburg' As [AdresseRech.Ort], '0123 45678-45' As [AdresseRech.Telefon], '0123 45678-30' As [AdresseRech.Fax], '0170 1234567' As [AdresseRech.Mobil], " & _
        " 'Rechnung externe Bemerkung.' As [AdresseRech.ExterneBemerkung], 'Rechnung interne Bemerkung.' As [AdresseRech.InterneBemerkung], " & _
        " 69440 As [AdressePost.AdrNummer], 'Musterfrau' As [AdressePost.SuchName], 'Frau' As [AdressePost.Anrede], 'Musterfrau, Erika' As [AdressePost.Name1], " & _
        " 'Musterfrau und Co' As [AdressePost.Name2], 'Musterfrau Name3' As [AdressePost.Name3], 'Waldweg 162' As [AdressePost.Straße], 'D' As [AdressePost.Land], '97802' As [AdressePost.PLZ],  " & _
        " 'Bamberg' As [AdressePost.Ort], '0123 111111' As [AdressePost.Telefon], '0123 111112' As [AdressePost.Fax], '0170 7654321' As [AdressePost.Mobil], " & _
        " 'Postadresse externe Bemerkung.' As [AdressePost.ExterneBemerkung], 'Postadresse interne Bemerkung.' As [AdressePost.InterneBemerkung], " & _
        " 4000852 As [AdresseWoBau.AdrNummer], 'Modern Wobau Süd' As [AdresseWoBau.SuchName], 'Firma' As [AdresseWoBau.Anrede], 'Wobau Süd GmbH' As [AdresseWoBau.Name1], " & _
        " 'Modern Living' As [AdresseWoBau.Name2], 'Modern Name3' As [AdresseWoBau.Name3], 'Hauptstraße 8' As [AdresseWoBau.Straße], 'D' As [AdresseWoBau.Land], '97244' As [AdresseWoBau.PLZ],  " & _
        " 'Ochsenfurt' As [AdresseWoBau.Ort], '0123 222221' As [AdresseWoBau.Telefon], '0123 222222' As [AdresseWoBau.Fax], '0150 7654321' As [AdresseWoBau.Mobil], " & _
        " 'Wobauadresse externe Bemerkung.' As [AdresseWoBau.ExterneBemerkung], 'Wobauadresse interne Bemerkung.' As [AdresseWoBau.InterneBemerkung] " & _
        "  FROM Adressen "

        ' The single sample row becomes the position DataSet, while dsKopf supplies the header
        ' variables.
        Dim dt As DataTable = KDConnect.SqlConnector.GetData(cmd)
        Dim dsPositionen As New DataSet
        dsPositionen.Tables.Add(dt)

        Dim objF As New quatero.Druckengine.clsCreateFormulartyp
        ' Registers the form type itself with its first layout file, the internal name, the
        ' display name and the layout caption, together with both sample DataSets. The
        ' CopyFormVorlage calls that follow add further layouts to this type, so this call must
        ' come first.
        objF.CreateFormularTyp(Basis.Datenbank.SqlConnect.GetSqlCon, _
                               CInt(FormularTyp.Kurzliste), 1, 2, _
                               "$Daten$Formular\KD_Kurzliste_Fälligkeiten.lst", _
                               "Kundendienst.Kurzliste", _
                               "Kundendienst Kurzliste", _
                               "Fälligkeiten", _
                               dsKopf, dsPositionen)

        ' Extra layouts reuse the type created above and are given only a file and a caption; they
        ' receive no sample data of their own.
        objF.CopyFormVorlage(Basis.Datenbank.SqlConnect.GetSqlCon, _
                             CInt(FormularTyp.Kurzliste), 1, 2, _
                             "$Daten$Formular\KD_Kurzliste_Adressen.lst", _
                             "Adressen")

        ' This layout is passed 3 where the others pass 2; Drucken_KurzListe builds the HTML
        ' position table only when VorlageNr is 3.
        objF.CopyFormVorlage(Basis.Datenbank.SqlConnect.GetSqlCon, _
                             CInt(FormularTyp.Kurzliste), 1, 3, _
                             "$Daten$Formular\KD_Kurzliste_Positionen.lst", _
                             "Positionen")

        objF.CopyFormVorlage(Basis.Datenbank.SqlConnect.GetSqlCon, _
                             CInt(FormularTyp.Kurzliste), 1, 4, _
                             "$Daten$Formular\KD_Kurzliste_Verträge.lst", _
                             "Verträge")

        ' Reports success unconditionally; failures surface only as exceptions from the calls
        ' above.
        Return True
    End Function

    ''' <summary>
    ''' Builds a one-row header table describing how the list was sorted and filtered, for display
    ''' on the printout. A Nothing sort or filter leaves the matching columns as empty strings
    ''' rather than DBNull, so the layout never has to test for null.
    ''' </summary>
    Private Function CreateKopfDataSet_KurzListe(nListenBezeichnung As String, _
                                                 DruckSortierung As DruckSortierung, _
                                                 DruckEingrenzung As KDStapelProvider.KDEingrFilter) As DataSet

        Dim ds As New DataSet
        Dim dt As New DataTable
        ' Every column is typed String, dates included; the date ranges are therefore already
        ' formatted when they reach the layout.
        dt.Columns.Add("Listenbezeichnung", GetType(String))
        dt.Columns.Add("Sortierung.SortiertNach", GetType(String))
        dt.Columns.Add("Sortierung.SortierRichtung", GetType(String))

        dt.Columns.Add("Eingrenzung.Ausstattung", GetType(String))
        dt.Columns.Add("Eingrenzung.FälligBezeichnung", GetType(String))
        dt.Columns.Add("Eingrenzung.FälligDatumVon", GetType(String))
        dt.Columns.Add("Eingrenzung.FälligDatumBis", GetType(String))
        dt.Columns.Add("Eingrenzung.VertragBezeichnung", GetType(String))
        dt.Columns.Add("Eingrenzung.VertragAbschlussVon", GetType(String))
        dt.Columns.Add("Eingrenzung.VertragAbschlussBis", GetType(String))
        dt.Columns.Add("Eingrenzung.VertragEndeVon", GetType(String))
        dt.Columns.Add("Eingrenzung.VertragEndeBis", GetType(String))

        'Sortierung
        Dim SortFeld As String = ""
        Dim SortRichtung As String = ""
        ' With no sort object both the field and the direction stay empty.
        If DruckSortierung IsNot Nothing Then
            SortFeld = DruckSortierung.SortFeldName
            ' The field name Sort is treated as no user-chosen sort and printed as empty.
            If SortFeld = "Sort" Then SortFeld = ""
            ' Only ASC and DESC are translated into German words; any other direction leaves the
            ' text empty.
            Select Case DruckSortierung.SortRichtung
                Case DruckSortierung.SortRichtungOption.ASC
                    SortRichtung = "aufsteigend"
                Case DruckSortierung.SortRichtungOption.DESC
                    SortRichtung = "absteigend"
            End Select
        End If

        'Eingrenzung
        Dim OptAusstattung As String = ""
        Dim OptFaelligBez As String = ""
        Dim OptFaelligDatVon As String = ""
        Dim OptFaelligDatBis As String = ""
        Dim OptVertragBez As String = ""
        Dim OptVertragDatVon As String = ""
        Dim OptVertragDatBis As String = ""
        Dim OptVertragEndVon As String = ""
        Dim OptVertragEndBis As String = ""

        ' Without a filter object all nine Eingrenzung columns stay empty strings.
        If DruckEingrenzung IsNot Nothing Then
            OptAusstattung = DruckEingrenzung.AusstattungsBezeichnung
            ' A lone % means no restriction and prints as empty; otherwise every % is removed, so
            ' %Heiz% prints as Heiz. The equipment name is copied unchanged, percent signs
            ' included.
            If Not (DruckEingrenzung.FälligBezeichnung = "%") Then
                OptFaelligBez = DruckEingrenzung.FälligBezeichnung.Replace("%", "")
            End If
            ' ToShortDateString follows the current thread culture, so the printed text depends on
            ' the machine's regional settings. The Von and Bis values of each range are read
            ' without a null check, so a filter object must carry all three ranges.
            OptFaelligDatVon = DruckEingrenzung.FälligDatum.Von.ToShortDateString
            OptFaelligDatBis = DruckEingrenzung.FälligDatum.Bis.ToShortDateString
            If Not (DruckEingrenzung.VertragBezeichnung = "%") Then
                OptVertragBez = DruckEingrenzung.VertragBezeichnung.Replace("%", "")
            End If
            OptVertragDatVon = DruckEingrenzung.VertragDatumAbschluss.Von.ToShortDateString
            OptVertragDatBis = DruckEingrenzung.VertragDatumAbschluss.Bis.ToShortDateString
            OptVertragEndVon = DruckEingrenzung.VertragDatumEnde.Von.ToShortDateString
            OptVertragEndBis = DruckEingrenzung.VertragDatumEnde.Bis.ToShortDateString
        End If

        ' Values are passed positionally and must stay in the same order as the Columns.Add calls
        ' above; a swap silently moves text into the wrong variable.
        dt.Rows.Add( _
        nListenBezeichnung, _
        SortFeld, _
        SortRichtung, _
        OptAusstattung, _
        OptFaelligBez, _
        OptFaelligDatVon, _
        OptFaelligDatBis, _
        OptVertragBez, _
        OptVertragDatVon, _
        OptVertragDatBis, _
        OptVertragEndVon, _
        OptVertragEndBis)
        ds.Tables.Add(dt)
        Return ds
    End Function


    ''' <summary>
    ''' Prints the short list for the selected batch rows in one document. VorlageNr decides whether
    ''' a per-row HTML position table is built. Sorting feeds both the ORDER BY clause and the
    ''' header texts; the filter is used only for the header texts, because the batch rows were
    ''' already selected when the batch was built. Returns True on every path.
    ''' </summary>
    Public Function Drucken_KurzListe(Vorschau As Boolean, StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, VorlageNr As Integer, Optional DruckSortierung As DruckSortierung = Nothing, Optional DruckEingrenzung As KDStapelProvider.KDEingrFilter = Nothing) As Boolean
        Dim cmd As System.Data.SqlClient.SqlCommand
        cmd = KDConnect.SqlConnector.CreateSqlCommand
        ' Reads the working batch for this computer and adds fields missing from it: the internal
        ' address note, each address's Name3 and notes, contract data and the project number. Date
        ' columns are turned into dd.mm.yyyy text with style 104, and a NULL date becomes the
        ' fixed fallback text instead of empty. A NULL address or contract number is compared as 0
        ' rather than NULL. The HTML column is selected as an empty string so it exists for every
        ' row and can be overwritten below.
        cmd.CommandText = " SELECT tmp.AdrNummer As [Adresse.AdrNummer], tmp.Suchname As [Adresse.Suchname], tmp.Name1 As [Adresse.Name1], " & _
        "  tmp.Name2 As [Adresse.Name2], tmp.UnterGruppe As [Adresse.UnterGruppe], tmp.UnterGruppeText As [Adresse.UnterGruppeText], " & _
        "  tmp.PLZ As [Adresse.PLZ], tmp.Ort As [Adresse.Ort], tmp.Straße As [Adresse.Straße], tmp.Land As [Adresse.Land], " & _
        "  tmp.Telefon As [Adresse.Telefon], tmp.Fax As [Adresse.Fax], tmp.SMS As [Adresse.Mobil], " & _
        "  tmp.Name3 As [Adresse.Name3], tmp.eMail As [Adresse.eMail], tmp.Website As [Adresse.Website], " & _
        "  tmp.Anrede As [Adresse.Anrede], tmp.zuHänden As [Adresse.zuHänden], tmp.Sachbearbeiter As [Adresse.Sachbearbeiter], " & _
        "  tmp.Briefanrede As [Adresse.Briefanrede], tmp.SonderBemerkung As [Adresse.ExterneBemerkung],  " & _
        "  Adr.Bemerkung As [Adresse.InterneBemerkung], " & _
        "  tmp.BankName As [Konto.Bankname], tmp.BankKontoNummer As [Konto.BankKontoNummer], " & _
        "  tmp.BLZ As [Konto.BLZ], tmp.BIC As [Konto.BIC], tmp.IBAN As [Konto.IBAN], tmp.KontoInhaber As [Konto.KontoInhaber], " & _
        "  tmp.BankeinzugText As [Konto.BankeinzugText], " & _
        "  tmp.Userdef1 As [Userdef.Wert1], tmp.Userdef2 As [Userdef.Wert2], tmp.Userdef3 As [Userdef.Wert3], " & _
        "  tmp.Userdef4 As [Userdef.Wert4], tmp.Userdef5 As [Userdef.Wert5], tmp.Userdef6 As [Userdef.Wert6], " & _
        "  tmp.Userdef7 As [Userdef.Wert7], tmp.Userdef8 As [Userdef.Wert8], tmp.Userdef9 As [Userdef.Wert9], " & _
        "  tmp.Userdef10 As [Userdef.Wert10], " & _
        " CONVERT(varchar(10), isnull(tmp.Userdef11, '1900-01-01T00:00:00'), 104) As [Userdef.Wert11], " & _
        " CONVERT(varchar(10), isnull(tmp.Userdef12, '1900-01-01T00:00:00'), 104) As [Userdef.Wert12],  " & _
        "  tmp.AusstattungsNummer, tmp.AusstattungsBezeichnung,  " & _
        "  tmp.BaumID, tmp.MakroID, tmp.CheckListenID, tmp.VertragsID As [Vertrag.VertragsID], Convert(int, KDVertrag.Vorher_anrufen) As [Vertrag.VorherAnrufen],  " & _
        "  tmp.VertragsBezeichnung As [Vertrag.Bezeichnung], KDVertrag.Bemerkung As [Vertrag.Bemerkung], " & _
        " CONVERT(varchar(10), isnull(tmp.VertragsAbschluss, '1900-01-01T00:00:00'), 104) As [Vertrag.Abschluss], " & _
        " CONVERT(varchar(10), isnull(tmp.VertragsEnde, '1900-01-01T00:00:00'), 104) As [Vertrag.Ende],  " & _
        "  tmp.FällID As [Fälligkeit.FällID], " & _
        " CONVERT(varchar(10), isnull(tmp.Fälligkeit, '1900-01-01T00:00:00'), 104) As [Fälligkeit.Fälligkeit], " & _
        " CONVERT(varchar(10), isnull(tmp.[neue Fälligkeit], '1900-01-01T00:00:00'), 104) As [Fälligkeit.NeueFälligkeit], " & _
        " tmp.FälligkeitsBezeichnung As [Fälligkeit.Bezeichnung], Convert(int, tmp.Wartung) As [Fälligkeit.Wartung], Convert(int, tmp.Rechnung) As [Fälligkeit.Rechnung], " & _
        " tmp.Intervall As [Fälligkeit.Intervall], tmp.IntervallText As [Fälligkeit.IntervallText], tmp.Termin_Dauer AS [Fälligkeit.PlanDauer],  " & _
        "  tmp.PositionsID As [Positionen.PositionsID], tmp.VorNummer As [Positionen.VorTextNummer], tmp.SchlussNummer As [Positionen.SchlussTextNummer], tmp.ZahlNummer As [Positionen.ZahlTextNummer],   " & _
        " tmp.Bemerkung As [Positionen.Bemerkung], tmp.Vertreten As [Positionen.Vertreten], '' As [Positionen.PositionenTabelleHTML], " & _
        " tmp.KT_VorgangsNr As [Regie.VorgangsNr], tmp.KT_AuftragsNr As [Regie.AuftragsNr], tmp.Monteur As [Regie.Monteur], tmp.[Vorher anrufen] As [Regie.VorherAnrufen],  " & _
        " tmp.Wunschtermin As [Regie.Wunschtermin], tmp.Erteilt_Am As [Regie.ErteiltAm], tmp.Erteilt_Durch As [Regie.ErteiltDurch], tmp.Erteilt_Wie As [Regie.ErteiltWie],  " & _
        " tmp.ABA_Status As [Regie.ABAStatus], tmp.Termin_Dauer As [Regie.TerminDauer], tmp.Termin_Art As [Regie.TerminArt], tmp.Gewerk As [Regie.Gewerk], KTKopf.ProjektNummer As [Regie.ProjektNr],  " & _
        " tmp.Rech_AdrNummer As [AdresseRech.AdrNummer], tmp.Rech_Suchname As [AdresseRech.SuchName], tmp.Rech_Anrede As [AdresseRech.Anrede], tmp.Rech_Name1 As [AdresseRech.Name1],  " & _
        " tmp.Rech_Name2 As [AdresseRech.Name2], AdrRech.Name3 As [AdresseRech.Name3], tmp.Rech_Straße As [AdresseRech.Straße], tmp.Rech_Land As [AdresseRech.Land], tmp.Rech_PLZ As [AdresseRech.PLZ],  " & _
        " tmp.Rech_Ort As [AdresseRech.Ort], tmp.Rech_Telefon As [AdresseRech.Telefon], tmp.Rech_Fax As [AdresseRech.Fax], tmp.Rech_SMS As [AdresseRech.Mobil], " & _
        " AdrRech.SonderBemerkung As [AdresseRech.ExterneBemerkung], AdrRech.Bemerkung As [AdresseRech.InterneBemerkung],  " & _
        " tmp.Post_AdrNummer As [AdressePost.AdrNummer], tmp.Post_Suchname As [AdressePost.SuchName], tmp.Post_Anrede As [AdressePost.Anrede], tmp.Post_Name1 As [AdressePost.Name1],  " & _
        " tmp.Post_Name2 As [AdressePost.Name2], AdrPost.Name3 As [AdressePost.Name3], tmp.Post_Straße As [AdressePost.Straße], tmp.Post_Land As [AdressePost.Land], tmp.Post_PLZ As [AdressePost.PLZ],  " & _
        " tmp.Post_Ort As [AdressePost.Ort], tmp.Post_Telefon As [AdressePost.Telefon], tmp.Post_Fax As [AdressePost.Fax], tmp.Post_SMS As [AdressePost.Mobil], " & _
        " AdrPost.SonderBemerkung As [AdressePost.ExterneBemerkung], AdrPost.Bemerkung As [AdressePost.InterneBemerkung],  " & _
        " tmp.WoBau_AdrNummer As [AdresseWoBau.AdrNummer], tmp.WoBau_Suchname As [AdresseWoBau.SuchName], tmp.WoBau_Anrede As [AdresseWoBau.Anrede], tmp.WoBau_Name1 As [AdresseWoBau.Name1],  " & _
        " tmp.WoBau_Name2 As [AdresseWoBau.Name2], AdrWoBau.Name3 As [AdresseWoBau.Name3], tmp.WoBau_Straße As [AdresseWoBau.Straße], tmp.WoBau_Land As [AdresseWoBau.Land], tmp.WoBau_PLZ As [AdresseWoBau.PLZ],  " & _
        " tmp.WoBau_Ort As [AdresseWoBau.Ort], tmp.WoBau_Telefon As [AdresseWoBau.Telefon], tmp.WoBau_Fax As [AdresseWoBau.Fax], tmp.WoBau_SMS As [AdresseWoBau.Mobil], " & _
        " AdrWoBau.SonderBemerkung As [AdresseWoBau.ExterneBemerkung], AdrWoBau.Bemerkung As [AdresseWoBau.InterneBemerkung]  " & _
        " FROM [KD_Temp_AdressenArbeitsaufträge] As tmp  " & _
        " LEFT JOIN Adressen As Adr ON Adr.Gruppe=1 AND Adr.Nummer=isnull(tmp.AdrNummer,0) " & _
        " LEFT JOIN Adressen As AdrRech ON AdrRech.Gruppe=1 AND AdrRech.Nummer=isnull(tmp.Rech_AdrNummer,0) " & _
        " LEFT JOIN Adressen As AdrPost ON AdrPost.Gruppe=1 AND AdrPost.Nummer=isnull(tmp.Post_AdrNummer,0) " & _
        " LEFT JOIN Adressen As AdrWoBau ON AdrWoBau.Gruppe=1 AND AdrWoBau.Nummer=isnull(tmp.WoBau_AdrNummer,0) " & _
        " LEFT JOIN KD_Vertraege As KDVertrag ON KDVertrag.VertragsID=isnull(tmp.VertragsID,0) " & _
        " LEFT JOIN KleinteilKopf As KTKopf ON KTKopf.Nummer=tmp.KT_VorgangsNr " & _
        " WHERE tmp.RechnerId=@RechnerId AND tmp.Selektiert=1 "

        ' The sort field is placed inside brackets with any ] doubled, so a name like Such]Name
        ' becomes [Such]]Name]. SortRichtung.ToString yields the enum member name, which is the
        ' SQL keyword ASC or DESC.
        If DruckSortierung IsNot Nothing Then
            cmd.CommandText &= " ORDER BY tmp.[" & UtilString.NZ(DruckSortierung.SortFeldName).Replace("]", "]]") & "] " & DruckSortierung.SortRichtung.ToString
        End If
        ' The batch table holds rows for several computers; this ID restricts the query to the
        ' rows of the batch chosen by StapelErstellOption.
        cmd.Parameters.AddWithValue("@RechnerId", KDConnect.KD_StapelGetRechnerID(StapelErstellOption))

        'Daten Drucken
        Dim dt As DataTable = KDConnect.SqlConnector.GetData(cmd)

        'Positionen abfüllen
        If VorlageNr = 3 Then 'Positionen
            'Positionstabelle in HTML-Format erstellen
            Dim htmlGen As New HtmlTableGenerator
            ' The header font keeps its family and size and only gains bold; the same generator
            ' setup is repeated wherever checklist or position tables are built.
            htmlGen.HeaderStyle.Font = New Font(htmlGen.HeaderStyle.Font.FontFamily, htmlGen.HeaderStyle.Font.Size, FontStyle.Bold)
            htmlGen.BorderStyle.Visible = True

            ' One extra query per printed row. The generated HTML is written back into that row's
            ' Positionen.PositionenTabelleHTML column, so the table must stay writable until it is
            ' handed to the print engine.
            For Each drKopfDaten As DataRow In dt.Rows
                ' A single batch runs three statements. It fills a temporary table with the
                ' positions of this header, reads them back with a UNION ALL sum row appended,
                ' then drops the temporary table. Article text comes from the article master when
                ' an order number exists, otherwise from the short text. VK falls back to the
                ' article gross price only when an order number exists and VK is 0 or NULL; for
                ' example VK 0 with Brutto 12.345 prints 12.35 after the money and numeric(10,2)
                ' conversions. Flags print as ja or nein, and any value other than 0 or 1 prints
                ' as NULL.
                Dim dtPos As DataTable = KDConnect.SqlConnector.GetData( _
                 " SELECT k.ZeilenNr As Nr, k.HKZ, k.BestellNummer,  " & _
                 " CASE WHEN LEN(isnull(k.BestellNummer, '')) > 0  " & _
                 " THEN RTRIM(LTRIM(isnull(a.Text1, '') + ' ' + isnull(a.Text2, '') + ' ' + isnull(a.Text3, ''))) " & _
                 " ELSE isnull(k.Kurztext, '') " & _
                 " END As Artikeltext, " & _
                 " k.Menge, " & _
                 "  CONVERT(numeric(10,2),CONVERT(money, isnull(a.EK, 0))) AS EK, " & _
                 " CASE WHEN (LEN(isnull(k.BestellNummer, '')) > 0 AND isnull(k.VK, 0) = 0)  " & _
                 " THEN CONVERT(numeric(10,2),CONVERT(money, isnull(a.Brutto, 0))) " & _
                 " ELSE CONVERT(numeric(10,2),CONVERT(money, isnull(k.VK, 0))) " & _
                 " END As VK, " & _
                 " k.Paket, (SELECT CASE isnull(k.Löschkennzeichen, 0) WHEN 1 THEN 'ja' WHEN 0 THEN 'nein' END) As LöschKenz, " & _
                 " (SELECT CASE isnull(k.Wartung, 0) WHEN 1 THEN 'ja' WHEN 0 THEN 'nein' END) As Wartung, " & _
                 " (SELECT CASE isnull(k.Rechnung, 0) WHEN 1 THEN 'ja' WHEN 0 THEN 'nein' END) As Rechnung" & _
                 " INTO #TMP_KDDruckPosAuswahl " & _
                 " FROM KD_Positionen As k " & _
                 "  LEFT JOIN Artikel As a ON a.HKZ=k.HKZ AND a.BestellNr=k.BestellNummer " & _
                 "  WHERE k.KopfID=" & UtilInt.NZ(drKopfDaten("Positionen.PositionsID")) & " ORDER BY k.ZeilenNr;" & _
                 "  SELECT tmp.Nr, tmp.HKZ, tmp.BestellNummer, tmp.Artikeltext, " & _
                 " tmp.Menge, tmp.EK, tmp.VK, tmp.Paket, " & _
                 " tmp.LöschKenz, tmp.Wartung, tmp.Rechnung " & _
                 "  FROM #TMP_KDDruckPosAuswahl As tmp " & _
                 " UNION ALL " & _
                 " SELECT NULL As Nr, NULL As HKZ, NULL As BestellNummer, 'SUMME' As Artikeltext, " & _
                 " NULL As Menge, SUM(tmpSum.EK) As EK, SUM(tmpSum.VK) As VK, NULL As Paket,  " & _
                 "  NULL As LöschKenz, NULL As Wartung, NULL As Rechnung " & _
                 " FROM #TMP_KDDruckPosAuswahl As tmpSum;  " & _
                 " DROP TABLE #TMP_KDDruckPosAuswahl; ")

                'HTML-Tabelle erstellen
                If dtPos.Rows.Count > 1 Then 'Es ist Summenzeile -> also mind. 1 Position
                    ' The aggregate row is returned even when no positions exist, so the table
                    ' always has at least one row. More than one row therefore means at least one
                    ' real position; for example 3 positions give 4 rows. A header without
                    ' positions keeps the empty string from the main query.
                    drKopfDaten("Positionen.PositionenTabelleHTML") = htmlGen.GenerateTable(dtPos, True)
                End If
            Next
        End If

        'DataSet für eine ggf. übergebene Kopfliste erstellen
        Dim dsSuchKopf As DataSet = CreateKopfDataSet_KurzListe("Kundendienst Kurzliste", DruckSortierung, DruckEingrenzung)

        ' The data rows go into their own DataSet and form the list body, while dsSuchKopf
        ' supplies the sort and filter header.
        Dim dsAdressen As New DataSet
        dsAdressen.Tables.Add(dt)


        'Drucken
        Dim objD As New quatero.Druckengine.clsDruckAllgemein(IIf(Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)
        ' Adds the whole list as one document; the form type number must equal the one registered
        ' in CreateFormulartyp_Kurzliste.
        objD.AddDocument(New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(FormularTyp.Kurzliste), VorlageNr, dsSuchKopf, dsAdressen, "Kundendienst Kurzliste"), "Kundendienst Kurzliste")


        Return True
    End Function

#End Region

#Region "Formulartyp Ausstattung"

    ''' <summary>
    ''' Registers the equipment sheet form type with a portrait and a landscape layout. The header
    ''' sample carries address, equipment and 26 column captions; a separate one-row sample carries
    ''' ZeilenNr, Bezeichnung and Feld1..Feld25, matching what the real print sends for each
    ''' equipment row.
    ''' </summary>
    Public Function CreateFormulartyp_Ausstattung() As Boolean
        'Adressen
        Dim cmd As System.Data.SqlClient.SqlCommand
        cmd = KDConnect.SqlConnector.CreateSqlCommand
        ' Constant header row; caption 0 is fixed to Bezeichnung for the first printed column. TOP
        ' 1 FROM Adressen is only a row source, so an empty address table gives an empty sample.
        cmd.CommandText = "SELECT TOP 1 10889 As [Adresse.AdrNummer], 1 As [Adresse.AdrGruppe], 3 As [Adresse.Untergruppe], " & _
            " 'Kunde' As [Adresse.UntergruppeText], 'Mustermann' As [Adresse.Suchname], 'Mustermann, Max' As [Adresse.Name1], 'Max Mustermann' As [Adresse.Name2],  " & _
            " '97076' As [Adresse.PLZ], 'Würzburg' As [Adresse.Ort], 'Hauptstraße 12' As [Adresse.Straße], 'D' As [Adresse.Land], '0123 456780' As [Adresse.Telefon], " & _
            " '0123 4567830' As [Adresse.Fax], '0150 1234567' As [Adresse.Mobil], 'Familie Mustermann' As [Adresse.Name3], 'mustermann@mail.example' As [Adresse.eMail], " & _
            " 'www.softwarehaus.example' As [Adresse.Website], 'Herr' As [Adresse.Anrede], 'Mustermann Verwalter' As [Adresse.zuHänden], " & _
            " 'Bearbeiter1' As [Adresse.Bearbeiter], 'Sehr geehrte Damen und Herren, ' As [Adresse.Briefanrede], 1 As [Adresse.Fahrtzone], " & _
            " 'Neukunde im System' As [Adresse.InterneBemerkung], 'Bitte Daten nachprüfen.' As [Adresse.ExterneBemerkung], " & _
            " 4089 As [Anlage.AnlageID], 'Ölheizung' As [Anlage.Bezeichnung], 9 As [Anlage.MakroID], 1 As [Anlage.Markiert], " & _
            " 'Bezeichnung' As [Ausstattung.SpaltenBezeichnung0]"

        ' Appends captions 1 to 25, so with the constant at 25 the sample ends with
        ' [Ausstattung.SpaltenBezeichnung25].
        For i = 1 To AUSSTATTUNG_MAX_DRUCK_SPALTEN
            cmd.CommandText &= ", 'Spalte " & i & "' As [Ausstattung.SpaltenBezeichnung" & i & "]"
        Next

        ' FROM must follow the loop, because the loop appends further select-list items.
        cmd.CommandText &= " FROM Adressen "

        ' The header sample table becomes the first DataSet passed to CreateFormularTyp.
        Dim dt As DataTable = KDConnect.SqlConnector.GetData(cmd)

        Dim ds As New DataSet
        ds.Tables.Add(dt)


        'Datensatz für DesignVorgabe anlegen (kein SpaltenName setzbar!!!)
        Dim cmdD As System.Data.SqlClient.SqlCommand
        cmdD = KDConnect.SqlConnector.CreateSqlCommand
        ' The position sample gets its fields in the same way; every Feld column holds text such
        ' as Feld-Inhalt7, so the designer shows string variables for all of them.
        cmdD.CommandText = " SELECT TOP 1 1 As [Ausstattung.ZeilenNr], 'Heizkessel' As [Ausstattung.Bezeichnung] "
        ' Same column range as the header captions, so caption i and Feld i line up.
        For i = 1 To AUSSTATTUNG_MAX_DRUCK_SPALTEN
            cmdD.CommandText &= ", '" & "Feld-Inhalt" & i & "' As [Ausstattung.Feld" & i & "]"
        Next
        cmdD.CommandText &= " FROM Adressen "
        ' The row sample becomes the second DataSet, the position part of the form type.
        Dim dtD As DataTable = KDConnect.SqlConnector.GetData(cmdD)
        Dim dsD As New DataSet
        dsD.Tables.Add(dtD)


        Dim objF As New quatero.Druckengine.clsCreateFormulartyp
        ' Portrait is the layout created with the form type itself. Both sample DataSets are
        ' passed here, so both variable sets become known to the designer.
        objF.CreateFormularTyp(Basis.Datenbank.SqlConnect.GetSqlCon, _
                               CInt(FormularTyp.Ausstattung), 1, 2, _
                               "$Daten$Formular\KD_AusstattungsBlatt_Hoch.lst", _
                               "Kundendienst.Ausstattungsblatt", _
                               "Kundendienst Ausstattungsblatt", _
                               "Hochformat", _
                               ds, dsD)

        ' Adds the landscape layout to the same form type, without sample data of its own.
        objF.CopyFormVorlage(Basis.Datenbank.SqlConnect.GetSqlCon, _
                             CInt(FormularTyp.Ausstattung), 1, 2, _
                             "$Daten$Formular\KD_AusstattungsBlatt_Quer.lst", _
                             "Querformat")

        Return True
    End Function

    ''' <summary>
    ''' Prints the equipment sheet for one tree node. It first rebuilds the batch filtered by that
    ''' node and prints nothing if building fails. The paper format chooses the layout number, and
    ''' the batch overload below does the actual printing.
    ''' </summary>
    Public Sub Drucken_Ausstattung(BaumID As Integer, _
                                   Vorschau As Boolean, _
                                   DruckFormat As DruckPapierFormatOption)

        'Ausstattung übergebenen Knoten auswählen
        Dim AusstattungsEingrenzung As New KDStapelProvider.KDEingrFilter
        ' The node ID is the only filter criterion; the filter type passed below tells the batch
        ' builder how to read it.
        AusstattungsEingrenzung.FilterID = BaumID
        ' Prints only when the batch builder returns True; on False the method ends silently, with
        ' no message.
        If KDConnect.KD_Arbeitsaufträge_StapelErzeugen( _
            KDStapelProvider.KDStapelVerwendung.Eingrenzung, _
            KDStapelProvider.KDStapelFilterTyp.FilternNachAusstattung, AusstattungsEingrenzung, _
             KDStapelProvider.KDStapelErstellenOption.TabelleStapel) Then

            Dim VorlageNr As Integer
            ' Portrait maps to layout 1, and any other format, including Querformat, maps to
            ' layout 2.
            If DruckFormat = DruckPapierFormatOption.Hochformat Then
                VorlageNr = 1
            Else
                VorlageNr = 2
            End If

            'Drucken
            Drucken_Ausstattung(Vorschau, KDStapelProvider.KDStapelErstellenOption.TabelleStapel, VorlageNr, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Prints one equipment sheet per batch row that names both a macro and an equipment number.
    ''' Each sheet has its own header query and position query. All sheets share one print loop, and
    ''' a message appears when none qualified.
    ''' </summary>
    Public Sub Drucken_Ausstattung(Vorschau As Boolean, _
                                   StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, _
                                   VorlageNr As Integer, _
                                   Optional DruckSortierung As DruckSortierung = Nothing)

        'Temporäre Tabelle in DataTable konvertieren (um einen Kopfdatensatz mit Adresse zu erhalten)
        Dim dtAusstattungen As DataTable = KDConnect.KD_GetArbeitsaufträgeStapel(StapelErstellOption, True, DruckSortierung).DataTable
        ' Returns silently on a missing or empty batch table, before any print object is created,
        ' so no message is shown in that case.
        If dtAusstattungen Is Nothing OrElse dtAusstattungen.Rows.Count <= 0 Then Exit Sub

        Dim objD As New quatero.Druckengine.clsDruckAllgemein(IIf(Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

        Dim dr As New DateRange(New Date(1899, 12, 31), New Date(2999, 12, 31))


        ' Opens the print loop that collects several documents; EndeDruckschleife below closes it
        ' after every AddDocument call.
        objD.StartDruckschleife()
        ' Set only when a document is actually added, so it drives the no-equipment message.
        Dim bistDruck As Boolean = False
        For Each AusstattungKopf As DataRow In dtAusstattungen.Rows
            If AusstattungKopf IsNot Nothing Then
                'Daten zum Ausdruck vorbereiten
                Dim MakroID As Integer = Quatero.Basis.Datentypen.UtilInt.NZ(AusstattungKopf("MakroID"))
                Dim AusstattungsNummer As Integer = Quatero.Basis.Datentypen.UtilInt.NZ(AusstattungKopf("AusstattungsNummer"))

                If (MakroID > 0) AndAlso (AusstattungsNummer > 0) Then
                    Dim cmd As System.Data.SqlClient.SqlCommand
                    cmd = KDConnect.SqlConnector.CreateSqlCommand
                    ' Header for one sheet: address fields, the group name from AdrGruppe, the
                    ' equipment record and column captions read from the macro's column
                    ' definitions. A missing caption becomes an empty string, so all 25 caption
                    ' variables always exist. The INNER JOIN to KD_Anlagen means an unknown
                    ' equipment ID returns no header row.
                    cmd.CommandText = " SELECT a.Nummer As [Adresse.AdrNummer], a.Gruppe As [Adresse.AdrGruppe], a.UnterGruppe As [Adresse.Untergruppe],  " & _
                        " ag.Gruppe As [Adresse.UntergruppeText], a.SuchName As [Adresse.Suchname], a.Name1 As [Adresse.Name1], a.Name2 As [Adresse.Name2],   " & _
                        " a.PLZ As [Adresse.PLZ], a.Ort As [Adresse.Ort], a.Straße As [Adresse.Straße], a.Land As [Adresse.Land], a.Telefon As [Adresse.Telefon],  " & _
                        " a.Fax As [Adresse.Fax], a.Handy As [Adresse.Mobil], a.Name3 As [Adresse.Name3], a.eMail As [Adresse.eMail],  " & _
                        " a.Website As [Adresse.Website], a.Anrede As [Adresse.Anrede], a.zuHänden As [Adresse.zuHänden],  " & _
                        " a.Bearbeiter As [Adresse.Bearbeiter], a.Briefanrede As [Adresse.Briefanrede], a.Fahrtzone As [Adresse.Fahrtzone],  " & _
                        " a.Bemerkung As [Adresse.InterneBemerkung], a.SonderBemerkung As [Adresse.ExterneBemerkung],  " & _
                        " an.AnlageID As [Anlage.AnlageID], an.Bezeichnung As [Anlage.Bezeichnung], an.MakroID As [Anlage.MakroID], an.markiert As [Anlage.Markiert], " & _
                        " 'Bezeichnung' As [Ausstattung.SpaltenBezeichnung0] "
                    ' One correlated subquery per caption number, each filtered by @MakroID and
                    ' the literal column number.
                    For i = 1 To AUSSTATTUNG_MAX_DRUCK_SPALTEN
                        cmd.CommandText &= ", isnull((SELECT Bezeichnung FROM KD_MakrosSpalten WHERE MakroID=@MakroID AND SpaltenNr=" & i & "), '') As [Ausstattung.SpaltenBezeichnung" & i & "] "
                    Next
                    ' FROM comes after the caption loop. The address is matched on number and
                    ' group taken from the batch row.
                    cmd.CommandText &= " FROM Adressen As a " & _
                        "  INNER JOIN KD_Anlagen As an ON an.AnlageID=@AnlageID " & _
                        " LEFT JOIN AdrGruppe As ag ON ag.Nummer=a.UnterGruppe " & _
                        " WHERE a.Nummer=@AdrNummer AND a.Gruppe=@AdrGruppe "

                    cmd.Parameters.AddWithValue("@AnlageID", AusstattungsNummer)
                    cmd.Parameters.AddWithValue("@MakroID", MakroID)
                    ' Batch column KdNr supplies the address number; AdrGruppe supplies the group.
                    cmd.Parameters.AddWithValue("@AdrNummer", Quatero.Basis.Datentypen.UtilInt.NZ(AusstattungKopf("KdNr")))
                    cmd.Parameters.AddWithValue("@AdrGruppe", Quatero.Basis.Datentypen.UtilInt.NZ(AusstattungKopf("AdrGruppe")))
                    Dim dt As DataTable = KDConnect.SqlConnector.GetData(cmd)

                    Dim cmdPos As System.Data.SqlClient.SqlCommand
                    cmdPos = KDConnect.SqlConnector.CreateSqlCommand
                    ' Position rows read ZeilenNr and Bezeichnung directly from the macro's
                    ' equipment table.
                    cmdPos.CommandText = "SELECT au.ZeilenNr As [Ausstattung.ZeilenNr], au.Bezeichnung As [Ausstattung.Bezeichnung]  "
                    ' How many Feld columns the macro actually defines; only these are read from
                    ' the table.
                    Dim MakroSpaltenAnzahl As Integer = KDMakroSpaltenProvider.GetMakroSpaltenAnzahl(MakroID)
                    ' Fields beyond the macro's count are padded with empty strings, so the layout
                    ' always receives Feld1..Feld25. For example, with 7 defined columns,
                    ' Feld1..Feld7 come from the table and Feld8..Feld25 are empty.
                    For i = 1 To AUSSTATTUNG_MAX_DRUCK_SPALTEN
                        If i <= MakroSpaltenAnzahl Then
                            cmdPos.CommandText &= ", au.Feld" & i & " As [Ausstattung.Feld" & i & "]"
                        Else
                            cmdPos.CommandText &= ", '' As [Ausstattung.Feld" & i & "]"
                        End If
                    Next
                    ' The table name is resolved per macro, so every macro has its own equipment
                    ' table. The equipment number is concatenated as an Integer into the WHERE
                    ' clause.
                    cmdPos.CommandText &= " FROM " & KDAusstattungProvider.GetAusstattungsTableName(MakroID) & " As au " & _
                        " WHERE au.AnlageID=" & AusstattungsNummer

                    Dim dtPos As DataTable = KDConnect.SqlConnector.GetData(cmdPos)

                    Dim ds As New DataSet
                    ds.Tables.Add(dt)
                    Dim dsPos As New DataSet
                    dsPos.Tables.Add(dtPos)

                    ' Each qualifying equipment adds its own document, with its header row and
                    ' position rows, to the running print loop.
                    objD.AddDocument(New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(FormularTyp.Ausstattung), VorlageNr, ds, dsPos, "Kundendienst Ausstattungsblatt"), "Kundendienst Ausstattungsblatt")
                    bistDruck = True
                End If
            End If
        Next
        ' Closes the loop even when no document was added; the message below then explains the
        ' empty result.
        objD.EndeDruckschleife()

        ' Shown only when the batch had rows but none of them had a positive macro and equipment
        ' number.
        If Not bistDruck Then
            MsgBox("Sie haben keine Ausstattung zum Drucken in Ihrer Auswahl.", MsgBoxStyle.Exclamation, "Kundendienst Ausstattung drucken")
        End If
    End Sub

#End Region

#Region "Formulartyp Arbeitsauftrag"

    ''' <summary>
    ''' Registers the work-order form type with two layouts. Their files come from the order form
    ''' table (FormNummer 1 for each of two FormStatus values), with a fixed fallback file when the
    ''' lookup is empty. No sample data is passed, so variables for this type come from the
    ''' work-order data provider.
    ''' </summary>
    Private Function CreateFormulartyp_Arbeitsauftrag() As Boolean
        'Formatdateien aus Word Vorgabe-Liste 1 holen (Destination)
        Dim DemoFileName As String = UtilString.NZ( _
            Allgemein.KDConnect.SqlConnector.GetOneValue("SELECT Formatdatei FROM [Auftrag_Formular_Neu] WHERE FormStatus=140 AND FormNummer=1") _
            )
        ' An empty lookup result falls back to the shared default file, so both layouts may start
        ' from the same file.
        If UtilString.IsStringLeer(DemoFileName) Then DemoFileName = "$Daten$Formular\VORLAGE01.LST"

        Dim DemoFileNameWartung As String = UtilString.NZ( _
            Allgemein.KDConnect.SqlConnector.GetOneValue("SELECT Formatdatei FROM [Auftrag_Formular_Neu] WHERE FormStatus=150 AND FormNummer=1") _
             )
        If UtilString.IsStringLeer(DemoFileNameWartung) Then DemoFileNameWartung = "$Daten$Formular\VORLAGE01.LST"


        'FormularTyp anlegen
        Dim FormularV1Nummer As Integer = CInt(FormularTyp.Arbeitsauftrag)
        Dim objF As New quatero.Druckengine.clsCreateFormulartyp
        ' Nothing for both DataSets: unlike the other form types, no sample rows are supplied
        ' here.
        objF.CreateFormularTyp(Basis.Datenbank.SqlConnect.GetSqlCon, _
                               FormularV1Nummer, 1, 2, _
                               DemoFileName, _
                               "Kundendienst.Arbeitsauftrag", _
                               "Kundendienst Arbeitsauftrag", _
                               "Arbeitsauftrag", _
                               Nothing, Nothing)

        ' The second layout is added to the type created just above.
        objF.CopyFormVorlage(Basis.Datenbank.SqlConnect.GetSqlCon, _
                              FormularV1Nummer, 1, 2, _
                              DemoFileNameWartung, _
                              "Wartungsauftrag")

        Return True
    End Function

    ''' <summary>
    ''' Prints one work order per row of the extended batch. Each order also gets two HTML checklist
    ''' blocks, the regular and the individual checklist of its equipment, which are passed
    ''' alongside the row to the work-order data provider.
    ''' </summary>
    Public Sub Drucken_Arbeitsauftrag(Vorschau As Boolean, _
                                      StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, _
                                      VorlageNr As Integer, _
                                      Optional DruckSortierung As DruckSortierung = Nothing)
        ' An empty or missing batch ends the method without a message.
        Dim dtAufträge As DataTable = KDConnect.KD_GetArbeitsaufträgeStapelErweitert(StapelErstellOption, DruckSortierung, True)
        If dtAufträge Is Nothing OrElse dtAufträge.Rows.Count <= 0 Then Exit Sub

        Dim objD As New quatero.Druckengine.clsDruckAllgemein(IIf(Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

        ' One print loop for all orders, closed after the last row.
        objD.StartDruckschleife()
        For Each AuftragKopf As DataRow In dtAufträge.Rows
            'Checkliste holen
            If AuftragKopf IsNot Nothing Then
                'Checkliste lesen
                Dim AusstattungsNummer As Integer = Quatero.Basis.Datentypen.UtilInt.NZ(AuftragKopf("AusstattungsNummer"))
                ' Both IDs go through the NZ helper, so a DBNull value arrives as the helper's
                ' default. A CheckListenID of 0 or less makes GetChecklisteDruckDatenBlock look up
                ' the checklist in the equipment tree instead.
                Dim CheckListenID As Integer = Quatero.Basis.Datentypen.UtilInt.NZ(AuftragKopf("CheckListenID"))

                'Checkliste ermitteln
                Dim objCheck As ChecklisteDruckDatenBlock = GetChecklisteDruckDatenBlock(AusstattungsNummer, CheckListenID)

                ' Carries the checklist names and HTML blocks as special print variables next to
                ' the order row. An equipment without a checklist yields empty strings, not
                ' Nothing.
                Dim RegieUD As New clsRegieSpezialDruckvariablen
                RegieUD.ChecklisteBezeichnung = objCheck.ChecklistenBezeichnung
                RegieUD.ChecklisteHTMLTab = objCheck.HtmlTableBlock

                'Individuelle Checkliste
                objCheck = GetIndividuelleChecklisteDruckDatenBlock(AusstattungsNummer, 0)
                ' The ID argument 0 forces the individual checklist to be looked up through the
                ' equipment tree.
                RegieUD.ChecklisteIndividuellBezeichnung = objCheck.ChecklistenBezeichnung
                RegieUD.ChecklisteIndividuellHTMLTab = objCheck.HtmlTableBlock

                ' The order row is passed as is; this provider does not use the header and
                ' position DataSets of the generic provider.
                objD.AddDocument(New quatero.Druckengine.clsKDArbeitsauftragDatenProvider(VorlageNr, AuftragKopf, RegieUD), "Kundendienst Arbeitsauftrag")
            End If
        Next
        objD.EndeDruckschleife()
    End Sub

#End Region

#Region "Formulartyp Messwerte"
    ''' <summary>
    ''' Registers the measurement form type with one layout. Its header sample carries customer
    ''' address, billing address and equipment; its row sample carries the measurement fields,
    ''' including GrafikDrucken, exactly as DruckMesswerte produces them. Returns True on every
    ''' path.
    ''' </summary>
    Private Function CreateFormulartyp_Messwerte() As Boolean
        'Adressen
        Dim cmd As System.Data.SqlClient.SqlCommand
        cmd = KDConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT TOP 1 10889 As [Adresse.AdrNummer], 1 As [Adresse.AdrGruppe], 3 As [Adresse.Untergruppe], " & _
            " 'Kunde' As [Adresse.UntergruppeText], 'Mustermann' As [Adresse.Suchname], 'Mustermann, Max' As [Adresse.Name1], 'Max Mustermann' As [Adresse.Name2],  " & _
            " '97076' As [Adresse.PLZ], 'Würzburg' As [Adresse.Ort], 'Hauptstraße 12' As [Adresse.Straße], 'D' As [Adresse.Land], '0123 456780' As [Adresse.Telefon], " & _
            " '0123 4567830' As [Adresse.Fax], '0150 1234567' As [Adresse.Mobil], 'Familie Mustermann' As [Adresse.Name3], 'mustermann@mail.example' As [Adresse.eMail], " & _
            " 'www.softwarehaus.example' As [Adresse.Website], 'Herr' As [Adresse.Anrede], 'Mustermann Verwalter' As [Adresse.zuHänden], " & _
            " 'Bearbeiter1' As [Adresse.Bearbeiter], 'Sehr geehrte Damen und Herren, ' As [Adresse.Briefanrede], " & _
            " 'Neukunde im System' As [Adresse.InterneBemerkung], 'Bitte Daten nachprüfen.' As [Adresse.ExterneBemerkung], " & _
            " 50048 As [AdresseRech.AdrNummer], 'Softwarehaus' As [AdresseRech.SuchName], 'Firma' As [AdresseRech.Anrede], 'Quatero GmbH & Co. KG' As [AdresseRech.Name1], " & _
            " 'Software Solutions' As [AdresseRech.Name2], 'SoftwarehausName3' As [AdresseRech.Name3], 'Industriestraße 11' As [AdresseRech.Straße], 'D' As [AdresseRech.Land], '97076' As [AdresseRech.PLZ],  " & _
            " 'Würzburg' As [AdresseRech.Ort], '0123 45678-45' As [AdresseRech.Telefon], '0123 45678-30' As [AdresseRech.Fax], '0170 1234567' As [AdresseRech.Mobil], " & _
            " 'Ölheizung' As [Anlage.Bezeichnung], 9 As [Anlage.MakroID] FROM Adressen "


        Dim dt As DataTable = KDConnect.SqlConnector.GetData(cmd)

        Dim ds As New DataSet
        ds.Tables.Add(dt)

        'Messwerte
        cmd = KDConnect.SqlConnector.CreateSqlCommand
        ' The date is already dd.mm.yyyy text, as in the real query. GrafikDrucken is included as
        ' a column so the layout can switch its chart part on a row value.
        cmd.CommandText = " SELECT TOP 1 '05.10.2008' As [Messwert.Datum], 'Erdgas' As [Messwert.Brennstoff], 110 As [Messwert.Abgastemperatur], " & _
            " 55 As [Messwert.Raumtemperatur], 9.88 As [Messwert.Kohlendioxyd], 45 As [Messwert.Sauerstoff], " & _
            " 6 As [Messwert.Rußzahl], 1.11 As [Messwert.Kohlenmonoxyd], 2.22 As [Messwert.Stickstoffmonoxyd], " & _
            " 2.554717 As [Messwert.Abgasverlust], 97.44528 As [Messwert.Wirkungsgrad],'Standard Erstmessung' As [Messwert.Bemerkung], " & _
        " 1.13 As [Messwert.Feld13], 1.14 As [Messwert.Feld14], 1.15 As [Messwert.Feld15], 1.166 As [Messwert.Feld16], " & _
        " 1.17 As [Messwert.Feld17], 1.18 As [Messwert.Feld18], 1.19 As [Messwert.Feld19], 1.202 As [Messwert.Feld20], " & _
        " 1.21 As [Messwert.Feld21], 1.22 As [Messwert.Feld22], 1.23 As [Messwert.Feld23], 1.24 As [Messwert.Feld24], " & _
         " 1 As [GrafikDrucken]" & _
        " FROM Adressen "

        Dim dtMess As DataTable = KDConnect.SqlConnector.GetData(cmd)

        Dim dsMess As New DataSet
        dsMess.Tables.Add(dtMess)

        Dim objF As New quatero.Druckengine.clsCreateFormulartyp
        ' Registers type and layout together with both sample DataSets; no extra layouts follow.
        objF.CreateFormularTyp(Basis.Datenbank.SqlConnect.GetSqlCon, _
                               CInt(FormularTyp.Messwerte), 1, 2, _
                               "$Daten$Formular\KD_Messwerte.lst", _
                               "Kundendienst.Messwerte", _
                               "Kundendienst Messwerte", _
                               "1.Vorlage", _
                               ds, dsMess)

        Return True
    End Function

    ''' <summary>
    ''' Prints the measurements of one tree node, restricted by date. The batch is rebuilt from the
    ''' node, and its first row supplies the header. Measurements are then read for the passed
    ''' BaumID itself, not for a child node. A message appears when nothing was added.
    ''' </summary>
    Public Sub Drucken_Messwerte(Vorschau As Boolean, VorlageNr As Integer, BaumID As Integer, DatumEingrenzung As DateRange, GrafikDrucken As Boolean)
        Dim bistDruck As Boolean = False


        ' A node ID of 0 or less skips everything and goes straight to the message.
        If BaumID > 0 Then
            Dim AusstattungsEingrenzung As New KDStapelProvider.KDEingrFilter
            AusstattungsEingrenzung.FilterID = BaumID

            ' The batch is rebuilt with the equipment filter, so the header below describes the
            ' equipment at that node.
            If KDConnect.KD_Arbeitsaufträge_StapelErzeugen( _
               KDStapelProvider.KDStapelVerwendung.Eingrenzung, _
               KDStapelProvider.KDStapelFilterTyp.FilternNachAusstattung, AusstattungsEingrenzung, _
                KDStapelProvider.KDStapelErstellenOption.TabelleStapel) Then

                Dim objD As New quatero.Druckengine.clsDruckAllgemein(IIf(Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

                ' Always reads the TabelleStapel batch, the one just built above, with no sorting.
                Dim dstAuftrag As DataTable = KDConnect.KD_GetArbeitsaufträgeStapelErweitert(KDStapelProvider.KDStapelErstellenOption.TabelleStapel, Nothing, True)
                If dstAuftrag IsNot Nothing AndAlso dstAuftrag.Rows.Count > 0 Then
                    ' Only the first batch row is used for the header; further rows are ignored.
                    Dim dsKopf As DataSet = CreateMesswerteKopf(dstAuftrag.Rows(0))
                    ' The result decides whether the message appears: no measurement in the date
                    ' range means no document and the message.
                    bistDruck = DruckMesswerte(objD, VorlageNr, dsKopf, BaumID, GrafikDrucken, DatumEingrenzung)
                End If
            End If
        End If


        ' Shown for a non-positive node, a failed batch build, an empty batch, or no measurements
        ' in the date range.
        If Not bistDruck Then
            MsgBox("Sie haben keine Messwerte zum Drucken in Ihrer Auswahl.", MsgBoxStyle.Exclamation, "Kundendienst Messwerte drucken")
        End If
    End Sub

    ''' <summary>
    ''' Prints measurements for every row of an existing batch. Each row's BaumID is resolved to its
    ''' equipment node and then to that node's measurement child node, with no date restriction. All
    ''' documents share one print loop.
    ''' </summary>
    Public Sub Drucken_MesswerteStapel(Vorschau As Boolean, StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, VorlageNr As Integer, DruckSortierung As DruckSortierung, GrafikDrucken As Boolean)
        ' An empty or missing batch ends the method silently.
        Dim dt As DataTable = KDConnect.KD_GetArbeitsaufträgeStapelErweitert(StapelErstellOption, DruckSortierung, True)
        If dt Is Nothing OrElse dt.Rows.Count <= 0 Then Exit Sub

        Dim objD As New quatero.Druckengine.clsDruckAllgemein(IIf(Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)
        objD.StartDruckschleife()

        Dim blIstDruck As Boolean = False
        For Each drAuftrag As DataRow In dt.Rows
            If drAuftrag IsNot Nothing Then
                ' Rows without a positive tree ID are skipped.
                Dim BaumID As Integer = UtilInt.NZ(drAuftrag("BaumID"))

                If BaumID > 0 Then
                    ' Resolves the row's tree node to its equipment object; a missing object or
                    ' one without a positive BaumID is skipped.
                    Dim objAnlage As KDBaum = KDBaumProviderBasis.GetAnlageObjectFromBaumID(BaumID)

                    If objAnlage IsNot Nothing AndAlso objAnlage.BaumID > 0 Then
                        'Alle Messwerte ermitteln
                        Dim MesswertBaumID As Integer = KDBaumProviderBasis.GetChildBaumID(objAnlage.BaumID, KDObjectTyp.Messwerte)

                        ' Only equipment that has a measurement child node is printed; the header
                        ' comes from the same batch row.
                        If MesswertBaumID > 0 Then
                            Dim dsKopf As DataSet = CreateMesswerteKopf(drAuftrag)
                            ' The flag below is set whenever a measurement node exists, whether or
                            ' not this call found rows in it and added a document.
                            Call DruckMesswerte(objD, VorlageNr, dsKopf, MesswertBaumID, GrafikDrucken, Nothing)
                            blIstDruck = True

                        End If
                    End If
                End If
            End If
        Next

        ' Closes the loop after all rows, even when none was added.
        objD.EndeDruckschleife()

        ' Shown when no batch row led to a measurement node.
        If Not blIstDruck Then
            MsgBox("Sie haben keine Messwerte zum Drucken in Ihrer Auswahl.", MsgBoxStyle.Exclamation, "Kundendienst Messwerte drucken")
        End If
    End Sub

    ''' <summary>
    ''' Legt den Daten in objD ein Datenset für einen Messwert-Ausdruck hinzu
    ''' </summary>
    Private Function DruckMesswerte(objD As quatero.Druckengine.clsDruckAllgemein, VorlageNr As Integer, dsKopf As DataSet, MesswerteBaumID As Integer, GrafikDrucken As Boolean, Optional DatumEingrenzung As DateRange = Nothing) As Boolean
        'Position
        Dim cmdPos As System.Data.SqlClient.SqlCommand
        ' Reads all measurements of one node within the date range, newest first, and adds them as
        ' one document with the given header. Returns False and adds nothing when no row matches.
        cmdPos = KDConnect.SqlConnector.CreateSqlCommand

        ' A NULL date is compared and printed as the fixed fallback date, so undated rows stay
        ' inside any range that reaches back that far. The fuel number is joined to its name.
        ' GrafikDrucken is selected as a parameter so every row carries the same flag.
        cmdPos.CommandText = " SELECT CONVERT(varchar(10), isnull(m.Datum, '1900-01-01T00:00:00'), 104) As [Messwert.Datum], " & _
        " b.Bezeichnung As [Messwert.Brennstoff], m.Abgastemperatur As [Messwert.Abgastemperatur], " & _
        " m.Raumtemperatur As [Messwert.Raumtemperatur], m.Kohlendioxyd As [Messwert.Kohlendioxyd], m.Sauerstoff As [Messwert.Sauerstoff], " & _
        " m.Rußzahl As [Messwert.Rußzahl], m.Kohlenmonoxyd As [Messwert.Kohlenmonoxyd], m.Stickstoffmonoxyd As [Messwert.Stickstoffmonoxyd], " & _
        " m.Abgasverlust As [Messwert.Abgasverlust], m.Wirkungsgrad As [Messwert.Wirkungsgrad], m.Bemerkung As [Messwert.Bemerkung], " & _
        " m.Feld13 As [Messwert.Feld13], m.Feld14 As [Messwert.Feld14], m.Feld15 As [Messwert.Feld15], m.Feld16 As [Messwert.Feld16], " & _
        " m.Feld17 As [Messwert.Feld17], m.Feld18 As [Messwert.Feld18], m.Feld19 As [Messwert.Feld19], m.Feld20 As [Messwert.Feld20], " & _
        " m.Feld21 As [Messwert.Feld21], m.Feld22 As [Messwert.Feld22], m.Feld23 As [Messwert.Feld23], m.Feld24 As [Messwert.Feld24], " & _
         " @GrafikDrucken As [GrafikDrucken] " & _
         " FROM KD_Meßwerte As m LEFT JOIN Brennstoffe As b ON b.Nummer=m.Brennstoff " & _
         " WHERE m.BaumID=@BaumID AND (isnull(m.Datum, '1900-01-01T00:00:00')>=@DatumVon AND isnull(m.Datum, '1900-01-01T00:00:00')<=@DatumBis) " & _
        " ORDER BY m.Datum DESC"

        ' Receives the measurement node, not the equipment node.
        cmdPos.Parameters.AddWithValue("@BaumID", MesswerteBaumID)
        ' The Boolean is sent as 1 or 0 so the column holds an integer, as in the designer sample.
        cmdPos.Parameters.AddWithValue("@GrafikDrucken", IIf(GrafikDrucken, 1, 0))
        ' Without a range, fixed bounds wide enough to include the fallback date are used, so
        ' every row of the node is returned.
        If DatumEingrenzung IsNot Nothing Then
            cmdPos.Parameters.AddWithValue("@DatumVon", DatumEingrenzung.Von)
            cmdPos.Parameters.AddWithValue("@DatumBis", DatumEingrenzung.Bis)
        Else
            cmdPos.Parameters.AddWithValue("@DatumVon", New Date(1899, 12, 31))
            cmdPos.Parameters.AddWithValue("@DatumBis", New Date(2999, 12, 31))
        End If

        Dim dtPos As DataTable = KDConnect.SqlConnector.GetData(cmdPos)
        ' An empty result is reported to the caller instead of printing an empty document.
        If dtPos.Rows.Count <= 0 Then
            Return False
        End If

        Dim dsPositonen As New DataSet
        dsPositonen.Tables.Add(dtPos)

        ' The header DataSet built by the caller and the measurement rows form one document in the
        ' caller's print loop.
        objD.AddDocument(New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(FormularTyp.Messwerte), VorlageNr, dsKopf, dsPositonen, "Kundendienst Messwerte"), "Kundendienst Messwerte")
        Return True
    End Function

    ''' <summary>
    ''' Copies one batch row into a one-row header table under the variable names of the measurement
    ''' form. Batch names differ from variable names in places: SMS becomes Mobil, Sachbearbeiter
    ''' becomes Bearbeiter, Bemerkung becomes InterneBemerkung, SonderBemerkung becomes
    ''' ExterneBemerkung, AusstattungsBezeichnung becomes Anlage.Bezeichnung. Every source column
    ''' must exist in drDaten, or the DataRow indexer throws.
    ''' </summary>
    Private Function CreateMesswerteKopf(drDaten As DataRow) As DataSet
        Dim ds As New DataSet
        Dim dt As New DataTable

        'Adressdaten (Redundanz zu Ausstattungsdaten)
        dt.Columns.Add("Adresse.AdrNummer", GetType(Integer))
        ' Column set and types match the sample header of CreateFormulartyp_Messwerte, so the
        ' layout sees the same variables it was designed with.
        dt.Columns.Add("Adresse.AdrGruppe", GetType(Integer))
        dt.Columns.Add("Adresse.Untergruppe", GetType(Integer))
        dt.Columns.Add("Adresse.UntergruppeText", GetType(String))
        dt.Columns.Add("Adresse.Suchname", GetType(String))
        dt.Columns.Add("Adresse.Name1", GetType(String))
        dt.Columns.Add("Adresse.Name2", GetType(String))
        dt.Columns.Add("Adresse.PLZ", GetType(String))
        dt.Columns.Add("Adresse.Ort", GetType(String))
        dt.Columns.Add("Adresse.Straße", GetType(String))
        dt.Columns.Add("Adresse.Land", GetType(String))
        dt.Columns.Add("Adresse.Telefon", GetType(String))
        dt.Columns.Add("Adresse.Fax", GetType(String))
        dt.Columns.Add("Adresse.Mobil", GetType(String))
        dt.Columns.Add("Adresse.Name3", GetType(String))
        dt.Columns.Add("Adresse.eMail", GetType(String))
        dt.Columns.Add("Adresse.Website", GetType(String))
        dt.Columns.Add("Adresse.Anrede", GetType(String))
        dt.Columns.Add("Adresse.zuHänden", GetType(String))
        dt.Columns.Add("Adresse.Bearbeiter", GetType(String))
        dt.Columns.Add("Adresse.Briefanrede", GetType(String))
        dt.Columns.Add("Adresse.InterneBemerkung", GetType(String))
        dt.Columns.Add("Adresse.ExterneBemerkung", GetType(String))


        dt.Columns.Add("AdresseRech.AdrNummer", GetType(Integer))
        dt.Columns.Add("AdresseRech.SuchName", GetType(String))
        dt.Columns.Add("AdresseRech.Anrede", GetType(String))
        dt.Columns.Add("AdresseRech.Name1", GetType(String))
        dt.Columns.Add("AdresseRech.Name2", GetType(String))
        dt.Columns.Add("AdresseRech.Name3", GetType(String))
        dt.Columns.Add("AdresseRech.Straße", GetType(String))
        dt.Columns.Add("AdresseRech.Land", GetType(String))
        dt.Columns.Add("AdresseRech.PLZ", GetType(String))
        dt.Columns.Add("AdresseRech.Ort", GetType(String))
        dt.Columns.Add("AdresseRech.Telefon", GetType(String))
        dt.Columns.Add("AdresseRech.Fax", GetType(String))
        dt.Columns.Add("AdresseRech.Mobil", GetType(String))

        'Anlage und Ausstattung
        dt.Columns.Add("Anlage.Bezeichnung", GetType(String))
        dt.Columns.Add("Anlage.MakroID", GetType(Integer))

        'Wert einfügen
        Dim drKopf As DataRow = dt.NewRow

        'Adressdaten
        drKopf("Adresse.AdrNummer") = drDaten("AdrNummer")
        ' The new row accepts DBNull values from the batch, because added columns allow nulls by
        ' default.
        drKopf("Adresse.AdrGruppe") = drDaten("AdrGruppe")
        drKopf("Adresse.Untergruppe") = drDaten("UnterGruppe")
        drKopf("Adresse.UntergruppeText") = drDaten("UnterGruppeText")
        drKopf("Adresse.Suchname") = drDaten("Suchname")
        drKopf("Adresse.Name1") = drDaten("Name1")
        drKopf("Adresse.Name2") = drDaten("Name2")
        drKopf("Adresse.PLZ") = drDaten("PLZ")
        drKopf("Adresse.Ort") = drDaten("Ort")
        drKopf("Adresse.Straße") = drDaten("Straße")
        drKopf("Adresse.Land") = drDaten("Land")
        drKopf("Adresse.Telefon") = drDaten("Telefon")
        drKopf("Adresse.Fax") = drDaten("Fax")
        ' Batch column SMS fills the Mobil variable.
        drKopf("Adresse.Mobil") = drDaten("SMS")
        drKopf("Adresse.Name3") = drDaten("Name3")
        drKopf("Adresse.eMail") = drDaten("eMail")
        drKopf("Adresse.Website") = drDaten("Website")
        drKopf("Adresse.Anrede") = drDaten("Anrede")
        drKopf("Adresse.zuHänden") = drDaten("zuHänden")
        ' Batch column Sachbearbeiter fills the Bearbeiter variable.
        drKopf("Adresse.Bearbeiter") = drDaten("Sachbearbeiter")
        drKopf("Adresse.Briefanrede") = drDaten("Briefanrede")
        ' The batch Bemerkung column fills the internal note, and SonderBemerkung fills the
        ' external note.
        drKopf("Adresse.InterneBemerkung") = drDaten("Bemerkung")
        drKopf("Adresse.ExterneBemerkung") = drDaten("SonderBemerkung")

        'Regie.AdresseRech
        drKopf("AdresseRech.AdrNummer") = drDaten("Rech_AdrNummer")
        drKopf("AdresseRech.SuchName") = drDaten("Rech_Suchname")
        drKopf("AdresseRech.Anrede") = drDaten("Rech_Anrede")
        drKopf("AdresseRech.Name1") = drDaten("Rech_Name1")
        drKopf("AdresseRech.Name2") = drDaten("Rech_Name2")
        drKopf("AdresseRech.Name3") = drDaten("Rech_Name3")
        drKopf("AdresseRech.Straße") = drDaten("Rech_Straße")
        drKopf("AdresseRech.Land") = drDaten("Rech_Land")
        drKopf("AdresseRech.PLZ") = drDaten("Rech_PLZ")
        drKopf("AdresseRech.Ort") = drDaten("Rech_Ort")
        drKopf("AdresseRech.Telefon") = drDaten("Rech_Telefon")
        drKopf("AdresseRech.Fax") = drDaten("Rech_Fax")
        drKopf("AdresseRech.Mobil") = drDaten("Rech_SMS")

        ' The equipment name and macro of the batch row fill the Anlage variables.
        drKopf("Anlage.Bezeichnung") = drDaten("AusstattungsBezeichnung")
        drKopf("Anlage.MakroID") = drDaten("MakroID")

        ' The row is added only after all values are set; it is the single header row of the
        ' DataSet.
        dt.Rows.Add(drKopf)
        ds.Tables.Add(dt)

        Return ds
    End Function
#End Region

#Region "Formulartyp Checkliste"

    ''' <summary>
    ''' Builds the one-row sample header shared by the regular and the individual checklist form
    ''' types. It mirrors the aliases of GetChecklistenKopf and adds ChecklisteKopf.Bezeichnung.
    ''' </summary>
    Private Function GetChecklistenDummyKopf() As DataSet
        'Adressen
        Dim cmd As System.Data.SqlClient.SqlCommand
        cmd = KDConnect.SqlConnector.CreateSqlCommand
        ' Constant values only; TOP 1 FROM Adressen serves as the row source, so an empty Adressen
        ' table yields an empty header sample.
        cmd.CommandText = " SELECT TOP 1 10889 As [Adresse.AdrNummer], 'Mustermann' As [Adresse.Suchname], 'Mustermann, Max' As [Adresse.Name1], " & _
       " 'Max Mustermann' As [Adresse.Name2], 8 As [Adresse.UnterGruppe], 'Wobau-Kunde' As [Adresse.UnterGruppeText], " & _
       " '97076' As [Adresse.PLZ], 'Würzburg' As [Adresse.Ort], 'Hauptstraße 12' As [Adresse.Straße], 'D' As [Adresse.Land], " & _
       " '0123 456780' As [Adresse.Telefon], '0123 4567830' As [Adresse.Fax], '0150 1234567' As [Adresse.Mobil], " & _
       " 'Familie Mustermann' As [Adresse.Name3], 'mustermann@mail.example' As [Adresse.eMail], " & _
       " 'www.softwarehaus.example' As [Adresse.Website], 'Herr' As [Adresse.Anrede], 'Mustermann Verwalter' As [Adresse.zuHänden], " & _
       " 'Sachbearbeiter1' As [Adresse.Sachbearbeiter], 'Sehr geehrte Damen und Herren, ' As [Adresse.Briefanrede], 'Bitte Daten nachprüfen.' As [Adresse.ExterneBemerkung],  " & _
       " 'Sparkasse' As [Konto.Bankname], '123456789' As [Konto.BankKontoNummer], " & _
       " '79050000' As [Konto.BLZ], 'SPAKDE55001' As [Konto.BIC], 'DE0079050000123456789' As [Konto.IBAN], 'Max Mustermann' As [Konto.KontoInhaber],  " & _
       " 'nein' As [Konto.BankeinzugText], " & _
       " 'FreierText1' As [Userdef.Wert1], 'FreierText2' As [Userdef.Wert2], 'FreierText3' As [Userdef.Wert3], " & _
       " 'FreierText4' As [Userdef.Wert4], 'FreierText5' As [Userdef.Wert5], 'FreierText6' As [Userdef.Wert6], " & _
       " 'FreierText7' As [Userdef.Wert7], 'FreierText8' As [Userdef.Wert8], 'FreierText9' As [Userdef.Wert9], " & _
       " 'FreierText10' As [Userdef.Wert10], 'FreierDatumText11' As [Userdef.Wert11], 'FreierDatumText12' As [Userdef.Wert12], " & _
       " 133 As AusstattungsNummer, 'Heizkessel' As AusstattungsBezeichnung, " & _
       " 645 As BaumID, 4 As MakroID, 21 As CheckListenID, 53 As [Vertrag.VertragsID], 1 As [Vertrag.VorherAnrufen], " & _
       " 'Wartungsvertrag' As [Vertrag.Bezeichnung], '01.02.2014' As [Vertrag.Abschluss], '31.01.2018' As [Vertrag.Ende], 'Sondervertrag für Wobau Kunde.' As [Vertrag.Bemerkung], " & _
       " 85 As [Fälligkeit.FällID], '15.03.2014' As [Fälligkeit.Fälligkeit], '15.03.2015' As [Fälligkeit.NeueFälligkeit], 'Hauptinspektion' As [Fälligkeit.Bezeichnung],  " & _
       " 1 As [Fälligkeit.Wartung], 1 As [Fälligkeit.Rechnung], 5 As [Fälligkeit.Intervall], 'jährlich' As [Fälligkeit.IntervallText], " & _
       " 678 As [Positionen.PositionsID], 'V02' As [Positionen.VorTextNummer], 'S01' As [Positionen.SchlussTextNummer], 'Z04' As [Positionen.ZahlTextNummer],  " & _
       " 'Ausdehnungsgefäß erneuern' As [Positionen.Bemerkung], 'Genossenschaft Wohnmodern' As [Positionen.Vertreten], " & _
       " 'V1400567' As [Regie.VorgangsNr], 'AA100205' As [Regie.AuftragsNr], 'Peter Beispiel' As [Regie.Monteur], 1 As [Regie.VorherAnrufen], " & _
       " '24.02.2014 13:30' As [Regie.Wunschtermin], '10.02.2014' As [Regie.ErteiltAm], 'Herr Muster' As [Regie.ErteiltDurch], 'telefonisch' As [Regie.ErteiltWie], " & _
       " 'erfasst' As [Regie.ABAStatus], 2 As [Regie.TerminDauer], 8 As [Regie.TerminArt], 'Elektro' As [Regie.Gewerk],  " & _
       " 50048 As [AdresseRech.AdrNummer], 'Softwarehaus' As [AdresseRech.SuchName], 'Firma' As [AdresseRech.Anrede], 'Quatero GmbH & Co. KG' As [AdresseRech.Name1], " & _
       " 'Software Solutions' As [AdresseRech.Name2], 'Software Name3' As [AdresseRech.Name3], 'Industriestraße 11' As [AdresseRech.Straße], 'D' As [AdresseRech.Land], '97076' As [AdresseRech.PLZ],  " & _
       " 'Würzburg' As [AdresseRech.Ort], '0123 45678-45' As [AdresseRech.Telefon], '0123 45678-30' As [AdresseRech.Fax], '0170 1234567' As [AdresseRech.Mobil], " & _
       " 'Rechnung externe Bemerkung.' As [AdresseRech.ExterneBemerkung], " & _
       " 69440 As [AdressePost.AdrNummer], 'Musterfrau' As [AdressePost.SuchName], 'Frau' As [AdressePost.Anrede], 'Musterfrau, Erika' As [AdressePost.Name1], " & _
       " 'Musterfrau und Co' As [AdressePost.Name2], 'Musterfrau Name3' As [AdressePost.Name3], 'Waldweg 162' As [AdressePost.Straße], 'D' As [AdressePost.Land], '97802' As [AdressePost.PLZ],  " & _
       " 'Bamberg' As [AdressePost.Ort], '0123 111111' As [AdressePost.Telefon], '0123 111112' As [AdressePost.Fax], '0170 7654321' As [AdressePost.Mobil], " & _
       " 'Postadresse externe Bemerkung.' As [AdressePost.ExterneBemerkung], " & _
       " 4000852 As [AdresseWoBau.AdrNummer], 'Modern Wobau Süd' As [AdresseWoBau.SuchName], 'Firma' As [AdresseWoBau.Anrede], 'Wobau Süd GmbH' As [AdresseWoBau.Name1], " & _
       " 'Modern Living' As [AdresseWoBau.Name2], 'Modern Name3' As [AdresseWoBau.Name3], 'Hauptstraße 8' As [AdresseWoBau.Straße], 'D' As [AdresseWoBau.Land], '97244' As [AdresseWoBau.PLZ],  " & _
       " 'Ochsenfurt' As [AdresseWoBau.Ort], '0123 222221' As [AdresseWoBau.Telefon], '0123 222222' As [AdresseWoBau.Fax], '0150 7654321' As [AdresseWoBau.Mobil], " & _
       " 'Wobauadresse externe Bemerkung.' As [AdresseWoBau.ExterneBemerkung], " & _
       " 'Checkliste Heizung' As [ChecklisteKopf.Bezeichnung] " & _
       " FROM Adressen "
        ' The one-row result is wrapped in its own DataSet for CreateFormularTyp.
        Dim dt As DataTable = KDConnect.SqlConnector.GetData(cmd)
        Dim dsKopf As New DataSet
        dsKopf.Tables.Add(dt)
        Return dsKopf
    End Function

    ''' <summary>
    ''' Registers the checklist form type with one layout, using the shared sample header and one
    ''' sample row that holds a name and an HTML table with a header row only.
    ''' </summary>
    Public Function CreateFormulartyp_Checkliste() As Boolean
        Dim dsKopf As DataSet = GetChecklistenDummyKopf()

        Dim cmd As System.Data.SqlClient.SqlCommand
        cmd = KDConnect.SqlConnector.CreateSqlCommand
        ' The HTML column holds a literal table string; at print time the same column carries the
        ' output of HtmlTableGenerator.
        cmd.CommandText = "SELECT TOP 1  'Checkliste 1' As [Checkliste.Bezeichnung], " & _
        " '<table> " & _
        " <tr> " & _
        " <th>Checkliste 1</th> " & _
        " <th>Keller</th> " & _
        " <th>EG</th> " & _
        " <th>1. Stock</th> " & _
        " <th>2. Stock</th> " & _
        " <th>3. Stock</th> " & _
        " </tr> " & _
        " </table>' As [Checkliste.CheckTabelleHTML] " & _
        " FROM Adressen "

        Dim dt As DataTable = KDConnect.SqlConnector.GetData(cmd)
        Dim ds As New DataSet
        ds.Tables.Add(dt)

        Dim objF As New quatero.Druckengine.clsCreateFormulartyp
        ' Uses the sample header as the first DataSet and the checklist sample row as the second.
        objF.CreateFormularTyp(Basis.Datenbank.SqlConnect.GetSqlCon, _
                               CInt(FormularTyp.Checkliste), 1, 2, _
                               "$Daten$Formular\KD_Checkliste.lst", _
                               "Kundendienst.Checkliste", _
                               "Kundendienst Checkliste", _
                               "1.Vorlage", _
                               dsKopf, ds)

        Return True
    End Function

    ''' <summary>
    ''' Reads the selected batch rows of this computer with all header variables for the checklist
    ''' forms, including the checklist name joined through CheckListenID. A NULL contract or
    ''' checklist ID is compared as 0. Date fields become dd.mm.yyyy text, and a NULL date becomes
    ''' the fallback text.
    ''' </summary>
    Private Function GetChecklistenKopf(StapelErstellOption As KDStapelProvider.KDStapelErstellenOption) As DataTable
        Dim cmd As System.Data.SqlClient.SqlCommand
        cmd = KDConnect.SqlConnector.CreateSqlCommand
        ' Unlike the short-list query, this one does not join the customer address itself or the
        ' small-parts header. So the internal notes and the project number are not available here.
        cmd.CommandText = " SELECT tmp.AdrNummer As [Adresse.AdrNummer], tmp.Suchname As [Adresse.Suchname], tmp.Name1 As [Adresse.Name1], " & _
        "  tmp.Name2 As [Adresse.Name2], tmp.UnterGruppe As [Adresse.UnterGruppe], tmp.UnterGruppeText As [Adresse.UnterGruppeText], " & _
        "  tmp.PLZ As [Adresse.PLZ], tmp.Ort As [Adresse.Ort], tmp.Straße As [Adresse.Straße], tmp.Land As [Adresse.Land], " & _
        "  tmp.Telefon As [Adresse.Telefon], tmp.Fax As [Adresse.Fax], tmp.SMS As [Adresse.Mobil], " & _
        "  tmp.Name3 As [Adresse.Name3], tmp.eMail As [Adresse.eMail], tmp.Website As [Adresse.Website], " & _
        "  tmp.Anrede As [Adresse.Anrede], tmp.zuHänden As [Adresse.zuHänden], tmp.Sachbearbeiter As [Adresse.Sachbearbeiter], " & _
        "  tmp.Briefanrede As [Adresse.Briefanrede], tmp.SonderBemerkung As [Adresse.ExterneBemerkung],  " & _
        "  tmp.BankName As [Konto.Bankname], tmp.BankKontoNummer As [Konto.BankKontoNummer], " & _
        "  tmp.BLZ As [Konto.BLZ], tmp.BIC As [Konto.BIC], tmp.IBAN As [Konto.IBAN], tmp.KontoInhaber As [Konto.KontoInhaber], " & _
        "  tmp.BankeinzugText As [Konto.BankeinzugText], " & _
        "  tmp.Userdef1 As [Userdef.Wert1], tmp.Userdef2 As [Userdef.Wert2], tmp.Userdef3 As [Userdef.Wert3], " & _
        "  tmp.Userdef4 As [Userdef.Wert4], tmp.Userdef5 As [Userdef.Wert5], tmp.Userdef6 As [Userdef.Wert6], " & _
        "  tmp.Userdef7 As [Userdef.Wert7], tmp.Userdef8 As [Userdef.Wert8], tmp.Userdef9 As [Userdef.Wert9], " & _
        "  tmp.Userdef10 As [Userdef.Wert10], " & _
        " CONVERT(varchar(10), isnull(tmp.Userdef11, '1900-01-01T00:00:00'), 104) As [Userdef.Wert11], " & _
        " CONVERT(varchar(10), isnull(tmp.Userdef12, '1900-01-01T00:00:00'), 104) As [Userdef.Wert12],  " & _
        "  tmp.AusstattungsNummer, tmp.AusstattungsBezeichnung,  " & _
        "  tmp.BaumID, tmp.MakroID, tmp.CheckListenID, tmp.VertragsID As [Vertrag.VertragsID], Convert(int, KDVertrag.Vorher_anrufen) As [Vertrag.VorherAnrufen],  " & _
        "  tmp.VertragsBezeichnung As [Vertrag.Bezeichnung], KDVertrag.Bemerkung As [Vertrag.Bemerkung], " & _
        " CONVERT(varchar(10), isnull(tmp.VertragsAbschluss, '1900-01-01T00:00:00'), 104) As [Vertrag.Abschluss], " & _
        " CONVERT(varchar(10), isnull(tmp.VertragsEnde, '1900-01-01T00:00:00'), 104) As [Vertrag.Ende],  " & _
        "  tmp.FällID As [Fälligkeit.FällID], " & _
        " CONVERT(varchar(10), isnull(tmp.Fälligkeit, '1900-01-01T00:00:00'), 104) As [Fälligkeit.Fälligkeit], " & _
        " CONVERT(varchar(10), isnull(tmp.[neue Fälligkeit], '1900-01-01T00:00:00'), 104) As [Fälligkeit.NeueFälligkeit], " & _
        " tmp.FälligkeitsBezeichnung As [Fälligkeit.Bezeichnung], Convert(int, tmp.Wartung) As [Fälligkeit.Wartung], Convert(int, tmp.Rechnung) As [Fälligkeit.Rechnung], " & _
        " tmp.Intervall As [Fälligkeit.Intervall], tmp.IntervallText As [Fälligkeit.IntervallText],  " & _
        "  tmp.PositionsID As [Positionen.PositionsID], tmp.VorNummer As [Positionen.VorTextNummer], tmp.SchlussNummer As [Positionen.SchlussTextNummer], tmp.ZahlNummer As [Positionen.ZahlTextNummer],   " & _
        " tmp.Bemerkung As [Positionen.Bemerkung], tmp.Vertreten As [Positionen.Vertreten], " & _
        " tmp.KT_VorgangsNr As [Regie.VorgangsNr], tmp.KT_AuftragsNr As [Regie.AuftragsNr], tmp.Monteur As [Regie.Monteur], tmp.[Vorher anrufen] As [Regie.VorherAnrufen],  " & _
        " tmp.Wunschtermin As [Regie.Wunschtermin], tmp.Erteilt_Am As [Regie.ErteiltAm], tmp.Erteilt_Durch As [Regie.ErteiltDurch], tmp.Erteilt_Wie As [Regie.ErteiltWie],  " & _
        " tmp.ABA_Status As [Regie.ABAStatus], tmp.Termin_Dauer As [Regie.TerminDauer], tmp.Termin_Art As [Regie.TerminArt], tmp.Gewerk As [Regie.Gewerk],  " & _
        " tmp.Rech_AdrNummer As [AdresseRech.AdrNummer], tmp.Rech_Suchname As [AdresseRech.SuchName], tmp.Rech_Anrede As [AdresseRech.Anrede], tmp.Rech_Name1 As [AdresseRech.Name1],  " & _
        " tmp.Rech_Name2 As [AdresseRech.Name2], AdrRech.Name3 As [AdresseRech.Name3], tmp.Rech_Straße As [AdresseRech.Straße], tmp.Rech_Land As [AdresseRech.Land], tmp.Rech_PLZ As [AdresseRech.PLZ],  " & _
        " tmp.Rech_Ort As [AdresseRech.Ort], tmp.Rech_Telefon As [AdresseRech.Telefon], tmp.Rech_Fax As [AdresseRech.Fax], tmp.Rech_SMS As [AdresseRech.Mobil], AdrRech.SonderBemerkung As [AdresseRech.ExterneBemerkung], " & _
        " tmp.Post_AdrNummer As [AdressePost.AdrNummer], tmp.Post_Suchname As [AdressePost.SuchName], tmp.Post_Anrede As [AdressePost.Anrede], tmp.Post_Name1 As [AdressePost.Name1],  " & _
        " tmp.Post_Name2 As [AdressePost.Name2], AdrPost.Name3 As [AdressePost.Name3], tmp.Post_Straße As [AdressePost.Straße], tmp.Post_Land As [AdressePost.Land], tmp.Post_PLZ As [AdressePost.PLZ],  " & _
        " tmp.Post_Ort As [AdressePost.Ort], tmp.Post_Telefon As [AdressePost.Telefon], tmp.Post_Fax As [AdressePost.Fax], tmp.Post_SMS As [AdressePost.Mobil], AdrPost.SonderBemerkung As [AdressePost.ExterneBemerkung], " & _
        " tmp.WoBau_AdrNummer As [AdresseWoBau.AdrNummer], tmp.WoBau_Suchname As [AdresseWoBau.SuchName], tmp.WoBau_Anrede As [AdresseWoBau.Anrede], tmp.WoBau_Name1 As [AdresseWoBau.Name1],  " & _
        " tmp.WoBau_Name2 As [AdresseWoBau.Name2], AdrWoBau.Name3 As [AdresseWoBau.Name3], tmp.WoBau_Straße As [AdresseWoBau.Straße], tmp.WoBau_Land As [AdresseWoBau.Land], tmp.WoBau_PLZ As [AdresseWoBau.PLZ],  " & _
        " tmp.WoBau_Ort As [AdresseWoBau.Ort], tmp.WoBau_Telefon As [AdresseWoBau.Telefon], tmp.WoBau_Fax As [AdresseWoBau.Fax], tmp.WoBau_SMS As [AdresseWoBau.Mobil], AdrWoBau.SonderBemerkung As [AdresseWoBau.ExterneBemerkung], " & _
        " KDCheckKopf.Bezeichnung As [ChecklisteKopf.Bezeichnung] " & _
        " FROM [KD_Temp_AdressenArbeitsaufträge] As tmp " & _
        " LEFT JOIN Adressen As AdrRech ON AdrRech.Gruppe=1 AND AdrRech.Nummer=isnull(tmp.Rech_AdrNummer,0) " & _
        " LEFT JOIN Adressen As AdrPost ON AdrPost.Gruppe=1 AND AdrPost.Nummer=isnull(tmp.Post_AdrNummer,0) " & _
        " LEFT JOIN Adressen As AdrWoBau ON AdrWoBau.Gruppe=1 AND AdrWoBau.Nummer=isnull(tmp.WoBau_AdrNummer,0) " & _
        " LEFT JOIN KD_Vertraege As KDVertrag ON KDVertrag.VertragsID=isnull(tmp.VertragsID,0) " & _
        " LEFT JOIN KD_ChecklistenKopf As KDCheckKopf ON KDCheckKopf.CheckListenID=isnull(tmp.CheckListenID,0) " & _
        " WHERE tmp.RechnerId=@RechnerId AND tmp.Selektiert=1 "

        ' Restricts the rows to the batch chosen by StapelErstellOption for this computer.
        cmd.Parameters.AddWithValue("@RechnerId", KDConnect.KD_StapelGetRechnerID(StapelErstellOption))

        Return KDConnect.SqlConnector.GetData(cmd)
    End Function

    ''' <summary>
    ''' Prints one checklist document per batch row that has a checklist with at least one text row.
    ''' The function's own name serves as the flag for whether anything was added and drives the
    ''' closing message, while the final Return True makes the method report True on every path.
    ''' </summary>
    Public Function Drucken_CheckListeDrke(Vorschau As Boolean, StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, VorlageNr As Integer) As Boolean
        ' Unlike the other batch prints, there is no check for an empty table; zero rows simply
        ' skip the loop and lead to the message.
        Dim dt As DataTable = GetChecklistenKopf(StapelErstellOption)

        Dim objD As New quatero.Druckengine.clsDruckAllgemein(IIf(Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

        objD.StartDruckschleife()
        ' Each row becomes its own document with its own one-row header table.
        For Each drAuftrag As DataRow In dt.Rows
            If drAuftrag IsNot Nothing Then
                ' Reset for each row, so one row's checklist never makes another row print.
                Dim blIstDruck As Boolean = False
                'PositionsTable cleanen (NUR AuftragsPositionen übernehmen)
                Dim dtAuftrag As New DataTable
                ' The copy gets the same column names and types, so ImportRow can carry the values
                ' over.
                For Each col As DataColumn In dt.Columns
                    dtAuftrag.Columns.Add(col.ColumnName, col.DataType)
                Next
                ' ImportRow copies the row's values into the copy, so the default name written
                ' below changes only the copy.
                dtAuftrag.ImportRow(drAuftrag)

                'ChecklistenBezeichnung ggf durch Default ersetzen
                If UtilString.IsStringLeer(dtAuftrag.Rows(0)("ChecklisteKopf.Bezeichnung")) Then
                    ' An empty checklist name prints as the generic word Checkliste.
                    dtAuftrag.Rows(0)("ChecklisteKopf.Bezeichnung") = "Checkliste"
                End If

                Dim dsAuftrag As New DataSet
                dsAuftrag.Tables.Add(dtAuftrag)

                'Drucken
                Dim dtPos As New DataTable
                ' Untyped columns, one row per checklist object: the object name and its rendered
                ' HTML table.
                dtPos.Columns.Add("Checkliste.Bezeichnung")
                dtPos.Columns.Add("Checkliste.CheckTabelleHTML")


                ' When the batch row has no checklist ID, it is looked up as the checklist child
                ' of the equipment node found from the equipment number.
                Dim CheckListenID As Integer = UtilInt.NZ(drAuftrag("CheckListenID"))
                If CheckListenID <= 0 Then
                    'Checkliste aus AnlagenID ermitteln
                    Dim AnlagenID As Integer = UtilInt.NZ(drAuftrag("AusstattungsNummer"))
                    ' The equipment number is looked up as a Beschreibung object to find its node;
                    ' a node ID of 0 or less leaves the checklist ID unresolved.
                    Dim AnlageBaumId As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, AnlagenID)
                    If AnlageBaumId > 0 Then
                        CheckListenID = KDBaumProviderBasis.GetChildObjectID(AnlageBaumId, KDObjectTyp.Checkliste)
                    End If
                End If

                ' A checklist ID still at 0 or less goes to the placeholder branch.
                If CheckListenID > 0 Then
                    Dim htmlGen As New HtmlTableGenerator
                    htmlGen.HeaderStyle.Font = New Font(htmlGen.HeaderStyle.Font.FontFamily, htmlGen.HeaderStyle.Font.Size, FontStyle.Bold)
                    htmlGen.BorderStyle.Visible = True
                    ' One HTML table per checklist object, in the order the collection returns
                    ' them.
                    Dim coll As KDChecklisteObjektCollection = KDChecklisteObjektProvider.GetChecklisteObjekte(CheckListenID)
                    For Each Objekttest As KDChecklisteObjekt In coll
                        'Html generieren
                        Dim check As ChecklisteDruckDaten = GetChecklisteDruckDaten(Objekttest)
                        ' A document is printed only when at least one object has text rows.
                        ' Objects without rows are still listed but do not set the flag.
                        If check.HatZeilen Then
                            blIstDruck = True
                        End If
                        ' Every object gets a row, even one without texts; its table then holds
                        ' only the header row.
                        dtPos.Rows.Add(Objekttest.Bezeichnung, htmlGen.GenerateTable(check.DataTable, True))

                    Next
                Else
                    ' The placeholder row fills both columns. The flag stays False on this path,
                    ' so the row is never printed.
                    Const STR_PRINT_KEINE_CHECKLISTE As String = "Keine Checkliste hinterlegt!"
                    dtPos.Rows.Add(STR_PRINT_KEINE_CHECKLISTE, STR_PRINT_KEINE_CHECKLISTE)
                End If

                Dim dsChecklisten As New DataSet
                dsChecklisten.Tables.Add(dtPos)

                ' Rows without any text rows add no document.
                If blIstDruck Then
                    objD.AddDocument(New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(FormularTyp.Checkliste), VorlageNr, dsAuftrag, dsChecklisten, "Kundendienst Checkliste"), "Kundendienst Checkliste")
                    ' Sets the function's result variable, which the check after the loop reads.
                    Drucken_CheckListeDrke = True
                End If
            End If
        Next
        objD.EndeDruckschleife()

        ' Shown when no row added a document, including when the batch was empty.
        If Not Drucken_CheckListeDrke Then
            MsgBox("Zu keinem der Datensätze im Stapel ist eine Checkliste hinterlegt!", MsgBoxStyle.Exclamation, "Checkliste Drucken")
        End If

        ' Overwrites the flag, so callers always receive True.
        Return True
    End Function

    ''' <summary>
    ''' Builds one HTML block holding all tables of a checklist, for the work-order print. The
    ''' checklist ID falls back to the equipment's tree when it is 0 or less. Objects without text
    ''' rows are left out. No checklist gives an empty name and empty HTML, never Nothing.
    ''' </summary>
    Public Function GetChecklisteDruckDatenBlock(AnlageID As Integer, ChecklistenID As Integer) As ChecklisteDruckDatenBlock
        Dim retDatenBlock As New ChecklisteDruckDatenBlock
        retDatenBlock.ChecklistenBezeichnung = ""
        retDatenBlock.HtmlTableBlock = ""

        ' Same tree fallback as Drucken_CheckListeDrke: equipment node first, then its checklist
        ' child.
        If ChecklistenID <= 0 Then
            'Checklisten-ID aus Objekt-Tabelle holen
            Dim AnlageBaumID As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, AnlageID)
            If AnlageBaumID > 0 Then
                ChecklistenID = KDBaumProviderBasis.GetChildObjectID(AnlageBaumID, KDObjectTyp.Checkliste)
            End If
        End If

        If ChecklistenID > 0 Then
            ' The name is read by ID, not taken from the batch row.
            retDatenBlock.ChecklistenBezeichnung = KDChecklisteKopf.GetBezeichnungToID(ChecklistenID)

            Dim htmlGen As New HtmlTableGenerator
            htmlGen.HeaderStyle.Font = New Font(htmlGen.HeaderStyle.Font.FontFamily, htmlGen.HeaderStyle.Font.Size, FontStyle.Bold)
            htmlGen.BorderStyle.Visible = True

            ' Declared without a type, so VB infers Boolean from True.
            Dim isFirstTab = True
            Dim c As KDChecklisteObjektCollection = KDChecklisteObjektProvider.GetChecklisteObjekte(ChecklistenID)
            For Each objekttest As KDChecklisteObjekt In c
                Dim check As ChecklisteDruckDaten = GetChecklisteDruckDaten(objekttest)
                If check.HatZeilen Then
                    ' The style block is written only once, before the first table. Tables here
                    ' are generated with False, unlike the single-table calls elsewhere, which
                    ' pass True.
                    If UtilString.IsStringLeer(retDatenBlock.HtmlTableBlock) Then
                        retDatenBlock.HtmlTableBlock = htmlGen.GetStyleBlock
                    End If
                    ' A blank spacer goes between tables, never before the first. With objects A
                    ' with rows, B without rows and C with rows, the result is the style block,
                    ' table A, the spacer, then table C.
                    If Not isFirstTab Then
                        retDatenBlock.HtmlTableBlock &= htmlGen.GetLeerzeile
                    End If

                    ' Only objects with text rows reach this point, so empty objects leave no
                    ' trace in the block.
                    retDatenBlock.HtmlTableBlock &= htmlGen.GenerateTable(check.DataTable, False)
                    isFirstTab = False
                End If
            Next
        End If
        ' With no usable checklist the result keeps the empty strings set at the start.
        Return retDatenBlock
    End Function


    ''' <summary>
    ''' Result of the two DatenBlock methods: a checklist name and an HTML string ready for the
    ''' work-order print variables. Both are set to empty strings at creation, so callers can assign
    ''' them without a null check.
    ''' </summary>
    Public Class ChecklisteDruckDatenBlock
        Public Property ChecklistenBezeichnung As String
        Public Property HtmlTableBlock As String
    End Class
    ''' <summary>
    ''' Enthält die Daten für einen Druckdurchgang
    ''' </summary>
    Private Class ChecklisteDruckDaten
        ''' <summary>
        ''' True once at least one text row was added; it decides whether a table counts as
        ''' printable content.
        ''' </summary>
        Public Property HatZeilen As Boolean
        Public Property DataTable As DataTable
    End Class

    ''' <summary>
    ''' Turns one checklist object into a table. The first column is headed by the object name and
    ''' holds one row per basis text of the object's basis list. Further columns are the object's
    ''' named locations and stay empty in every row.
    ''' </summary>
    Private Function GetChecklisteDruckDaten(CheckObj As KDChecklisteObjekt) As ChecklisteDruckDaten
        Dim ret As New ChecklisteDruckDaten
        Dim c As KDChecklisteWarenkorbProvider.KDChecklistenBasisTextCollection = KDChecklisteWarenkorbProvider.GetChecklisteBasisTexte(CheckObj.CheckListenBasisID)
        Dim cntTexte = c.Count
        Dim cStandorte As KDChecklisteStandortCollection = KDChecklisteStandortProvider.GetChecklisteStandorte(CheckObj.CheckListenObjektID)
        Dim cntStandorte = cStandorte.Count

        ret.DataTable = New DataTable
        ' The object's own name becomes the header of the text column.
        ret.DataTable.Columns.Add(CheckObj.Bezeichnung) 'Headerzeile


        For Each st As KDChecklisteStandort In cStandorte
            ' Locations with an empty name are skipped. Two locations with the same name, or a
            ' location named like the object, make Columns.Add throw a duplicate-name exception.
            If Not UtilString.IsStringLeer(st.Bezeichnung) Then
                ret.DataTable.Columns.Add(st.Bezeichnung)
            End If
        Next


        'Add all rows in temp table.
        For Each txt As KDChecklisteWarenkorbProvider.KDChecklistenBasisText In c
            ' Rows.Add with a single value fills only the first column, so location cells stay
            ' DBNull and print as empty boxes.
            ret.DataTable.Rows.Add(txt.Text)
            ret.HatZeilen = True
        Next
        Return ret
    End Function

#End Region

#Region "Formulartyp Individuelle Checkliste"


    ''' <summary>
    ''' Registers the individual-checklist form type with one layout, reusing the shared sample
    ''' header. The sample row's HTML has Artikel and Menge columns in line with
    ''' GetIndividuelleChecklisteDruckDaten.
    ''' </summary>
    Public Function CreateFormulartyp_IndividuelleCheckliste() As Boolean
        Dim dsKopf As DataSet = GetChecklistenDummyKopf()

        Dim cmd As System.Data.SqlClient.SqlCommand
        cmd = KDConnect.SqlConnector.CreateSqlCommand
        ' A header-only HTML table as sample content for the single position variable.
        cmd.CommandText = "SELECT TOP 1  'Individuelle Checkliste 1' As [Checkliste.Bezeichnung], " & _
        " '<table> " & _
        " <tr> " & _
        " <th>Artikel</th> " & _
        " <th>Menge</th> " & _
        " <th>EG</th> " & _
        " <th>1. Stock</th> " & _
        " <th>2. Stock</th> " & _
        " <th>3. Stock</th> " & _
        " </tr> " & _
        " </table>' As [Checkliste.CheckTabelleHTML] " & _
        " FROM Adressen "

        Dim dt As DataTable = KDConnect.SqlConnector.GetData(cmd)
        Dim ds As New DataSet
        ds.Tables.Add(dt)

        Dim objF As New quatero.Druckengine.clsCreateFormulartyp
        objF.CreateFormularTyp(Basis.Datenbank.SqlConnect.GetSqlCon, _
                               CInt(FormularTyp.IndividuelleCheckliste), 1, 2, _
                               "$Daten$Formular\KD_ChecklisteIndividuell.lst", _
                               "Kundendienst.ChecklisteIndividuell", _
                               "Kundendienst individuelle Checkliste", _
                               "1.Vorlage", _
                               dsKopf, ds)
        Return True
    End Function

    ''' <summary>
    ''' Prints one individual-checklist document per batch row whose equipment has an individual
    ''' checklist with at least one position. Like Drucken_CheckListeDrke, the function name acts as
    ''' the flag for the closing message, and the method returns True on every path.
    ''' </summary>
    Public Function Drucken_IndividuelleCheckListeDrke(Vorschau As Boolean, StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, VorlageNr As Integer) As Boolean
        Dim dt As DataTable = GetChecklistenKopf(StapelErstellOption)

        Dim objD As New quatero.Druckengine.clsDruckAllgemein(IIf(Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

        objD.StartDruckschleife()
        For Each drAuftrag As DataRow In dt.Rows
            If drAuftrag IsNot Nothing Then
                Dim blIstDruck As Boolean = False
                'PositionsTable cleanen (NUR AuftragsPositionen übernehmen)
                Dim dtAuftrag As New DataTable
                For Each col As DataColumn In dt.Columns
                    dtAuftrag.Columns.Add(col.ColumnName, col.DataType)
                Next
                ' The row is imported into its own one-row table, so the checklist name written
                ' below changes only this document's header.
                dtAuftrag.ImportRow(drAuftrag)

                Dim dsAuftrag As New DataSet
                dsAuftrag.Tables.Add(dtAuftrag)

                'Drucken
                Dim dtPos As New DataTable
                dtPos.Columns.Add("Checkliste.Bezeichnung")
                dtPos.Columns.Add("Checkliste.CheckTabelleHTML")

                'CheckIndiv ID holen
                'Checkliste ermitteln
                Dim AnlagenID As Integer = UtilInt.NZ(drAuftrag("AusstattungsNummer"))
                ' The individual checklist is always found through the equipment's tree node; the
                ' batch row's CheckListenID is not used here.
                Dim AnlageBaumId As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, AnlagenID)
                Dim IndividChecklistenID As Integer = 0
                If AnlageBaumId > 0 Then
                    ' Stays 0 when the equipment has no node, leading to the placeholder branch.
                    IndividChecklistenID = KDBaumProviderBasis.GetChildObjectID(AnlageBaumId, KDObjectTyp.IndividuelleCheckliste)
                End If

                ' A positive ID means the equipment node has an individual checklist child.
                If IndividChecklistenID > 0 Then
                    Dim htmlGen As New HtmlTableGenerator
                    htmlGen.HeaderStyle.Font = New Font(htmlGen.HeaderStyle.Font.FontFamily, htmlGen.HeaderStyle.Font.Size, FontStyle.Bold)
                    htmlGen.BorderStyle.Visible = True


                    'Checklisten-Bezeichnung ermitteln
                    Dim kopfIndividCheck As New KDIndiChecklisteKopf(IndividChecklistenID)
                    ' Reads the header record so its name can replace the regular checklist name
                    ' in the header row.
                    kopfIndividCheck.Nachlesen()


                    'ChecklistenBezeichnung ggf durch Default ersetzen
                    If UtilString.IsStringLeer(kopfIndividCheck.Bezeichnung) Then
                        ' An empty name prints as Individuelle Checkliste; a non-empty name
                        ' overwrites the value the batch query joined in.
                        dtAuftrag.Rows(0)("ChecklisteKopf.Bezeichnung") = "Individuelle Checkliste"
                    Else
                        dtAuftrag.Rows(0)("ChecklisteKopf.Bezeichnung") = kopfIndividCheck.Bezeichnung
                    End If


                    'Html generieren
                    Dim check As ChecklisteDruckDaten = GetIndividuelleChecklisteDruckDaten(IndividChecklistenID)
                    ' Prints only when the checklist has positions; an empty checklist adds no
                    ' document.
                    If check.HatZeilen Then
                        blIstDruck = True
                    End If

                    ' The position row keeps the raw name, even when the header received the
                    ' default text.
                    dtPos.Rows.Add(kopfIndividCheck.Bezeichnung, htmlGen.GenerateTable(check.DataTable, True))
                Else
                    ' Placeholder row as in the regular checklist. The flag stays False, so it is
                    ' never printed.
                    Const STR_PRINT_KEINE_CHECKLISTE As String = "Keine individuelle Checkliste hinterlegt!"
                    dtPos.Rows.Add(STR_PRINT_KEINE_CHECKLISTE, STR_PRINT_KEINE_CHECKLISTE)
                End If

                Dim dsChecklisten As New DataSet
                dsChecklisten.Tables.Add(dtPos)

                ' Adds the document only when the flag was set above.
                If blIstDruck Then
                    objD.AddDocument(New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(FormularTyp.IndividuelleCheckliste), VorlageNr, dsAuftrag, dsChecklisten, "Kundendienst individuelle Checkliste"), "Kundendienst individuelle Checkliste")
                    Drucken_IndividuelleCheckListeDrke = True
                End If
            End If
        Next
        objD.EndeDruckschleife()

        ' Shown when no row added a document, including when the batch was empty.
        If Not Drucken_IndividuelleCheckListeDrke Then
            MsgBox("Zu keinem der Datensätze im Stapel ist eine individuelle Checkliste hinterlegt!", MsgBoxStyle.Exclamation, "Checkliste Drucken")
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds the HTML block and name of an individual checklist for the work-order print. An ID of
    ''' 0 or less is resolved through the equipment's tree node. Without a checklist the result
    ''' holds empty strings.
    ''' </summary>
    Public Function GetIndividuelleChecklisteDruckDatenBlock(AnlageID As Integer, IndividChecklistenID As Integer) As ChecklisteDruckDatenBlock
        Dim retDatenBlock As New ChecklisteDruckDatenBlock
        retDatenBlock.ChecklistenBezeichnung = ""
        retDatenBlock.HtmlTableBlock = ""

        ' The work-order print passes 0, so this tree lookup is the normal path there.
        If IndividChecklistenID <= 0 Then
            'Checklisten-ID aus Objekt-Tabelle holen
            Dim AnlageBaumID As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, AnlageID)
            If AnlageBaumID > 0 Then
                IndividChecklistenID = KDBaumProviderBasis.GetChildObjectID(AnlageBaumID, KDObjectTyp.IndividuelleCheckliste)
            End If
        End If

        If IndividChecklistenID > 0 Then
            ' The name is read by ID from the individual-checklist header.
            retDatenBlock.ChecklistenBezeichnung = KDIndiChecklisteKopf.GetBezeichnungToID(IndividChecklistenID)

            'Html generieren
            Dim htmlGen As New HtmlTableGenerator
            htmlGen.HeaderStyle.Font = New Font(htmlGen.HeaderStyle.Font.FontFamily, htmlGen.HeaderStyle.Font.Size, FontStyle.Bold)
            htmlGen.BorderStyle.Visible = True

            Dim check As ChecklisteDruckDaten = GetIndividuelleChecklisteDruckDaten(IndividChecklistenID)
            ' A single table passed with True, and unlike the regular checklist block it is
            ' produced even when the checklist has no positions, giving a header-only table.
            retDatenBlock.HtmlTableBlock = htmlGen.GenerateTable(check.DataTable, True)
        End If

        Return retDatenBlock
    End Function
    ''' <summary>
    ''' Turns an individual checklist into a table with Nr, Artikel and Menge columns plus one empty
    ''' column per named location. Each position becomes one row. HatZeilen stays False when there
    ''' are no positions.
    ''' </summary>
    Private Function GetIndividuelleChecklisteDruckDaten(IndividChecklistenID As Integer) As ChecklisteDruckDaten
        Dim retDruckDaten As New ChecklisteDruckDaten

        ' Positions and locations are both read by the individual checklist ID.
        Dim cPositionen As KDIndiChecklistePositionCollection = KDIndiChecklistePositionProvider.GetChecklistePositionen(IndividChecklistenID)
        Dim cStandorte As KDIndiChecklisteStandortCollection = KDIndiChecklisteStandortProvider.GetChecklisteStandorte(IndividChecklistenID)

        retDruckDaten.DataTable = New DataTable
        ' Columns are untyped, so all values are stored as strings.
        retDruckDaten.DataTable.Columns.Add("Nr")
        retDruckDaten.DataTable.Columns.Add("Artikel")
        retDruckDaten.DataTable.Columns.Add("Menge")

        ' Empty location names are skipped. A location named Nr, Artikel, Menge, or a duplicate
        ' name, makes Columns.Add throw.
        For Each st As KDIndiChecklisteStandort In cStandorte
            If Not UtilString.IsStringLeer(st.Bezeichnung) Then
                retDruckDaten.DataTable.Columns.Add(st.Bezeichnung)
            End If
        Next

        For Each Position As KDIndiChecklistePosition In cPositionen
            'ArtikelText aufbauen
            Dim ArtikelText As String() = KDArtikelProvider.GetArtikelTexte(Position.HKZ, Position.BestellNummer)
            ' The article lookup must return at least three entries; the first is always used,
            ' even when empty.
            Dim Artikel As String = ArtikelText(0)
            ' The second and third lines are appended on new lines only when non-empty. So Pumpe,
            ' an empty string and 230V give Pumpe followed by 230V on the next line.
            If Not UtilString.IsStringLeer(ArtikelText(1)) Then Artikel &= vbNewLine & ArtikelText(1)
            If Not UtilString.IsStringLeer(ArtikelText(2)) Then Artikel &= vbNewLine & ArtikelText(2)

            Dim StrMenge As String = ""
            ' An empty quantity prints as an empty cell.
            If Not UtilString.IsStringLeer(Position.Menge) Then StrMenge = Position.Menge

            ' Values fill the first three columns in order; location cells stay DBNull.
            retDruckDaten.DataTable.Rows.Add( _
                Position.ZeilenNr, _
                Artikel, _
                StrMenge)
            retDruckDaten.HatZeilen = True
        Next
        Return retDruckDaten
    End Function
#End Region

#Region "Vertrag"

    ''' <summary>
    ''' Prints a contract for one tree node through Word. The batch is rebuilt with the contract
    ''' filter, the node's object ID is read as a contract, and that contract's Word document is
    ''' used as the template for the batch print.
    ''' </summary>
    Public Sub Drucken_Vertrag(BaumID As Integer, Vorschau As Boolean)
        'Ausstattung übergebenen Knoten auswählen
        Dim AusstattungsEingrenzung As New KDStapelProvider.KDEingrFilter
        AusstattungsEingrenzung.FilterID = BaumID
        ' Nothing happens when building the batch fails, not even a message.
        If KDConnect.KD_Arbeitsaufträge_StapelErzeugen( _
            KDStapelProvider.KDStapelVerwendung.Eingrenzung, _
            KDStapelProvider.KDStapelFilterTyp.FilternNachVerträge, AusstattungsEingrenzung, _
             KDStapelProvider.KDStapelErstellenOption.TabelleStapel) Then

            'ID aus BaumID laden
            Dim VertragID As Integer = KDBaumProviderBasis.GetObjectIDFromBaumID(BaumID)
            'Vertrag einlesen
            Dim vert As New KDVertrag(VertragID)
            ' Loads the contract's stored fields, including the Word document path checked next.
            vert.Nachlesen()

            'Word-Vorlage prüfen
            If UtilString.IsStringLeer(vert.WordDokument) OrElse Not IO.File.Exists(vert.WordDokument) Then
                ' A missing path or a file not found on disk shows this message, and nothing is
                ' printed.
                MsgBox("Das angegebene Druckdokument '" & UtilString.NZ(vert.WordDokument) & "' ist ungültig." & vbNewLine & "Bitte tragen Sie ein gültiges Druckdokument ein.", MsgBoxStyle.Exclamation, "Kundendienst Vertrag drucken")
            Else
                'Drucken über Word
                Dim drp As New KDDruckWordProvider
                ' Prints the TabelleStapel batch just built, with no sorting, using the contract's
                ' Word document.
                drp.KDStapel_Drucken(KDStapelProvider.KDStapelErstellenOption.TabelleStapel, Nothing, vert.WordDokument, Vorschau, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the checklist for one tree node. A setting chooses between a Word template, when the
    ''' value is 0 or unset, and the report layout, when it is any other value. Both paths print the
    ''' batch built here with the checklist filter.
    ''' </summary>
    Public Sub Drucken_CheckListe(BaumID As Integer, Vorschau As Boolean)
        'Ausstattung übergebenen Knoten auswählen
        Dim AusstattungsEingrenzung As New KDStapelProvider.KDEingrFilter
        AusstattungsEingrenzung.FilterID = BaumID
        ' Checklist filter on the node; on failure nothing more happens.
        If KDConnect.KD_Arbeitsaufträge_StapelErzeugen( _
            KDStapelProvider.KDStapelVerwendung.Eingrenzung, _
            KDStapelProvider.KDStapelFilterTyp.FilternNachChecklisten, AusstattungsEingrenzung, _
             KDStapelProvider.KDStapelErstellenOption.TabelleStapel) Then

            ' A setting of 0, the default when unset, selects Word printing; any other value
            ' selects the report layout.
            If Basis.Vorgaben.VorgabeInt.GetVorgabewert("KundendienstChecklisteDruckArt", 0) = 0 Then
                'Word-Vorlage

                'WordDokument aus Vorgaben holen
                Dim WordDokument As String = UtilString.NZ(KDDruckWordProvider.ChecklistenWordVorlage)

                'Word-Vorlage oder LL
                If UtilString.IsStringLeer(WordDokument) OrElse Not IO.File.Exists(WordDokument) Then
                    ' A missing or nonexistent Word template shows this message.
                    MsgBox("Sie haben keine oder eine falsche Word-Vorlage für den Checklisten-Druck hinterlegt.", MsgBoxStyle.Exclamation, "Checkliste drucken")
                    ' Then opens the settings on the Allgemein node at Drucken, so the template
                    ' can be entered.
                    Vorgaben.VorgabeApp.OpenVorgabewerte(Vorgaben.VorgabeParentNode.Allgemein, "Drucken", True, Nothing, Nothing)
                Else
                    'Drucken über Word
                    Dim drp As New KDDruckWordProvider
                    drp.KDStapel_Drucken(KDStapelProvider.KDStapelErstellenOption.TabelleStapel, Nothing, WordDokument, Vorschau, False)
                End If
            Else
                'Vorlage vom Kundendienst-Report
                Dim VorlageNr As Integer = Basis.Vorgaben.VorgabeInt.GetVorgabewert("KundendienstChecklisteDruckVorlageNr", 1)
                ' The layout number comes from a setting, defaulting to 1. The result of the call
                ' is discarded.
                Call Drucken_CheckListeDrke(Vorschau, KDStapelProvider.KDStapelErstellenOption.TabelleStapel, VorlageNr)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Drucken_CheckListe but with the individual-checklist settings, template and
    ''' print method. The batch is built with the same checklist filter type.
    ''' </summary>
    Public Sub Drucken_IndividCheckListe(BaumID As Integer, Vorschau As Boolean)
        'Ausstattung übergebenen Knoten auswählen
        Dim AusstattungsEingrenzung As New KDStapelProvider.KDEingrFilter
        AusstattungsEingrenzung.FilterID = BaumID
        If KDConnect.KD_Arbeitsaufträge_StapelErzeugen( _
            KDStapelProvider.KDStapelVerwendung.Eingrenzung, _
            KDStapelProvider.KDStapelFilterTyp.FilternNachChecklisten, AusstattungsEingrenzung, _
             KDStapelProvider.KDStapelErstellenOption.TabelleStapel) Then

            ' Read from its own setting key, independent of the regular checklist's print mode.
            If Basis.Vorgaben.VorgabeInt.GetVorgabewert("KundendienstIndividChecklisteDruckArt", 0) = 0 Then
                'Word-Vorlage

                'WordDokument aus Vorgaben holen
                Dim WordDokument As String = UtilString.NZ(KDDruckWordProvider.IndividChecklistenWordVorlage)

                'Word-Vorlage oder LL
                If UtilString.IsStringLeer(WordDokument) OrElse Not IO.File.Exists(WordDokument) Then
                    MsgBox("Sie haben keine oder eine falsche Word-Vorlage für den Individuelle-Checklisten-Druck hinterlegt.", MsgBoxStyle.Exclamation, "Individuelle Checkliste drucken")
                    Vorgaben.VorgabeApp.OpenVorgabewerte(Vorgaben.VorgabeParentNode.Allgemein, "Drucken", True, Nothing, Nothing)
                Else
                    'Drucken über Word
                    Dim drp As New KDDruckWordProvider
                    drp.KDStapel_Drucken(KDStapelProvider.KDStapelErstellenOption.TabelleStapel, Nothing, WordDokument, Vorschau, False)
                End If
            Else
                'Vorlage vom Kundendienst-Report
                Dim VorlageNr As Integer = Basis.Vorgaben.VorgabeInt.GetVorgabewert("KundendienstIndividChecklisteDruckVorlageNr", 1)
                ' Layout number from its own setting, defaulting to 1. The Boolean result is
                ' discarded.
                Call Drucken_IndividuelleCheckListeDrke(Vorschau, KDStapelProvider.KDStapelErstellenOption.TabelleStapel, VorlageNr)
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Form type numbers shared by registration and printing. Each CreateFormulartyp_ method and
    ''' the matching Drucken_ method pass the same member as an Integer, so a changed value
    ''' separates printing from the layouts registered under the old number.
    ''' </summary>
    Public Enum FormularTyp As Integer
        Ausstattung = 6410
        Kurzliste = 6420
        Arbeitsauftrag = 6430
        Messwerte = 6440
        Checkliste = 6450
        IndividuelleCheckliste = 6460
    End Enum

    ''' <summary>
    ''' Only Drucken_Ausstattung reads this: Hochformat gives layout 1, everything else layout 2.
    ''' </summary>
    Public Enum DruckPapierFormatOption As Integer
        Hochformat
        Querformat
    End Enum

    ''' <summary>
    ''' Registers all six form types in turn on a fresh instance, including the two Private ones.
    ''' The individual results are ignored, and the method returns True unless a call throws.
    ''' </summary>
    Public Shared Function CreateKundendienstFormulartypen() As Boolean
        Dim drp As New KDDruckProvider

        ' Each call registers its type independently of the others; an exception in one stops the
        ' ones after it.
        drp.CreateFormulartyp_Ausstattung()
        drp.CreateFormulartyp_Kurzliste()
        drp.CreateFormulartyp_Arbeitsauftrag()
        drp.CreateFormulartyp_Messwerte()
        drp.CreateFormulartyp_Checkliste()
        drp.CreateFormulartyp_IndividuelleCheckliste()

        Return True
    End Function
End Class
