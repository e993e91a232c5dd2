' Reads and writes fixed-width REB record lines of three kinds: formula rows, text rows and a
' header row. It also stores UGS export options. For each row kind, ZeileAuswerten cuts a line
' into fields by fixed widths, ReadFromFile reads one line from a VB file number and passes it on,
' and WriteToFile pads the fields back out. SaveToAufmassMengen evaluates a formula row and
' updates or inserts its quantity row; when a parent REB file is set, it reuses that file's
' adapters, formula parser and list of known sheets. The UGS options load as a four-digit string
' in the constructor, and each option setter writes the string back.
Option Compare Text
Option Explicit On
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Registry
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis

#Region " clsREBDatenzeile"
Public Class clsREBDatenzeile
    Inherits clsBaseREBDatenzeile
    Property Projektauftrag As clsProjektauftrag

    ''' <summary>
    ''' Backing fields for V, Erlaeuterung and VorzeichenFaktor; each setter stores the value and
    ''' then raises PropertyChanged with the property name.
    ''' </summary>
    Private strV As String, _
        strErlaeuterung As String, _
        strVorzeichenFaktor As String

    Overridable Property V() As String
        Get
            Return strV
        End Get
        Set(ByVal value As String)
            strV = value
            PropertyChanged("V")
        End Set
    End Property
    ''' <summary>
    ''' The Erlaeuterung setter cuts input to this length. Subclasses that do not override it, such
    ''' as clsREBTextzeile, are also limited to 31 characters.
    ''' </summary>
    Friend Overridable ReadOnly Property ErlaeuterungMaxLen() As Short
        Get
            Return 31
        End Get
    End Property
    Overridable Overloads Property Erlaeuterung() As String
        Get
            Return strErlaeuterung
        End Get
        Set(ByVal value As String)

            ' Left returns the whole string when it is shorter than the limit and an empty string
            ' for Nothing, so this assignment never throws on short or missing text.
            strErlaeuterung = Left(value, ErlaeuterungMaxLen)
            PropertyChanged("Erlaeuterung")
        End Set
    End Property
    Overridable Property VorzeichenFaktor() As String
        Get
            Return strVorzeichenFaktor
        End Get
        Set(ByVal value As String)
            strVorzeichenFaktor = value
            PropertyChanged("VorzeichenFaktor")
        End Set
    End Property
    ''' <summary>
    ''' Matches the 38-character formula field that ZeileAuswerten reads and WriteToFile pads to.
    ''' </summary>
    Overridable ReadOnly Property FormeltextMaxLen() As Integer
        Get
            Return 38
        End Get
    End Property

    Public Overrides Sub ZeileAuswerten(ByVal Zeile As String)
        Dim temp As String
        UtilString.DosToWin(Zeile)
        DAVersion = NextString(Zeile, 2)
        OZ = NextString(Zeile, 9)
        V = NextString(Zeile, 1)
        Kennzeichen = NextString(Zeile, 1)
        Erlaeuterung = NextString(Zeile, 9)
        Bemerkung = Erlaeuterung
        VorzeichenFaktor = NextString(Zeile, 1)
        temp = NextString(Zeile, 6)
        ' A blank factor field means 1. Otherwise the field holds thousandths: "  2500" gives Val
        ' 2500, so Faktor is 2.5.
        If temp.Trim = "" Then
            Faktor = 1.0
        Else
            Faktor = Val(temp) / 1000.0
        End If
        ' CByte throws when the two characters are blank, not numeric or outside 0–255, and
        ' parsing stops there with later fields unset.
        REB_FormelNr = CByte(NextString(Zeile, 2))
        temp = NextString(Zeile, 38)
        Formeltext = temp
        ' Formula number 91 keeps the formula text but skips extracting parameter values from it.
        If REB_FormelNr <> 91 Then
            ParameterWerteAuslesen(temp)
        End If
        BlattNr = NextString(Zeile, 4)
        ZeileNrChar = CChar(NextString(Zeile, 1))
        IndexChar = CChar(NextString(Zeile, 1))
        Rest = Zeile
    End Sub

    ''' <summary>
    ''' Keeps one quantity row per AuftragNr, BlattNr and LfdZaehler: an existing row gets its
    ''' formula, sort key and quantity refreshed, and a missing row is inserted. Failures go into
    ''' Fehlercode and Fehlertexte instead of being thrown.
    ''' </summary>
    Overrides Sub SaveToAufmassMengen()

        Dim DA As tblAuftrag_Aufmass_MengenTableAdapters.Auftrag_Aufmaß_MengenTableAdapter
        Dim DABlätter As tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter
        ' Without a parent file, new adapters are opened on the SqlConnect connection. With one,
        ' the parent's adapters are shared by all its rows.
        If ParentREBDatei Is Nothing Then
            DA = New tblAuftrag_Aufmass_MengenTableAdapters.Auftrag_Aufmaß_MengenTableAdapter(SqlConnect.GetSqlCon)
            DABlätter = New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter(SqlConnect.GetSqlCon)
        Else
            DA = ParentREBDatei.DAMengen
            DABlätter = ParentREBDatei.DABlätter
        End If

        Dim B1 As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable
        Dim FT As clsFormelParser
        Try
            ' The parent's collection remembers sheets already created, keyed "K" plus the sheet
            ' number, so each sheet is inserted only once per file. Any exception in this block is
            ' swallowed, so the quantity row is still processed.
            If Not ParentREBDatei.VorhandeneAufmassBlaetter.Contains("K" & Me.BlattNr) Then
                DABlätter.Insert(AuftragNr, BlattNr, Date.Today, "REB Import", "")
                ParentREBDatei.VorhandeneAufmassBlaetter.Add(Me.BlattNr, "K" & Me.BlattNr)
            End If
        Catch ex As Exception
        End Try

        ' Exactly one row found means update. Zero rows, or more than one, takes the insert
        ' branch.
        B1 = DA.GetDataByPK(AuftragNr, BlattNr, LfdZaehler)
        If ParentREBDatei IsNot Nothing Then
            ' The parser is created on first use and then shared by every row of the same parent
            ' file.
            If ParentREBDatei.FormelParser Is Nothing Then ParentREBDatei.FormelParser = New clsFormelParser
            FT = ParentREBDatei.FormelParser

        Else
            FT = New clsFormelParser()
        End If
        If B1.Rows.Count = 1 Then
            ' Zeile ist vorhanden, also die Formel neu ausrechnen und updaten
            Dim B2 As Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow = B1(0)
            Try
                ' Replace removes every "=" from the formula text, not just a leading one. Errors
                ' while filling these two fields are ignored.
                B2.BerechnungsFeld = Replace(Me.evrovan_Formeltext, "=", "").TrimEnd
                B2.SortKey = Me.Erlaeuterung.TrimEnd
            Catch ex As Exception

            End Try
            Dim Rslt As String = ""
            Try
                ' The parser returns a comma decimal. Val only reads a point, so "12,5" becomes
                ' "12.5" and then 12.5.
                Rslt = FT.EvalFormel(B2.BerechnungsFeld)
                B2.Menge = Val(Replace(Rslt, ",", "."))
            Catch ex As Exception
                Fehlertexte &= ex.Message & vbNewLine
                Fehlercode = 1
            End Try
            ' Bit 1 of Fehlercode marks a formula that gave an empty, non-numeric or "+unendlich"
            ' result. With Option Compare Text, that last comparison ignores case.
            If Not (IsNumeric(Rslt) AndAlso Rslt <> "+unendlich") OrElse Rslt = "" Then
                Fehlercode = Fehlercode Or 1
                Fehlertexte &= "Formel konnte nicht ausgewertet werden" & vbNewLine
            End If
            Try
                ' A failed update sets bit 2 and is recorded, so the caller can tell formula
                ' errors from database errors.
                DA.Update(B2)
            Catch ex As Exception
                Fehlercode = Fehlercode Or 2
                Fehlertexte &= ex.Message & vbNewLine
            End Try

        Else
            'Zeile nicht vorhanden, dann einfügen.
            Dim Rslt As String = ""
            Try
                ' The insert path evaluates the formula text directly with every "=" removed.
                Rslt = FT.EvalFormel(Replace(Me.evrovan_Formeltext, "=", ""))
                Rslt = Replace(Rslt, ",", ".")
                If Not (IsNumeric(Rslt) AndAlso Rslt <> "+unendlich") OrElse Rslt = "" Then
                    Fehlertexte &= "Formel konnte nicht korrekt ausgewertet werden" & vbNewLine
                    Fehlercode = 1
                End If
                Ergebnis = Val(Rslt)
            Catch ex As Exception
                Fehlertexte &= ex.Message & vbNewLine
                Fehlercode = 1
            End Try
            If Rslt = "" Then
                Fehlercode = Fehlercode Or 1
                Fehlertexte &= "Formel konnte nicht ausgewertet werden" & vbNewLine
            End If
            ' The row is inserted even when evaluation failed; the failure is only recorded in
            ' Fehlercode and Fehlertexte.
            DA.Insert(AuftragNr, BlattNr, AuftragNr, LfdZaehler, Ergebnis, Replace(Me.evrovan_Formeltext, "=", ""), Erlaeuterung)
        End If
    End Sub

    ''' <summary>
    ''' Reads exactly one line from the open VB file number and parses it; always returns 0.
    ''' </summary>
    Public Overrides Function ReadFromFile(intFileNr As Integer) As Integer
        Dim Z As String
        Z = LineInput(intFileNr)
        ZeileAuswerten(Z)
        Return 0
    End Function

    ''' <summary>
    ''' Writes the fields with the widths used in parsing. Adresse is printed without padding, and
    ''' Rest is padded to 5 characters. PrintLine ends the record.
    ''' </summary>
    Public Overrides Sub WriteToFile(intFileNr As Integer)
        Print(intFileNr, FormatAsFixedString(DAVersion, 2, True))
        Print(intFileNr, FormatAsFixedString(OZ, 9, True))
        Print(intFileNr, FormatAsFixedString(V, 1, True))
        Print(intFileNr, FormatAsFixedString(Kennzeichen, 1, True))
        Print(intFileNr, FormatAsFixedString(Erlaeuterung, 9, True))
        Print(intFileNr, FormatAsFixedString(VorzeichenFaktor, 1, True))
        ' Mirrors the parse rule: a factor of 1 is written as six blanks. Any other value is
        ' written as Faktor's text form, cut to at most six characters and not padded.
        If Faktor = 1 Then
            Print(intFileNr, FormatAsFixedString(" ", 6, True))
        Else
            Print(intFileNr, Left(Faktor.ToString.Trim, 6))
        End If
        Print(intFileNr, FormatAsFixedString(CStr(REB_FormelNr), 2, True))
        Print(intFileNr, FormatAsFixedString(Formeltext, FormeltextMaxLen, True))
        Print(intFileNr, Adresse)
        Print(intFileNr, FormatAsFixedString(Rest, 5, True))
        PrintLine(intFileNr, "")
    End Sub

    ''' <summary>
    ''' Default version "11". The other constructors chain here first, so a parsed version replaces
    ''' it.
    ''' </summary>
    Sub New()
        DAVersion = "11"
    End Sub

    Sub New(ByVal Zeile As String)
        Me.New()
        ZeileAuswerten(Zeile)
    End Sub

    ''' <summary>
    ''' The parent is set before parsing so that later calls to SaveToAufmassMengen can use its
    ''' adapters, parser and sheet list.
    ''' </summary>
    Sub New(Zeile As String, Parent As clsREBDatei)
        Me.New()
        ParentREBDatei = Parent
        ZeileAuswerten(Zeile)
    End Sub
End Class
#End Region

#Region "clsREBTextZeile"
''' <summary>
''' Text-only row. It uses a 56-character text field instead of the factor and formula fields,
''' ReadFromFile returns 0 without reading, and WriteToFile writes nothing.
''' </summary>
Public Class clsREBTextzeile
    Inherits clsREBDatenzeile
    Public Overrides Function ReadFromFile(intFileNr As Integer) As Integer
        Return 0
    End Function

    Public Overrides Sub WriteToFile(intFileNr As Integer)

    End Sub

    Public Overrides Sub ZeileAuswerten(ByVal Zeile As String)
        UtilString.DosToWin(Zeile)
        DAVersion = NextString(Zeile, 2)
        OZ = NextString(Zeile, 9)
        V = NextString(Zeile, 1)
        Kennzeichen = NextString(Zeile, 1)
        ' 56 characters are read, but the inherited Erlaeuterung setter keeps only
        ' ErlaeuterungMaxLen of them.
        Erlaeuterung = NextString(Zeile, 56)
        Bemerkung = Erlaeuterung
        BlattNr = NextString(Zeile, 4)
        ZeileNrChar = CChar(NextString(Zeile, 1))
        IndexChar = CChar(NextString(Zeile, 1))
    End Sub

    ''' <summary>
    ''' The implicit base constructor runs first and sets version "11"; parsing then overwrites it.
    ''' </summary>
    Public Sub New(Z As String)
        ZeileAuswerten(Z)
    End Sub

    ''' <summary>
    ''' Builds a text row from values. ZeileNr and Index are set as numbers here, whereas parsing
    ''' sets the character forms.
    ''' </summary>
    Public Sub New(OZ As String, V As String, Kennzeichen As String, Erläuterung As String, BlattNr As String, ZeileNr As Byte, Index As Byte)
        Me.DAVersion = "11"
        Me.OZ = OZ
        Me.V = V
        Me.Kennzeichen = Kennzeichen
        Me.Erlaeuterung = Erläuterung
        Me.BlattNr = BlattNr
        Me.ZeileNr = ZeileNr
        Me.Index = Index
    End Sub


