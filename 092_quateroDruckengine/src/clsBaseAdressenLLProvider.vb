' Supplies the fields of one address to a print engine. The values come from an order-address row,
' a small-job address row, the master address row, a user-defined-fields row, or a collection of
' manually set values. Constructors, SetAdrNummer and SetAdrSuchname load the master and
' user-defined rows; callers may also attach objAuftragAdrRow or objRegieAdrRow directly. Text
' getters go through GetAdrFeld or GetAdrUserdefFeld, which pick a source from the rows that are
' set and from ManuelleWerteHabenVorrang. DruckVariablenDefinieren and DruckFelderDefinieren then
' push every property, under a dotted prefix, to the receiving interfaces. Option Compare Text
' makes the string comparisons here, such as the empty and "." checks, case-insensitive.
Option Compare Text
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Adr
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_Adr

Public Class clsBaseAdressenLLProvider
    ''' <summary>
    ''' Set by SetAdrNummer and SetAdrSuchname to the key that was loaded, or to 0/0 when their Try
    ''' block fails. AdrNummer also keys the telephone query and is passed to the address builder.
    ''' </summary>
    Public Overridable Property AdrGruppe As Byte
    Public Overridable Property AdrNummer As Integer
    ''' <summary>
    ''' When True, the getters look in objColManuelleWerte first and fall back to a row only when
    ''' the key is missing, because the Collection lookup throws. When False, a loaded row wins and
    ''' manual values are read only when no row is loaded at all.
    ''' </summary>
    Public Property ManuelleWerteHabenVorrang As Boolean = False

    'Adressdaten sind abhnegig: Das Abgeleitete Objekt referenziert kein objAdrRow und Addresse ist Nothing
    Protected objAdrUserDefRow As Quatero.Basis.DataSets.tblAdressenUserdef.AdressenUserdefRow
    ''' <summary>
    ''' Holds either a typed Adressen row from SetAdrNummer or a row of the joined ad-hoc query from
    ''' SetAdrSuchname, hence the plain DataRow type. The terms properties (Bonität to Stundenlohn)
    ''' read and write only this row.
    ''' </summary>
    Protected objAdrRow As System.Data.DataRow

    ''' <summary>
    ''' Public so a caller can attach an order-level or small-job address row. In GetAdrFeld this
    ''' row outranks objAdrRow, and objAuftragAdrRow is checked before objRegieAdrRow. Setting it
    ''' also changes which column Nummer uses and how VertretenDurch and zuHänden are read.
    ''' </summary>
    Public objAuftragAdrRow As Auftrag_AdrRow
    Public objRegieAdrRow As Kleinteil_AdrRow
    ''' <summary>
    ''' One connection per instance, opened and closed around each OpenDataset call; the connection
    ''' string is read when the instance is constructed.
    ''' </summary>
    Protected objCon As New SqlConnection(SqlConnect.GetConnectionString()) 'Verbindung für OpenDataset

    ''' <summary>
    ''' When non-empty, both Druck...Definieren methods also pass the text built by
    ''' AdresseAnschriftAufbauen under this name.
    ''' </summary>
    Public strZielAnschriftEmpfänger As String = "" 'Optional: Empfenger für die Generierte Anschrift

    ''' <summary>
    ''' Keyed by field name, with one value per key (see SetAdrFeld). Because SetAdrFeld takes a
    ''' String, Boolean and Date setters store their string conversions here.
    ''' </summary>
    Protected objColManuelleWerte As New Collection

    ''' <summary>
    ''' These two choose whether Nummer and Gruppe reach the print engine as text or as a number;
    ''' the two Druck methods apply the choice differently.
    ''' </summary>
    Public Property AdrNummerAlsText As Boolean = True
    Public Property GruppeAlsText As Boolean
    ''' <summary>
    ''' Makes MakeTelefonTab run its query at most once per instance. SetAdrNummer does not reset
    ''' it, so the lists stay those of the number current at the first read.
    ''' </summary>
    Private blnListeAufgebaut As Boolean = False

    Private strListeTelefonBezeichnungen As String
    Private strListeTelefonTelefonnummern As String
    Public strVertretenDurch As String
    ''' <summary>
    ''' Builds two parallel CRLF-separated lists, one line per telephone row in ZeilenNr order, so
    ''' line n of each list belongs together. Rows where both columns are empty are skipped.
    ''' Example: ("Büro","123"), ("",""), ("Mobil","") give "Büro" CRLF "Mobil" CRLF and "123" CRLF
    ''' CRLF. The query is fixed to AdrGruppe=1 and uses the current AdrNummer.
    ''' </summary>
    Private Sub MakeTelefonTab()
        If blnListeAufgebaut Then
            Exit Sub
        End If
        ' The flag is set before the query runs, so if the query throws, later reads do not retry
        ' and both lists remain Nothing.
        blnListeAufgebaut = True
        Dim bezs As String = ""
        Dim tels As String = ""
        Dim strSql As String = "SELECT Bezeichnung, Telefon FROM AdressenTelefonview WHERE AdrGruppe=1 AND AdrNummer=" & AdrNummer & " ORDER BY ZeilenNr"
        Dim dst As DataSet = OpenDataset(strSql)
        For Each dr As System.Data.DataRow In dst.Tables(0).Rows
            ' A line is kept when either column has text, which keeps both lists the same length.
            If dr("Bezeichnung").ToString <> "" OrElse dr("Telefon").ToString <> "" Then
                bezs &= dr("Bezeichnung").ToString & vbCrLf
                tels = tels & dr("Telefon") & vbCrLf
            End If
        Next
        strListeTelefonBezeichnungen = bezs
        strListeTelefonTelefonnummern = tels
    End Sub
    ''' <summary>
    ''' Reading either list property builds both lists, whichever property is read first.
    ''' </summary>
    Public ReadOnly Property ListeTelefonBezeichnungen As String
        Get
            MakeTelefonTab()
            ListeTelefonBezeichnungen = strListeTelefonBezeichnungen
        End Get
    End Property
    Public ReadOnly Property ListeTelefonTelefonnummern As String
        Get
            MakeTelefonTab()
            ListeTelefonTelefonnummern = strListeTelefonTelefonnummern
        End Get
    End Property
    ''' <summary>
    ''' Opens the shared connection, runs the command and returns a copy of the result, then closes
    ''' the connection. Open throws if objCon is already open, so calls must not nest.
    ''' </summary>
    Public Function OpenDataset(ByVal SQLCommand As String) As DataSet
        objCon.Open()
        OpenDataset = SqlConnect.OpenDataset(objCon, SQLCommand).Copy
        objCon.Close()
    End Function

