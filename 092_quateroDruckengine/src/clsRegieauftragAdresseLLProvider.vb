' Supplies address fields for print output from a header data row, deciding field by field whether
' to read a column of that row or of a separately loaded customer address. The constructor stores
' the row and the address kind, reads the customer number from the row and passes it to
' SetAdrNummer. SetAdrNummer loads the matching Adressen record joined with AdressenUserDef.
' Properties then read either a prefixed header-row column through the base GetAdrFeld, or a
' loaded-record column through GetWertAusAdressen; AdrArt picks the source and GetAdrPrefix the
' prefix. With Option Compare Text, the string equality tests here compare as text rather than
' binary.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

''' <summary>
''' The base class holds objAdrRow and Prefix; this subclass adds the address kind and a second
''' source row that is only ever read.
''' </summary>
Public Class clsRegieauftragAdresseLLProvider
    Inherits clsBaseAdressenLLProvider
    ''' <summary>
    ''' Address kind fixed at construction. It selects the source of each field and, through
    ''' GetAdrPrefix, the column prefix; kind 2 sends most name and location fields to the loaded
    ''' address.
    ''' </summary>
    Private Property AdrArt As Integer
    ''' <summary>
    ''' Row from Adressen joined with AdressenUserDef, filled by SetAdrNummer. It stays Nothing
    ''' until a lookup finds a row, and while it is Nothing every GetWertAusAdressen read is an
    ''' empty string.
    ''' </summary>
    Private objAdressenRow As DataRow ' objAdrRow stammt aus Base!
    ''' <summary>
    ''' Builds the printed address block by passing this provider's field values to
    ''' evrovanProjektauftrag.AdresseAnschriftAufbauen. The attention line goes in only when the
    ''' header row's ZuHändenDrucken flag is true. IIf evaluates both branches, so zuHänden is read
    ''' either way. Any exception, such as a missing ZuHändenDrucken column or a DBNull that CBool
    ''' cannot convert, falls back to the base class result.
    ''' </summary>
    Public Overrides Function AdresseAnschriftAufbauen() As String
        Try
            ' Only kind 1 passes the Name3 property as the last argument; every other kind passes
            ' a fixed text. For kind 1, Name3 and zuHänden both read the unprefixed Name3 column,
            ' so with the flag set the same value goes in twice.
            If AdrArt = 1 Then
                Return evrovanProjektauftrag.AdresseAnschriftAufbauen(AdrGruppe, AdrNummer, Anrede, Name1, Name2, CStr(IIf(CBool(objAdrRow.Item("ZuHändenDrucken")), zuHänden, "")), Straße, PLZ, Ort, VertretenDurch, LandBezeichnung, Land, Name3)

            Else
                Return evrovanProjektauftrag.AdresseAnschriftAufbauen(AdrGruppe, AdrNummer, Anrede, Name1, Name2, CStr(IIf(CBool(objAdrRow.Item("ZuHändenDrucken")), zuHänden, "")), Straße, PLZ, Ort, VertretenDurch, LandBezeichnung, Land, "Name 3 aus Adresse übernehmen")
            End If
        Catch ex As Exception
            Return MyBase.AdresseAnschriftAufbauen
        End Try
    End Function
#Region " Eigenschaften "

#Region " Eigenschaften für AdrArt "
    ' 1: Kleinteil / 2: Beiwerk / 3: Pauschal / 0: Standard-Felder aus Adresse
    Public Sub New(ByVal AdrArt As Integer, ByVal KleinteilKopfRow As DataRow, ByVal APrefix As String)
        Me.New(AdrArt, KleinteilKopfRow, "", APrefix)
    End Sub
    ''' <summary>
    ''' Order matters here. Prefix and AdrArt must be set before GetAdrPrefix is used, and objAdrRow
    ''' must be assigned before SetAdrNummer writes Gruppe and KundenNummer back into it.
    ''' </summary>
    Public Sub New(ByVal AdrArt As Integer, ByVal KleinteilKopfRow As DataRow, ByVal ÜbergabeAlsAnschrift As String, ByVal APrefix As String)

        Me.Prefix = APrefix
        Me.AdrArt = AdrArt
        objAdrRow = KleinteilKopfRow
        strZielAnschriftEmpfänger = ÜbergabeAlsAnschrift
        ' The customer number comes from the kind-prefixed column, so kind 3 reads B_KundenNummer.
        ' An empty value skips the lookup and leaves objAdressenRow as Nothing; non-numeric text
        ' makes CInt throw out of the constructor.
        Dim strNummer As String = GetAdrFeld(GetAdrPrefix() & "KundenNummer", "", False)
        If Not strNummer = "" Then
            ' The group is fixed at 1. With kind 1 and KundenNummer "1234", the Adressen row with
            ' Gruppe 1 and Nummer 1234 is loaded, then 1 and 1234 are written back. They go into
            ' the unprefixed Gruppe and KundenNummer columns even when the number came from a
            ' prefixed column.
            SetAdrNummer(1, CInt(strNummer))
        End If
    End Sub

#End Region ' Eigenschaften für AdrArt
    ''' <summary>
    ''' Loads one address row by group and number. On success the row is kept and the pair is
    ''' recorded in the header row through the AdrGruppe and AdrNummer setters. Only the row access
    ''' is inside the Try, so an exception from OpenDataset itself reaches the caller.
    ''' </summary>
    Public Overrides Sub SetAdrNummer(ByVal AdrGruppe As Byte, ByVal AdrNummer As Integer)
        'Hier nur die eigentliche Adresse wieder laden, kann if also nicht auf clsRegieauftragAdresseLLProvider verweisen
        Dim DiesesDataSet As DataSet = OpenDataset("SELECT * " & _
                                                        "FROM " & _
                                                            "Adressen LEFT JOIN AdressenUserDef ON Adressen.Gruppe=AdressenUserDef.AdrGruppe AND Adressen.Nummer=AdressenUserDef.AdrNummer " & _
                                                            "WHERE Adressen.Gruppe=" & AdrGruppe & " AND Adressen.Nummer=" & AdrNummer)
        Try
            ' When no row matches, Rows(0) throws and control jumps to the Catch, so
            ' objAdressenRow keeps whatever it held before this call.
            objAdressenRow = DiesesDataSet.Tables(0).Rows(0)
            Me.AdrGruppe = AdrGruppe
            Me.AdrNummer = AdrNummer
        Catch ex As Exception
            ' A failed lookup writes 0 into the header row's Gruppe and KundenNummer columns
            ' rather than leaving the old values.
            Me.AdrGruppe = 0
            Me.AdrNummer = 0
        End Try
    End Sub
    ''' <summary>
    ''' Reads a loaded-address column as text via ToString, so DBNull becomes an empty string. The
    ''' return type is Object but the value is always a String, which is why callers wrap it in
    ''' CStr.
    ''' </summary>
    Private Function GetWertAusAdressen(ByVal FeldName As String) As Object
        'hier wird aus der Adresse gelesen für eigene Adressen / Kleinteile , Signaturen etc.
        If objAdressenRow IsNot Nothing Then
            Return objAdressenRow.Item(FeldName).ToString
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Has no body, so every property setter routed here discards its value without raising an
    ''' error.
    ''' </summary>
    Private Sub SetWertAusAdressen(ByVal Feldname As String, ByVal Wert As Object)
        'Es wird nicht in Adressen gechrieben.
    End Sub
    ''' <summary>
    ''' Group and number live in the header row's unprefixed Gruppe and KundenNummer columns for
    ''' every kind. CByte throws if Gruppe holds DBNull.
    ''' </summary>
    Public Overrides Property AdrGruppe() As Byte
        Set(ByVal Value As Byte)
            objAdrRow.Item("Gruppe") = Value
        End Set
        Get
            Return CByte(objAdrRow.Item("Gruppe"))
        End Get
    End Property
    ''' <summary>
    ''' SetAdrNummer relies on this setter to record the number it loaded.
    ''' </summary>
    Public Overrides Property AdrNummer() As Integer
        Set(ByVal value As Integer)
            objAdrRow.Item("KundenNummer") = value
        End Set
        Get
            Return UtilInt.NZ(objAdrRow.Item("KundenNummer"), 0)
        End Get
    End Property
    ''' <summary>
    ''' Returns Gruppe as text, so a DBNull comes back as "" here, whereas the CByte in AdrGruppe
    ''' would throw.
    ''' </summary>
    Public Overrides Function Gruppe() As String
        Return objAdrRow.Item("Gruppe").ToString
    End Function
    ''' <summary>
    ''' Choose is 1-based: kind 1 gives "", 2 "WB_", 3 "B_" and 4 "P_". For 0 or any value outside 1
    ''' to 4, Choose returns Nothing, which concatenates as an empty string, so those kinds read
    ''' unprefixed columns just like kind 1.
    ''' </summary>
    Protected Function GetAdrPrefix() As Object
        Return Choose(AdrArt, "", "WB_", "B_", "P_")
    End Function
#Region " Eigenschaften aus objAdrRow "
    Public Overrides Property Anrede() As String
        Set(ByVal Value As String)
            'Eintragungen nur in Kleinteil-Feld
            SetAdrFeld("Anrede", Value)
        End Set
        Get
            Try
                ' Any exception while reading, such as a column that does not exist for the
                ' current prefix, yields an empty salutation.
                Return GetAdrFeld(GetAdrPrefix() & "Anrede", "", False)
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Bank account data exists only for kind 1; other kinds ignore writes and read "". Since kind
    ''' 1's prefix is "", the prefixed setter and the unprefixed getter address the same BankKonto
    ''' column.
    ''' </summary>
    Public Overrides Property BankKontoNummer() As String
        Set(ByVal Value As String)
            If AdrArt = 1 Then
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld(GetAdrPrefix() & "BankKonto", Value)
            End If
        End Set
        Get
            If AdrArt = 1 Then
                Return GetAdrFeld("BankKonto", "", False)
            Else
                Return ""
            End If
        End Get
    End Property
    Public Overrides Property Bankname() As String
        Set(ByVal Value As String)
            If AdrArt = 1 Then
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld("Bankname", Value)
            End If
        End Set
        Get
            If AdrArt = 1 Then
                Return GetAdrFeld("Bankname", "", False)
            Else
                Return ""
            End If
        End Get
    End Property
    Public Overrides Property Bankeinzug() As Boolean
        Set(ByVal Value As Boolean)
            If AdrArt = 1 Then
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld("Bankeinzug", Value)
            End If
        End Set
        Get
            If AdrArt = 1 Then
                ' CBool throws if the field text cannot be converted, for example an empty string.
                Return CBool(GetAdrFeld("Bankeinzug", "", False))
            Else
                Return False
            End If
        End Get
    End Property
    Public Overrides Property Bearbeiter() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Bearbeiter", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Bearbeiter"))
        End Get
    End Property
    Public Overrides Property BLZ() As String
        Set(ByVal Value As String)
            If AdrArt = 1 Then
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld("BLZ", Value)
            End If
        End Set
        Get
            ' Kind 1 reads the header row; every other kind falls back to the loaded address,
            ' whereas BankKontoNummer and Bankname return "" for those kinds.
            If AdrArt = 1 Then
                Return GetAdrFeld("BLZ", "", False)
            Else
                Return CStr(GetWertAusAdressen("BLZ"))
            End If
        End Get
    End Property
    Public Overrides Property Briefanrede() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Briefanrede", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Briefanrede"))
        End Get
    End Property
    Public Overrides Property eMail() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("eMail", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("eMail"))
        End Get
    End Property
    Public Overrides Property Fax() As String
        Set(ByVal Value As String)
            'Eintragungen nur in Kleinteil-Feld
            SetAdrFeld("Fax", Value)
        End Set
        Get
            Return GetAdrFeld("Fax", "", False)
        End Get
    End Property
    Public Overrides Property FibuKontonummer() As String
        Set(ByVal Value As String)
            'Eintragungen nur in Kleinteil-Feld
            If AdrArt = 1 Then
                SetAdrFeld("Konto", Value)
            Else
                SetWertAusAdressen("FibuKontoNummer", Value)
            End If

        End Set
        Get
            ' Kind 1 uses the header row's Konto column. Other kinds read FibuKontoNummer from the
            ' loaded address, and writes for them are dropped.
            If AdrArt = 1 Then
                Return GetAdrFeld("Konto", "", False)
            Else
                Return CStr(GetWertAusAdressen("FibuKontoNummer"))
            End If
        End Get
    End Property
    Public Overrides Property GegenKonto() As String
        Set(ByVal Value As String)
            If AdrArt = 1 Then
                SetAdrFeld("Gegenkonto", Value)
            Else
                SetWertAusAdressen("Gegenkonto", Value)
            End If

        End Set
        Get
            ' Same split as FibuKontonummer, but both sources use a column named Gegenkonto.
            If AdrArt = 1 Then
                Return GetAdrFeld("Gegenkonto", "", False)
            Else
                Return CStr(GetWertAusAdressen("Gegenkonto"))
            End If
        End Get
    End Property
    Public Overrides Property Handy() As String
        Set(ByVal Value As String)
            If AdrArt = 1 OrElse AdrArt = 3 Then
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld("Handy", Value)
            Else
                SetWertAusAdressen("Handy", Value)
            End If
        End Set
        Get
            ' Kinds 1 and 3 use the header row. The getter applies the prefix, giving Handy for
            ' kind 1 and B_Handy for kind 3, while the setter writes the unprefixed Handy column.
            If AdrArt = 1 OrElse AdrArt = 3 Then
                Return GetAdrFeld(GetAdrPrefix() & "Handy", "", False)
            Else
                Return CStr(GetWertAusAdressen("Handy"))
            End If
        End Get
    End Property
    Public Overrides Property Land() As String
        Set(ByVal Value As String)
            If AdrArt = 2 Then
                SetWertAusAdressen("Land", Value)
            Else
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld(GetAdrPrefix() & "Land", Value)
            End If
        End Set
        Get
            ' Kind 2 is the only kind that takes Land from the loaded address, and writes for it
            ' are dropped. Every other kind reads and writes the prefixed header column, so kind 4
            ' uses P_Land. Name1 to Name3, Ort, PLZ, Straße, Suchname and Telefon follow the same
            ' split.
            If AdrArt = 2 Then
                Return CStr(GetWertAusAdressen("Land"))
            Else
                Return GetAdrFeld(GetAdrPrefix() & "Land", "", False)
            End If
        End Get
    End Property
    Public Overrides Property Name1() As String
        Set(ByVal Value As String)
            If AdrArt = 2 Then
                SetWertAusAdressen("Name1", Value)
            Else
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld(GetAdrPrefix() & "Name1", Value)
            End If
        End Set
        Get
            ' For example, kind 2 reads Name1 from the loaded address and kind 3 reads B_Name1
            ' from the header row.
            If AdrArt = 2 Then
                Return CStr(GetWertAusAdressen("Name1"))
            Else
                Return GetAdrFeld(GetAdrPrefix() & "Name1", "", False)
            End If
        End Get
    End Property
    Public Overrides Property Name2() As String
        Set(ByVal Value As String)
            If AdrArt = 2 Then
                SetWertAusAdressen("Name2", Value)
            Else
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld(GetAdrPrefix() & "Name2", Value)
            End If
        End Set
        Get
            If AdrArt = 2 Then
                Return CStr(GetWertAusAdressen("Name2"))
            Else
                Return GetAdrFeld(GetAdrPrefix() & "Name2", "", False)
            End If
        End Get
    End Property
    Public Overrides Property Name3() As String
        Set(ByVal Value As String)
            If AdrArt = 2 Then
                SetWertAusAdressen("Name3", Value)
            Else
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld(GetAdrPrefix() & "Name3", Value)
            End If
        End Set
        Get
            If AdrArt = 2 Then
                Return CStr(GetWertAusAdressen("Name3"))
            Else
                Return GetAdrFeld(GetAdrPrefix() & "Name3", "", False)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Nummer always uses the prefixed header column and never the loaded address.
    ''' </summary>
    Public Overrides Property Nummer() As Integer
        Set(ByVal Value As Integer)
            'Eintragungen nur in Kleinteil-Feld
            SetAdrFeld(GetAdrPrefix() & "KundenNummer", Value)
        End Set
        Get
            Dim strNummer As String
            strNummer = GetAdrFeld(GetAdrPrefix() & "KundenNummer", "0", False)
            ' Empty text gives 0 and anything else goes through CInt, which throws on non-numeric
            ' text. AdrNummer reads the unprefixed column, so for kinds 2 to 4 Nummer and
            ' AdrNummer can differ.
            If strNummer = "" Then
                Return 0
            Else
                Return CInt(strNummer)
            End If
        End Get
    End Property
    Public Overrides Property Ort() As String
        Set(ByVal Value As String)
            If AdrArt = 2 Then
                SetWertAusAdressen("Ort", Value)
            Else
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld(GetAdrPrefix() & "Ort", Value)
            End If
        End Set
        Get
            If AdrArt = 2 Then
                Return CStr(GetWertAusAdressen("Ort"))
            Else
                Return GetAdrFeld(GetAdrPrefix() & "Ort", "", False)
            End If
        End Get
    End Property
    Public Overrides Property PLZ() As String
        Set(ByVal Value As String)
            If AdrArt = 2 Then
                SetWertAusAdressen("PLZ", Value)
            Else
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld(GetAdrPrefix() & "PLZ", Value)
            End If
        End Set
        Get
            If AdrArt = 2 Then
                Return CStr(GetWertAusAdressen("PLZ"))
            Else
                Return GetAdrFeld(GetAdrPrefix() & "PLZ", "", False)
            End If
        End Get
    End Property
    Public Overrides Property Straße() As String
        Set(ByVal Value As String)
            If AdrArt = 2 Then
                SetWertAusAdressen("Straße", Value)
            Else
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld(GetAdrPrefix() & "Strasse", Value)
            End If
        End Set
        Get
            ' The two sources spell the column differently: the loaded address uses Straße, the
            ' header row uses the prefixed Strasse, so kind 3 reads B_Strasse.
            If AdrArt = 2 Then
                Return CStr(GetWertAusAdressen("Straße"))
            Else
                Return GetAdrFeld(GetAdrPrefix() & "Strasse", "", False)
            End If
        End Get
    End Property
    Public Overrides Property Suchname() As String
        Set(ByVal Value As String)
            If AdrArt = 2 Then
                SetWertAusAdressen("Suchname", Value)
            Else
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld(GetAdrPrefix() & "Suchname", Value)
            End If
        End Set
        Get
            If AdrArt = 2 Then
                Return CStr(GetWertAusAdressen("Suchname"))
            Else
                Return GetAdrFeld(GetAdrPrefix() & "Suchname", "", False)
            End If
        End Get
    End Property
    Public Overrides Property Telefon() As String
        Set(ByVal Value As String)
            If AdrArt = 2 Then
                SetWertAusAdressen("Telefon", Value)
            Else
                'Eintragungen nur in Kleinteil-Feld
                SetAdrFeld(GetAdrPrefix() & "Telefon", Value)
            End If
        End Set
        Get
            If AdrArt = 2 Then
                Return CStr(GetWertAusAdressen("Telefon"))
            Else
                Return GetAdrFeld(GetAdrPrefix() & "Telefon", "", False)
            End If
        End Get
    End Property
    ''' <summary>
    ''' BIC through GläubigerIDLieferant and all user-defined fields come only from the loaded
    ''' address, whatever the kind, and none of them can be written through this provider.
    ''' </summary>
    Public Overrides Property BIC() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("BIC", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("BIC"))
        End Get
    End Property
    Public Overrides Property IBAN() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("IBAN", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("IBAN"))
        End Get
    End Property
    Public Overrides Property UStIdNr() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("UStIdNr", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("UStIdNr"))
        End Get
    End Property
    Public Overrides Property Mandatsnummer() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Mandatsnummer", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Mandatsnummer"))
        End Get
    End Property
    Public Overrides Property MandatsDatum() As Date
        Set(ByVal Value As Date)
            SetWertAusAdressen("MandatsDatum", Value)
        End Set
        Get
            ' An empty value, whether from DBNull or from no loaded row, yields 12/31/1899 instead
            ' of a date. Other text goes through CDate, which throws if it cannot be parsed as a
            ' date.
            If GetWertAusAdressen("MandatsDatum") = "" Then
                Return #12/31/1899#
            Else
                Return CDate(GetWertAusAdressen("MandatsDatum"))
            End If
        End Get
    End Property
    Public Overrides Property GläubigerIDLieferant() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("GläubigerIDLieferant", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("GläubigerIDLieferant"))
        End Get
    End Property
    ''' <summary>
    ''' Userdef01 to UserDef12 map to the columns Userdef1 to Userdef12 of the joined address row.
    ''' </summary>
    Public Overrides Property Userdef01() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef1", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef1"))
        End Get
    End Property
    Public Overrides Property Userdef02() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef2", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef2"))
        End Get
    End Property
    Public Overrides Property UserDef03() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef3", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef3"))
        End Get
    End Property
    Public Overrides Property UserDef04() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef4", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef4"))
        End Get
    End Property
    Public Overrides Property UserDef05() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef5", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef5"))
        End Get
    End Property
    Public Overrides Property UserDef06() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef6", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef6"))
        End Get
    End Property
    Public Overrides Property UserDef07() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef7", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef7"))
        End Get
    End Property
    Public Overrides Property UserDef08() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef8", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef8"))
        End Get
    End Property
    Public Overrides Property UserDef09() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef09", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef9"))
        End Get
    End Property
    Public Overrides Property UserDef10() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef10", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef10"))
        End Get
    End Property
    Public Overrides Property UserDef11() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef11", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef11"))
        End Get
    End Property
    Public Overrides Property UserDef12() As String
        Set(ByVal Value As String)
            SetWertAusAdressen("Userdef12", Value)
        End Set
        Get
            Return CStr(GetWertAusAdressen("Userdef12"))
        End Get
    End Property
    Public Overrides Property ExterneBemerkung() As String
        'Definition der externen Bemerkung
        Set(ByVal Value As String)
            If AdrArt = 1 OrElse AdrArt = 3 Then
                SetAdrFeld("SonderBemerkung", Value)
            End If
            '27.03.2012 : Adresse darf nicht gefüllt werden, das übernimmt die Adresssen-Property des aktuellen Kleinteils

        End Set
        Get
            ' Only kinds 1 and 3 carry an external remark, stored unprefixed in the header row's
            ' SonderBemerkung column. Other kinds read "" and their writes are dropped.
            If AdrArt = 1 OrElse AdrArt = 3 Then
                Return GetAdrFeld("SonderBemerkung", "", False)
            Else
                Return ""
            End If
        End Get
    End Property
    Public Overrides Property InterneBemerkung() As String
        'Die interne Bemerkung. Wird immer aus der eingegebenen Adresse geschrieben!
        Set(ByVal Value As String)
            SetWertAusAdressen("Bemerkung", Value)
        End Set
        Get
            ' Read from the loaded address's Bemerkung column for every kind; the setter changes
            ' nothing.
            Return CStr(GetWertAusAdressen("Bemerkung"))
        End Get
    End Property