End Class
#End Region

#Region "clsREBUeberschriftZeile"
''' <summary>
''' Header row: version, order designation, VB number, VB edition, heading text and OZ mask.
''' </summary>
Public Class clsREBUeberschriftZeile
    Inherits clsBaseREBDatenzeile
    Property AuftragBez As String
        Get
            Return strAuftragBez
        End Get
        Set(value As String)
            strAuftragBez = value
            PropertyChanged("AuftragBez")
        End Set
    End Property
    Overridable Property VBNummer() As String
        Get
            Return strREB_VBNummer
        End Get
        Set(ByVal value As String)
            strREB_VBNummer = value
            PropertyChanged("VBNummer")
        End Set
    End Property
    Overridable Property VBAusgabe() As String
        Get
            Return strVBAusgabe
        End Get
        Set(ByVal value As String)
            strVBAusgabe = value
            PropertyChanged("VBAusgabe")
        End Set
    End Property
    Overridable Property Ueberschrift() As String
        Get
            Return strUeberschrift
        End Get
        Set(ByVal value As String)
            strUeberschrift = value
            PropertyChanged("Ueberschrift")
        End Set
    End Property
    Overridable Property OZMaske() As String
        Get
            Return strOZMaske
        End Get
        Set(ByVal value As String)
            strOZMaske = value
            PropertyChanged("OZMaske")
        End Set
    End Property

    Private strAuftragBez As String
    ''' <summary>
    ''' "23.003" is the default VB number until a constructor or parse replaces it.
    ''' </summary>
    Private strREB_VBNummer As String = "23.003", _
          strVBAusgabe As String, _
          strUeberschrift As String, _
          strOZMaske As String
    ''' <summary>
    ''' Widths 2, 8, 6, 4, 51 and 9. Unlike the other row types, no DosToWin conversion is done
    ''' first.
    ''' </summary>
    Public Overrides Sub ZeileAuswerten(ByVal Zeile As String)
        DAVersion = NextString(Zeile, 2)
        AuftragBez = NextString(Zeile, 8)
        VBNummer = NextString(Zeile, 6)
        VBAusgabe = NextString(Zeile, 4)
        Ueberschrift = NextString(Zeile, 51)
        OZMaske = NextString(Zeile, 9)
    End Sub

    Public Overrides Function ReadFromFile(intFileNr As Integer) As Integer
        Dim Z As String
        Z = LineInput(intFileNr)
        ZeileAuswerten(Z)
        Return 0
    End Function

    Public Overrides Sub WriteToFile(intFileNr As Integer)

        ' The version is printed without padding, so it must already be two characters to keep
        ' later columns aligned.
        Print(intFileNr, DAVersion)
        Print(intFileNr, FormatAsFixedString(AuftragBez, 8, True))
        Print(intFileNr, FormatAsFixedString(VBNummer, 6, True))
        Print(intFileNr, FormatAsFixedString(VBAusgabe, 4, True))
        Print(intFileNr, FormatAsFixedString(Ueberschrift, 51, True))
        PrintLine(intFileNr, FormatAsFixedString(OZMaske, 9, True))
    End Sub

    ''' <summary>
    ''' Default header version "00"; the string constructor chains here before parsing.
    ''' </summary>
    Sub New()
        Me.DAVersion = "00"
    End Sub

    Sub New(ByVal Zeile As String)
        Me.New()
        ZeileAuswerten(Zeile)
    End Sub

    ''' <summary>
    ''' Uses version "00" by chaining to the four-argument constructor.
    ''' </summary>
    Sub New(AuftragBez As String, Überschrift As String, OZMaske As String)
        Me.New("00", AuftragBez, Überschrift, OZMaske)
    End Sub

    ''' <summary>
    ''' Does not chain to New(). Sets the version directly, cuts AuftragBez to 8 characters and
    ''' always uses VB number "23.003" and edition "2009".
    ''' </summary>
    Sub New(DAVersion As String, AuftragBez As String, Überschrift As String, OZMaske As String)
        Me.DAVersion = DAVersion
        Me.AuftragBez = Left(AuftragBez, 8)  ' AuftragBez bitte vorher ergänzen
        Me.VBNummer = "23.003"
        Me.VBAusgabe = "2009"
        Me.Ueberschrift = Überschrift ' mit Aufzählungszeichen beginnen
        Me.OZMaske = OZMaske
    End Sub
