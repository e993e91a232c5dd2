' Settings for the Regie and order module, taken from three sources: a key-value table, the
' registry section Regie, and global app flags. Init builds a SqlDataAdapter whose select, insert,
' delete and update commands all use the fields Feldname and Wert. Each of these commands uses the
' table that the overridable GetTabellenName returns, so a subclass can point all four at another
' table. Many properties read the registry or a Vorgabe object on each access, while some values
' are fixed once when the instance is created. Shared helpers build per-order folder paths under
' the data path and create those folders on demand.
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen.UtilString
Imports System.Collections.ObjectModel
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Vorgaben

Partial Public Class clsVorgaben

    Private m_blnRegie_LayoutSpeichern As Byte = 2

    ''' <summary>
    ''' Runs from the constructor, so an override in a derived class runs before that class's own
    ''' field initializers have been applied.
    ''' </summary>
    Public Overridable Sub Init()
        objSQL = New SqlDataAdapter
        objCmdLoad = New SqlCommand

        ' GetSqlCon is called once for each of the four commands, and its result is assigned as
        ' that command's connection.
        objCmdLoad.Connection = SqlConnect.GetSqlCon()
        ' The table name is concatenated into the SQL and only the field name is a parameter, so
        ' whatever GetTabellenName returns becomes part of every statement.
        objCmdLoad.CommandText = "SELECT Wert FROM " & GetTabellenName() & " WHERE Feldname=@Feldname"

        'Parameter der Command
        objCmdLoad.Parameters.Add("@Feldname", SqlDbType.NVarChar, 100)

        objSQL.SelectCommand = objCmdLoad

        objCmdInsert = New SqlCommand
        objCmdInsert.Connection = SqlConnect.GetSqlCon()
        objCmdInsert.CommandText = "INSERT INTO " & GetTabellenName() & "(Feldname,Wert) VALUES(@Feldname,@Wert)"

        'Parameter der Command
        objCmdInsert.Parameters.Add("@Feldname", SqlDbType.NVarChar, 100)
        ' Insert declares @Wert as VarChar with size 200, while update on the same column uses
        ' Text with no size, so the declared limits differ between the first write of a key and
        ' later writes.
        objCmdInsert.Parameters.Add("@Wert", SqlDbType.VarChar, 200)

        objSQL.InsertCommand = objCmdInsert

        objCmdDelete = New SqlCommand
        objCmdDelete.Connection = SqlConnect.GetSqlCon()
        objCmdDelete.CommandText = "DELETE FROM " & GetTabellenName() & " WHERE Feldname=@Feldname"

        'Parameter der Command
        objCmdDelete.Parameters.Add("@Feldname", SqlDbType.NVarChar, 100)

        objSQL.DeleteCommand = objCmdDelete

        objCmdUpdate = New SqlCommand
        objCmdUpdate.Connection = SqlConnect.GetSqlCon()
        objCmdUpdate.CommandText = "UPDATE " & GetTabellenName() & " SET Wert=@Wert WHERE Feldname=@Feldname"

        'Parameter der Command
        objCmdUpdate.Parameters.Add("@Feldname", SqlDbType.NVarChar, 100)
        objCmdUpdate.Parameters.Add("@Wert", SqlDbType.Text)

        objSQL.UpdateCommand = objCmdUpdate

        'INI-Einträge
        m_blnLeiharbeiterKalkVorgabe = VorgabeBool.GetVorgabewert("AUFTR_LeiharbeiterKalk", False)
    End Sub


    ''' <summary>
    ''' Every instance builds its commands at construction and reads the Leiharbeiter setting then,
    ''' not on first use.
    ''' </summary>
    Public Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' Every statement built in Init uses this name, so an override redirects select, insert,
    ''' delete and update together.
    ''' </summary>
    Friend Overridable Function GetTabellenName() As String
        Return "Vorgaben"
    End Function

    ''' <summary>
    ''' Empty overridable hook; nothing here reacts to a change unless a subclass overrides it.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String)

    End Sub

    ''' <summary>
    ''' Creates the VorgabeInt only when the passed field is still Nothing; because AProp is ByRef,
    ''' the new object is stored back into the caller's field, so later calls reuse it and ignore
    ''' DefaultWert.
    ''' </summary>
    Private Function CheckPropertyNothing(ByVal PropName As String, ByVal DefaultWert As Integer, ByRef AProp As VorgabeInt) As Integer
        If AProp Is Nothing Then AProp = New VorgabeInt(PropName, DefaultWert, False)
        Return AProp.Wert
    End Function


    ''' <summary>
    ''' These VorgabeInt objects are created by field initializers, which run before the constructor
    ''' body calls Init; each one has default 0 and passes False as its third argument.
    ''' </summary>
    Protected blnAuchBeiGAEBBieter_ZeilenTypZuweisen As New VorgabeInt("AUFTR_GAEBBieterZeilentypAkt", 0, False)
    ''' <summary>
    ''' This key is also used for objAUFTR_LagerNegativBuchen below, so two separate objects read
    ''' the same setting.
    ''' </summary>
    Protected objLagerbuchungInNegativbestandErlaubt As New VorgabeInt("AUFTR_LagerNegativBuchenErlaubt", 0, False)
    Protected objAUFTR_UPosKalk As New VorgabeInt("AUFTR_UPosKalk", 0, False)
    Protected objAUFTR_SachbearbProStatus As New VorgabeInt("AUFTR_SachbearbeiterProStatus", 0, False)
    Protected objAUFTR_WarnungBeiSTLBTextÄnderung As New VorgabeInt("AUFTR_WarnungBeiSTLBTextÄnderung", 0, False)
    Protected objAUFTR_LangtextAusgabeSetzen As New VorgabeInt("AUFTR_LangtextAusgabeSetzen", 0, False)
    Protected objAUFTR_KalkBestaetigungNotwendig As New VorgabeInt("AuftragKalkPrüfen", 0, False)
    Protected objAUFTR_GleicheArtikelAnzeigen As New VorgabeInt("AUFTR_PosVorhandenPrüfen", 0, False)
    Protected objAUFTR_VerschMWSTSaetze As New VorgabeInt("AUFTR_VerschMWSTSaetze", 0, False)
    Protected objArtikel_EignenHändlerBuchen As New VorgabeInt("Artikel_LagerEigenenHändlerBuchen", 0, False)
    Protected objAUFTR_LagerNegativBuchen As New VorgabeInt("AUFTR_LagerNegativBuchenErlaubt", 0, False)
    Protected objAUFTR_AngeboSperrenNachStatusWechsel As New VorgabeInt("AUFTR_Angebot_Sperren2", 0, False)
    ''' <summary>
    ''' Declares five slots, indices 0 to 4, which stay Nothing until something assigns them.
    ''' </summary>
    Protected objABAdrLabel(4) As VorgabeStr
    Protected objRegie_VerschMWSTSaetze As New VorgabeInt("Regie_VerschMWSTSaetze", 0, False)

    Private objColVorgabeObjekte As New Collection(Of Vorgabe)

    Private bytArtikel_NotizAnzeigen As SByte = 2

    ''' <summary>
    ''' Evaluated once per instance during field initialization, with any nonzero stored value
    ''' giving True, so a later change to this setting is only seen by a new instance.
    ''' </summary>
    Private blnMaterialEKRohstoffZuschlaegeKalkulieren As Boolean = VorgabeInt.GetVorgabewert(Key_MaterialEKRohstoffZuschlaegeKalkulieren, 0) <> 0

    Private intMaxLenPosHistorieRegie As Integer = -1

    Private bytRegie_LagerBuchenNachDruck As SByte = -1

    Private bytRegie_GleicheArtikelBeiKundeAnzeigen As Byte = 2

    Private bytRegie_GleicheArtikelBeiKundeAnzeigen_AlleVorgaenge As Byte = 2 'Werte 0 = Meldungdialog hat keine prüfung 1 = Meldungsdialog hat prüfung 2 = Werte noch nicht geladen

    Private dblRegie_MultiVorgabe As Double = -1.0
    Private dblRegie_MultiListeVorgabe As Double = -1.0
    Private intRegie_GleicheArtikelAnzeigen As Integer = -1

    Protected objArtZuSchl As VorgabeInt = New VorgabeInt("Artikel_ZuschlagsMultiAuchFuerListe", 0, False)