#End Region ' Eigenschaften aus objAdrRow
    Public Overrides Property VertretenDurch() As String
        Set(ByVal Value As String)
            SetAdrFeld("VertretenDurch", Value)
        End Set
        Get
            ' The setter writes for every kind, but only kind 1 reads the value back. Other kinds
            ' return "", so AdresseAnschriftAufbauen receives an empty value for them.
            If AdrArt = 1 Then
                Return GetAdrFeld("VertretenDurch", "", False)
            Else
                Return ""
            End If
        End Get
    End Property
    Public Overrides Property zuHänden() As String
        Set(ByVal Value As String)
            If AdrArt = 1 Then
                SetAdrFeld("Name3", Value)
            Else

            End If
        End Set
        Get
            ' For kind 1 the attention line shares the header row's Name3 column with the Name3
            ' property. Other kinds read "" and their writes are dropped.
            If AdrArt = 1 Then
                Return GetAdrFeld("Name3", "", False)
            Else
                Return ""
            End If
        End Get
    End Property
#End Region ' Eigenschaften
#Region " Neu "

    ''' <summary>
    ''' This overload assigns only AdrArt. It does not assign objAdrRow or load an address, so
    ''' properties backed by the loaded address return empty strings.
    ''' </summary>
    Public Sub New(ByVal KleinteilKopfRow As DataRow, ByVal Prefix As String, ByVal Art As Integer)
        AdrArt = Art
    End Sub

#End Region ' Neu

End Class
