' Holds one address attached to an order as a set of change-notifying properties, and converts it
' to and from several forms: XML child nodes, a flat DataTable row, print-engine variables and a
' ZUGFeRD/XRechnung PostalTradeAddress block. Most setters raise their own name and also the
' cDatenUnterschiedlich name, so bound views re-evaluate DatenUnterschiedlich against the master
' address that AdresseStamm loads lazily by Nummer and AdrGruppe. LandBez, Bonität and Ampelfarbe
' are read from the database on access. UnterGruppe, Fahrtzone, SonderBemerkung and IsEchteAdresse
' depend on the row that LoadAdressdaten caches, so that call must come first.
' CFG_CreateDataTableColumns must run before CFG_AddToDataTable, with the same AdrArtNr. Option
' Compare Text makes every string = and <> in this class case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets.tblAdressen
Imports Quatero.Adressen.Allgemein


Public Class clsBaseAdresse
    Inherits clsBaseDatenhandling

    ''' <summary>
    ''' Change-notification name raised by Delete, so that bindings re-read IsEchteAdresse.
    ''' </summary>
    Protected Const cIsEchteAdresse = "IsEchteAdresse"
    ''' <summary>
    ''' Row from the Adressen table, cached by LoadAdressdaten. It stays Nothing until a load finds
    ''' a matching row. UnterGruppe, Fahrtzone and SonderBemerkung use it in preference to their own
    ''' backing fields.
    ''' </summary>
    Private objAdrRow As AdressenRow

    ''' <summary>
    ''' True only after LoadAdressdaten has found a database row for AdrGruppe and Nummer. An
    ''' address that was only filled from XML or copied from another address reports False.
    ''' </summary>
    Public Overridable Readonly Property IsEchteAdresse As Boolean
        Get
            Return objAdrRow IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Runs the same three tests that AddToXRechnungenMeldungen reports: PLZ not empty, Ort not
    ''' empty, and Land accepted by the country code list. It is therefore True exactly when that
    ''' method would add no message.
    ''' </summary>
    Public Overridable ReadOnly Property GueltigeXRechnung_Adresse As Boolean
        Get
            Return Me.PLZ <> "" AndAlso Me.Ort <> "" AndAlso Me.LKZGueltig
        End Get
    End Property

    ''' <summary>
    ''' Appends one error entry per failed check to the caller's list and returns that same list
    ''' instance, typed as Object. Each message starts with AdrArtBezeichnung. For example, an empty
    ''' PLZ together with an unknown Land adds two entries, PLZFehlt and LaenderKZFehlerhaft. Z must
    ''' not be Nothing, or the first Add throws.
    ''' </summary>
    Public Function AddToXRechnungenMeldungen(
ByVal Z As Generic.List(Of Quatero.ProjektRegieauftrag.Basis.clsPositionFehlerWarnung)
            ) As Object
        If Me.PLZ = "" Then _
            Z.Add(New Quatero.ProjektRegieauftrag.Basis.clsPositionFehlerWarnung(Me,
                Basis.clsPositionFehlerWarnung.TypArt.Fehler,
                Basis.clsPositionFehlerWarnung.Fehlernummern.PLZFehlt,
                Me.AdrArtBezeichnung & ": Postleitzahl  fehlt"))
        If Me.Ort = "" Then _
            Z.Add(New Quatero.ProjektRegieauftrag.Basis.clsPositionFehlerWarnung(Me,
                Basis.clsPositionFehlerWarnung.TypArt.Fehler,
                Basis.clsPositionFehlerWarnung.Fehlernummern.OrtFehlt,
                Me.AdrArtBezeichnung & ": Ort fehlt"))
        ' LKZGueltig builds a fresh code-list object on every read, so this check always uses the
        ' current Land.
        If Not Me.LKZGueltig Then _
            Z.Add(New Quatero.ProjektRegieauftrag.Basis.clsPositionFehlerWarnung(Me,
                Basis.clsPositionFehlerWarnung.TypArt.Fehler,
                Basis.clsPositionFehlerWarnung.Fehlernummern.LaenderKZFehlerhaft,
                Me.AdrArtBezeichnung & ": Länderkennzeichen ungültig"))
        ' The return value is the list that was passed in, not a copy, so the caller sees the
        ' added entries directly.
        Return Z
    End Function
    ''' <summary>
    ''' Builds a new empty list on each read, so repeated reads never accumulate duplicate messages.
    ''' </summary>
    Public ReadOnly Property XRechnungMeldungen As Generic.List(Of Quatero.ProjektRegieauftrag.Basis.clsPositionFehlerWarnung)
        Get
            Dim Z As New Generic.List(Of Quatero.ProjektRegieauftrag.Basis.clsPositionFehlerWarnung)
            Return AddToXRechnungenMeldungen(Z)
        End Get
    End Property

    ''' <summary>
    ''' Creates a ram:PostalTradeAddress element under DestNode. Child order is PostcodeCode
    ''' (XRechnung only), LineOne, an optional LineTwo, CityName, and CountryID (XRechnung only).
    ''' Any tax registration goes after the address, as a second child of DestNode.
    ''' </summary>
    Public Sub AddToZUGFeRDDocument(
        DestNode As Xml.XmlNode,
        AusgabeVariante As quatero.Druckengine.Interfaces.IZUGFeRDErzeugung.Variante)
        ' The address element created below. Its ParentNode is DestNode once it has been appended.
        Dim BindungsknotenFertig As Xml.XmlNode
        Dim d As Xml.XmlDocument = DestNode.OwnerDocument
        ' The root element is looked up so its namespace declarations can be reused for the new
        ' elements.
        Dim DocumentXMLroot As Xml.XmlNode = DestNode.OwnerDocument.FirstChild

        ' If the document starts with an XML declaration, the root is taken to be the second
        ' child. This assumes no comment or processing instruction precedes the root element.
        If DocumentXMLroot.GetType = GetType(Xml.XmlDeclaration) Then
            DocumentXMLroot = DestNode.OwnerDocument.ChildNodes.Item(1)
        End If

        ' The ram prefix's namespace URI is read from the root's xmlns:ram attribute, with ""
        ' passed as the fallback. The new elements are therefore created in the namespace the
        ' document already declares.
        Dim NameSpaceStringRAM As String = clsXMLObjectPropertyConnector.GetAttribute(DocumentXMLroot, "xmlns:ram", "")
        Dim NameSpaceStringRSM As String = clsXMLObjectPropertyConnector.GetAttribute(DocumentXMLroot, "xmlns:rsm", "")
        Dim NameSpaceStringUDT As String = clsXMLObjectPropertyConnector.GetAttribute(DocumentXMLroot, "xmlns:udt", "")

        'ersteller des Dokuments...ggf. Namespace im Root-Node verankern....
        BindungsknotenFertig = DestNode.OwnerDocument.CreateElement("ram:PostalTradeAddress", NameSpaceStringRAM)
        ' The element is appended before its children are built, because the tax registration
        ' below reaches DestNode through BindungsknotenFertig.ParentNode.
        DestNode.AppendChild(BindungsknotenFertig)

        ' Only the XRechnung variant writes a postcode. It comes first so that it precedes LineOne
        ' in the element.
        If AusgabeVariante = quatero.Druckengine.Interfaces.IZUGFeRDErzeugung.Variante.XRechnung Then
            'Adresse ohne Postleitzahl darf nicht sein (bei XRechnung)
            BindungsknotenFertig.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(d, "ram:PostcodeCode", Me.PLZ))
        End If

        'Strasse
        BindungsknotenFertig.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(d, "ram:LineOne", Me.Strasse))

        'Wir empfehlen, die Reihenfolge beizubehalten, wenn die Blöcke komplett ausgefüllt sind.
        'Bei den Adresstexten ist die Zeilenausnutzung zu beachten. Mehr als 100 Zeichen gehen nur für glückliche XRechnungsempfänger geglückt ;-)

        If Me.Name2 <> "" Then
            ' Only the first non-empty value of Name2, Name3, Name4 and ZuHaenden becomes LineTwo.
            ' With Name2 "" and Name3 "X", LineTwo is "X" and Name4 is never written. If all four
            ' are empty, no LineTwo element is created.
            BindungsknotenFertig.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(d, "ram:LineTwo", Me.Name2))
        ElseIf Me.Name3 <> "" Then
            BindungsknotenFertig.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(d, "ram:LineTwo", Me.Name3))
        ElseIf Me.Name4 <> "" Then
            BindungsknotenFertig.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(d, "ram:LineTwo", Me.Name4))
        ElseIf Me.ZuHaenden <> "" Then
            BindungsknotenFertig.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(d, "ram:LineTwo", Me.ZuHaenden))
        End If


        'Stadtname
        BindungsknotenFertig.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(d, "ram:CityName", Me.Ort))

        ' CountryID holds the code-list mapping of Land, not the raw Land text, and it is written
        ' only for XRechnung.
        If AusgabeVariante = quatero.Druckengine.Interfaces.IZUGFeRDErzeugung.Variante.XRechnung Then
            'Land 
            BindungsknotenFertig.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(d, "ram:CountryID", Me.GetLandISO3166_1_alpha_2))
        End If

        ''UstIdentifikationsnummer
        If Me.UStIdent <> "" Then
            ' UStIdent takes precedence: a non-empty value is written with schemeID "VA".
            ' Steuernummer is used only when UStIdent is empty, and it gets schemeID "FC". Both go
            ' next to the address under DestNode, not inside it.
            BindungsknotenFertig.ParentNode.AppendChild(
                clsXMLObjectPropertyConnector.CreateNode(d, "ram:SpecifiedTaxRegistration",
                           clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(d, "ram:ID", Me.UStIdent), "schemeID", "VA"))
          )

        ElseIf Me.Steuernummer <> "" Then
            ' A Steuernummer that was never assigned is Nothing, which VB compares as equal to "",
            ' so in that case no tax registration element is written at all.
            BindungsknotenFertig.ParentNode.AppendChild(
                clsXMLObjectPropertyConnector.CreateNode(d, "ram:SpecifiedTaxRegistration",
                           clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(d, "ram:ID", Me.Steuernummer), "schemeID", "FC"))
       )
        End If

    End Sub

    ''' <summary>
    ''' Writes this address into one row, using column names prefixed "Adresse" &amp; AdrArtNr &amp;
    ''' ".". With AdrArtNr 2, for example, Name1 goes to "Adresse2.Name1". Several addresses with
    ''' different AdrArtNr can therefore share one row. A row created here through NewRow is not
    ''' added to DT, so the caller must add it. A missing column makes the row indexer throw.
    ''' </summary>
    Public Overridable Sub CFG_AddToDataTable(DT As DataTable, ByRef objR As DataRow)
        If objR Is Nothing Then objR = DT.NewRow
        ' The prefix must match the one CFG_CreateDataTableColumns used. Changing AdrArtNr between
        ' the two calls makes the column lookups fail.
        Dim Pre As String = "Adresse" & Me.AdrArtNr & "."
        ' The "Gruppe" column receives the address type number AdrArtNr. The address group itself
        ' goes to "AdrGruppe" further down.
        objR(Pre & "Gruppe") = Me.AdrArtNr
        objR(Pre & "AuftragNr") = Me.AuftragNr
        objR(Pre & "SuchName") = Me.Suchname
        objR(Pre & "Anrede") = Me.Anrede
        objR(Pre & "Name1") = Me.Name1
        objR(Pre & "Name2") = Me.Name2
        objR(Pre & "Straße") = Me.Strasse
        objR(Pre & "Land") = Me.Land
        objR(Pre & "PLZ") = Me.PLZ
        objR(Pre & "Ort") = Me.Ort
        objR(Pre & "Telefon") = Me.Telefon
        objR(Pre & "Fax") = Me.Fax
        objR(Pre & "Bemerkung") = Me.Bemerkung
        objR(Pre & "zuHänden") = Me.ZuHaenden
        objR(Pre & "Name3") = Me.Name3
        objR(Pre & "Name4") = Me.Name4
        ' Reading LandBez runs a database query for the current Land.
        objR(Pre & "LandBez") = Me.LandBez

        objR(Pre & "ILN") = Me.ILN
        objR(Pre & "AnsprPartner") = Me.AnsprPartner
        objR(Pre & "eMail") = Me.eMail
        objR(Pre & "UStIdent") = Me.UStIdent
        objR(Pre & "Bankname") = Me.Bankname
        objR(Pre & "IBAN") = Me.IBAN
        objR(Pre & "BIC") = Me.BIC


        objR(Pre & "MandatsDatum") = Me.MandatsDatum
        objR(Pre & "MandatsNummer") = Me.MandatsNummer
        objR(Pre & "AdrGruppe") = Me.AdrGruppe
        ' Nummer is exported under the name "AdrNummer", and it goes into an Int32 column.
        objR(Pre & "AdrNummer") = Me.Nummer

        ' This value goes into the Boolean column that the column-creation method defines.
        objR(Pre & "gesperrt") = Me.gesperrt

        objR(Pre & "Kontoinhaber") = Me.Kontoinhaber


        ' The Mobil property is exported under the column name "Handy".
        objR(Pre & "Handy") = Me.Mobil


        objR(Pre & "Steuernummer") = Me.Steuernummer

    End Sub

    ''' <summary>
    ''' Defines the columns that CFG_AddToDataTable fills, using the same "Adresse{AdrArtNr}."
    ''' prefix. Call it once per AdrArtNr on a table: a second call with the same number throws,
    ''' because DataColumnCollection rejects duplicate names. Most columns are String. AdrGruppe is
    ''' Int16, AdrNummer is Int32 and gesperrt is Boolean.
    ''' </summary>
    Public Overridable Sub CFG_CreateDataTableColumns(DT As DataTable)
        Dim Pre As String = "Adresse" & Me.AdrArtNr & "."

        DT.Columns.Add(New DataColumn(Pre & "Gruppe", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "AuftragNr", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "SuchName", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Anrede", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Name1", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Name2", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Straße", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Land", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "PLZ", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Ort", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Telefon", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Fax", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Bemerkung", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "zuHänden", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Name3", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Name4", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "LandBez", GetType(String)))

        DT.Columns.Add(New DataColumn(Pre & "ILN", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "AnsprPartner", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "eMail", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "UStIdent", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "Bankname", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "IBAN", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "BIC", GetType(String)))


        ' MandatsDatum is defined as a String column, although the property that fills it is a
        ' Date.
        DT.Columns.Add(New DataColumn(Pre & "MandatsDatum", GetType(String)))
        DT.Columns.Add(New DataColumn(Pre & "MandatsNummer", GetType(String)))
        ' The Byte value of AdrGruppe widens into this Int16 column without loss.
        DT.Columns.Add(New DataColumn(Pre & "AdrGruppe", GetType(Int16)))
        DT.Columns.Add(New DataColumn(Pre & "AdrNummer", GetType(Int32)))
        DT.Columns.Add(New DataColumn(Pre & "gesperrt", GetType(Boolean)))

        DT.Columns.Add(New DataColumn(Pre & "Kontoinhaber", GetType(String)))


        DT.Columns.Add(New DataColumn(Pre & "Handy", GetType(String)))


        DT.Columns.Add(New DataColumn(Pre & "Steuernummer", GetType(String)))

    End Sub

    ''' <summary>
    ''' Maps Land to the ZUGFeRD country code through a new code-list instance on each call.
    ''' AddToZUGFeRDDocument uses the result for CountryID.
    ''' </summary>
    Public Function GetLandISO3166_1_alpha_2() As String
        Dim s As New clsZUGFeRD_Codelisten.Laendercodes_ISO3166_1_alpha_2
        Return s.GetZUGFeRDLaendercode(Me.Land)
    End Function
    ''' <summary>
    ''' The Land setter raises "LKZGueltig", so a bound display of this flag refreshes whenever the
    ''' country changes.
    ''' </summary>
    Public Overridable ReadOnly Property LKZGueltig As Boolean
        Get
            Dim D As New clsZUGFeRD_Codelisten.Laendercodes_ISO3166_1_alpha_2
            Return D.GueltigesLKZ(Me.Land)
        End Get
    End Property
    ''' <summary>
    ''' Cache for the master address that AdresseStamm fills on first use. Later changes to Nummer
    ''' or AdrGruppe do not clear it; only a subclass can replace it.
    ''' </summary>
    Protected objAdresseStamm As Quatero.Adressen.Allgemein.Adresse

    Private intAdrArtNr As Integer
    ''' <summary>
    ''' Address type number. It is set by the constructor, selects the DataTable column prefix, and
    ''' is taken over in CopyFrom only under a narrow condition.
    ''' </summary>
    Public Overridable Property AdrArtNr As Integer
        Get
            Return intAdrArtNr
        End Get
        Set(value As Integer)
            intAdrArtNr = value
            Me.PropertyChanged("AdrArtNr")
        End Set
    End Property
    Private strAdrArtBezeichnung As String
    ''' <summary>
    ''' Label that prefixes every XRechnung validation message.
    ''' </summary>
    Public Overridable Property AdrArtBezeichnung As String
        Get
            Return strAdrArtBezeichnung
        End Get
        Set(value As String)
            strAdrArtBezeichnung = value
            Me.PropertyChanged("AdrArtBezeichnung")
        End Set
    End Property

    ''' <summary>
    ''' Joins Nummer, Anrede, Name1, Strasse and then PLZ and Ort, separated by ", ". The separator
    ''' after Anrede, Name1 or Strasse is left out when that part is empty. With Nummer 17, Anrede
    ''' "", Name1 "N", Strasse "S", PLZ "12345" and Ort "O", the result is "17, N, S, 12345 O".
    ''' </summary>
    Public ReadOnly Property Kurzansicht As String
        Get
            Dim e = Nummer & ", " & Anrede & IIf(Anrede <> "", ", ", "") & Name1 & IIf(Name1 <> "", ", ", "") & Strasse &
            IIf(Strasse <> "", ", ", "") & PLZ & " " & Ort
            If Right(e, 2) = ", " Then
                Return Left(e, Len(e) - 2)
            Else
                Return e
            End If
        End Get
    End Property
    ''' <summary>
    ''' Order-level address group. CopyFrom(clsBaseAdresse) copies it, but this class uses it
    ''' nowhere else.
    ''' </summary>
    Protected intAuftragAdrGruppe As Integer
    Public Overridable Property AuftragAdrGruppe As Integer
        Get
            Return intAuftragAdrGruppe
        End Get
        Set(value As Integer)
            intAuftragAdrGruppe = value
            Me.PropertyChanged("AuftragAdrGruppe")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to 1. Together with Nummer, it is the key for the Bonität lookup, AdresseStamm and
    ''' LoadAdressdaten.
    ''' </summary>
    Protected bytAdrGruppe As Byte = 1
    Public Overridable Property AdrGruppe As Byte
        Get
            Return bytAdrGruppe
        End Get
        Set(value As Byte)
            bytAdrGruppe = value
            ' Setting -1 invalidates the cached Bonität, so the next read queries the database
            ' with the new group.
            Me.intBonität = -1
            Me.PropertyChanged("Bonität")
            Me.PropertyChanged("AdrGruppe")
        End Set
    End Property
    ''' <summary>
    ''' Nummer 0 marks an address without a master record. AdresseStamm then loads nothing, and
    ''' Bonität returns 0 without a query.
    ''' </summary>
    Private intNummer As Integer = 0
    Public Overridable Property Nummer As Integer
        Get
            Try
                Return intNummer
            Catch ex As Exception
                Return -1
            End Try
        End Get
        Set(value As Integer)
            intNummer = value
            ' A new Nummer also invalidates the cached Bonität, just as AdrGruppe does.
            Me.intBonität = -1
            Me.PropertyChanged("Bonität")
            Me.PropertyChanged("Nummer")
        End Set
    End Property
    Private strAuftragNr As String = ""
    Public Overridable Property AuftragNr As String
        Get
            Return strAuftragNr
        End Get
        Set(value As String)
            strAuftragNr = value
            Me.PropertyChanged("AuftragNr")
        End Set
    End Property
    Private strSuchname As String = ""
    Public Overridable Property Suchname() As String
        Get
            Return strSuchname
        End Get
        Set(ByVal Value As String)
            strSuchname = Value
            Me.PropertyChanged("Suchname")
            ' Raising the DatenUnterschiedlich name lets bindings re-run the comparison with the
            ' master address after every edit. Most of the setters below do the same.
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strVertretenDurch As String = ""
    ''' <summary>
    ''' VertretenDurch raises only its own name and is not part of the master comparison.
    ''' </summary>
    Public Overridable Property VertretenDurch() As String
        Get
            Return strVertretenDurch
        End Get
        Set(ByVal Value As String)
            strVertretenDurch = Value
            Me.PropertyChanged("VertretenDurch")
        End Set
    End Property
    Private strAnrede As String = ""
    Public Overridable Property Anrede() As String
        Get
            Return strAnrede
        End Get
        Set(ByVal Value As String)
            strAnrede = Value
            Me.PropertyChanged("Anrede")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strBriefanrede As String = ""
    ''' <summary>
    ''' Briefanrede is printed in the print variables, but Init, Gleich and both CopyFrom overloads
    ''' leave it out.
    ''' </summary>
    Public Overridable Property Briefanrede() As String
        Get
            Return strBriefanrede
        End Get
        Set(ByVal Value As String)
            strBriefanrede = Value
            Me.PropertyChanged("Briefanrede")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strName1 As String = ""
    Public Overridable Property Name1() As String
        Get
            Return strName1
        End Get
        Set(ByVal Value As String)
            strName1 = Value
            Me.PropertyChanged("Name1")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strName2 As String = ""
    Public Overridable Property Name2() As String
        Get
            Return strName2
        End Get
        Set(ByVal Value As String)
            strName2 = Value
            Me.PropertyChanged("Name2")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strStrasse As String = ""
    Public Overridable Property Strasse() As String
        Get
            Return strStrasse
        End Get
        Set(ByVal Value As String)
            strStrasse = Value
            Me.PropertyChanged("Strasse")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strLand As String = ""
    Public Overridable Property Land() As String
        Get
            Return strLand
        End Get
        Set(ByVal Value As String)
            strLand = Value
            Me.PropertyChanged("Land")
            Me.PropertyChanged(cDatenUnterschiedlich)
            ' The country-code validity depends on Land, so this notification keeps a bound
            ' LKZGueltig current.
            Me.PropertyChanged("LKZGueltig")
        End Set
    End Property
    Private strPLZ As String = ""
    Public Overridable Property PLZ() As String
        Get
            Return strPLZ
        End Get
        Set(ByVal Value As String)
            strPLZ = Value
            Me.PropertyChanged("PLZ")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strOrt As String = ""
    Public Overridable Property Ort() As String
        Get
            Return strOrt
        End Get
        Set(ByVal Value As String)
            strOrt = Value
            Me.PropertyChanged("Ort")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strTelefon As String = ""
    Public Overridable Property Telefon() As String
        Get
            Return strTelefon
        End Get
        Set(ByVal Value As String)
            strTelefon = Value
            Me.PropertyChanged("Telefon")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strFax As String = ""
    Public Overridable Property Fax() As String
        Get
            Return strFax.ToString
        End Get
        Set(ByVal Value As String)
            strFax = Value
            Me.PropertyChanged("Fax")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strMobil As String = ""
    Public Overridable Property Mobil() As String
        Get
            Return strMobil
        End Get
        Set(ByVal Value As String)
            strMobil = Value
            Me.PropertyChanged("Mobil")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strBemerkung As String = ""
    ''' <summary>
    ''' Bemerkung raises no DatenUnterschiedlich, because the master comparison does not include it.
    ''' </summary>
    Public Overridable Property Bemerkung() As String
        Get
            Return strBemerkung
        End Get
        Set(ByVal Value As String)
            strBemerkung = Value
            Me.PropertyChanged("Bemerkung")
        End Set
    End Property
    Private strZuHaenden As String = ""
    Public Overridable Property ZuHaenden() As String
        Get
            Return strZuHaenden
        End Get
        Set(ByVal Value As String)
            strZuHaenden = Value
            Me.PropertyChanged("ZuHaenden")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strName3 As String = ""
    Public Overridable Property Name3() As String
        Get
            Return strName3
        End Get
        Set(ByVal Value As String)
            strName3 = Value
            Me.PropertyChanged("Name3")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strName4 As String = ""
    Public Overridable Property Name4() As String
        Get
            Return strName4
        End Get
        Set(ByVal Value As String)
            strName4 = Value
            Me.PropertyChanged("Name4")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property

    ''' <summary>
    ''' Derived from Land on every read. It looks up Bezeichnung in Länderbezeichnungen WHERE LKZ
    ''' equals Land, with single quotes doubled, so "A'B" is queried as 'A''B'. An empty Land, no
    ''' matching row or any database error gives "". The setter stores nothing and only raises the
    ''' notification, so assignments in Init and CopyFrom just refresh bindings.
    ''' </summary>
    Public Overridable Property LandBez As String
        Get
            If Me.Land <> "" Then
                Try
                    Dim objDS As DataSet = Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT Bezeichnung FROM Länderbezeichnungen WHERE LKZ='" & Replace(Me.Land, "'", "''") & "'")
                    If objDS.Tables(0).Rows.Count > 0 Then Return objDS.Tables(0).Rows(0)("Bezeichnung").ToString
                Catch ex As Exception
                End Try
                Return ""
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            ' The assigned value is not kept. The next read derives the value from Land again.
            Me.PropertyChanged("LandBez")
        End Set
    End Property

    Private strILN As String = ""
    Public Overridable Property ILN() As String
        Get
            Return strILN
        End Get
        Set(ByVal Value As String)
            strILN = Value
            Me.PropertyChanged("ILN")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strAnsprPartner As String = ""
    Public Overridable Property AnsprPartner() As String
        Get
            Return strAnsprPartner
        End Get
        Set(ByVal Value As String)
            strAnsprPartner = Value
            Me.PropertyChanged("AnsprPartner")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private streMail As String = ""
    Public Overridable Property eMail As String
        Get
            Return streMail
        End Get
        Set(ByVal Value As String)
            streMail = Value
            Me.PropertyChanged("eMail")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private streMail_Rechnung As String = ""
    Public Overridable Property eMail_Rechnung As String
        Get
            Return streMail_Rechnung
        End Get
        Set(ByVal Value As String)
            streMail_Rechnung = Value
            Me.PropertyChanged("eMail_Rechnung")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private streMailCC_Rechnung As String = ""
    Public Overridable Property eMailCC_Rechnung As String
        Get
            Return streMailCC_Rechnung
        End Get
        Set(ByVal Value As String)
            streMailCC_Rechnung = Value
            Me.PropertyChanged("eMailCC_Rechnung")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private streMailBCC_Rechnung As String = ""
    Public Overridable Property eMailBCC_Rechnung As String
        Get
            Return streMailBCC_Rechnung
        End Get
        Set(ByVal Value As String)
            streMailBCC_Rechnung = Value
            Me.PropertyChanged("eMailBCC_Rechnung")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strEigeneKundennummer As String = ""
    Public Overridable Property EigeneKundennummer() As String
        Get
            Return strEigeneKundennummer
        End Get
        Set(ByVal Value As String)
            strEigeneKundennummer = Value
            Me.PropertyChanged("EigeneKundennummer")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    ''' <summary>
    ''' Cached credit level, with -1 meaning not yet loaded. The first read with AdrGruppe &gt; 0
    ''' and Nummer &gt; 0 reads Bonität from Adressen and also fills strBonitätBez from
    ''' Bonitätsgruppen. Otherwise it returns 0 and leaves the cache at -1, so a later read with a
    ''' valid key still queries. Setting a value, as Init does with 0, pins the cache until
    ''' AdrGruppe or Nummer changes.
    ''' </summary>
    Private intBonität As Integer = -1
    Public Overridable Property Bonität As Integer
        Get
            If Me.intBonität = -1 Then
                If Me.AdrGruppe > 0 AndAlso Me.Nummer > 0 Then
                    ' The key is built from the numeric AdrGruppe and Nummer. For example, group 1
                    ' and number 42 give "Gruppe=1 AND Nummer=42".
                    intBonität = UtilInt.NZ(Quatero.Basis.Datenbank.SqlConnect.DLookUp("Bonität", "Adressen", "Gruppe=" & AdrGruppe & " AND Nummer=" & Nummer))
                    strBonitätBez = UtilString.NZ(Quatero.Basis.Datenbank.SqlConnect.DLookUp("Bezeichnung", "Bonitätsgruppen", "Stufe=" & intBonität))
                Else
                    strBonitätBez = ""
                    Return 0
                End If
            End If
            Return intBonität
        End Get
        Set(value As Integer)
            intBonität = value
            Me.PropertyChanged("Bonität")
        End Set
    End Property
    ''' <summary>
    ''' Starts as "nix" until a Bonität lookup replaces it. The BonitätBezeichnung getter refreshes
    ''' this text through the Bonität level, but it returns the level number intBonität and not the
    ''' text. It returns 0 when AdrGruppe or Nummer is not positive.
    ''' </summary>
    Private strBonitätBez As String = "nix"
    Public Overridable Property BonitätBezeichnung As Integer
        Get
            If Bonität > -1 Then
                If Me.AdrGruppe > 0 AndAlso Me.Nummer > 0 Then
                    strBonitätBez = UtilString.NZ(Quatero.Basis.Datenbank.SqlConnect.DLookUp("Bezeichnung", "Bonitätsgruppen", "Stufe=" & Bonität))

                Else
                    Return 0
                End If
            End If
            Return intBonität
        End Get
        Set(value As Integer)
            intBonität = value
            Me.PropertyChanged("Bonität")
        End Set
    End Property

    ''' <summary>
    ''' Traffic-light colour for the credit level, with -1 meaning not loaded. The first read
    ''' queries Bonitätsgruppen for the current Bonität and keeps the result, unless the result is
    ''' -1. The AdrGruppe and Nummer setters reset intBonität but not this cache.
    ''' </summary>
    Private intAmpelfarbe As Integer = -1
    Public Overridable ReadOnly Property Ampelfarbe As Integer
        Get
            If Me.intAmpelfarbe = -1 Then intAmpelfarbe = UtilInt.NZ(Quatero.Basis.Datenbank.SqlConnect.DLookUp("Ampelfarbe", "Bonitätsgruppen", "Stufe=" & Bonität))
            Return intAmpelfarbe
        End Get
    End Property
    Private strIBAN As String = ""
    Public Overridable Property IBAN() As String
        Get
            Return strIBAN
        End Get
        Set(ByVal Value As String)
            strIBAN = Value
            Me.PropertyChanged("IBAN")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property

    Private strBIC As String = ""
    Public Overridable Property BIC() As String
        Get
            Return strBIC
        End Get
        Set(ByVal Value As String)
            strBIC = Value
            Me.PropertyChanged("BIC")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strBankname As String = ""
    Public Overridable Property Bankname() As String
        Get
            Return strBankname
        End Get
        Set(ByVal Value As String)
            strBankname = Value
            Me.PropertyChanged("Bankname")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strKontoinhaber As String = ""
    Public Overridable Property Kontoinhaber() As String
        Get
            Return strKontoinhaber
        End Get
        Set(ByVal Value As String)
            strKontoinhaber = Value
            Me.PropertyChanged("Kontoinhaber")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private blnBankeinzug As Boolean = False
    Public Overridable Property Bankeinzug As Boolean
        Get
            Return blnBankeinzug
        End Get
        Set(ByVal Value As Boolean)
            blnBankeinzug = Value
            Me.PropertyChanged("Bankeinzug")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    ''' <summary>
    ''' Without an assignment this holds Date.MinValue. Init sets it to 12/31/1899 instead.
    ''' </summary>
    Private datMandatsDatum As Date
    Public Overridable Property MandatsDatum As Date
        Get
            Return datMandatsDatum
        End Get
        Set(ByVal Value As Date)
            datMandatsDatum = Value
            Me.PropertyChanged("MandatsDatum")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strMandatsNummer As String = ""
    Public Overridable Property MandatsNummer() As String
        Get
            Return strMandatsNummer
        End Get
        Set(ByVal Value As String)
            strMandatsNummer = Value
            Me.PropertyChanged("MandatsNummer")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    Private strUStIdent As String = ""
    Public Overridable Property UStIdent As String
        Get
            Return strUStIdent
        End Get
        Set(value As String)
            strUStIdent = value
            Me.PropertyChanged("UStIdent")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property
    ''' <summary>
    ''' Unlike most string fields here, this one has no "" initializer, so it is Nothing until it is
    ''' set. VB's = and &lt;&gt; treat Nothing as "".
    ''' </summary>
    Private strSteuernummer As String
    Public Overridable Property Steuernummer As String
        Get
            Return strSteuernummer
        End Get
        Set(value As String)
            strSteuernummer = value
            Me.PropertyChanged("Steuernummer")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property

    ''' <summary>
    ''' Declared with upper bound 12, so it holds indices 0 to 12. The print code uses slots 1 to
    ''' 12. Any other index throws IndexOutOfRangeException.
    ''' </summary>
    Private strUserDef(12) As String

    ''' <summary>
    ''' Default property, so addr(3) reads and writes UserDef(3). It raises no change notification.
    ''' </summary>
    Default Public Overridable Property UserDef(I As Integer) As String
        Get
            Return strUserDef(I)
        End Get
        Set(value As String)
            strUserDef(I) = value
        End Set
    End Property

    Private blnGesperrt As Boolean
    Public Overridable Property gesperrt As Boolean
        Get
            Return blnGesperrt
        End Get
        Set(value As Boolean)
            blnGesperrt = value
            Me.PropertyChanged("gesperrt")
            ' BearbeitenErlaubt is derived from gesperrt, so it is notified as well. IsReadOnly
            ' mirrors gesperrt but is not notified.
            Me.PropertyChanged("BearbeitenErlaubt")
        End Set
    End Property

    Public ReadOnly Property BearbeitenErlaubt As Boolean
        Get
            Return Not Me.gesperrt
        End Get
    End Property

    Public Overridable ReadOnly Property IsReadOnly As Boolean
        Get
            Return Me.gesperrt
        End Get
    End Property

    ''' <summary>
    ''' Like Steuernummer, this field and the following string fields have no "" initializer and are
    ''' Nothing until assigned.
    ''' </summary>
    Private strFibuKontonummer As String
    Public Property FibuKontonummer As String
        Get
            Return strFibuKontonummer
        End Get
        Set(value As String)
            strFibuKontonummer = value
            Me.PropertyChanged("FibuKontonummer")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property

    Private strGegenKonto As String
    Public Property GegenKonto As String
        Get
            Return strGegenKonto
        End Get
        Set(value As String)
            strGegenKonto = value
            Me.PropertyChanged("GegenKonto")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property

    Private strBearbeiter As String
    Public Property Bearbeiter As String
        Get
            Return strBearbeiter
        End Get
        Set(value As String)
            strBearbeiter = value
            Me.PropertyChanged("Bearbeiter")
            Me.PropertyChanged(cDatenUnterschiedlich)
        End Set
    End Property

    Private blnMahnen As Boolean
    Public Property Mahnen As Boolean
        Get
            Return blnMahnen
        End Get
        Set(value As Boolean)
            blnMahnen = value
            Me.PropertyChanged("Mahnen")
        End Set
    End Property

    Private strWebsite As String
    Public Property Website As String
        Get
            Return strWebsite
        End Get
        Set(value As String)
            strWebsite = value
            Me.PropertyChanged("Website")
        End Set
    End Property

    Private shtUnterGruppe As Int16
    ''' <summary>
    ''' Returns the loaded row's value when one exists. Otherwise it returns shtUnterGruppe, which
    ''' no code in this class assigns, so the value is 0 until LoadAdressdaten finds a row. Print
    ''' output uses this value to pick the user-defined labels and the group text.
    ''' </summary>
    Public Overridable ReadOnly Property UnterGruppe As Short
        Get
            If objAdrRow IsNot Nothing Then
                Return objAdrRow.UnterGruppe
            Else
                Return shtUnterGruppe
            End If
        End Get
    End Property

    Private intFahrtzone As Integer
    ''' <summary>
    ''' The loaded row always takes precedence. A value assigned here is returned only while no row
    ''' is loaded. The setter raises no notification.
    ''' </summary>
    Public Property Fahrtzone As Integer
        Get
            If objAdrRow IsNot Nothing Then
                Return objAdrRow.Fahrtzone
            Else
                Return intFahrtzone
            End If

        End Get
        Set(value As Integer)
            intFahrtzone = value
        End Set
    End Property

    ''' <summary>
    ''' Comes only from the loaded database row and is "" before LoadAdressdaten succeeds. Print
    ''' output passes it on as ExterneBemerkung.
    ''' </summary>
    Public ReadOnly Property SonderBemerkung As String
        Get
            If objAdrRow IsNot Nothing Then
                Return objAdrRow.SonderBemerkung
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Resets the user-visible fields. Each setter fires its notifications, so bindings see many
    ''' events. Nummer is cleared first, which sets Bonität to -1, and the final Bonität = 0 then
    ''' pins the cached level to 0. AdrArtNr, AdrGruppe, AuftragNr, Briefanrede, UStIdent,
    ''' Steuernummer and the invoice e-mail fields are left unchanged.
    ''' </summary>
    Public Sub Init()
        Me.Nummer = 0
        Me.Suchname = ""
        Me.VertretenDurch = ""
        Me.Anrede = ""
        Me.Name1 = ""
        Me.Name2 = ""
        Me.Name3 = ""
        Me.Name4 = ""
        Me.AnsprPartner = ""
        Me.Bemerkung = ""
        Me.eMail = ""
        Me.Fax = ""
        Me.Telefon = ""
        Me.Strasse = ""
        Me.PLZ = ""
        Me.Ort = ""
        Me.Land = ""
        Me.LandBez = ""
        Me.IBAN = ""
        Me.BIC = ""
        Me.Bankname = ""
        Me.MandatsNummer = ""
        Me.Kontoinhaber = ""
        ' The #12/31/1899# literal is month/day/year, as required for VB date literals whatever
        ' the locale.
        Me.MandatsDatum = #12/31/1899#
        Me.ILN = ""
        Me.ZuHaenden = ""
        Me.Bonität = 0
        Me.Mobil = ""
        Me.EigeneKundennummer = ""
    End Sub

    ''' <summary>
    ''' Field-by-field equality of the listed properties. Because of Option Compare Text, "Berlin"
    ''' equals "BERLIN". Mobil, Briefanrede, Kontoinhaber, UStIdent, Steuernummer and AdrGruppe are
    ''' not compared. Reading LandBez on both objects runs two database queries. Passing Nothing for
    ''' A1 or A2 throws.
    ''' </summary>
    Public Shared Function Gleich(A1 As clsBaseAdresse, A2 As clsBaseAdresse) As Boolean

        Return _
            A1.Nummer = A2.Nummer AndAlso
            A1.Suchname = A2.Suchname AndAlso
            A1.VertretenDurch = A2.VertretenDurch AndAlso
            A1.Anrede = A2.Anrede AndAlso
            A1.Name1 = A2.Name1 AndAlso
            A1.Name2 = A2.Name2 AndAlso
            A1.Name3 = A2.Name3 AndAlso
            A1.Name4 = A2.Name4 AndAlso
            A1.AnsprPartner = A2.AnsprPartner AndAlso
            A1.Bemerkung = A2.Bemerkung AndAlso
            A1.eMail = A2.eMail AndAlso
            A1.Fax = A2.Fax AndAlso
            A1.Telefon = A2.Telefon AndAlso
            A1.Strasse = A2.Strasse AndAlso
            A1.PLZ = A2.PLZ AndAlso
            A1.Ort = A2.Ort AndAlso
            A1.Land = A2.Land AndAlso
            A1.LandBez = A2.LandBez AndAlso
            A1.IBAN = A2.IBAN AndAlso
            A1.BIC = A2.BIC AndAlso
            A1.Bankname = A2.Bankname AndAlso
            A1.MandatsNummer = A2.MandatsNummer AndAlso
            A1.MandatsDatum = A2.MandatsDatum AndAlso
            A1.ILN = A2.ILN AndAlso
            A1.ZuHaenden = A2.ZuHaenden AndAlso
            A1.EigeneKundennummer = A2.EigeneKundennummer
    End Function

    ''' <summary>
    ''' Writes a subset of fields as child values of Ziel. Several element names differ from the
    ''' property names: Ansprechpartner, Mail, LKZ and zHd. CopyFrom(XmlNode) reads exactly these
    ''' names, so renaming one side breaks the round trip. Bank data other than IBAN, Mobil and the
    ''' tax fields are not written.
    ''' </summary>
    Public Overrides Sub CopyTo(Ziel As Xml.XmlNode)
        Me.WertInXMLNode(Ziel, Me.Nummer, "Nummer", True)
        Me.WertInXMLNode(Ziel, Me.Suchname, "Suchname", True)
        Me.WertInXMLNode(Ziel, Me.VertretenDurch, "VertretenDurch", True)
        Me.WertInXMLNode(Ziel, Me.Anrede, "Anrede", True)
        Me.WertInXMLNode(Ziel, Me.Name1, "Name1", True)
        Me.WertInXMLNode(Ziel, Me.Name2, "Name2", True)
        Me.WertInXMLNode(Ziel, Me.Name3, "Name3", True)
        Me.WertInXMLNode(Ziel, Me.Name4, "Name4", True)
        Me.WertInXMLNode(Ziel, Me.AnsprPartner, "Ansprechpartner", True)
        Me.WertInXMLNode(Ziel, Me.Bemerkung, "Bemerkung", True)
        Me.WertInXMLNode(Ziel, Me.eMail, "Mail", True)
        Me.WertInXMLNode(Ziel, Me.Fax, "Fax", True)
        Me.WertInXMLNode(Ziel, Me.Telefon, "Telefon", True)
        Me.WertInXMLNode(Ziel, Me.Strasse, "Strasse", True)
        Me.WertInXMLNode(Ziel, Me.PLZ, "PLZ", True)
        Me.WertInXMLNode(Ziel, Me.Ort, "Ort", True)
        Me.WertInXMLNode(Ziel, Me.Land, "LKZ", True)

        Me.WertInXMLNode(Ziel, Me.IBAN, "IBAN", True)
        Me.WertInXMLNode(Ziel, Me.ILN, "ILN", True)
        Me.WertInXMLNode(Ziel, Me.ZuHaenden, "zHd", True)

    End Sub

    ''' <summary>
    ''' Reads the fields written by CopyTo. A node with no children leaves this object unchanged. A
    ''' non-numeric Nummer becomes -1, so "42" gives 42 while "" or "x" gives -1. A missing child
    ''' element is passed as Nothing, together with the fallback "".
    ''' </summary>
    Public Overrides Sub CopyFrom(QuellNode As Xml.XmlNode)
        If QuellNode.ChildNodes.Count > 0 Then
            Dim strNr As String = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Nummer"), "")
            If IsNumeric(strNr) Then
                Me.Nummer = CInt(strNr)
            Else
                Me.Nummer = -1
            End If

            Me.Suchname = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Suchname"), "")
            Me.VertretenDurch = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("VertretenDurch"), "")
            Me.Anrede = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Anrede"), "")
            Me.Name1 = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Name1"), "")
            Me.Name2 = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Name2"), "")
            Me.Name3 = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Name3"), "")
            Me.Name4 = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Name4"), "")
            Me.AnsprPartner = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Ansprechpartner"), "")
            Me.Bemerkung = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Bemerkung"), "")
            Me.eMail = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Mail"), "")
            Me.Fax = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Fax"), "")
            Me.Telefon = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Telefon"), "")
            Me.Strasse = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Strasse"), "")
            Me.PLZ = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("PLZ"), "")
            Me.Ort = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("Ort"), "")
            ' The LKZ element fills Land, and the Land setter in turn notifies LKZGueltig.
            Me.Land = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("LKZ"), "")
            Me.IBAN = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("IBAN"), "")
            Me.ILN = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("ILN"), "")
            Me.ZuHaenden = clsXMLObjectPropertyConnector.GetInnerText(QuellNode("zHd"), "")

        End If
    End Sub
    ''' <summary>
    ''' Copies from another address in memory. AdrArtNr is taken over only when the order numbers
    ''' differ and this object's AdrArtNr is still 0. AuftragNr and AdrGruppe are not copied.
    ''' Bonität is assigned after Nummer on purpose: the Nummer setter resets the cache to -1, and
    ''' the copy then restores the source's level.
    ''' </summary>
    Public Overloads Sub CopyFrom(Quell As clsBaseAdresse)
        Me.Nummer = Quell.Nummer
        Me.AuftragAdrGruppe = Quell.AuftragAdrGruppe
        If Me.AuftragNr <> Quell.AuftragNr AndAlso Me.AdrArtNr = 0 Then Me.AdrArtNr = Quell.AdrArtNr
        Me.Suchname = Quell.Suchname
        Me.VertretenDurch = Quell.VertretenDurch
        Me.Anrede = Quell.Anrede
        Me.Name1 = Quell.Name1
        Me.Name2 = Quell.Name2
        Me.Name3 = Quell.Name3
        Me.Name4 = Quell.Name4
        Me.AnsprPartner = Quell.AnsprPartner
        Me.Bemerkung = Quell.Bemerkung
        Me.eMail = Quell.eMail
        Me.Fax = Quell.Fax
        Me.Telefon = Quell.Telefon
        Me.Strasse = Quell.Strasse
        Me.PLZ = Quell.PLZ
        Me.Ort = Quell.Ort
        Me.Land = Quell.Land
        ' This assignment only raises a notification. The text itself follows from the Land copied
        ' just above.
        Me.LandBez = Quell.LandBez
        Me.IBAN = Quell.IBAN
        Me.BIC = Quell.BIC
        Me.Bankname = Quell.Bankname
        Me.MandatsNummer = Quell.MandatsNummer
        Me.MandatsDatum = Quell.MandatsDatum
        Me.ILN = Quell.ILN
        Me.ZuHaenden = Quell.ZuHaenden
        Me.Bonität = Quell.Bonität
        Me.Steuernummer = Quell.Steuernummer
        Me.EigeneKundennummer = Quell.EigeneKundennummer
    End Sub
    ''' <summary>
    ''' MyBase.New runs first so that the base class is initialised before the AdrArtNr setter
    ''' raises its notification.
    ''' </summary>
    Public Sub New(AdrArtNr As Integer)
        MyBase.New()

        Me.AdrArtNr = AdrArtNr
    End Sub
    ''' <summary>
    ''' Only notifies IsEchteAdresse. The cached row and all field values are left as they are.
    ''' </summary>
    Public Overrides Sub Delete()
        Me.PropertyChanged(cIsEchteAdresse)
    End Sub

    ''' <summary>
    ''' Splits the search text at single spaces. Every term must occur, case-insensitively, in at
    ''' least one listed field, otherwise the result is False. For example, "12 main" matches when
    ''' Nummer 4123 contains "12" and Strasse contains "main". Two spaces in a row produce an empty
    ''' term, which InStr reports as found at position 1. An empty search text returns True.
    ''' </summary>
    Public Function SuchbegriffEnthalten(Suchbegriff As String) As Boolean
        Dim S() As String
        If Suchbegriff <> "" Then
            S = Split(Suchbegriff, " ")
            For Each etx As String In S
                If InStr(CStr(Me.Nummer), etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.Suchname, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.VertretenDurch, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.Name1, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.Name2, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.Name3, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.Name4, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.AnsprPartner, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.Bemerkung, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.eMail, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.Fax, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.Telefon, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.Strasse, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.PLZ, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.Ort, etx, CompareMethod.Text) > 0 Then Continue For
                If InStr(Me.ZuHaenden, etx, CompareMethod.Text) > 0 Then Continue For
                Return False
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' In design mode it registers every variable name with a placeholder value of the right kind,
    ''' such as numbers, Date.Today or "", so the report designer can list them. At run time it sets
    ''' real values. Names such as Anlagedatum, Gruppe, Nummer or BLZ are registered only in the
    ''' design branch and get no value in the runtime branch.
    ''' </summary>
    Public Sub DruckVariablenDefinieren(
        Prefix As String,
        DatenEmpfänger As quatero.Druckengine.Interfaces.IVariablenÜbergabe,
        DesignModus As Boolean
        )
        If DesignModus Then
            DatenEmpfänger.SetVariable(Prefix & "AdrGruppe", 1, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "AdrNummer", 0, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Anlagedatum", Date.Today, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Anrede", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Bearbeiter", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Bonität.Ampelfarbe", 0, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Bonität.Bezeichnung", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Bonität.Stufe", 0, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Briefanrede", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "eMail", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "InterneBemerkung", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "ExterneBemerkung", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Fahrtzone", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Fax", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "FibuKontonummer", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "GegenKonto", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "InterneBemerkung", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Konto.Bankeinzug", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Konto.BankKontoNummer", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Konto.Bankname", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Konto.BIC", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Konto.BLZ", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Konto.IBAN", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Konto.KontoInhaber", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "BankKontoNummer", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Bankname", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "BIC", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "BLZ", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "IBAN", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "GläubigerIDLieferant", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Gruppe", 1, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Nummer", "0", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Handy", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "LandBezeichnung", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "MandatsDatum", Date.Today, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Mandatsnummer", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Land", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Mobil", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Name1", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Name2", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Name3", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Ort", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "PLZ", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Straße", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Suchname", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Telefon", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Untergruppe", 0, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "UntergruppeText", "", "", False, False)
            ' The loop bounds 1 to 12 match the UserDef slots that the runtime branch prints.
            For X = 1 To 12
                DatenEmpfänger.SetVariable(Prefix & "Userdef.Wert" & X.ToString.Trim, "", "", False, False)
                DatenEmpfänger.SetVariable(Prefix & "Userdef.Bezeichnung" & X.ToString.Trim, "", "", False, False)
            Next
            DatenEmpfänger.SetVariable(Prefix & "Website", "", "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "zuHänden", "", "", False, False)
        Else
            DatenEmpfänger.SetVariable(Prefix & "AdrGruppe", Me.AdrGruppe, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "AdrNummer", Me.Nummer, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Anrede", Me.Anrede, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Briefanrede", Me.Briefanrede, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "eMail", Me.eMail, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Name1", Me.Name1, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Name2", Me.Name2, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Name3", Me.Name3, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Ort", Me.Ort, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "PLZ", Me.PLZ, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Straße", Me.Strasse, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Suchname", Me.Suchname, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Telefon", Me.Telefon, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Mobil", Me.Mobil, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "zuHänden", Me.ZuHaenden, "", False, False)
            ' The user-defined labels depend on the address's UnterGruppe. This means they are
            ' only meaningful after LoadAdressdaten has loaded a row.
            Dim objDA As New Quatero.Basis.DataSets.tblAdressenUserdefBezeichnungTableAdapters.AdressenUserdefBezeichnungTableAdapter
            Dim objDT As Quatero.Basis.DataSets.tblAdressenUserdefBezeichnung.AdressenUserdefBezeichnungDataTable = objDA.GetDataByGruppe(Me.UnterGruppe)
            objDA = Nothing
            ' First every label is set to "", then the rows below overwrite individual labels. A
            ' slot without a row therefore prints an empty label instead of a stale one.
            For X = 1 To 12
                DatenEmpfänger.SetVariable(Prefix & "Userdef.Wert" & X.ToString.Trim, Me.UserDef(X), "", False, False)
                DatenEmpfänger.SetVariable(Prefix & "Userdef.Bezeichnung" & X.ToString.Trim, "", "", False, False)
            Next
            If objDT.Rows.Count > 0 Then
                Dim objR As Quatero.Basis.DataSets.tblAdressenUserdefBezeichnung.AdressenUserdefBezeichnungRow
                For Each objR In objDT.Rows
                    ' The row's Nummer selects the variable, so a row with Nummer 3 fills
                    ' "Userdef.Bezeichnung3".
                    DatenEmpfänger.SetVariable(Prefix & "Userdef.Bezeichnung" & objR.Nummer.ToString.Trim, objR.Bezeichnung, "", False, False)
                Next
            End If

            DatenEmpfänger.SetVariable(Prefix & "Konto.Bankname", Me.Bankname, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Konto.IBAN", Me.IBAN, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Konto.BIC", Me.BIC, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Konto.KontoInhaber", Me.Kontoinhaber, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Konto.Bankeinzug", Me.Bankeinzug, "", False, False)

            DatenEmpfänger.SetVariable(Prefix & "Untergruppe", Me.UnterGruppe, "", False, False)
            Dim objDaGruppe As New Quatero.Basis.DataSets.tblAdrGruppeTableAdapters.AdrGruppeTableAdapter
            Dim objDtGruppe As Quatero.Basis.DataSets.tblAdrGruppe.AdrGruppeDataTable = objDaGruppe.GetDataByNummer(Me.UnterGruppe)
            objDaGruppe = Nothing
            ' UntergruppeText is set only when a group row exists for the UnterGruppe. Otherwise
            ' the variable receives no value here.
            If objDtGruppe.Rows.Count > 0 Then
                Dim objRGruppe As Quatero.Basis.DataSets.tblAdrGruppe.AdrGruppeRow = objDtGruppe.Rows(0)
                DatenEmpfänger.SetVariable(Prefix & "UntergruppeText", objRGruppe.Gruppe, "", False, False)
            End If
            Dim objDaBonitaet As New Quatero.Basis.DataSets.tblBonitätsgruppenTableAdapters.BonitätsgruppenTableAdapter
            ' Reading Bonität may itself query the Adressen table first if the cached level is -1.
            Dim objDtBonitaet As Quatero.Basis.DataSets.tblBonitätsgruppen.BonitätsgruppenDataTable = objDaBonitaet.GetDataByStufe(Me.Bonität)
            objDaBonitaet = Nothing
            If objDtBonitaet.Rows.Count > 0 Then
                Dim objRBonitaet As Quatero.Basis.DataSets.tblBonitätsgruppen.BonitätsgruppenRow = objDtBonitaet.Rows(0)
                DatenEmpfänger.SetVariable(Prefix & "Bonität.Ampelfarbe", objRBonitaet.Ampelfarbe, "", False, False)
                DatenEmpfänger.SetVariable(Prefix & "Bonität.Bezeichnung", objRBonitaet.Bezeichnung, "", False, False)
                DatenEmpfänger.SetVariable(Prefix & "Bonität.Stufe", objRBonitaet.Stufe, "", False, False)
                objRBonitaet = Nothing
            End If


            ' The internal note comes from Bemerkung. The external note comes from the loaded
            ' row's SonderBemerkung.
            DatenEmpfänger.SetVariable(Prefix & "InterneBemerkung", Me.Bemerkung, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "ExterneBemerkung", Me.SonderBemerkung, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Fahrtzone", Me.Fahrtzone, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Fax", Me.Fax, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "FibuKontonummer", Me.FibuKontonummer, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "GegenKonto", Me.GegenKonto, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Land", Me.Land, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Bearbeiter", Me.Bearbeiter, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Website", Me.Website, "", False, False)
            DatenEmpfänger.SetVariable(Prefix & "Zahlung.Mahnen", Me.Mahnen, "", False, False)

        End If
    End Sub

    ''' <summary>
    ''' Loads the Adressen row for the current AdrGruppe and Nummer and caches the first match. When
    ''' no row is found, a previously cached row stays in place. Call this after setting the key and
    ''' before reading IsEchteAdresse, UnterGruppe, Fahrtzone or SonderBemerkung.
    ''' </summary>
    Public Sub LoadAdressdaten()
        Using objA As New Quatero.Basis.DataSets.tblAdressenTableAdapters.AdressenTableAdapter
            Dim objDT As Quatero.Basis.DataSets.tblAdressen.AdressenDataTable = objA.GetDataByGruppe_Nummer(Me.AdrGruppe, Me.Nummer)
            If objDT.Rows.Count > 0 Then
                Dim objR As Quatero.Basis.DataSets.tblAdressen.AdressenRow
                objR = objDT.Rows(0)
                Me.objAdrRow = objR
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Loads the master address on first use, but only when Nummer is not 0. If the constructor
    ''' throws, the cache stays Nothing and the next read tries again. If Nachlesen throws, the
    ''' partly initialised object is kept. The getter returns Nothing when no master is available.
    ''' </summary>
    Public ReadOnly Property AdresseStamm As Quatero.Adressen.Allgemein.Adresse
        Get
            If objAdresseStamm Is Nothing AndAlso Me.Nummer <> 0 Then
                Try
                    objAdresseStamm = New Quatero.Adressen.Allgemein.Adresse(Me.Nummer, Me.AdrGruppe)
                    objAdresseStamm.Nachlesen()
                Catch ex As Exception

                End Try

            End If
            Return objAdresseStamm
        End Get
    End Property
    ''' <summary>
    ''' Notification name shared by the setters that affect the master comparison. It is a public
    ''' field of type Object.
    ''' </summary>
    Public cDatenUnterschiedlich As Object = "DatenUnterschiedlich"
    ''' <summary>
    ''' True only when a master address exists and at least one compared field differs after
    ''' trimming both sides, or when Kontoinhaber differs. Comparisons are case-insensitive, so Ort
    ''' "Berlin " equals "berlin". Mobil is compared with the master's Handy, and UStIdent with
    ''' UStIdNr. Any exception during the comparison yields False.
    ''' </summary>
    Public Overridable ReadOnly Property DatenUnterschiedlich As Boolean
        Get
            Try
                Return AdresseStamm IsNot Nothing AndAlso
                        (Not (Me.Suchname.Trim = AdresseStamm.SuchName.Trim AndAlso
                        Me.Nummer = AdresseStamm.Nummer AndAlso
                        Me.Anrede.Trim = AdresseStamm.Anrede.Trim AndAlso
                        Me.Name1.Trim = AdresseStamm.Name1.Trim AndAlso
                        Me.Name2.Trim = AdresseStamm.Name2.Trim AndAlso
                        Me.Strasse.Trim = AdresseStamm.Strasse.Trim AndAlso
                        Me.Land.Trim = AdresseStamm.Land.Trim AndAlso
                        Me.PLZ.Trim = AdresseStamm.PLZ.Trim AndAlso
                        Me.Ort.Trim = AdresseStamm.Ort.Trim AndAlso
                        Me.Telefon.Trim = AdresseStamm.Telefon.Trim AndAlso
                        Me.Fax.Trim = AdresseStamm.Fax.Trim AndAlso
                        Me.Mobil.Trim = AdresseStamm.Handy.Trim AndAlso
                        Me.Name3.Trim = AdresseStamm.Name3.Trim AndAlso
                        Me.eMail.Trim = AdresseStamm.eMail.Trim AndAlso
                        Me.UStIdent.Trim = AdresseStamm.UStIdNr.Trim AndAlso
                        Me.Steuernummer.Trim = AdresseStamm.Steuernummer.Trim AndAlso
                        Me.Bankname.Trim = AdresseStamm.Bankname.Trim AndAlso
                        Me.IBAN.Trim = AdresseStamm.IBAN.Trim AndAlso
                        Me.BIC.Trim = AdresseStamm.BIC.Trim AndAlso
                        Me.MandatsDatum = AdresseStamm.MandatsDatum AndAlso
                        Me.MandatsNummer.Trim = AdresseStamm.Mandatsnummer.Trim) OrElse
                        (Me.Kontoinhaber.Trim <> AdresseStamm.KontoInhaber.Trim))
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

End Class