#Region " ABA "
    ''' <summary>
    ''' Read from the registry on every access; when the value is missing, the CRLF-joined template
    ''' is returned, and its brace placeholders are returned as they are.
    ''' </summary>
    Public ReadOnly Property Regie_ABA_Outlook_EmailText As String
        Get
            Const Default_Wert As String = "Notizen: {Bemerkung}" & ControlChars.CrLf &
                                           "Baustellenadresse:" & ControlChars.CrLf &
                                           "{Name1}" & ControlChars.CrLf &
                                           "{Straße}" & ControlChars.CrLf &
                                           "{PLZ} {Ort}" & ControlChars.CrLf &
                                           "{Telefon}" & ControlChars.CrLf &
                                           "Rechnungadresse:" & ControlChars.CrLf &
                                           "{RECH_Name1}" & ControlChars.CrLf &
                                           "{RECH_Straße}" & ControlChars.CrLf &
                                           "{RECH_PLZ} {RECH_Ort}" & ControlChars.CrLf &
                                           "{RECH_Telefon}"
            Return Registry.RegistryStr.GetSetting(Registry.RegistrySection.Regie, "ABA_Outlook_EmailText", Default_Wert)
        End Get
    End Property


    ''' <summary>
    ''' Anzahl der Monteure, die aus einer Gruppe (Monteur bzw. Sachbearbeiter) als Verfügbare Monteure angezeigt werden.
    ''' <para></para>
    ''' Vorgabe ABA_MonteureAusGruppe.
    ''' <para></para>
    ''' Default 0.
    ''' </summary>
    Public ReadOnly Property Regie_ABA_MonteureAusGruppe As Integer
        Get
            ' Read from the Vorgabe table on each access rather than cached.
            Return VorgabeInt.GetVorgabewert("ABA_MonteureAusGruppe", 0)
        End Get
    End Property

    ''' <summary>
    ''' Anzahl der Leerzeilen nach den ABA/Plankopf/Anzahlung.
    ''' <para></para>
    ''' Default 0.
    ''' </summary>
    Public ReadOnly Property Regie_LeerzeilenImPaket As Integer
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "LeerzeilenImPaket", 0)
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The boolean registry properties below follow the same pattern: a stored integer is read each
    ''' time, and any nonzero value means True, so the default decides the result when the key is
    ''' missing.
    ''' </summary>
    Public ReadOnly Property Regie_ExterneBemerkungDrucken As Boolean
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "ExterneBemerkungDrucken", 0) <> 0
        End Get
    End Property

    Public ReadOnly Property Regie_BaustelleImmerDrucken As Boolean
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "BaustelleImmerDrucken", 0) <> 0
        End Get
    End Property

    Public ReadOnly Property Regie_RabatttextDrucken As Boolean
        Get
            ' Default 1, so rebate text is printed unless the key is explicitly set to 0.
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "RabatttextDrucken", 1) <> 0
        End Get
    End Property

    Public ReadOnly Property Regie_MengenEinheitExtraZeile As Boolean
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "MengenEinheitExtraZeile", 0) <> 0
        End Get
    End Property

    Public ReadOnly Property Regie_LieferscheintMitPreis As Boolean
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "LS_MitPreis", 0) <> 0
        End Get
    End Property
    Public ReadOnly Property Regie_TeilrechnungMitMwst As Boolean
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "TeilMitMwst", 0) <> 0
        End Get
    End Property
    Public ReadOnly Property Regie_LangTextAn As Boolean
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "LangTextAn", 0) <> 0
        End Get
    End Property
    Public ReadOnly Property Regie_AnzLeerZeilen As Integer
        Get
            ' Plain integer passthrough; with no stored value the result is 1.
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "AnzLeerZeilen", 1)
        End Get
    End Property
    Public ReadOnly Property Regie_NeuPositionieren As Integer
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "NeuPos", 1)
        End Get
    End Property
    Public ReadOnly Property Regie_Druckvorlage As Integer
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "Druckvorlage", 1)
        End Get
    End Property
    Public ReadOnly Property Regie_UebertraegeDrucken As Boolean
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "Uebertraege", 1) <> 0
        End Get
    End Property
    Public ReadOnly Property Regie_LangtextDrucken As Boolean
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "MitLangText", 0) <> 0
        End Get
    End Property
    Public ReadOnly Property Regie_BestellNrDrucken As Boolean
        Get
            ' Inverted test: the result is True only when BestellUnter is 0, so with the default
            ' of 1 the property is False; a stored 0 turns it True.
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "BestellUnter", 1) = 0
        End Get
    End Property
    Public ReadOnly Property Regie_MengenEinheitDrucken As Boolean
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "MengenEinheitDrucken", 0) <> 0
        End Get
    End Property
    Public ReadOnly Property Regie_VorgangUnter As Boolean
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "VorgangUnter", 0) <> 0
        End Get
    End Property
    Public ReadOnly Property Regie_PosWahlfrei As Boolean
        Get
            Return Registry.RegistryInt.GetSetting(Registry.RegistrySection.Regie, "PosWahlfrei", 0) <> 0
        End Get
    End Property

    Public ReadOnly Property Artikel_LagerEigenenHändlerBuchen As Boolean
        Get
            ' Uses the VorgabeInt created at field initialization for key
            ' Artikel_LagerEigenenHändlerBuchen and maps any nonzero value to True.
            Return objArtikel_EignenHändlerBuchen.Wert <> 0
        End Get
    End Property

    ''' <summary>
    ''' The path is DatenPfad, then Art, then the sanitized order number, then AblagePfadname, with
    ''' no separator added after DatenPfad, so DatenPfad must already end in a backslash. For
    ''' example, Art Regieauftrag with subfolder FILES\HL gives DatenPfad +
    ''' Regieauftrag\&lt;order&gt;\FILES\HL\. The folder is created when missing, and the result
    ''' always ends with a backslash.
    ''' </summary>
    Private Shared Function GetAuftragRegieDateiablagePfad(ByVal Art As String, ByVal AuftragNr As String, ByVal AblagePfadname As String) As String
        Dim O As String = App.ProgPfad.DatenPfad & Art & "\" & MakeValidDirName(AuftragNr) & "\" & AblagePfadname
        If Not IO.Directory.Exists(O) Then IO.Directory.CreateDirectory(O)
        Return O & "\"
    End Function

    ''' <summary>
    ''' Order variant: every Auftrag helper below goes through here with folder Projektauftrag and a
    ''' fixed subfolder name.
    ''' </summary>
    Public Shared Function GetAuftragDateiablagePfad(ByVal AuftragNr As String, ByVal AblagePfadname As String) As String
        Return GetAuftragRegieDateiablagePfad("Projektauftrag", AuftragNr, AblagePfadname)
    End Function

    ''' <summary>
    ''' Nested subfolder, so calling this also creates FILES and the order folder when they do not
    ''' exist yet.
    ''' </summary>
    Public Shared Function GetAuftragAufmaßBlattFilesPfad(ByVal AuftragNr As String) As String
        Return GetAuftragDateiablagePfad(AuftragNr, "FILES\Aufmaß")
    End Function


    Public Shared Function GetAuftragHeatinglabelFilesPfad(ByVal AuftragNr As String) As String
        Return GetAuftragDateiablagePfad(AuftragNr, "FILES\HL")
    End Function

    Public Shared Function GetAuftragFilesPfad(ByVal AuftragNr As String) As String
        Return GetAuftragDateiablagePfad(AuftragNr, "FILES")
    End Function

    Public Shared Function GetAuftragBilderPfad(ByVal AuftragNr As String) As String
        Return GetAuftragDateiablagePfad(AuftragNr, "BILDER")
    End Function

    ''' <summary>
    ''' Regie variant under folder Regieauftrag, using the same subfolder names as the order helpers
    ''' except Aufmaß.
    ''' </summary>
    Public Shared Function GetRegieDateiablagePfad(ByVal AuftragNr As String, ByVal AblagePfadname As String) As String
        Return GetAuftragRegieDateiablagePfad("Regieauftrag", AuftragNr, AblagePfadname)
    End Function
    Public Shared Function GetRegieHeatinglabelFilesPfad(ByVal AuftragNr As String) As String
        Return GetRegieDateiablagePfad(AuftragNr, "FILES\HL")
    End Function

    Public Shared Function GetRegieFilesPfad(ByVal AuftragNr As String) As String
        Return GetRegieDateiablagePfad(AuftragNr, "FILES")
    End Function

    Public Shared Function GetRegieBilderPfad(ByVal AuftragNr As String) As String
        Return GetRegieDateiablagePfad(AuftragNr, "BILDER")
    End Function

    ''' <summary>
    ''' Passes the global flag through on each access without storing it, so changes made in Globals
    ''' show up at once.
    ''' </summary>
    Public ReadOnly Property MemomeisterAktiv As Boolean
        Get
            Return App.Globals.MemoMeisterAktiv
        End Get
    End Property

    ''' <summary>
    ''' Same pass-through pattern as MemomeisterAktiv, reading the global flag on every access.
    ''' </summary>
    Public ReadOnly Property DigitaleProjektmappeAktiv As Boolean
        Get
            Return App.Globals.DigitaleProjektmappeAktiv
        End Get
    End Property

End Class