#Region "*** Felddaten der Adressdaten ***"
    ''' <summary>
    ''' Each text property here reads through GetAdrFeld but writes only to objColManuelleWerte. A
    ''' setter therefore changes what its getter returns only when ManuelleWerteHabenVorrang is True
    ''' or no row is loaded.
    ''' </summary>
    Public Overridable Property Anrede() As String
        Get
            Anrede = GetAdrFeld("Anrede")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Anrede", Value)
        End Set
    End Property

    Public Overridable Property BankKontoNummer() As String
        Get
            BankKontoNummer = GetAdrFeld("BankkontoNummer")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("BankkontoNummer", Value)
        End Set
    End Property

    Public Overridable Property Bankname() As String
        Get
            Bankname = GetAdrFeld("Bankname")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Bankname", Value)
        End Set
    End Property

    Public Overridable Property Bankeinzug() As Boolean
        Get
            ' Reads column "Bankeinzung" with default "0" as an integer. A NULL column gives "0",
            ' and CBool("0") is False; a stored 1 gives "1", which is True.
            Bankeinzug = CBool(GetAdrFeld("Bankeinzung", "0", True))
        End Get
        Set(ByVal Value As Boolean)
            SetAdrFeld("Bankeinzung", Value)
        End Set
    End Property
    Public Overridable Property BankeinzugNurWartungsrechnung() As Boolean
        Get
            ' Same pattern as Bankeinzug: a NULL or missing value falls back to "0", which gives
            ' False.
            BankeinzugNurWartungsrechnung = CBool(GetAdrFeld("BankeinzugNurWartungsrechnung", "0", True))
        End Get
        Set(ByVal Value As Boolean)
            SetAdrFeld("BankeinzugNurWartungsrechnung", Value)
        End Set
    End Property
    Public Overridable Property Bearbeiter() As String
        Get
            Bearbeiter = GetAdrFeld("Bearbeiter")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Bearbeiter", Value)
        End Set
    End Property

    Public Overridable Property BLZ() As String
        Get
            BLZ = GetAdrFeld("BLZ")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("BLZ", Value)
        End Set
    End Property

    Public Overridable Property Briefanrede() As String
        Get
            Briefanrede = GetAdrFeld("Briefanrede")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Briefanrede", Value)
        End Set
    End Property

    Public Overridable Property eMail() As String
        Get
            eMail = GetAdrFeld("eMail")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("eMail", Value)
        End Set
    End Property

    Public Overridable Property Fax() As String
        Get
            Fax = GetAdrFeld("Fax")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Fax", Value)
        End Set
    End Property

    Public Overridable Property FibuKontonummer() As String
        Get
            FibuKontonummer = GetAdrFeld("FibuKontoNummer")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("FibuKontoNummer", Value)
        End Set
    End Property

    Public Overridable Property GegenKonto() As String
        Get
            GegenKonto = GetAdrFeld("Gegenkonto")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Gegenkonto", Value)
        End Set
    End Property
    ''' <summary>
    ''' A function rather than a property. An empty field yields 1, converted to the String "1".
    ''' Otherwise it returns the field text unchanged, which the callers pass through CDbl when
    ''' GruppeAlsText is False, so that text must then be numeric.
    ''' </summary>
    Public Overridable Function Gruppe() As String
        If GetAdrFeld("Gruppe") = "" Then
            Gruppe = 1
        Else
            Gruppe = GetAdrFeld("Gruppe")
        End If
    End Function

    Public Overridable Property Handy() As String
        Get
            Handy = GetAdrFeld("Handy")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Handy", Value)
        End Set
    End Property

    Public Overridable Property Land() As String
        Get
            Land = GetAdrFeld("Land")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Land", Value)
        End Set
    End Property
    ''' <summary>
    ''' Looks up the designation for the Land code in Länderbezeichnungen, doubling quotes in the
    ''' code, and takes the first row. No match or any error gives "". The query runs on every call,
    ''' including each time the Druck methods and AdresseAnschriftAufbauen read it.
    ''' </summary>
    Public Function LandBezeichnung() As String
        Try
            Dim tblBez As DataSet = OpenDataset("SELECT Bezeichnung FROM Länderbezeichnungen WHERE LKZ='" & Replace(Land, "'", "''") & "'")
            If tblBez.Tables(0).Rows.Count > 0 Then
                LandBezeichnung = tblBez.Tables(0).Rows(0).Item("Bezeichnung")
            Else
                LandBezeichnung = ""
            End If
        Catch ex As Exception
            LandBezeichnung = ""
        End Try
    End Function

    Public Overridable Property Name1() As String
        Get
            Name1 = GetAdrFeld("Name1")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Name1", Value)
        End Set
    End Property

    Public Overridable Property Name2() As String
        Get
            Name2 = GetAdrFeld("Name2")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Name2", Value)
        End Set
    End Property

    Public Overridable Property Name3() As String
        Get
            Name3 = GetAdrFeld("Name3")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Name3", Value)
        End Set
    End Property
    ''' <summary>
    ''' Order-address rows keep the number in column AdrNummer; every other source uses Nummer. The
    ''' default "0" means a missing value converts to 0 rather than failing the String-to-Integer
    ''' conversion.
    ''' </summary>
    Public Overridable Property Nummer() As Integer
        Get
            If Not IsNothing(objAuftragAdrRow) Then
                Nummer = GetAdrFeld("AdrNummer", "0")
            Else
                Nummer = GetAdrFeld("Nummer", "0")
            End If
        End Get
        Set(ByVal Value As Integer)
            ' The setter chooses its key the same way as the getter, so a manual value is found
            ' again under the matching name.
            If Not (objAuftragAdrRow Is Nothing) Then
                SetAdrFeld("AdrNummer", Value)
            Else
                SetAdrFeld("Nummer", Value)
            End If
        End Set
    End Property

    Public Overridable Property Ort() As String
        Get
            Ort = GetAdrFeld("Ort")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Ort", Value)
        End Set
    End Property

    Public Overridable Property PLZ() As String
        Get
            PLZ = GetAdrFeld("PLZ")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("PLZ", Value)
        End Set
    End Property

    Public Overridable Property Straße() As String
        Get
            Straße = GetAdrFeld("Straße")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Straße", Value)
        End Set
    End Property

    Public Overridable Property Suchname() As String
        Get
            Suchname = GetAdrFeld("Suchname")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Suchname", Value)
        End Set
    End Property

    Public Overridable Property Telefon() As String
        Get
            Telefon = GetAdrFeld("Telefon")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Telefon", Value)
        End Set
    End Property
    Public Overridable Property BIC() As String
        Get
            BIC = GetAdrFeld("BIC")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("BIC", Value)
        End Set
    End Property
    Public Overridable Property IBAN() As String
        Get
            IBAN = GetAdrFeld("IBAN")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("IBAN", Value)
        End Set
    End Property
    Public Overridable Property UStIdNr() As String
        Get
            UStIdNr = GetAdrFeld("UStIdNr")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("UStIdNr", Value)
        End Set
    End Property
    Public Overridable Property Mandatsnummer() As String
        Get
            Mandatsnummer = GetAdrFeld("Mandatsnummer")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Mandatsnummer", Value)
        End Set
    End Property
    ''' <summary>
    ''' An empty field returns #12/31/1899#; otherwise the text is converted to Date implicitly
    ''' using the current culture. The setter stores the Date's string form, which the getter
    ''' converts back.
    ''' </summary>
    Public Overridable Property MandatsDatum() As Date
        Get
            If GetAdrFeld("MandatsDatum") = "" Then
                MandatsDatum = #12/31/1899#
            Else
                MandatsDatum = GetAdrFeld("MandatsDatum")
            End If
        End Get
        Set(ByVal Value As Date)
            SetAdrFeld("MandatsDatum", Value)
        End Set
    End Property
    Public Overridable Property GläubigerIDLieferant() As String
        Get
            GläubigerIDLieferant = GetAdrFeld("GläubigerIDLieferant")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("GläubigerIDLieferant", Value)
        End Set
    End Property
    ''' <summary>
    ''' Userdef getters read from objAdrUserDefRow through GetAdrUserdefFeld, but the setters go
    ''' through SetAdrFeld. Both paths share objColManuelleWerte, so a set value appears under the
    ''' same precedence rules. Column names are Userdef1 to Userdef12, without a leading zero.
    ''' </summary>
    Public Overridable Property Userdef01() As String
        Get
            Userdef01 = GetAdrUserdefFeld("Userdef1")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef1", Value)
        End Set
    End Property

    Public Overridable Property Userdef02() As String
        Get
            Userdef02 = GetAdrUserdefFeld("Userdef2")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef2", Value)
        End Set
    End Property


    Public Overridable Property UserDef03() As String
        Get
            UserDef03 = GetAdrUserdefFeld("Userdef3")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef3", Value)
        End Set
    End Property

    Public Overridable Property UserDef04() As String
        Get
            UserDef04 = GetAdrUserdefFeld("Userdef4")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef4", Value)
        End Set
    End Property

    Public Overridable Property UserDef05() As String
        Get
            UserDef05 = GetAdrUserdefFeld("Userdef5")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef5", Value)
        End Set
    End Property

    Public Overridable Property UserDef06() As String
        Get
            UserDef06 = GetAdrUserdefFeld("Userdef6")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef6", Value)
        End Set
    End Property

    Public Overridable Property UserDef07() As String
        Get
            UserDef07 = GetAdrUserdefFeld("Userdef7")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef7", Value)
        End Set
    End Property

    Public Overridable Property UserDef08() As String
        Get
            UserDef08 = GetAdrUserdefFeld("Userdef8")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef8", Value)
        End Set
    End Property

    Public Overridable Property UserDef09() As String
        Get
            UserDef09 = GetAdrUserdefFeld("Userdef9")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef9", Value)
        End Set
    End Property

    Public Overridable Property UserDef10() As String
        Get
            UserDef10 = GetAdrUserdefFeld("Userdef10")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef10", Value)
        End Set
    End Property

    Public Overridable Property UserDef11() As String
        Get
            UserDef11 = GetAdrUserdefFeld("Userdef11")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef11", Value)
        End Set
    End Property

    Public Overridable Property UserDef12() As String
        Get
            UserDef12 = GetAdrUserdefFeld("Userdef12")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Userdef12", Value)
        End Set
    End Property

    Public Overridable Property ExterneBemerkung() As String
        Get
            ' ExterneBemerkung maps to column SonderBemerkung, and InterneBemerkung below maps to
            ' Bemerkung.
            ExterneBemerkung = GetAdrFeld("SonderBemerkung")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("SonderBemerkung", Value)
        End Set
    End Property
    Public Overridable Property InterneBemerkung() As String
        Get
            InterneBemerkung = GetAdrFeld("Bemerkung")
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("Bemerkung", Value)
        End Set
    End Property

    ''' <summary>
    ''' With an order row attached, returns the public strVertretenDurch field that the caller sets,
    ''' not a row value. A value stored by the setter is then ignored by this getter.
    ''' </summary>
    Public Overridable Property VertretenDurch() As String
        Get
            If Not objAuftragAdrRow Is Nothing Then
                VertretenDurch = strVertretenDurch
            Else
                VertretenDurch = GetAdrFeld("VertretenDurch")
            End If
        End Get
        Set(ByVal Value As String)
            SetAdrFeld("VertretenDurch", Value)
        End Set
    End Property

    ''' <summary>
    ''' Reads the typed zuHänden column straight from whichever special row is attached, bypassing
    ''' GetAdrFeld and manual precedence. The setter writes that row and also the manual collection,
    ''' so the value is still available when no special row is present.
    ''' </summary>
    Public Overridable Property zuHänden() As String
        Get
            If Not (objAuftragAdrRow Is Nothing) Then
                zuHänden = objAuftragAdrRow.zuHänden
            ElseIf Not objRegieAdrRow Is Nothing Then
                zuHänden = objRegieAdrRow.zuHänden
            Else
                zuHänden = GetAdrFeld("zuHänden")
            End If
        End Get
        Set(ByVal Value As String)
            If Not (objAuftragAdrRow Is Nothing) Then
                objAuftragAdrRow.zuHänden = Value
            ElseIf Not objRegieAdrRow Is Nothing Then
                objRegieAdrRow.zuHänden = Value
            End If
            SetAdrFeld("zuHänden", Value)
        End Set
    End Property

    ''' <summary>
    ''' The terms properties from here to Stundenlohn use only objAdrRow, ignoring special rows and
    ''' manual values. Without a master row the getters return 0 or False, and the setters do
    ''' nothing.
    ''' </summary>
    Public Overridable Property Bonität() As Byte
        Get
            If Not objAdrRow Is Nothing Then
                Bonität = UtilInt.NZ(objAdrRow("Bonität"), 0)
            Else
                Bonität = 0
            End If
        End Get
        Set(ByVal Value As Byte)
            If Not objAdrRow Is Nothing Then
                objAdrRow("Bonität") = Value
            End If
        End Set
    End Property
    Public Overridable Property Rabatt() As Double
        Get
            If Not objAdrRow Is Nothing Then
                Rabatt = UtilDouble.NZ(objAdrRow("Rabatt"))
            Else
                Rabatt = 0
            End If
        End Get
        Set(ByVal Value As Double)
            If Not objAdrRow Is Nothing Then
                objAdrRow("Rabatt") = Value
            End If
        End Set
    End Property
    Public Overridable Property Zahlungsfrist() As Short
        Get
            If Not objAdrRow Is Nothing Then
                Zahlungsfrist = UtilInt.NZ(objAdrRow("Zahlungsfrist"))
            Else
                Zahlungsfrist = 0
            End If
        End Get
        Set(ByVal Value As Short)
            If Not objAdrRow Is Nothing Then
                objAdrRow("Zahlungsfrist") = Value
            End If
        End Set
    End Property

    Public Overridable Property Skontofrist() As Short
        Get
            If Not objAdrRow Is Nothing Then
                Skontofrist = UtilInt.NZ(objAdrRow("Skontofrist"))
            Else
                Skontofrist = 0
            End If
        End Get
        Set(ByVal Value As Short)
            If Not objAdrRow Is Nothing Then
                objAdrRow("Skontofrist") = Value
            End If
        End Set
    End Property

    Public Overridable Property Skonto() As Double
        Get
            If Not objAdrRow Is Nothing Then
                Skonto = UtilDouble.NZ(objAdrRow("Skonto"))
            Else
                Skonto = 0
            End If
        End Get
        Set(ByVal Value As Double)
            If Not objAdrRow Is Nothing Then
                objAdrRow("Skonto") = Value
            End If
        End Set
    End Property

    Public Overridable Property Regie_Zahlungsfrist() As Short
        Get
            If Not objAdrRow Is Nothing Then
                Regie_Zahlungsfrist = UtilInt.NZ(objAdrRow("Regie_Zahlungsfrist"))
            Else
                Regie_Zahlungsfrist = 0
            End If
        End Get
        Set(ByVal Value As Short)
            If Not objAdrRow Is Nothing Then
                objAdrRow("Regie_Zahlungsfrist") = Value
            End If
        End Set
    End Property

    Public Overridable Property Regie_Skontofrist() As Short
        Get
            If Not objAdrRow Is Nothing Then
                Regie_Skontofrist = UtilInt.NZ(objAdrRow("Regie_Skontofrist"))
            Else
                Regie_Skontofrist = 0
            End If
        End Get
        Set(ByVal Value As Short)
            If Not objAdrRow Is Nothing Then
                objAdrRow("Regie_Skontofrist") = Value
            End If
        End Set
    End Property
    Public Overridable Property Regie_Skonto() As Double
        Get
            If Not objAdrRow Is Nothing Then
                Regie_Skonto = UtilDouble.NZ(objAdrRow("Regie_Skonto"), 0)
            Else
                Regie_Skonto = 0
            End If
        End Get
        Set(ByVal Value As Double)
            If Not objAdrRow Is Nothing Then
                objAdrRow("Regie_Skonto") = Value
            End If
        End Set
    End Property
    Public Overridable Property Mahnen() As Boolean
        Get
            If Not objAdrRow Is Nothing Then
                ' Unlike its neighbours, this getter converts the column value directly, with no
                ' NZ call.
                Mahnen = objAdrRow("Mahnen")
            Else
                Mahnen = False
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Not objAdrRow Is Nothing Then
                objAdrRow("Mahnen") = Value
            End If
        End Set
    End Property

    Public Overridable Property Preisgruppe() As String
        Get
            If Not objAdrRow Is Nothing Then
                Preisgruppe = UtilString.NZ(objAdrRow("PreisGruppe"))
            Else
                ' With no master row, the numeric 0 is returned as the String "0".
                Preisgruppe = 0
            End If
        End Get
        Set(ByVal Value As String)
            If Not objAdrRow Is Nothing Then
                objAdrRow("PreisGruppe") = Value
            End If
        End Set
    End Property

    Public Overridable Property Stundenlohn() As Double
        Get
            If Not objAdrRow Is Nothing Then
                Stundenlohn = UtilDouble.NZ(objAdrRow("Stundenlohn"))
            Else
                Stundenlohn = 0
            End If
        End Get
        Set(ByVal Value As Double)
            If Not objAdrRow Is Nothing Then
                objAdrRow("Stundenlohn") = Value
            End If
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Replace-or-add: Collection.Add throws on a duplicate key, so any existing entry is removed
    ''' first, and a missing key's error is swallowed. The Add sits in Finally so it runs even when
    ''' Remove fails. Example: SetAdrFeld("Ort","Bonn") then SetAdrFeld("Ort","Köln") leaves only
    ''' "Köln".
    ''' </summary>
    Protected Sub SetAdrFeld(Name As String, Wert As String)
        Try
            Try
                objColManuelleWerte.Remove(Name)
            Catch ex As Exception
            End Try
        Finally
            objColManuelleWerte.Add(Wert, Name)
        End Try
    End Sub

    ''' <summary>
    ''' Picks one source by priority: the order row, else the small-job row, else the master row,
    ''' else only the manual collection. In the two special-row branches, a missing column falls
    ''' back to objAdrRow. A NULL column returns "" for text, or DefaultWert (or 0) when ReturnAsInt
    ''' is set. Exceptions are swallowed and lead to DefaultWert. With ReturnAsInt, the Integer
    ''' result comes back as a String, for example 1 becomes "1".
    ''' </summary>
    Protected Overridable Function GetAdrFeld(Feldname As String, Optional DefaultWert As String = "", Optional ReturnAsInt As Boolean = False) As String

        If Not IsNothing(objAuftragAdrRow) Then
            Try
                ' Manual value first. If the key is absent, the lookup throws and the special row
                ' is read; if that also throws, control falls through to DefaultWert.
                If ManuelleWerteHabenVorrang Then
                    Try
                        If ReturnAsInt Then
                            Return CInt(objColManuelleWerte(Feldname))
                        Else
                            Return objColManuelleWerte(Feldname)
                        End If
                    Catch ex As Exception
                        Try
                            Return objAuftragAdrRow(Feldname).ToString
                        Catch ex2 As Exception
                        End Try
                    End Try
                Else
                    ' Decides between the special row and the master-row fallback. If the column
                    ' exists in neither row, DefaultWert is returned.
                    If objAuftragAdrRow.Table.Columns.Contains(Feldname) Then
                        If Not IsDBNull(objAuftragAdrRow(Feldname)) Then
                            If ReturnAsInt Then
                                Return CInt(objAuftragAdrRow(Feldname))
                            Else
                                Return objAuftragAdrRow(Feldname).ToString
                            End If
                        Else
                            If ReturnAsInt Then
                                If DefaultWert <> "" Then
                                    Return CInt(DefaultWert)
                                Else
                                    Return 0
                                End If
                            Else
                                Return ""
                            End If
                        End If
                    Else
                        If Not objAdrRow Is Nothing Then
                            If objAdrRow.Table.Columns.Contains(Feldname) Then
                                ' A DBNull value in the master row yields "" here, because
                                ' DBNull.ToString returns an empty string.
                                Return objAdrRow(Feldname).ToString
                            End If
                        End If
                    End If
                End If
            Catch
            End Try
        ElseIf Not objRegieAdrRow Is Nothing Then
            ' Same rules as the order-row branch above, applied to the small-job row.
            Try
                If ManuelleWerteHabenVorrang Then
                    Try
                        If ReturnAsInt Then
                            Return CInt(objColManuelleWerte(Feldname))
                        Else
                            Return objColManuelleWerte(Feldname)
                        End If
                    Catch ex As Exception
                        Try
                            Return objRegieAdrRow(Feldname).ToString
                        Catch ex2 As Exception
                        End Try
                    End Try
                Else
                    If objRegieAdrRow.Table.Columns.Contains(Feldname) Then
                        If Not IsDBNull(objRegieAdrRow(Feldname)) Then
                            If ReturnAsInt Then
                                Return CInt(objRegieAdrRow(Feldname))
                            Else
                                Return objRegieAdrRow(Feldname).ToString
                            End If
                        Else
                            If ReturnAsInt Then
                                If DefaultWert <> "" Then
                                    Return CInt(DefaultWert)
                                Else
                                    Return 0
                                End If
                            Else
                                Return ""
                            End If
                        End If
                    Else
                        If Not objAdrRow Is Nothing Then
                            If objAdrRow.Table.Columns.Contains(Feldname) Then
                                Return objAdrRow(Feldname).ToString
                            End If
                        End If
                    End If
                End If
            Catch
            End Try
        ElseIf Not (objAdrRow Is Nothing) Then
            ' Master row only. A missing column throws and is caught, giving DefaultWert, as does
            ' a NULL value. Unlike the special-row branches, a NULL here never returns "".
            Try
                If ManuelleWerteHabenVorrang Then
                    Try
                        If ReturnAsInt Then
                            Return CInt(objColManuelleWerte(Feldname))
                        Else
                            Return objColManuelleWerte(Feldname)
                        End If
                    Catch eCollValue As Exception
                        Try
                            If Not IsDBNull(objAdrRow(Feldname)) Then
                                Return objAdrRow(Feldname).ToString
                            End If
                        Catch eDbTableValue As Exception
                        End Try
                    End Try
                Else
                    If Not IsDBNull(objAdrRow(Feldname)) Then
                        If ReturnAsInt Then
                            Return CInt(objAdrRow(Feldname))
                        Else
                            Return objAdrRow(Feldname).ToString
                        End If
                    End If
                End If
            Catch
            End Try
        Else
            ' No row loaded: only manual values count, whatever ManuelleWerteHabenVorrang says,
            ' and ReturnAsInt is not applied.
            Try
                If (objColManuelleWerte.Contains(Feldname)) Then
                    Return objColManuelleWerte(Feldname)
                End If
            Catch
            End Try
        End If
        ' Reached whenever no branch returned a value, including after any swallowed exception.
        Return DefaultWert
    End Function
    ''' <summary>
    ''' Same pattern as GetAdrFeld for the user-defined row, but without a DBNull check. A NULL
    ''' yields "" as text, while CInt on DBNull throws and ends in DefaultWert. With no user-defined
    ''' row, only manual values are read.
    ''' </summary>
    Protected Overridable Function GetAdrUserdefFeld(Feldname As String, Optional DefaultWert As String = "", Optional ReturnAsInt As Boolean = False) As String

        If Not IsNothing(objAdrUserDefRow) Then
            Try
                If ManuelleWerteHabenVorrang Then
                    Try
                        If ReturnAsInt Then
                            Return CInt(objColManuelleWerte(Feldname))
                        Else
                            Return objColManuelleWerte(Feldname)
                        End If
                    Catch ex As Exception
                        Return objAdrUserDefRow(Feldname).ToString
                    End Try
                ElseIf ReturnAsInt Then
                    Return CInt(objAdrUserDefRow(Feldname))
                Else
                    Return objAdrUserDefRow(Feldname).ToString
                End If
            Catch
            End Try
        Else
            Try
                If (objColManuelleWerte.Contains(Feldname)) Then
                    Return objColManuelleWerte(Feldname)
                End If
            Catch
            End Try
        End If
        Return DefaultWert
    End Function
    ''' <summary>
    ''' Used by the single-prefix overload of DruckVariablenDefinieren below.
    ''' </summary>
    Public Property Prefix As String
    ''' <summary>
    ''' Forwards the stored Prefix with the default of passing values both with and without the
    ''' prefix.
    ''' </summary>
    Public Overridable Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As quatero.Druckengine.Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)
        'Shortcut mit Prefix
        DruckVariablenDefinieren(Prefix, DatenEmpfänger, DesignModus)
    End Sub

    ''' <summary>
    ''' Runs up to two passes. Pass 1 uses the dotted prefix, "[...]" placeholder text and flags
    ''' True; pass 2 runs only when AuchOhnePrefixÜbergeben is set and uses an empty prefix, "{...}"
    ''' and flags False. Example: Prefix "Kunde" gives "Kunde.Anrede" with "[Kunde.Anrede]", then
    ''' "Anrede" with "{Anrede}". Each getter runs once per pass, so the lookup queries run twice.
    ''' </summary>
    Public Sub DruckVariablenDefinieren(Prefix As String, ByVal DatenEmpfänger As quatero.Druckengine.Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean, Optional AuchOhnePrefixÜbergeben As Boolean = True)
        Dim LBE As String = "["
        Dim RBE As String = "]"
        ' IIf returns Object, which is converted to the loop's upper bound of 2 or 1.
        For i As Integer = 1 To IIf(AuchOhnePrefixÜbergeben, 2, 1)
            If i = 2 Then
                Prefix = ""
                LBE = "{"
                RBE = "}"
            Else
                ' The prefix is normalised only in pass 1: "Kunde" becomes "Kunde.", "Kunde."
                ' stays as it is, and an empty or Nothing prefix becomes ".". The
                ' IBAN-to-MandatsDatum group is sent only in this pass, so no unprefixed versions
                ' of it exist.
                If Right(Prefix, 1) <> "." Then Prefix = Prefix & "."
                DatenEmpfänger.SetVariable(Prefix & "IBAN", IBAN, LBE & Prefix & "IBAN" & RBE, i = 1, i = 1, False)
                DatenEmpfänger.SetVariable(Prefix & "GläubigerIDLieferant", GläubigerIDLieferant, LBE & Prefix & "GläubigerIDLieferant" & RBE, i = 1, i = 1, False)
                DatenEmpfänger.SetVariable(Prefix & "BIC", BIC, LBE & Prefix & "BIC" & RBE, i = 1, i = 1, False)
                DatenEmpfänger.SetVariable(Prefix & "Mandatsnummer", Mandatsnummer, LBE & Prefix & "Mandatsnummer" & RBE, i = 1, i = 1, False)
                DatenEmpfänger.SetVariable(Prefix & "UStIdNr", UStIdNr, LBE & Prefix & "UStIdNr" & RBE, i = 1, i = 1, False)
                DatenEmpfänger.SetVariable(Prefix & "MandatsDatum", MandatsDatum, LBE & Prefix & "MandatsDatum" & RBE, i = 1, i = 1, False)
            End If
            'Level 1
            DatenEmpfänger.SetVariable(Prefix & "Anrede", Anrede, LBE & Prefix & "Anrede" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "BankKontoNummer", BankKontoNummer, LBE & Prefix & "BankKontoNummer" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "Bankname", Bankname, LBE & Prefix & "Bankname" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "Bearbeiter", Bearbeiter, LBE & Prefix & "Bearbeiter" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "BLZ", BLZ, LBE & Prefix & "BLZ" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "Briefanrede", Briefanrede, LBE & Prefix & "Briefanrede" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "eMail", eMail, LBE & Prefix & "eMail" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "ExterneBemerkung", ExterneBemerkung, LBE & Prefix & "ExterneBemerkung" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "Fax", Fax, LBE & Prefix & "Fax" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "FibuKontonummer", FibuKontonummer, LBE & Prefix & "FibuKontonummer" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "GegenKonto", GegenKonto, LBE & Prefix & "GegenKonto" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "Handy", Handy, LBE & Prefix & "Handy" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "InterneBemerkung", InterneBemerkung, LBE & Prefix & "InterneBemerkung" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "Land", Land, LBE & Prefix & "Land" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "LandBezeichnung", LandBezeichnung, LBE & Prefix & "LandBezeichnung" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "Name1", Name1, LBE & Prefix & "Name1" & RBE, i = 1, i = 1, i = 1)
            DatenEmpfänger.SetVariable(Prefix & "Name2", Name2, LBE & Prefix & "Name2" & RBE, i = 1, i = 1, i = 1)
            DatenEmpfänger.SetVariable(Prefix & "Name3", Name3, LBE & Prefix & "Name3" & RBE, i = 1, i = 1, False)
            ' When GruppeAlsText is False, CDbl needs Gruppe() to be numeric text; the empty case
            ' is covered, since it becomes "1".
            If GruppeAlsText Then
                DatenEmpfänger.SetVariable(Prefix & "Gruppe", Gruppe(), LBE & Prefix & "Gruppe" & RBE, i = 1, i = 1, False)
            Else
                DatenEmpfänger.SetVariable(Prefix & "Gruppe", CDbl(Gruppe()), LBE & Prefix & "Gruppe" & RBE, i = 1, i = 1, False)
            End If
            ' Text mode passes CStr of the number; otherwise the Integer itself is passed.
            If AdrNummerAlsText Then
                DatenEmpfänger.SetVariable(Prefix & "Nummer", CStr(Nummer), LBE & Prefix & "Nummer" & RBE, i = 1, i = 1, True)
            Else
                DatenEmpfänger.SetVariable(Prefix & "Nummer", Nummer, LBE & Prefix & "Nummer" & RBE, i = 1, i = 1, True)
            End If
            DatenEmpfänger.SetVariable(Prefix & "Ort", Ort, LBE & Prefix & "Ort" & RBE, i = 1, i = 1, i = 1)
            DatenEmpfänger.SetVariable(Prefix & "PLZ", PLZ, LBE & Prefix & "PLZ" & RBE, i = 1, i = 1, i = 1)
            DatenEmpfänger.SetVariable(Prefix & "Straße", Straße, LBE & Prefix & "Straße" & RBE, i = 1, i = 1, i = 1)
            DatenEmpfänger.SetVariable(Prefix & "Suchname", Suchname, LBE & Prefix & "Suchname" & RBE, i = 1, i = 1, i = 1)
            DatenEmpfänger.SetVariable(Prefix & "Telefon", Telefon, LBE & Prefix & "Telefon" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "Userdef01", Userdef01, LBE & Prefix & "Userdef01" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "Userdef02", Userdef02, LBE & Prefix & "Userdef02" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "Userdef03", UserDef03, LBE & Prefix & "Userdef03" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "UserDef04", UserDef04, LBE & Prefix & "Userdef04" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "UserDef05", UserDef05, LBE & Prefix & "Userdef05" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "UserDef06", UserDef06, LBE & Prefix & "Userdef06" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "UserDef07", UserDef07, LBE & Prefix & "Userdef07" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "UserDef08", UserDef08, LBE & Prefix & "Userdef08" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "UserDef09", UserDef09, LBE & Prefix & "Userdef09" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "UserDef10", UserDef10, LBE & Prefix & "Userdef10" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "UserDef11", UserDef11, LBE & Prefix & "Userdef11" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "UserDef12", UserDef12, LBE & Prefix & "Userdef12" & RBE, i = 1, i = 1, True)
            DatenEmpfänger.SetVariable(Prefix & "VertretenDurch", VertretenDurch, LBE & Prefix & "VertretenDurch" & RBE, i = 1, i = 1, False)
            DatenEmpfänger.SetVariable(Prefix & "zuHänden", zuHänden, LBE & Prefix & "zuHänden" & RBE, i = 1, i = 1, False)

            ' The telephone lists go out in both passes without placeholder text and with flags
            ' False. The first read here triggers the one-time query.
            DatenEmpfänger.SetVariable(Prefix & "UserTelefonBezeichnungen", ListeTelefonBezeichnungen, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "UserTelefonNummern", ListeTelefonTelefonnummern, "", False, False)

            ' Unprefixed legacy names, sent only in pass 2. Legacy "Bemerkung" receives
            ' ExterneBemerkung (column SonderBemerkung) and "Sonderbemerkung" receives
            ' InterneBemerkung (column Bemerkung). Byte and Short values are widened with CInt.
            If i = 2 Then
                'für Rückwärstkompatibilität:
                DatenEmpfänger.SetVariable("Bemerkung", ExterneBemerkung, "{Bemerkung}", False, False)
                DatenEmpfänger.SetVariable("Sonderbemerkung", InterneBemerkung, "{Sonderbemerkung}", False, False)
                DatenEmpfänger.SetVariable("Kontoinhaber", Suchname, "{Kontoinhaber}", False, False)
                DatenEmpfänger.SetVariable("Bankeinzug", Bankeinzug, "{Bankeinzug}", False, False)
                DatenEmpfänger.SetVariable("Bonität", CInt(Bonität), "{Bonität}", False, False)
                DatenEmpfänger.SetVariable("Rabatt", Rabatt, "{Rabatt}", False, False)
                DatenEmpfänger.SetVariable("Zahlungsfrist", CInt(Zahlungsfrist), "{Zahlungsfrist}", False, False)
                DatenEmpfänger.SetVariable("Skonto", Skonto, "{Skonto}", False, False)
                DatenEmpfänger.SetVariable("Skontofrist", CInt(Skontofrist), "{Skontofrist}", False, False)
                DatenEmpfänger.SetVariable("Regie_Zahlungsfrist", CInt(Regie_Zahlungsfrist), "{Regie_Zahlungsfrist}", False, False)
                DatenEmpfänger.SetVariable("Regie_Skontofrist", CInt(Regie_Skontofrist), "{Regie_Skontofrist}", False, False)
                DatenEmpfänger.SetVariable("Regie_Skonto", Regie_Skonto, "{Regie_Skonto}", False, False)
                DatenEmpfänger.SetVariable("Mahnen", Mahnen, "{Mahnen}", False, False)
                DatenEmpfänger.SetVariable("Preisgruppe", Preisgruppe, "{Preisgruppe}", False, False)
                DatenEmpfänger.SetVariable("Stundenlohn", Stundenlohn, "{Stundenlohn}", False, False)
            End If
        Next

        ' Sent once, after the loop, under the exact name given, with no prefix.
        If strZielAnschriftEmpfänger <> "" Then
            DatenEmpfänger.SetVariable(strZielAnschriftEmpfänger, AdresseAnschriftAufbauen, "", False, False)
        End If
    End Sub
    ''' <summary>
    ''' A single prefixed pass for field data, without the IBAN group or the legacy names. The
    ''' telephone fields are set only in design mode or when the receiver reports them as used, so
    ''' the telephone query is skipped otherwise. Here text mode passes Nummer as an Integer and the
    ''' other mode passes CDbl.
    ''' </summary>
    Public Sub DruckFelderDefinieren(Prefix As String, ByVal DatenEmpfänger As IFelderÜbergabe, ByVal DesignModus As Boolean)
        If Right(Prefix, 1) <> "." Then Prefix = Prefix & "."

        'Level 1
        DatenEmpfänger.SetField(Prefix & "Anrede", Anrede)
        DatenEmpfänger.SetField(Prefix & "BankKontoNummer", BankKontoNummer)
        DatenEmpfänger.SetField(Prefix & "Bankname", Bankname)
        DatenEmpfänger.SetField(Prefix & "Bearbeiter", Bearbeiter)
        DatenEmpfänger.SetField(Prefix & "BLZ", BLZ)
        DatenEmpfänger.SetField(Prefix & "Briefanrede", Briefanrede)
        DatenEmpfänger.SetField(Prefix & "eMail", eMail)
        DatenEmpfänger.SetField(Prefix & "ExterneBemerkung", ExterneBemerkung)
        DatenEmpfänger.SetField(Prefix & "Fax", Fax)
        DatenEmpfänger.SetField(Prefix & "FibuKontonummer", FibuKontonummer)
        DatenEmpfänger.SetField(Prefix & "GegenKonto", GegenKonto)
        DatenEmpfänger.SetField(Prefix & "Handy", Handy)
        DatenEmpfänger.SetField(Prefix & "InterneBemerkung", InterneBemerkung)
        DatenEmpfänger.SetField(Prefix & "Land", Land)
        DatenEmpfänger.SetField(Prefix & "LandBezeichnung", LandBezeichnung)
        DatenEmpfänger.SetField(Prefix & "Name1", Name1)
        DatenEmpfänger.SetField(Prefix & "Name2", Name2)
        DatenEmpfänger.SetField(Prefix & "Name3", Name3)
        If GruppeAlsText Then
            DatenEmpfänger.SetField(Prefix & "Gruppe", Gruppe())
        Else
            DatenEmpfänger.SetField(Prefix & "Gruppe", CDbl(Gruppe()))
        End If
        If AdrNummerAlsText Then
            DatenEmpfänger.SetField(Prefix & "Nummer", Nummer)
        Else
            DatenEmpfänger.SetField(Prefix & "Nummer", CDbl(Nummer))
        End If
        DatenEmpfänger.SetField(Prefix & "Ort", Ort)
        DatenEmpfänger.SetField(Prefix & "PLZ", PLZ)
        DatenEmpfänger.SetField(Prefix & "Straße", Straße)
        DatenEmpfänger.SetField(Prefix & "Suchname", Suchname)
        DatenEmpfänger.SetField(Prefix & "Telefon", Telefon)
        DatenEmpfänger.SetField(Prefix & "Userdef01", Userdef01)
        DatenEmpfänger.SetField(Prefix & "Userdef02", Userdef02)
        DatenEmpfänger.SetField(Prefix & "Userdef03", UserDef03)
        DatenEmpfänger.SetField(Prefix & "UserDef04", UserDef04)
        DatenEmpfänger.SetField(Prefix & "UserDef05", UserDef05)
        DatenEmpfänger.SetField(Prefix & "UserDef06", UserDef06)
        DatenEmpfänger.SetField(Prefix & "UserDef07", UserDef07)
        DatenEmpfänger.SetField(Prefix & "UserDef08", UserDef08)
        DatenEmpfänger.SetField(Prefix & "UserDef09", UserDef09)
        DatenEmpfänger.SetField(Prefix & "UserDef10", UserDef10)
        DatenEmpfänger.SetField(Prefix & "UserDef11", UserDef11)
        DatenEmpfänger.SetField(Prefix & "UserDef12", UserDef12)
        DatenEmpfänger.SetField(Prefix & "VertretenDurch", VertretenDurch)
        DatenEmpfänger.SetField(Prefix & "zuHänden", zuHänden)

        If DesignModus OrElse DatenEmpfänger.FieldUsed(Prefix & "UserTelefonBezeichnungen") Then _
            DatenEmpfänger.SetField(Prefix & "UserTelefonBezeichnungen", ListeTelefonBezeichnungen)
        If DesignModus OrElse DatenEmpfänger.FieldUsed(Prefix & "UserTelefonNummern") Then _
            DatenEmpfänger.SetField(Prefix & "UserTelefonNummern", ListeTelefonTelefonnummern)
        If strZielAnschriftEmpfänger <> "" Then _
            DatenEmpfänger.SetField(strZielAnschriftEmpfänger, AdresseAnschriftAufbauen)
    End Sub
    ''' <summary>
    ''' Loads immediately through the overridable SetAdrNummer. In a derived class the override runs
    ''' before the derived constructor body and its field initialisers.
    ''' </summary>
    Public Sub New(ByVal AdrGruppe As Byte, AdrNummer As Integer)
        SetAdrNummer(AdrGruppe, AdrNummer)
    End Sub

    ''' <summary>
    ''' Passes the current property values to the shared builder. Each value goes through the usual
    ''' getters, so manual precedence applies, and LandBezeichnung runs its query again.
    ''' </summary>
    Public Overridable Function AdresseAnschriftAufbauen() As String
        Return evrovanProjektauftrag.AdresseAnschriftAufbauen(AdrGruppe, AdrNummer, Anrede, Name1, Name2, zuHänden, Straße, PLZ, Ort, VertretenDurch, LandBezeichnung, Land, Name3)
    End Function

    ''' <summary>
    ''' Same loading as the two-argument constructor, then names the target variable for the built
    ''' address text.
    ''' </summary>
    Public Sub New(ByVal AdrGruppe As Byte, AdrNummer As Integer, ByVal ÜbergabeAlsAnschrift As String)
        Me.New(AdrGruppe, AdrNummer)
        strZielAnschriftEmpfänger = ÜbergabeAlsAnschrift
    End Sub
    ''' <summary>
    ''' Loads the master row and the user-defined row for the key through table adapters. Adapter
    ''' errors propagate, because the calls sit outside the Try block. The key properties are set to
    ''' the arguments even when no rows were found; they become 0/0 only when the Try block throws.
    ''' </summary>
    Public Overridable Sub SetAdrNummer(ByVal AdrGruppe As Byte, ByVal AdrNummer As Integer)
        Dim adrUserDef As Quatero.Basis.DataSets.tblAdressenUserdef.AdressenUserdefDataTable
        Dim adrDt As New Quatero.Projektauftrag.Datenzugriff.tblAdressenTableAdapters.AdressenTableAdapter
        Dim adr As Quatero.Basis.DataSets.tblAdressen.AdressenDataTable
        adr = adrDt.GetDataBy(AdrGruppe, AdrNummer)
        ' objAdrRow is overwritten only when a row is found, so a lookup without a match leaves
        ' any earlier row in place; the same holds for objAdrUserDefRow below.
        If adr.Rows.Count > 0 Then objAdrRow = adr.Rows(0)
        adrDt = Nothing

        Dim adrTa As New Quatero.Basis.DataSets.tblAdressenUserdefTableAdapters.AdressenUserdefTableAdapter
        adrUserDef = adrTa.GetDataByGruppeNummer(AdrGruppe, AdrNummer)
        adrTa = Nothing

        Try
            If adrUserDef.Rows.Count > 0 Then
                objAdrUserDefRow = adrUserDef.Rows(0)
            End If
            Me.AdrGruppe = AdrGruppe
            Me.AdrNummer = AdrNummer
        Catch ex As Exception
            Me.AdrGruppe = 0
            Me.AdrNummer = 0
        End Try
    End Sub
    'SetAdrNumer verwendet ADr/Agruppe als Table, SetAdrsuchname nutzt ein Join
    Public Overridable Overloads Sub SetAdrSuchname(ByVal AAdrGruppe As Byte, ByVal Suchname As String)

        ' Finds the first address in the group with the given Suchname, doubling single quotes.
        ' The LEFT JOIN puts the user-defined columns into objAdrRow itself. objAdrUserDefRow is
        ' not touched, so the Userdef getters still read whatever row, if any, was loaded earlier.
        Dim adr As DataSet
        'ACHTUNG: Wenn StringVergleiochd egbrochen bitte Replace von DKein alten ' Zeichen mit '' 
        adr = OpenDataset("SELECT * FROM Adressen LEFT JOIN AdressenUserDef ON Adressen.Gruppe=AdressenUserDef.AdrGruppe AND Adressen.Nummer=AdressenUserDef.AdrNummer WHERE Adressen.Gruppe=" & AAdrGruppe & " AND Adressen.Suchname='" & Replace(Suchname, "'", "''") & "'")
        Try
            ' Cleared before indexing, so an empty result makes Rows(0) throw, which leaves
            ' objAdrRow Nothing and the key 0/0. Example: an unknown Suchname gives no row, so the
            ' Catch sets AdrGruppe=0 and AdrNummer=0.
            objAdrRow = Nothing
            objAdrRow = adr.Tables(0).Rows(0)
            AdrGruppe = AAdrGruppe
            ' The number is taken from the Nummer column of the joined result.
            AdrNummer = CInt(objAdrRow("Nummer"))
        Catch ex As Exception
            AdrGruppe = 0
            AdrNummer = 0
        End Try
    End Sub
    ''' <summary>
    ''' Loads nothing. Until a row is assigned, the getters read only manual values and otherwise
    ''' return their defaults.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