End Class
#End Region

''' <summary>
''' Adds no members; it only gives derived classes a MustInherit base in this namespace.
''' </summary>
Public MustInherit Class clsBaseFileImportExport2
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseFileImportExport


End Class

Public MustInherit Class clsBaseImportExportSatz2
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition

    ''' <summary>
    ''' The getter reads through Me and so sees any override of Selected1. The setter writes through
    ''' MyBase, so a Selected1 override in a derived class is bypassed when setting.
    ''' </summary>
    Overridable Property Selected1Direkt As Boolean
        Get
            Return Me.Selected1
        End Get
        Set(Value As Boolean)
            MyBase.Selected1 = Value
        End Set
    End Property


    MustOverride Sub UpdateAuftragPosition()

    ''' <summary>
    ''' Overridden to do nothing, so taking data from an article has no effect on these records.
    ''' </summary>
    Overrides Sub ReadFromArtikel(objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, Unterartikel As Microsoft.VisualBasic.Collection, Dateilinks As Microsoft.VisualBasic.Collection, Rohstoffe As Microsoft.VisualBasic.Collection, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)

    End Sub

    Overridable Property AuftragPosition As clsBaseProjektRegiePosition
    Property IsSelected As Boolean
        Get
            Return blnIsSelected
        End Get
        Set(ByVal value As Boolean)
            blnIsSelected = value
            PropertyChanged("IsSelected")
        End Set
    End Property
    Private blnIsSelected As Boolean

    MustOverride ReadOnly Property KZ As String
    MustOverride Sub Write(m_fs%)
    Public Overrides Property IsPaketAnfang As Boolean
    Public Overrides Property IsPaketEnde As Boolean

    ''' <summary>
    ''' TryParse runs only for a non-empty S, and its result is ignored. It runs inside this base
    ''' constructor, before the derived class's field initializers and before
    ''' ParentPositionCollection is set.
    ''' </summary>
    Sub New(ParentCol As clsBasePositionCollection, LfdNummer%, S$)
        If S <> "" Then TryParse(S)
        Me.LfdNummer = Basis.evrovanProjektauftrag.FormatLfdNummer(LfdNummer)
        Me.ParentPositionCollection = ParentCol
    End Sub

    MustOverride Function TryParse(ByVal S As String) As Boolean

    Public Overrides Property IsPaketPos As Boolean = False

    Public Overrides Property Zeilentyp As evrovanProjektauftrag.AuftragPositionsarten

End Class


#Region " clsUGSExportOptionen"

''' <summary>
''' Legt die Optionen für den UGS-Ausgabeprozess fest
''' </summary>
Public Class clsUGSExportOptionen
    ''' <summary>
    ''' Values 0–3 are stored as single digits in the options string built by SaveOptionen.
    ''' </summary>
    Enum TypUGSExportOption
        ''' <summary>
        ''' Posis nicht ausgeben
        ''' </summary>
        Nie = 0
        ''' <summary>
        ''' Posis bedingungslos ausgeben
        ''' </summary>
        Immer = 1
        ''' <summary>
        ''' vorher rückfragen
        ''' </summary>
        MitRückfrageDefault0 = 2
        ''' <summary>
        ''' vorher rückfragen
        ''' </summary>
        MitRückfrageDefault1 = 3
    End Enum

    ''' <summary>
    ''' der Schlüssel unter dem die Vorgabeoptionen abgespeichert werden.
    ''' </summary>
    Const cVorgabenOptionenKey As String = "AUFTR_UGSSchnittstelle"


    ''' <summary>
    ''' das Ablegeverzeichnis
    ''' </summary>
    Property Ablagepfad As String
        Get
            ' The getter itself appends a missing backslash to the field. An empty path therefore
            ' becomes "\".
            If Right(strAblagepfad, 1) <> "\" Then
                strAblagepfad &= "\"
            End If
            Return strAblagepfad
        End Get
        Set(ByVal value As String)
            strAblagepfad = value
            ' Nothing is stored as is. Any other value gets a trailing backslash, and every set
            ' writes the path to the registry.
            If Not value Is Nothing Then
                If Right(value, 1) <> "\" Then
                    Me.strAblagepfad &= "\"
                End If
            End If
            RegistryStr.SaveSetting(RegistrySection.AUFTRAG_UGSExport, "UGSPfad", strAblagepfad)
            PropertyChanged("Ablagepfad")

        End Set
    End Property
    ''' <summary>
    ''' Initial value comes from the registry, with "C:\UGS\" when no value is stored.
    ''' </summary>
    Private strAblagepfad As String = RegistryStr.GetSetting(RegistrySection.AUFTRAG_UGSExport, "UGSPfad", "C:\UGS\")
    ''' <summary>
    ''' Vorgabe für den Dateinamen
    ''' </summary>
    Property VorgabeDateiname As String
        Get
            Return strVorgabeDateiname
        End Get
        Set(ByVal value As String)
            strVorgabeDateiname = value
            RegistryStr.SaveSetting(RegistrySection.AUFTRAG_UGSExport, "UGSDateiname", strVorgabeDateiname)
            PropertyChanged("VorgabeDateiname")
        End Set
    End Property
    ''' <summary>
    ''' Initial file name pattern from the registry. The setter saves it back on every change.
    ''' </summary>
    Private strVorgabeDateiname As String = RegistryStr.GetSetting(RegistrySection.AUFTRAG_UGSExport, "UGSDateiname", "[AuftragNr].UGS")

    ''' <summary>
    ''' Vorgabe für die UGS-Ausgabe
    ''' </summary>
    Property VorgabeKommentar1 As String
        Get
            Return strVorgabeKommentar1
        End Get
        Set(ByVal value As String)
            strVorgabeKommentar1 = value
            PropertyChanged("VorgabeKommentar1")
        End Set
    End Property
    ''' <summary>
    ''' Loaded from the Vorgaben defaults; the setter does not save it anywhere.
    ''' </summary>
    Private strVorgabeKommentar1 As String = Vorgaben.VorgabeStr.GetVorgabewert("AUFTR_UGSKomm1", "Projekt: [AuftragNr]")

    ''' <summary>
    ''' Vorgabe für die UGS-Ausgabe, 2. Kommentarzeile
    ''' </summary>
    Property VorgabeKommentar2 As String
        Get
            Return strVorgabeKommentar2
        End Get
        Set(ByVal value As String)
            strVorgabeKommentar2 = value
            PropertyChanged("VorgabeKommentar2")
        End Set
    End Property
    Private strVorgabeKommentar2 As String = Vorgaben.VorgabeStr.GetVorgabewert("AUFTR_UGSKomm2", "Datei erstellt am: [Tagesdatum]")
    ''' <summary>
    ''' legt fest, ob Altenative bei der UGS-Ausgabe berücksichtigt werden sollen
    ''' </summary>
    Property Alternativ As Integer
        Get
            Return intAlternativ
        End Get
        Set(ByVal value As Integer)
            ' CType does not check the range, so any integer is kept. Each set calls SaveOptionen,
            ' which queries and updates the Vorgaben table.
            Me.intAlternativ = CType(value, TypUGSExportOption)
            SaveOptionen()
            PropertyChanged("Alternativ")
        End Set
    End Property
    Private intAlternativ As TypUGSExportOption = TypUGSExportOption.Immer

    ''' <summary>
    ''' legt fest, ob eventual-Positionen berüchsichtigt werden sollen
    ''' </summary>
    Property Eventual As Integer
        Get
            Return intEventual
        End Get
        Set(ByVal value As Integer)
            Me.intEventual = CType(value, TypUGSExportOption)
            SaveOptionen()
            PropertyChanged("Eventual")
        End Set
    End Property
    Private intEventual As TypUGSExportOption = TypUGSExportOption.Immer

    ''' <summary>
    ''' legt fest, ob vom Anwender explizit zu ignorierende Pos, berücksichtigt werden sollen
    ''' </summary>
    Property Ignorieren As Integer
        Get
            Return intIgnorieren
        End Get
        Set(ByVal value As Integer)
            Me.intIgnorieren = CType(value, TypUGSExportOption)
            SaveOptionen()
            PropertyChanged("Ignorieren")
        End Set
    End Property
    Private intIgnorieren As TypUGSExportOption = TypUGSExportOption.Immer

    ''' <summary>
    ''' legt fest, ob Unterpos berücksichtigt werden sollen
    ''' </summary>
    Property UnterposAusgeben As Integer
        Get
            Return intUnterposAusgeben
        End Get
        Set(ByVal value As Integer)
            Me.intUnterposAusgeben = CType(value, TypUGSExportOption)
            SaveOptionen()
            PropertyChanged("UnterposAusgeben")
        End Set
    End Property
    Private intUnterposAusgeben As TypUGSExportOption = TypUGSExportOption.Immer


    ''' <summary>
    ''' Lädt die letzten UGS-Vorgabeoptionen
    ''' </summary>
    Public Sub LoadOptionen()
        ' Reads the four-digit options string. Without a stored value, "1111" sets all four
        ' options to Immer. Example: "2301" gives Alternativ 2, Eventual 3, Ignorieren 0,
        ' UnterposAusgeben 1.
        Dim DA As New tblVorgabenTableAdapters.VorgabenTableAdapter()
        Dim DT As tblVorgaben.VorgabenDataTable
        DT = DA.GetDataByFeldname(cVorgabenOptionenKey)
        Dim V As String = "1111"
        ' A stored value is used only when exactly one row matches the key; otherwise the default
        ' applies.
        If DT.Rows.Count = 1 Then
            Dim DR As tblVorgaben.VorgabenRow = DT(0)
            V = DR.Wert
        End If
        ' A stored value shorter than four characters, or with a non-digit, makes CInt throw. Each
        ' assignment runs its setter, so loading saves four times.
        Alternativ = CInt(Left(V, 1))
        Eventual = CInt(Mid(V, 2, 1))
        Ignorieren = CInt(Mid(V, 3, 1))
        UnterposAusgeben = CInt(Mid(V, 4, 1))
    End Sub

    ''' <summary>
    ''' speichert die UGS-Vorgabeoptionen
    ''' </summary>
    Public Sub SaveOptionen()
        Dim DA As New tblVorgabenTableAdapters.VorgabenTableAdapter()
        Dim DT As tblVorgaben.VorgabenDataTable
        DT = DA.GetDataByFeldname(cVorgabenOptionenKey)
        ' The four values are joined in the same order LoadOptionen reads them. Each must stay
        ' within 0–9 so the digits keep their positions.
        Dim Wert As String = CStr(Alternativ) & CStr(Eventual) & CStr(Ignorieren) & CStr(UnterposAusgeben) & ""

        ' With no stored row, one is added under the key; otherwise the first row's value is
        ' replaced.
        If DT.Rows.Count = 0 Then
            DT.AddVorgabenRow(cVorgabenOptionenKey, Wert)
        Else
            Dim DR As tblVorgaben.VorgabenRow = DT(0)
            DR.Wert = Wert
        End If
        DA.Update(DT)
    End Sub
    ''' <summary>
    ''' Loads the stored options. Through the setters this also writes them back at once.
    ''' </summary>
    Public Sub New()
        LoadOptionen()
    End Sub

    ''' <summary>
    ''' Muss von abgeleiteten Klassen überschrieben werden um Bindung weiterzugeben. Wird selbst nicht aufgerufen.
    ''' </summary>
    Overridable Sub PropertyChanged(ByVal Name As String)

    End Sub
End Class
#End Region
