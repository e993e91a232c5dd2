' Fills the settings form's controls from the shared master data so the user sees the values that
' are currently stored. initSettings first takes the master data object from ObjectHandler and
' keeps it in the form's Grunddaten field. It then copies each access block, one after another,
' into text boxes, check boxes, combo boxes and radio buttons: the supplier and shop blocks,
' LiBraS, the general options, export, order, import and user-group settings. Data flows one way
' here, from the stored objects into the controls. A few control states are worked out from other
' values, such as visibility, Enabled, radio choices and list positions, so they have to come
' after their sources. The method ends by calling helpers that fill the user-group, custom-page
' and blacklist parts.
Imports Quatero.Basis
Imports GALRIVIK.ModuleDBData
Imports Quatero.Basis.Grunddaten.Importspecs
Imports Quatero.Basis.Grunddaten.SearchEngines
Imports Quatero.Basis.Grunddaten.Lieferanten
Imports Quatero.Basis.Grunddaten.Settings
Imports Quatero.Basis.Grunddaten.HerkunftswebServicezugang
Imports Quatero.Basis.Grunddaten.Firma

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Methode für die Initialisierung der Einstellungen.
    ''' </summary>
    Private Sub initSettings()
        ' Keeps ObjectHandler's master data in the form's Grunddaten field, and nearly every read
        ' below goes through that field, so this assignment has to come first. If
        ' ObjectHandler.Grunddaten is Nothing, the first member access below fails with a
        ' NullReferenceException.
        Grunddaten = ObjectHandler.Grunddaten
        'MANDANT
        check_ShowWelcomeScreen.Checked = ObjectHandler.GlobaleVariablen.isWelcomeScreenActive()

        ' initFontSettings runs before any stored value is copied. The font size, font type and
        ' bold controls are assigned again from Grunddaten.Allgemein near the end of this method,
        ' and those later assignments are the ones applied last.
        initFontSettings()

        ' Each UseDB value is turned into text with ToString and written to the combo box Text, so
        ' the combo is set by its text rather than by an index. Every supplier block below that
        ' has a UseDB combo follows the same pattern.
        cmb_Bratavan_UseDB_Bratavan.Text = Grunddaten.BratavanZugang.propUseDB_Bratavan.ToString
        txt_Bratavan_Benutzername.Text = Grunddaten.BratavanZugang.propBenutzer
        txt_Bratavan_Passwort.Text = Grunddaten.BratavanZugang.propPassword
        txt_Bratavan_Verkehrsnummer.Text = Grunddaten.BratavanZugang.propVerkehrsnummer
        txt_Bratavan_VerkehrsnummerLager.Text = Grunddaten.BratavanZugang.propVerkehrsnummerLager
        check_Bratavan_OnlineBenutzen.Checked = Grunddaten.BratavanZugang.propOnlineBenutzen
        ' MaxHits and RecordsPerRead go to Text without ToString. If these properties are numeric,
        ' the assignment compiles only with Option Strict Off, and Visual Basic then turns the
        ' number into text implicitly.
        txt_Bratavan_MaxHit.Text = Grunddaten.BratavanZugang.propMaxHits
        txt_Bratavan_RecordsPerRead.Text = Grunddaten.BratavanZugang.propRecordsPerRead
        txt_Bratavan_URL.Text = Grunddaten.BratavanZugang.propURL

        ' The FTP host, user, password and folder members sit on the same BratavanZugang object as
        ' the search-service access above. They carry no prop prefix and are copied unchanged into
        ' their boxes.
        txt_Bratavan_FTP_Passwort.Text = Grunddaten.BratavanZugang.FTPPassword
        txt_Bratavan_FTP_URL.Text = Grunddaten.BratavanZugang.FTPURL
        txt_Bratavan_FTP_User.Text = Grunddaten.BratavanZugang.FTPUser
        txt_VerkehrsnummerVonBratavan.Text = Grunddaten.BratavanZugang.VerkehrsnummerVonBratavan

        ' The Connect user and VKN are a third set of login data on this block, kept separate from
        ' both the search-service user and the FTP user. Each set is loaded on its own.
        txt_Bratavan_Connect_Benutzer.Text = Grunddaten.BratavanZugang.ConnectBenutzer
        txt_Bratavan_Connect_VKN.Text = Grunddaten.BratavanZugang.ConnectVKN


        txt_Bratavan_FTP_ReceiveFolder.Text = Grunddaten.BratavanZugang.FTPReceiveFolder
        txt_Bratavan_FTP_SendFolder.Text = Grunddaten.BratavanZugang.FTPSendFolder
        txt_Bratavan_FTP_FeedbackFolder.Text = Grunddaten.BratavanZugang.FTPFeedbackFolder
        ' INaktiveTitelImmerAbrufen drives the inactive-titles checkbox for this block only.
        ' KOEZugang has its own member of the same name further down, which is loaded into a
        ' different checkbox.
        check_Bratavan_AuchInaktiveSuchen.Checked = Grunddaten.BratavanZugang.INaktiveTitelImmerAbrufen

        ' The KOE block runs in the same order as the Bratavan block: UseDB mode, search-service
        ' access, FTP access, connect data, then folders. It also has the FTPOLA flag and an ELS
        ' folder, which the Bratavan block does not.
        cmb_KOE_UseDB_KOE.Text = Grunddaten.KOEZugang.propUseDB_Koenemann.ToString
        'SuchWebservice
        txt_KOE_Benutzername.Text = Grunddaten.KOEZugang.propBenutzer
        txt_KOE_Passwort.Text = Grunddaten.KOEZugang.propPassword
        txt_KOE_Verkehrsnummer.Text = Grunddaten.KOEZugang.propVerkehrsnummer
        txt_KOE_Verkehrsnummer_Lager.Text = Grunddaten.KOEZugang.propVerkehrsnummerLager
        check_KOE_OnlineBenutzen.Checked = Grunddaten.KOEZugang.propOnlineBenutzen
        txt_KOE_MaxHit.Text = Grunddaten.KOEZugang.propMaxHits
        txt_KOE_RecordsPerRead.Text = Grunddaten.KOEZugang.propRecordsPerRead
        txt_KOE_URL.Text = Grunddaten.KOEZugang.propURL
        'FTP Daten
        txt_KOE_FTP_Passwort.Text = Grunddaten.KOEZugang.FTPPassword
        txt_KOE_FTP_URL.Text = Grunddaten.KOEZugang.FTPURL
        txt_KOE_FTP_User.Text = Grunddaten.KOEZugang.FTPUser
        txt_VerkehrsnummerVonKOE.Text = Grunddaten.KOEZugang.VerkehrsnummerVonKOE

        txt_KOE_Connect_Benutzer.Text = Grunddaten.KOEZugang.ConnectBenutzer
        txt_KOE_Connect_VKN.Text = Grunddaten.KOEZugang.ConnectVKN

        check_KOE_FTPOLA.Checked = Grunddaten.KOEZugang.FTPOLA
        check_KOE_AuchInaktiveAbrufen.Checked = Grunddaten.KOEZugang.INaktiveTitelImmerAbrufen

        txt_KOE_FTP_ReceiveFolder.Text = Grunddaten.KOEZugang.FTPReceiveFolder
        txt_KOE_FTP_SendFolder.Text = Grunddaten.KOEZugang.FTPSendFolder
        txt_KOE_FTP_ELSFolder.Text = Grunddaten.KOEZugang.FTPELSFolder

        ' The KNV block has no UseDB combo at its start. Its two UseDB values, one for KNV and one
        ' for KNVBG, are loaded after the FTP folders instead, and none of these assignments
        ' depends on another.
        txt_KNV_Benutzername.Text = Grunddaten.KNVZugang.propBenutzer
        txt_KNV_Passwort.Text = Grunddaten.KNVZugang.propPassword
        txt_KNV_Verkehrsnummer.Text = Grunddaten.KNVZugang.propVerkehrsnummer
        txt_KNV_VerkehrsnummerLager.Text = Grunddaten.KNVZugang.propVerkehrsnummerLager
        check_KNV_OnlineBenutzen.Checked = Grunddaten.KNVZugang.propOnlineBenutzen
        txt_KNV_MaxHit.Text = Grunddaten.KNVZugang.propMaxHits
        txt_KNV_RecordsPerRead.Text = Grunddaten.KNVZugang.propRecordsPerRead
        txt_KNV_URL.Text = Grunddaten.KNVZugang.propURL
        ' The Bestellanstalt and BS Verkehrsnummer boxes are fed from VKN_KNV_Bestellanstalt and
        ' VKN_KNV_BS. The member names do not match the box names, so renaming one side needs
        ' care.
        txt_KNV_FTP_BestellanstaltVKN.Text = Grunddaten.KNVZugang.VKN_KNV_Bestellanstalt
        txt_KNV_FTP_BSVerkehrsnummer.Text = Grunddaten.KNVZugang.VKN_KNV_BS
        txt_KNV_FTP_Passwort.Text = Grunddaten.KNVZugang.FTPPassword
        txt_KNV_FTP_User.Text = Grunddaten.KNVZugang.FTPUser
        txt_KNV_FTP_URL.Text = Grunddaten.KNVZugang.FTPURL

        check_KNV_UseGeneralSearch.Checked = Grunddaten.KNVZugang.UseGeneralSearch
        check_KNV_PreiskalkBeiInaktiverPreisbindung.Checked = Grunddaten.KNVZugang.PreiskalkBeiInaktiverPreisbindung

        txt_KNV_FTP_ReceiveFolder.Text = Grunddaten.KNVZugang.FTPReceiveFolder
        txt_KNV_FTP_SendFolder.Text = Grunddaten.KNVZugang.FTPSendFolder
        cmb_KNV_UseDB_KNV.Text = Grunddaten.KNVZugang.propUseDB_KNV.ToString
        cmb_KNV_UseDB_KNVBG.Text = Grunddaten.KNVZugang.propUseDB_KNVBG.ToString
        check_KNV_CoverDownloadOnDetail.Checked = Grunddaten.KNVZugang.CoverDownloadOnlyOnDetail
        check_KNV_LagerbestandManuell.Checked = Grunddaten.KNVZugang.LagerbestandManuell
        check_KNV_AlteWarengruppensystematikAbrufen.Checked = Grunddaten.KNVZugang.AlteWarengruppensystematikAbrufen

        ' KNVBG
        check_KNVBG_Preis_Fix.Checked = Grunddaten.KNVZugang.PreisanzeigeErhoehenFix
        ' The KNVBG price settings are members of KNVZugang, not of a separate access object. The
        ' fixed and percentage flags are independent checkboxes, so both can be loaded as checked.
        ' Each amount has an ÜberSockel counterpart, and the Sockel amount itself is loaded later
        ' from Grunddaten.Allgemein into txt_Preiskalkulation_Sockelbetrag.
        check_KNVBG_Preis_Percent.Checked = Grunddaten.KNVZugang.PreisanzeigeErhoehen
        txt_KNVBG_PreisFix.Text = Grunddaten.KNVZugang.PreisFix
        txt_KNVBG_PreisProzent.Text = Grunddaten.KNVZugang.PreisProzentsatz
        txt_KNVBG_PreisFixÜber.Text = Grunddaten.KNVZugang.PreisFixÜberSockelbetrag
        txt_KNVBG_PreisProzentÜber.Text = Grunddaten.KNVZugang.PreisProzentsatzÜberSockelbetrag

        ' The VLB block has two UseDB combos, one for VLB and one for Schulbuch, and no FTP data.
        ' Its detail-loading and auto-logoff options are plain checkboxes.
        cmb_VLB_UseDB_VLB.Text = Grunddaten.VLBZugang.propUseDB_VLB.ToString
        cmb_VLB_UseDB_Schulbuch.Text = Grunddaten.VLBZugang.propUseDB_Schulbuch.ToString
        txt_VLB_Benutzername.Text = Grunddaten.VLBZugang.propBenutzer
        txt_VLB_Passwort.Text = Grunddaten.VLBZugang.propPassword
        txt_VLB_Verkehrsnummer.Text = Grunddaten.VLBZugang.propVerkehrsnummer
        check_VLB_OnlineBenutzen.Checked = Grunddaten.VLBZugang.propOnlineBenutzen
        txt_VLB_MaxHit.Text = Grunddaten.VLBZugang.propMaxHits
        txt_VLB_RecordsPerRead.Text = Grunddaten.VLBZugang.propRecordsPerRead
        txt_VLB_URL.Text = Grunddaten.VLBZugang.propURL
        check_VLB_VerlagsdatenOnDetail.Checked = Grunddaten.VLBZugang.VerlagsdatenOnDetail
        check_VLB_MedienOnDetail.Checked = Grunddaten.VLBZugang.MediaOnDetail

        check_VLB_AutoLogoff.Checked = Grunddaten.VLBZugang.AutoLogOff

        ' The Umbreit block starts with its UseDB combo, then loads search-service access, FTP
        ' access, the OLA connection and the e-book options. Its members follow their own
        ' spelling, as the next comments note.
        cmb_Umbreit_UseDB_Umbreit.Text = Grunddaten.UmbreitZugang.propUseDB_Umbreit.ToString

        txt_Umbreit_Benutzername.Text = Grunddaten.UmbreitZugang.propBenutzer
        txt_Umbreit_Passwort.Text = Grunddaten.UmbreitZugang.propPassword
        txt_Umbreit_Verkehrsnummer.Text = Grunddaten.UmbreitZugang.propVerkehrsnummer
        txt_Umbreit_VerkehrsnummerLager.Text = Grunddaten.UmbreitZugang.propVerkehrsnummerLager
        check_Umbreit_OnlineBenutzen.Checked = Grunddaten.UmbreitZugang.propOnlineBenutzen
        txt_Umbreit_MaxHit.Text = Grunddaten.UmbreitZugang.propMaxHits
        txt_Umbreit_RecordsPerRead.Text = Grunddaten.UmbreitZugang.propRecordsPerRead
        txt_Umbreit_URL.Text = Grunddaten.UmbreitZugang.propURL
        ' The Umbreit FTP password is read from FTPPasswort, whereas the other blocks use
        ' FTPPassword. A search across blocks by member name will miss this one.
        txt_Umbreit_FTP_Passwort.Text = Grunddaten.UmbreitZugang.FTPPasswort
        txt_Umbreit_FTP_URL.Text = Grunddaten.UmbreitZugang.FTPURL
        txt_Umbreit_FTP_User.Text = Grunddaten.UmbreitZugang.FTPUser
        txt_VerkehrsnummerVonUmbreit.Text = Grunddaten.UmbreitZugang.VerkehrsnummerVonUmbreit
        txt_Umbreit_FTP_SendFolder.Text = Grunddaten.UmbreitZugang.FTPSendFolder
        txt_Umbreit_FTP_ReceiveFolder.Text = Grunddaten.UmbreitZugang.FTPReceiveFolder
        txt_Umbreit_OLA_Passwort.Text = Grunddaten.UmbreitZugang.OLAPasswort
        ' OLAPort is shown in a text box like the other OLA fields. If the property is numeric, it
        ' is converted to text implicitly, as the MaxHits values are.
        txt_Umbreit_OLA_Port.Text = Grunddaten.UmbreitZugang.OLAPort
        txt_Umbreit_OLA_URL.Text = Grunddaten.UmbreitZugang.OLAURL
        txt_Umbreit_OLA_User.Text = Grunddaten.UmbreitZugang.OLAUser
        check_Umbreit_OrderEbookFreigeschaltet.Checked = Grunddaten.UmbreitZugang.UmbreitEbookBestellungFreigeschaltet
        check_Umbreit_DisableEbookExport.Checked = Grunddaten.UmbreitZugang.DisableEbookExport
        ' The e-book e-mail signature comes from the method getEbookEmailSignatur rather than from
        ' a property, so whatever that method does runs each time the settings form is filled.
        txt_Umbreit_EbookEmailSignatur.Text = Grunddaten.UmbreitZugang.getEbookEmailSignatur()

        ' The ZVAB block loads the same fixed and percentage price-surcharge settings as KNVBG,
        ' plus a postage surcharge amount and its flag. Each of the three amounts has an
        ' ÜberSockel counterpart, loaded a few lines below.
        cmb_ZVAB_UseDB_ZVAB.Text = Grunddaten.ZVABZugang.propUseDB_ZVAB.ToString
        txt_ZVAB_Benutzername.Text = Grunddaten.ZVABZugang.propBenutzer
        txt_ZVAB_Passwort.Text = Grunddaten.ZVABZugang.propPassword
        txt_ZVAB_Verkehrsnummer.Text = Grunddaten.ZVABZugang.propVerkehrsnummer
        txt_ZVAB_MaxHit.Text = Grunddaten.ZVABZugang.propMaxHits
        txt_ZVAB_RecordsPerRead.Text = Grunddaten.ZVABZugang.propRecordsPerRead
        check_ZVAB_OnlineBenutzen.Checked = Grunddaten.ZVABZugang.propOnlineBenutzen
        check_ZVAB_Preis_Percent.Checked = Grunddaten.ZVABZugang.PreisanzeigeErhoehen
        txt_ZVAB_PreisProzent.Text = Grunddaten.ZVABZugang.PreisProzentsatz
        txt_ZVAB_PreisFix.Text = Grunddaten.ZVABZugang.PreisFix
        check_ZVAB_Preis_Fix.Checked = Grunddaten.ZVABZugang.PreisanzeigeErhoehenFix
        txt_ZVAB_URL.Text = Grunddaten.ZVABZugang.propURL
        txt_ZVAB_Portoaufschlag.Text = Grunddaten.ZVABZugang.Portoaufschlag
        check_ZVAB_Portoaufschlag.Checked = Grunddaten.ZVABZugang.PortoAufschlagen

        txt_ZVAB_PortoaufschlagÜber.Text = Grunddaten.ZVABZugang.PortoaufschlagÜberSockel
        txt_ZVAB_PreisFixÜber.Text = Grunddaten.ZVABZugang.PreisFixÜberSockel
        txt_ZVAB_PreisProzentÜber.Text = Grunddaten.ZVABZugang.PreisProzentsatzÜberSockel

        ' The LiBraS block holds the connection string, the usage flag and the standard-search
        ' flag. MaxHits is converted explicitly with ToString here, unlike the supplier blocks
        ' above.
        txt_LIBRAS_ConnectionString.Text = Grunddaten.LibrasZugang.LiBrasConnectionString
        check_LiBraS_DBBenutzen.Checked = Grunddaten.LibrasZugang.LiBrasBenutzen
        check_Libras_StandardSuche.Checked = Grunddaten.LibrasZugang.IstStandardSuche
        txt_Libras_MaxHit.Text = Grunddaten.LibrasZugang.propMaxHits.ToString()

        ' The supplier number for each supplier is stored on LibrasZugang, in the members spelt
        ' LieferatNr_, and is written to the combo Text as it stands. The standard supplier's
        ' number follows after the LiBraS UseDB combo.
        cmb_LieferantNr_KNV.Text = Grunddaten.LibrasZugang.LieferatNr_KNV
        cmb_LieferantNr_KOE.Text = Grunddaten.LibrasZugang.LieferatNr_KOE
        cmb_LieferantNr_Bratavan.Text = Grunddaten.LibrasZugang.LieferatNr_Bratavan
        cmb_LieferantNr_Umbreit.Text = Grunddaten.LibrasZugang.LieferatNr_Umbreit
        cmb_LieferantNr_VLB.Text = Grunddaten.LibrasZugang.LieferatNr_VLB
        cmb_LieferantNr_ZVAB.Text = Grunddaten.LibrasZugang.LieferatNr_ZVAB

        cmb_Libras_UseDB_Libras.Text = Grunddaten.LibrasZugang.propUseDB_LiBras.ToString
        ' ImmerBeiStandardLieferantBestellen and the standard supplier number are loaded next to
        ' each other. Nothing in this method checks that a number is present when the flag is set.
        check_ImmerStandardlieferant.Checked = Grunddaten.LibrasZugang.ImmerBeiStandardLieferantBestellen
        cmb_LieferantNr_Standard.Text = Grunddaten.LibrasZugang.LieferatNr_StandardLieferant

        ' The AmazonZugang block takes its online flag from propOnlineBenutzen into the DBBenutzen
        ' checkbox. It then loads the standard-search flag, MaxHits, the display name and the
        ' logo-replacement flag.
        check_Amazon_DBBenutzen.Checked = Grunddaten.AmazonZugang.propOnlineBenutzen
        check_Amazon_StandardSuche.Checked = Grunddaten.AmazonZugang.propIstStandardSuche
        txt_Amazon_MaxHit.Text = Grunddaten.AmazonZugang.propMaxHits
        txt_AmazonAnzeigename.Text = Grunddaten.AmazonZugang.Anzeigename
        check_ReplaceAmazonLogo.Checked = Grunddaten.AmazonZugang.ReplaceAmazonLogo

        cmb_Amazon_UseDB_Amazon.Text = Grunddaten.AmazonZugang.propUseDB_Amazon.ToString

        check_AMAZON_Preis_Fix.Checked = Grunddaten.AmazonZugang.PreisanzeigeErhoehenFix
        check_AMAZON_Preis_Percent.Checked = Grunddaten.AmazonZugang.PreisanzeigeErhoehen
        txt_AMAZON_PreisFix.Text = Grunddaten.AmazonZugang.PreisFix
        txt_AMAZON_PreisProzent.Text = Grunddaten.AmazonZugang.PreisProzentsatz

        ' Region is used as a list position, not as text. SelectedIndex accepts only -1 up to one
        ' less than the item count, so with three items 0 to 2 work and 3 throws
        ' ArgumentOutOfRangeException. A change of index also raises SelectedIndexChanged while
        ' the form is still being filled.
        cmb_Amazon_Region.SelectedIndex = Grunddaten.AmazonZugang.Region

        txt_Amazon_Portoaufschlag.Text = Grunddaten.AmazonZugang.Portoaufschlag
        check_Amazon_Portoaufschlag.Checked = Grunddaten.AmazonZugang.PortoAufschlagen

        txt_Amazon_PortoaufschlagÜber.Text = Grunddaten.AmazonZugang.PortoaufschlagÜberSockel
        txt_AMAZON_PreisFixÜber.Text = Grunddaten.AmazonZugang.PreisFixÜberSockel
        txt_AMAZON_PreisProzentÜber.Text = Grunddaten.AmazonZugang.PreisProzentsatzÜberSockel

        ' The BooklookerZugang block loads user, password and Verkehrsnummer, then the online
        ' flag, standard-search flag, MaxHits and UseDB mode. After that come the same price and
        ' postage surcharge settings as the ZVAB block.
        txt_Booklooker_Benutzername.Text = Grunddaten.BooklookerZugang.propBenutzer
        txt_Booklooker_Passwort.Text = Grunddaten.BooklookerZugang.propPassword
        txt_Booklooker_Verkehrsnummer.Text = Grunddaten.BooklookerZugang.propVerkehrsnummer

        check_Booklooker_OnlineBenutzen.Checked = Grunddaten.BooklookerZugang.propOnlineBenutzen
        check_Booklooker_StandardSuche.Checked = Grunddaten.BooklookerZugang.propIstStandardSuche
        txt_Booklooker_MaxHit.Text = Grunddaten.BooklookerZugang.propMaxHits

        cmb_Booklooker_UseDB_Booklooker.Text = Grunddaten.BooklookerZugang.propUseDB_Booklooker.ToString

        '' Anzeigepreis erhöhen 
        check_Booklooker_Preis_Fix.Checked = Grunddaten.BooklookerZugang.PreisanzeigeErhoehenFix
        ' The fixed and percentage display-price flags are loaded independently, and their amounts
        ' follow, each with an ÜberSockel value further down this block.
        check_Booklooker_Preis_Percent.Checked = Grunddaten.BooklookerZugang.PreisanzeigeErhoehen
        txt_BOOKLOOKER_PreisFix.Text = Grunddaten.BooklookerZugang.PreisFix
        txt_BOOKLOOKER_PreisProzent.Text = Grunddaten.BooklookerZugang.PreisProzentsatz

        txt_Booklooker_Portoaufschlag.Text = Grunddaten.BooklookerZugang.Portoaufschlag
        check_Booklooker_Portoaufschlag.Checked = Grunddaten.BooklookerZugang.PortoAufschlagen
        txt_Booklooker_PortoaufschlagÜber.Text = Grunddaten.BooklookerZugang.PortoaufschlagÜberSockel

        txt_BOOKLOOKER_PreisFixÜber.Text = Grunddaten.BooklookerZugang.PreisFixÜberSockel
        txt_BOOKLOOKER_PreisProzentÜber.Text = Grunddaten.BooklookerZugang.PreisProzentsatzÜberSockel

        ' The BuchfreundZugang block has no MaxHits or Verkehrsnummer. It has an e-mail address
        ' and two full addresses instead, one for the invoice and one for delivery.
        check_Buchfreund_OnlineBenutzen.Checked = Grunddaten.BuchfreundZugang.propOnlineBenutzen
        check_Buchfreund_AbweichendeLieferanschrift.Checked = Grunddaten.BuchfreundZugang.AbweichendeLieferschriftVerwenden

        cmb_Buchfreund_UseDB_Buchfreund.Text = Grunddaten.BuchfreundZugang.propUseDB_Buchfreund.ToString
        txt_Buchfreund_EmailAdresse.Text = Grunddaten.BuchfreundZugang.EmailAdresse

        ' Rechnungsadresse and Lieferadresse are nested objects that are read field by field. If
        ' either is Nothing, its first field access throws a NullReferenceException.
        txt_Buchfreund_RECHNUNG_Firmenname.Text = Grunddaten.BuchfreundZugang.Rechnungsadresse.Firmenname
        txt_Buchfreund_RECHNUNG_Vorname.Text = Grunddaten.BuchfreundZugang.Rechnungsadresse.Vorname
        txt_Buchfreund_RECHNUNG_Nachname.Text = Grunddaten.BuchfreundZugang.Rechnungsadresse.Nachname
        txt_Buchfreund_RECHNUNG_Strasse.Text = Grunddaten.BuchfreundZugang.Rechnungsadresse.Strasse
        txt_Buchfreund_RECHNUNG_Hausnummer.Text = Grunddaten.BuchfreundZugang.Rechnungsadresse.Hausnummer
        txt_Buchfreund_RECHNUNG_PLZ.Text = Grunddaten.BuchfreundZugang.Rechnungsadresse.PLZ
        txt_Buchfreund_RECHNUNG_Ort.Text = Grunddaten.BuchfreundZugang.Rechnungsadresse.Ort
        txt_Buchfreund_RECHNUNG_Land.Text = Grunddaten.BuchfreundZugang.Rechnungsadresse.Land

        txt_Buchfreund_LIEFERADRESSE_Firmenname.Text = Grunddaten.BuchfreundZugang.Lieferadresse.Firmenname
        txt_Buchfreund_LIEFERADRESSE_Vorname.Text = Grunddaten.BuchfreundZugang.Lieferadresse.Vorname
        txt_Buchfreund_LIEFERADRESSE_Nachname.Text = Grunddaten.BuchfreundZugang.Lieferadresse.Nachname
        txt_Buchfreund_LIEFERADRESSE_Strasse.Text = Grunddaten.BuchfreundZugang.Lieferadresse.Strasse
        txt_Buchfreund_LIEFERADRESSE_Hausnummer.Text = Grunddaten.BuchfreundZugang.Lieferadresse.Hausnummer
        txt_Buchfreund_LIEFERADRESSE_PLZ.Text = Grunddaten.BuchfreundZugang.Lieferadresse.PLZ
        txt_Buchfreund_LIEFERADRESSE_Ort.Text = Grunddaten.BuchfreundZugang.Lieferadresse.Ort
        txt_Buchfreund_LIEFERADRESSE_Land.Text = Grunddaten.BuchfreundZugang.Lieferadresse.Land

        txt_BUCHFREUND_PreisFix.Text = Grunddaten.BuchfreundZugang.PreisFix
        txt_BUCHFREUND_PreisProzent.Text = Grunddaten.BuchfreundZugang.PreisProzentsatz
        txt_BUCHFREUND_Portoaufschlag.Text = Grunddaten.BuchfreundZugang.Portoaufschlag

        check_Buchfreund_Preis_Fix.Checked = Grunddaten.BuchfreundZugang.PreisanzeigeErhoehenFix
        check_Buchfreund_preis_Percent.Checked = Grunddaten.BuchfreundZugang.PreisanzeigeErhoehen

        check_Buchfreund_Portoaufschlag.Checked = Grunddaten.BuchfreundZugang.PortoAufschlagen

        ' The delivery-address group is shown or hidden according to the same flag that sets the
        ' different-delivery-address checkbox. Its text boxes are filled above in either case, so
        ' the stored delivery address stays in the controls while the group is hidden.
        grp_Buchfreund_Lieferadresse.Visible = Grunddaten.BuchfreundZugang.AbweichendeLieferschriftVerwenden

        txt_BUCHFREUND_PortoaufschlagÜber.Text = Grunddaten.BuchfreundZugang.PortoaufschlagÜberSockel

        txt_BUCHFREUND_PreisFixÜber.Text = Grunddaten.BuchfreundZugang.PreisFixÜberSockel
        txt_BUCHFREUND_PreisProzentÜber.Text = Grunddaten.BuchfreundZugang.PreisProzentsatzÜberSockel

        ' The IBUZugang block has no UseDB combo and no search-service login. It holds the
        ' clearing password, both Verkehrsnummern, the FTP access, the Austrian order-record flag
        ' and the send flag.
        txt_IBU_FTP_ClearingPasswort.Text = Grunddaten.IBUZugang.ClearingPassword
        txt_IBU_FTP_EigeneVerkehrsnummer.Text = Grunddaten.IBUZugang.EigeneVerkehrsnummer
        txt_IBU_FTP_IBUVerkehrsnummer.Text = Grunddaten.IBUZugang.IBUVerkehrsnummer
        txt_IBU_FTP_Passwort.Text = Grunddaten.IBUZugang.FTPPassword
        txt_IBU_FTP_URL.Text = Grunddaten.IBUZugang.FTPURL
        txt_IBU_FTP_User.Text = Grunddaten.IBUZugang.FTPUser
        check_IBU_FTP_BestellsatzOesterreich.Checked = Grunddaten.IBUZugang.BestellsatzAustria

        check_FTP_IBU_Aktivate.Checked = Grunddaten.IBUZugang.FTPSendenAktiv

        ' FTPReceiveFolder is loaded into the box named ELSFolder, so the box name and the member
        ' name point at the same setting.
        txt_IBU_FTP_ELSFolder.Text = Grunddaten.IBUZugang.FTPReceiveFolder
        txt_IBU_FTP_SendFolder.Text = Grunddaten.IBUZugang.FTPSendFolder

        ' The main Belletra combo reads propUseDB_GratiaArtis, and the search-request and offer
        ' combos read their own UseDB members.
        cmb_BELLETRA_UseDB_BELLETRA.Text = Grunddaten.BelletraZugang.propUseDB_GratiaArtis.ToString
        cmb_BELLETRA_UseDB_Gesuche.Text = Grunddaten.BelletraZugang.propUseDB_Gesuche.ToString
        cmb_BELLETRA_UseDB_Angebote.Text = Grunddaten.BelletraZugang.propUseDB_AngeboteAllgemein.ToString
        ' The customer number comes from the global variables, not from BelletraZugang like the
        ' rest of this block.
        txt_BELLETRA_KundenNr.Text = ObjectHandler.GlobaleVariablen.Online_KundenID
        ' Max hits on this block comes from getMaxHits, while the other blocks use propMaxHits.
        txt_BELLETRA_MaxHit.Text = Grunddaten.BelletraZugang.getMaxHits
        txt_BELLETRA_RecordsPerRead.Text = Grunddaten.BelletraZugang.propRecordsPerRead
        check_BELLETRA_OnlineBenutzen.Checked = Grunddaten.BelletraZugang.propOnlineBenutzen

        ' The provider address is mapped shifted by one: Name1 goes into the company-name box,
        ' Name2 into the Name1 box, and Name3 into the Name2 box. Any edit to this mapping must
        ' keep the order that is used where these boxes are read back.
        txt_Anbieter_Firmenname.Text = Grunddaten.BelletraZugang.AnbieterAdresse.Name1
        txt_Anbieter_Name1.Text = Grunddaten.BelletraZugang.AnbieterAdresse.Name2
        txt_Anbieter_Name2.Text = Grunddaten.BelletraZugang.AnbieterAdresse.Name3
        txt_Anbieter_Strasse.Text = Grunddaten.BelletraZugang.AnbieterAdresse.Strasse
        txt_Anbieter_Ort.Text = Grunddaten.BelletraZugang.AnbieterAdresse.Ort
        txt_Anbieter_PLZ.Text = Grunddaten.BelletraZugang.AnbieterAdresse.PLZ
        txt_Anbierter_email.Text = Grunddaten.BelletraZugang.AnbieterAdresse.Email
        txt_Anbieter_Telefon.Text = Grunddaten.BelletraZugang.AnbieterAdresse.Telefon
        txt_Anbieter_Land.Text = Grunddaten.BelletraZugang.AnbieterAdresse.Land

        check_BELLETRA_AngeboteGesucheEinstellenAktiv.Checked = Grunddaten.BelletraZugang.AngeboteGesucheEinstellenAktiv

        ' From here on the general options come from Grunddaten.Allgemein. They start with the
        ' LiBraS stock server, the branch-stock sync and the WhBook stock sync.
        check_UseLibrasLagerserver.Checked = Grunddaten.Allgemein.propUseLibrasLagerserver
        check_ForceLibrasFilialbestände.Checked = Grunddaten.Allgemein.ForceLiBraSFilialabgleich

        check_UseWhBookLagerAbgleich.Checked = Grunddaten.Allgemein.UseWhBookLagerAbgleich
        ' The WhBook API key is copied as stored into its text box.
        txt_WhBookApiKey.Text = Grunddaten.Allgemein.WhBookApiKey

        ' Each company field is converted to TextBox before Text is set. CType throws
        ' InvalidCastException if the field holds a control that is not a TextBox or a subclass of
        ' it.
        CType(txt_Firma_Email, TextBox).Text = Grunddaten.Allgemein.Firma_Email
        CType(txt_Firma_Fax, TextBox).Text = Grunddaten.Allgemein.Firma_Fax
        CType(txt_Firma_Internet, TextBox).Text = Grunddaten.Allgemein.Firma_Internet
        CType(txt_Firma_Name, TextBox).Text = Grunddaten.Allgemein.Firma_Name
        CType(txt_Firma_Ort, TextBox).Text = Grunddaten.Allgemein.Firma_Ort
        CType(txt_Firma_PLZ, TextBox).Text = Grunddaten.Allgemein.Firma_PLZ
        CType(txt_Firma_Strasse, TextBox).Text = Grunddaten.Allgemein.Firma_Strasse
        CType(txt_Firma_Telefon, TextBox).Text = Grunddaten.Allgemein.Firma_Telefonnummer
        CType(txt_Firma_UstID, TextBox).Text = Grunddaten.Allgemein.Firma_UstID
        'check Auto-Register
        txtShowAutoRegisterAfterSeconds.Text = Grunddaten.Allgemein.showAutoRegisterAfterSeconds.ToString
        ' The auto-register delay is turned into text with ToString just above, and the flag that
        ' switches the feature on is loaded here. The two are independent controls.
        check_ShowAutoRegister.Checked = Grunddaten.Allgemein.showAutoRegister

        check_DisableMaxHits.Checked = Grunddaten.Allgemein.DisableMaxHits
        chkDiposeFilterOnSearch.Checked = Grunddaten.Allgemein.DisposeFilterOnSearch
        chkDisposeTempArtikelOnStart.Checked = Grunddaten.Allgemein.DisposeTempArtikel
        check_InstantExport.Checked = Grunddaten.Allgemein.InstantExport
        check_ShowInfoOnStartup.Checked = Grunddaten.Allgemein.showTip

        ' DoppelteISBNAusblenden drives the merge-duplicate-ISBN checkbox. The pop-up options
        ' further down are one flag per external page, loaded without any dependency between them.
        check_DoppelteISBNZusammenfassen.Checked = Grunddaten.Allgemein.DoppelteISBNAusblenden

        check_DisableEbooks.Checked = Grunddaten.Allgemein.DisbaleEbooks

        check_PopUpAmazon.Checked = Grunddaten.Allgemein.popUpShowAmazon
        check_PopUpEbay.Checked = Grunddaten.Allgemein.popUpShowEbay
        check_PopUpGoogle.Checked = Grunddaten.Allgemein.popUpShowGoogle
        check_PopUpWikipedia.Checked = Grunddaten.Allgemein.popUpShowWikipedia
        check_PopUpKrimicouch.Checked = Grunddaten.Allgemein.PopUpShowKrimiCouch
        check_PopUpBelletristikCouch.Checked = Grunddaten.Allgemein.PopUpShowBelletristikcouch
        check_PopUpHistoCouch.Checked = Grunddaten.Allgemein.PopUpShowHistocouch
        check_PopUpJugendbuchCouch.Checked = Grunddaten.Allgemein.PopUpShowJugendbuchcouch
        check_PopUpKinderbuchCouch.Checked = Grunddaten.Allgemein.PopUpShowKinderbuchcouch
        check_PopUpKochbuchCouch.Checked = Grunddaten.Allgemein.PopUpShowKochbuchcouch
        check_PopUpPhantastikCouch.Checked = Grunddaten.Allgemein.PopUpShowPhantastikcouch
        check_PopUpPerlentaucher.Checked = Grunddaten.Allgemein.popUpShowPerlentaucher

        check_MinimizeOnClose.Checked = Grunddaten.Allgemein.MinimizeOnClose

        'Designs
        cmd_choseColor_Ebook.BackColor = Color.FromArgb(Grunddaten.Allgemein.Color_Ebook)
        ' Each stored colour is an Integer in packed ARGB form that Color.FromArgb unpacks, with
        ' the top byte as alpha. For example, &HFF008000 gives an opaque green, while any value
        ' whose top byte is zero gives a fully transparent colour. Each button's BackColor shows
        ' the colour currently chosen.
        cmd_choseColor_Table1.BackColor = Color.FromArgb(Grunddaten.Allgemein.Color_Table1)
        cmd_choseColor_Table2.BackColor = Color.FromArgb(Grunddaten.Allgemein.Color_Table2)
        cmd_choseColor_WarenkorbArtikel.BackColor = Color.FromArgb(Grunddaten.Allgemein.Color_WarenkorbArtikel)
        cmd_choseColor_FilterFocus.BackColor = Color.FromArgb(Grunddaten.Allgemein.Color_FilterFocus)
        cmd_choseColor_CDDVD.BackColor = Color.FromArgb(Grunddaten.Allgemein.Color_CD_DVD)
        cmd_choseColor_GesucheAmLager.BackColor = Color.FromArgb(Grunddaten.Allgemein.Color_GesucheAmLager)
        check_Hervorheben_CDDVD.Checked = Grunddaten.Allgemein.Color_Hervorheben_CD_DVD_Active
        check_Hervorheben_Lagerartikel.Checked = Grunddaten.Allgemein.Color_LagerArtikel_Aktiv
        check_ClearResultsOnStop.Checked = Grunddaten.Allgemein.ClearResultsOnStop
        check_WarenkorbMengeAutomaitschSumieren.Checked = Grunddaten.Allgemein.WarenkorbMengeAutomatischSummieren
        check_ArtikelInWarenkorbFreigeben.Checked = Grunddaten.Allgemein.WarenkorbArtikelEntfernenWennVorhanden
        check_ExportMitVerlagsadresse.Checked = Grunddaten.Allgemein.VerlagsadresseExportieren


        'designView
        Select Case Grunddaten.Allgemein.StandardAnsicht
            ' StandardAnsicht 2 selects the single view, 1 the list view and 0 the column view.
            ' Any other value matches no Case, so no radio button is set here and the designer's
            ' or previous state stays.
            Case 2 : Me.radio_EinzelAnsicht.Checked = True
            Case 1 : Me.radio_ListenAnsicht.Checked = True
            Case 0 : Me.radio_SpaltenAnsicht.Checked = True
        End Select
        ' AutomatischesUpdate is used as a list position, so the same range rule as for Region
        ' applies. A value outside the item count throws ArgumentOutOfRangeException.
        cmb_AutomatischesUpdate.SelectedIndex = Grunddaten.Allgemein.AutomatischesUpdate

        check_StandardWarengruppeEintragen.Checked = Grunddaten.Allgemein.StandardWarengruppeEintragen
        txt_StandardWarengruppe.Text = Grunddaten.Allgemein.StandardWarengruppe
        txt_StandardWarengruppe_Amazon.Text = Grunddaten.Allgemein.StandardWarengruppe_Amazon
        txt_StandardWarengruppe_Booklooker.Text = Grunddaten.Allgemein.StandardWarengruppe_Booklooker
        txt_StandardWarengruppe_ZVAB.Text = Grunddaten.Allgemein.StandardWarengruppe_ZVAB

        ' The COM stock server flag has to be set before the server-name box, because the next
        ' lines read this checkbox back.
        check_UseComLagerServer.Checked = Grunddaten.Allgemein.UserComLagerServer
        txt_LagerServer_Name.Text = Grunddaten.Allgemein.NameComLagerServer
        ' Enabled follows the checkbox as it now stands, so the name box can only be edited while
        ' the COM stock server is switched on. If the two lines were swapped, the box would follow
        ' the checkbox's previous state.
        txt_LagerServer_Name.Enabled = check_UseComLagerServer.Checked

        txt_PfadArtikelDetails.Text = Grunddaten.Allgemein.PfadArtikelDetails
        txt_PfadArtikelliste.Text = Grunddaten.Allgemein.PfadArtikelliste
        txt_PfadEinfacheArtikelliste.Text = Grunddaten.Allgemein.PfadEinfacheArtikelliste
        txt_PfadBestellliste.Text = Grunddaten.Allgemein.PfadBestellliste
        txt_PfadArtikellisteVolltext.Text = Grunddaten.Allgemein.PfadArtikellisteVolltext

        ' The quick-print choice is not stored as its own flag. It is derived by comparing
        ' PfadSchnellDruck with the two list paths. If it matches neither, both radios are set
        ' False. If both list paths are equal, both comparisons are True and the later assignment
        ' is applied last.
        radio_SchnellDruck_Volltext.Checked = (Grunddaten.Allgemein.PfadSchnellDruck = Grunddaten.Allgemein.PfadArtikellisteVolltext)
        radio_Schnelldruck_Normal.Checked = (Grunddaten.Allgemein.PfadSchnellDruck = Grunddaten.Allgemein.PfadArtikelliste)

        'Check suche starten
        check_RabattImmerAnzeigen.Checked = Grunddaten.Allgemein.RabattImmerAnzeigen
        ' StartSearchOnAll and ClearWarenkorbNachBestellung are plain flags copied without any
        ' dependency on each other.
        check_SucheStartenBeiAlle.Checked = Grunddaten.Allgemein.StartSearchOnAll
        check_clearWarenkorbAfterOrder.Checked = Grunddaten.Allgemein.ClearWarenkorbNachBestellung

        ' Währungen Checks
        check_WaehrungUmrechnen.Checked = Grunddaten.Allgemein.WaehrungUmrechnen
        ' The exchange rates are formatted with ToString and therefore the current culture, so
        ' under a German culture a rate of 1.08 appears as "1,08". Any code that parses these
        ' boxes must use the same culture.
        txt_DollarInEuro.Text = Grunddaten.Allgemein.DollarInEuro.ToString
        txt_FrankenInEuro.Text = Grunddaten.Allgemein.FrankenInEuro.ToString
        txt_PfundInEuro.Text = Grunddaten.Allgemein.PfundInEuro.ToString
        check_UpdateCurrenciesOnStartup.Checked = Grunddaten.Allgemein.AutoUpdateCurrencies
        check_ErgebnisseLoeschenBeiFilterLeeren.Checked = Grunddaten.Allgemein.ErgebisseLoeschenBeiFilterLeeren
        check_VolltextSucheWennKeineTreffer.Checked = Grunddaten.Allgemein.VolltextsucheWennKeineTreffer
        txt_CustomPagesFilepath.Text = Grunddaten.Allgemein.SpeicherpfadCustomPages
        txt_BlacklistFilePath.Text = Grunddaten.Allgemein.SpeicherpfadBlacklist
        check_BlackListingActive.Checked = Grunddaten.Allgemein.BlackListingActive
        txt_SpeicherpfadWarenkorb.Text = Grunddaten.Allgemein.SpeicherpfadWarenkorb
        txt_SpeicherpfadISBNStapel.Text = Grunddaten.Allgemein.SpeicherpfadISBNStapel
        txt_SpeicherpfadLokalerNotizzettel.Text = Grunddaten.Allgemein.SpeicherpfadLokalerNotizzettel
        txt_SpeicherpfadGlobalerNotizzettel.Text = Grunddaten.Allgemein.SpeicherpfadGlobalerNotizzettel
        check_LogLagerServer.Checked = Grunddaten.Allgemein.ActivateLagerServerLog
        check_LagerServerNonThreaded.Checked = Grunddaten.Allgemein.LagerServerNonThreaded
        check_RankingAusblenden.Checked = Grunddaten.Allgemein.RankingAusblenden
        check_ScharfeSucheUnterbindenBratavanKoe.Checked = Grunddaten.Allgemein.ScharfeSucheUnterbindenBratavanKoe
        check_NeueSucheBeiAlleWennKeineTreffer.Checked = Grunddaten.Allgemein.NeueSucheBeiAlleWennKeineTreffer
        txt_SpeicherpfadModule.Text = Grunddaten.Allgemein.SpeicherpfadModule
        check_DetailbereichGruppieren.Checked = Grunddaten.Allgemein.DetailbereichGruppieren
        check_PreiseDrittanbieterAusblenden.Checked = Grunddaten.Allgemein.PreiseDrittanbieterAusblenden
        check_StartMaximized.Checked = Grunddaten.Allgemein.StartMaximized
        check_AngehangenAlsStichwort.Checked = Grunddaten.Allgemein.AngehangenAlsStichwort
        check_UseISBNStapelErweitert.Checked = Grunddaten.Allgemein.UseISBNStapelErweitert
        check_ShowFilialBox.Checked = Grunddaten.Allgemein.ShowFilialBox
        check_EnableLog.Checked = Grunddaten.Allgemein.EnableLog
        check_DisableArtikelStartpage.Checked = Grunddaten.Allgemein.DisableArtikelStartpage
        check_GlobalerNotizzettelBeimStart.Checked = Grunddaten.Allgemein.GlobalerNotizzettelBeimStart
        check_LagerabgleichOnlyOnDetail.Checked = Grunddaten.Allgemein.LagerAbgleichOnlyOnDetail
        check_KeinAuflagenExport.Checked = Grunddaten.Allgemein.KeinAuflagenExport
        check_ExportBundleInfo.Checked = Grunddaten.Allgemein.DoNotExportBundleInfo
        ' FontSize goes through CInt before it becomes text, and CInt uses banker's rounding: 10.5
        ' becomes "10", 11.5 becomes "12", and 9.25 becomes "9". A fractional size therefore shows
        ' as a whole number.
        cmb_FontSize.Text = CStr(CInt(Grunddaten.Allgemein.FontSize))
        ' The font type is matched as a list item through SelectedItem, not set as free text the
        ' way the UseDB combos are.
        cmb_FontType.SelectedItem = Grunddaten.Allgemein.FontType
        check_FontBold.Checked = Grunddaten.Allgemein.FontBold
        ' PreiskalkulationSockelbetrag is the single Sockel amount that sits beside the per-shop
        ' ÜberSockel surcharge values loaded in the blocks above.
        txt_Preiskalkulation_Sockelbetrag.Text = Grunddaten.Allgemein.PreiskalkulationSockelbetrag
        check_Update_CheckForComputername.Checked = Grunddaten.Allgemein.UpdateRequiresSpecificComputer
        check_Update_CheckForUsername.Checked = Grunddaten.Allgemein.UpdateRequiresSpecificUser
        txt_Update_ComputerName.Text = Grunddaten.Allgemein.UpdateComputername
        txt_Update_Username.Text = Grunddaten.Allgemein.UpdateUserName


        '''''''''''''''''''''''''''''''''''''''''''''''Export''''''''''''''''''''''''''''''
        txt_ExportPfad.Text = Grunddaten.Allgemein.propExportPfad
        ' The export settings cover the target path, the XML and TXT switches, the low-quantity
        ' thresholds, the price and discount checks, the cover export and the F7 export.
        check_ExportXML.Checked = Grunddaten.Allgemein.propExportXML
        check_ExportTXT.Checked = Grunddaten.Allgemein.propExportTXT
        check_GeringeMengeLieferbar.Checked = Grunddaten.Allgemein.CheckGeringeMengeLieferbar
        ' The two low-quantity thresholds are loaded as stored. Nothing here checks that the
        ' lower-than value and the more-than value form a consistent range.
        txt_GeringeMengeLieferbar_WenigerAls.Text = Grunddaten.Allgemein.GeringerMengeLieferbar_WenigerAls
        txt_GeringeMengeLieferbar_MehrAls.Text = Grunddaten.Allgemein.GeringerMengeLieferbar_MehrAls
        check_checkPreis.Checked = Grunddaten.Allgemein.checkPreis
        check_checkRabatt.Checked = Grunddaten.Allgemein.checkRabatt
        check_SwitchToLibrasAfterExport.Checked = Grunddaten.Allgemein.SwitchToLibrasAfterExport

        Me.check_CoverExport.Checked = Grunddaten.Allgemein.ExportCover
        Me.txt_CoverExportPath.Text = Grunddaten.Allgemein.ExportCoverPath
        check_ExportViaF7.Checked = Grunddaten.Allgemein.ExportViaF7

        ' WarnenWennBestellmengeGroeserAls
        check_BestellMengeGroesserAls.Checked = Grunddaten.Allgemein.WarnenWennBestellmengeGroeserAls
        ' The order-quantity warning has a flag and a separate threshold member ending in X. Both
        ' are loaded regardless of each other.
        txt_BestellmengeGroesserAls.Text = Grunddaten.Allgemein.WarnenWennBestellmengeGroeserAlsX


        '''''''''''''''''''''''''''''''''''''''''''''''''Bestellen'''''''''''''''''''''''''''
        check_ActivateOrders.Checked = Grunddaten.SettingsOrder.ActivateOrders
        ' The order settings come from Grunddaten.SettingsOrder, not from Allgemein. They cover
        ' activation, the external program path and the order-data path.
        txt_ExternesBestellprogrammPfad.Text = Grunddaten.SettingsOrder.PfadExternesBestellprogramm
        ' The external order program and the GALRIVIK order module are separate stored flags. This
        ' method loads both as stored and enforces no choice between them.
        check_externesBestellprogrammBenutzen.Checked = Grunddaten.SettingsOrder.ExternesBestellprogrammbenutzen
        check_GALRIVIKBestellmodulBenutzen.Checked = Grunddaten.SettingsOrder.UseGalrivikBestellprogramm
        txt_BestellungenPfad.Text = Grunddaten.SettingsOrder.PfadBestelldaten

        check_ExportArtikelNachBestellung.Checked = Grunddaten.SettingsOrder.ExportArtikelNachBestellung
        check_BestellungenLoeschenErlauben.Checked = Grunddaten.SettingsOrder.BestellungenLoeschenErlauben
        chk_ListenDruckenAktivieren.Checked = Grunddaten.SettingsOrder.ActivatePrintList
        chk_ListendruckFrageStellen.Checked = Grunddaten.SettingsOrder.AskToPrintList
        check_AutoArchivieren.Checked = Grunddaten.SettingsOrder.AutoArchivieren

        ' SchnellerBestellweg

        check_SchnellerBestellweg.Checked = Grunddaten.SettingsOrder.SchnellerBestellweg
        ' Fast ordering, double-click ordering and immediate ordering are separate flags, each
        ' loaded as stored.
        check_OrderOnDoubleclick.Checked = Grunddaten.SettingsOrder.BestellenDurchDoppelklick
        check_AutomatischUmbestellen.Checked = Grunddaten.SettingsOrder.AutomatischUmbestellen
        ' AutomatischUmbestellen and NichtAutomatischUmbestellen are two stored members loaded
        ' into two checkboxes. Nothing in this method stops both from showing as checked.
        check_NichtAutomatischUmbestellen.Checked = Grunddaten.SettingsOrder.NichtAutomatischUmbestellen
        check_SofortBestAktiv.Checked = Grunddaten.SettingsOrder.SofortBestAktiv
        check_ArchivierenOhneFrage.Checked = Grunddaten.SettingsOrder.AutoArchivierenFrageNichtStellen
        '''''''''''''''''''''''''''''''''''Import ''''''''''''''''''''''''''''''''''''''''''''

        txt_KNV_Import_PfadImportDatei.Text = Grunddaten.Import.KNV_PfadImportdatei
        ' The import settings come from Grunddaten.Import. The import path is set just above, and
        ' here the activation flag, the delete-after-import flag and the interval follow.
        check_Import_ActivateImport.Checked = Grunddaten.Import.ImportActivated

        check_Import_DeleteFileAfterImport.Checked = Grunddaten.Import.DeleteFileAfterImport
        txt_Import_Intervall.Text = Grunddaten.Import.ImportIntervall

        ' Only the Clipboard and Filebased import types check a radio button. Any other value
        ' leaves both radios as they were.
        Select Case Grunddaten.Import.KNV_ImportTyp
            Case ArtikelImportTyp.Clipboard
                radio_KNV_ImportArt_Zwischenablage.Checked = True
            Case ArtikelImportTyp.Filebased
                radio_KNV_Importart_ImportFile.Checked = True
        End Select

        ' BWA, CSV and KNV each select one format radio. An unlisted format value checks none of
        ' them.
        Select Case Grunddaten.Import.KNV_ImportFormat
            Case ArtikelImportFormat.BWA
                radio_KNV_Import_ImportFormat_BWA.Checked = True
            Case ArtikelImportFormat.CSV
                radio_KNV_Import_ImportFormat_CSV.Checked = True
            Case ArtikelImportFormat.KNV
                radio_KNV_Import_ImportFormat_KNV.Checked = True
        End Select

        ' The import log flag is the last import value. The global settings path that follows
        ' comes from ObjectHandler.GlobalPath rather than from Grunddaten.
        check_Import_Log.Checked = Grunddaten.Import.ActivateImportLog

        'case settings
        txt_GlobalSettingsPath.Text = ObjectHandler.GlobalPath.GlobalPath

        '' Benutzergruppenmodus aktivieren 
        chbox_benutzergruppenmodusAktivieren.Checked = ObjectHandler.Grunddaten.Benutzergruppenmodus.Activated
        ' The user-group activation flag above is read through ObjectHandler.Grunddaten directly,
        ' while AllowOrdersForRestrictedUsers is read through the Grunddaten field set at the top
        ' of this method.
        check_AllowOrderForRestrictedUsers.Checked = Grunddaten.Benutzergruppenmodus.AllowOrdersForRestrictedUsers
        ' updateBenutzermodus is called only after both user-group checkboxes hold their stored
        ' values.
        updateBenutzermodus()
        '' Benutzergruppe
        cmb_benutzergruppe.SelectedIndex = 0
        ' The user-group combo is set to the first entry, and modus takes that index, which is 0.
        ' The combo must have at least one item, otherwise setting index 0 throws
        ' ArgumentOutOfRangeException.
        modus = cmb_benutzergruppe.SelectedIndex

        ' The custom pages and the blacklist are loaded last, after their path text boxes and the
        ' blacklist activation checkbox have been filled from Grunddaten.Allgemein.
        loadCustomPages()
        loadBlackList()

    End Sub


End Class
