' Maps positions of a project or work order to and from type "A" lines of a fixed-width UGS
' exchange file, and holds a small tax split structure. clsUGSSatz_A converts in both directions
' with CopyFrom and CopyTo. It writes one line per position through Write, in a short or an
' extended layout chosen by its parent collection, and reads the short layout back in TryParse.
' Article text is looked up lazily by order number, first for the record's HKZ and then across
' every dealer. The result of that lookup sets or clears bits in InfoFlag, which drive HatFehler
' and HatWarnungen. Setters raise PropertyChanged so bound views see dependent properties change.
Option Compare Text

Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Warenkorb
Imports Quatero.ProjektRegieauftrag.Kalkulation
Imports Quatero.Druckengine.Interfaces
Imports Quatero.Basis.Datentypen
Imports System.IO
Imports System.Collections.ObjectModel


#Region "Basispositions-Datenklassen"


#Region "a) Spezialisierte Positionsklassen"
''' <summary>
''' One record of kind "A": dealer code (HKZ), article number, quantity and VKz, plus unit, Kennung,
''' manufacturer number and text in the extended layout.
''' </summary>
Public Class clsUGSSatz_A
    Inherits clsBaseImportExportSatz


#Region "Daten"

    Private strMengenEinheit As String = ""
    Private strKennung As String = ""
    Private strHerstellerNr As String = ""


#End Region


#Region "EIGENSCHAFTEN"

#Region "Kompatibilitäts-Interface"

    Public Overrides Sub ReadFromArtikel(ByVal objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, ByVal Unterartikel As Collection, ByVal Dateilinks As Collection, ByVal Rohstoffe As Collection, ByVal KurzTextÜbernehmen As Boolean, ByVal LohnminutenÜbernehmen As Boolean, ByVal MaterialÜbernehmen As Boolean)


    End Sub


    ''' <summary>
    ''' Accepts order positions and other A records as sources; every other type is left to the base
    ''' class.
    ''' </summary>
    Public Overrides Function CanCopyFrom(ByVal Src As clsBasePosition) As Boolean
        If TypeOf Src Is clsBaseProjektRegiePosition Then Return True
        If TypeOf Src Is clsUGSSatz_A Then Return True
        Return MyBase.CanCopyFrom(Src)
    End Function

    Public Overrides Sub CopyFrom(ByVal P As clsBasePosition)
        Dim AuftragP As clsBaseProjektRegiePosition
        AuftragP = TryCast(P, clsBaseProjektRegiePosition)
        ' From an order position, the order number becomes ArtikelNummer and the multiplied-out
        ' display quantity becomes Menge; VKz is cleared and the position is kept as
        ' AuftragPosition.
        If Not AuftragP Is Nothing Then
            AuftragPosition = P
            HKZ = AuftragP.HKZ
            ArtikelNummer = AuftragP.BestellNummer
            Menge = AuftragP.AktAnzeigeMengeAusmultipliziert
            VKz = ""
            ' Joins the three short texts, adding a space only before a part that is not blank,
            ' e.g. "Kabel", "", "3x1,5" gives "Kabel 3x1,5"; assigning through the setter also
            ' suppresses the article lookup.
            ArtikelText = AuftragP.Kurz1 & IIf(AuftragP.Kurz2.Trim <> "", " ", "") & AuftragP.Kurz2 & IIf(AuftragP.Kurz3.Trim <> "", " ", "") & AuftragP.Kurz3
            MengenEinheit = AuftragP.Einheit
        Else
            If TypeOf P Is clsUGSSatz_A Then
                With TryCast(P, clsUGSSatz_A)
                    HKZ = .HKZ
                    ArtikelNummer = .ArtikelNummer
                    Menge = .Menge
                    VKz = .VKz
                    ArtikelText = .ArtikelText
                    MengenEinheit = .MengenEinheit
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only order positions are accepted as targets here; other types go to the base class.
    ''' </summary>
    Public Overrides Function CanCopyTo(ByVal Dest As clsBasePosition) As Boolean
        If TypeOf Dest Is clsBaseProjektRegiePosition Then Return True
        Return MyBase.CanCopyTo(Dest)
    End Function
    Public Overrides Sub CopyTo(ByVal P As clsBasePosition)
        Dim AuftragP As clsBaseProjektRegiePosition
        AuftragP = TryCast(P, clsBaseProjektRegiePosition)
        If Not AuftragP Is Nothing Then
            ' Loads article data for the record's HKZ and number into the position through
            ' ReadFromArtikelAlleHändler; if no order number results, the record's own number is
            ' put in so the position still carries it.
            AuftragP.ReadFromArtikelAlleHändler(HKZ, ArtikelNummer, True, True, True)
            If AuftragP.BestellNummer = "" Then AuftragP.BestellNummer = ArtikelNummer
            AuftragP.Menge = Menge
            AuftragP.Einheit = MengenEinheit
            AuftragPosition = CType(P, clsBaseProjektRegiePosition)
        Else
            If TypeOf P Is clsUGSSatz_A Then
                With TryCast(P, clsUGSSatz_A)
                    .HKZ = HKZ
                    .ArtikelNummer = ArtikelNummer
                    .Menge = Menge
                    .VKz = VKz
                    .ArtikelText = ArtikelText
                End With
            End If
        End If
    End Sub

    Public Overridable Property MengenEinheit() As String
        Get
            Return strMengenEinheit
        End Get
        Set(ByVal value As String)
            strMengenEinheit = value
            PropertyChanged("MengenEinheit")
        End Set
    End Property

    Public Property Kennung() As String
        Get
            Return strKennung
        End Get
        Set(ByVal value As String)
            strKennung = value
            PropertyChanged("Kennung")
        End Set
    End Property

    Public Property HerstellerNr() As String
        Get
            Return strHerstellerNr
        End Get
        Set(ByVal value As String)
            strHerstellerNr = value
            PropertyChanged("HerstellerNr")
        End Set
    End Property
#End Region

#End Region

#Region "FUNKTIONEN"


#Region "Basis-"

    Private blnArtikelGelesen As Boolean = False
    ''' <summary>
    ''' Tells whether ArtikelText has been filled, either by a lookup or by assignment.
    ''' </summary>
    Public Function ArtikelGelesen() As Boolean
        Return blnArtikelGelesen
    End Function

    ''' <summary>
    ''' Finds an article by dealer code and order number. The search starts at the trimmed term and
    ''' returns the next match, so a hit counts only if its HKZ and BestellNr equal the input
    ''' (case-insensitive under Option Compare Text). When AlleHKZFallsNichtGefunden is set, every
    ''' dealer in the dealer table is tried once with no price group and no further fallback, and
    ''' the first hit is returned. Otherwise, or if no dealer matches, the result is Nothing.
    ''' </summary>
    Public Shared Function ArtikelBestellNrSuchen(ByVal HKZ As String, ByVal BestNr As String, ByVal LangtextLesen As Boolean, ByVal AlleHKZFallsNichtGefunden As Boolean, ByVal Preisgruppe As String) As ArtikelSuchSatz
        Dim S As New Suche
        S.AufrufVonModul = ArtikelSuchenStored.eAufrufModule.Projekt
        S.HKZ = HKZ
        S.SuchIndex = ArtikelSuche.SuchIndexe.cnstBestellNrSuche
        S.LangTextLesen = LangtextLesen
        S.Suchbegriff = BestNr.Trim
        S.Suchart = ArtikelSuchenStored.enumSuchRichtung.Naechster
        S.PreisPerBeruecksichtigen = True
        S.PreisGruppe = Preisgruppe
        S.StartSatzSuche(False)
        If Not S.ArtikelSatz Is Nothing AndAlso S.AnzahlSaetze > 0 AndAlso S.ArtikelSatz.HKZ = HKZ AndAlso S.ArtikelSatz.BestellNr = BestNr Then
            Return S.ArtikelSatz
        Else
            If AlleHKZFallsNichtGefunden = True Then
                Dim T As New Quatero.Basis.DataSets.tblHaendlerTableAdapters.HändlerTableAdapter
                Dim D As Quatero.Basis.DataSets.tblHaendler.HändlerDataTable = T.GetData
                For Each dr As Quatero.Basis.DataSets.tblHaendler.HändlerRow In D.Rows
                    Dim Art As ArtikelSuchSatz = ArtikelBestellNrSuchen(dr.Nummer, BestNr, LangtextLesen, False, "")
                    If Not Art Is Nothing Then Return Art
                Next
            End If
            Return Nothing
        End If
    End Function
#End Region

#Region "Texte"

    Private strArtikelText As String = ""
    Private strVKz As String = ""
    ''' <summary>
    ''' The first read looks the article up once, if no text has been set and ArtikelNummer is not
    ''' empty; later reads return the stored text. A hit joins Text1 to Text3 with spaces, cuts the
    ''' result to 80 characters, clears error bit 1 and takes over the dealer where the article was
    ''' found, which can differ from the one asked for after the all-dealer fallback. A miss stores
    ''' a fixed message and sets bit 1.
    ''' </summary>
    Public Overridable Property ArtikelText() As String
        Get
            If Not blnArtikelGelesen Then
                If ArtikelNummer <> "" Then
                    Dim Art As ArtikelSuchSatz = ArtikelBestellNrSuchen(HKZ, ArtikelNummer, False, True, "")
                    If Not Art Is Nothing Then
                        strArtikelText = Left(Art.Text1 & " " & Art.Text2 & " " & Art.Text3, 80)
                        If (InfoFlag And 1) = 1 Then
                            InfoFlag = InfoFlag - 1 'Fehler-Flag entfernen
                        End If
                        HKZ = Art.HKZ
                    Else
                        strArtikelText = "Artikel nicht gefunden"
                        InfoFlag = InfoFlag Or 1
                    End If
                    blnArtikelGelesen = True
                End If
            End If
            Return strArtikelText
        End Get
        Set(ByVal value As String)
            ' Assigning a text marks the article as read, so no later lookup overwrites it.
            strArtikelText = value
            blnArtikelGelesen = True
            PropertyChanged("ArtikelText")
        End Set
    End Property
#End Region

#Region "InfoFlag"

    Private intInfoFlag As Integer = 0
    ''' <summary>
    ''' Auftragsvariablen werden neu zugewiesen (Workaround bis WPF-Integration läuft)
    ''' </summary>
    Public Overrides Sub UpdateAuftragPosition()
        If AuftragPosition Is Nothing Then Exit Sub

    End Sub
    ''' <summary>
    ''' Bit 1 means the article was not found and bit 2 that both HKZ and ArtikelNummer are empty;
    ''' the setter re-announces every property derived from the flag.
    ''' </summary>
    Public Overridable Property InfoFlag() As Integer
        Get
            Return intInfoFlag
        End Get
        Set(ByVal value As Integer)
            intInfoFlag = value
            PropertyChanged("InfoFlag", False)
            PropertyChanged("HatWarnungen", False)
            PropertyChanged("WarnungenToolTip", False)
            PropertyChanged("HatFehler", False)
            PropertyChanged("FehlerToolTip", False)
        End Set
    End Property
    Public Overrides ReadOnly Property HatWarnungen() As Boolean
        Get
            ' A warning needs no error bit and either InfoFlag equal to exactly 4 or a zero
            ' quantity; InfoFlag 5, for example, counts as an error, not a warning.
            If HatFehler = False AndAlso (InfoFlag = 4 OrElse Menge = 0) Then Return True
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property HatFehler() As Boolean
        Get
            ' Either of the two low bits makes an error.
            If (InfoFlag And 3) <> 0 Then Return True
            Return False
        End Get
    End Property

    Public Overrides Property HKZ As String
        Get
            Return MyBase.HKZ
        End Get
        Set(ByVal value As String)
            ' Every change re-checks the empty-key condition for bit 2.
            MyBase.HKZ = value
            CheckHKZArtikelNummer()
        End Set
    End Property

    Public Overrides Property ArtikelNummer As String
        Get
            Return MyBase.ArtikelNummer
        End Get
        Set(ByVal value As String)
            MyBase.ArtikelNummer = value
            CheckHKZArtikelNummer()
        End Set
    End Property

    Private Sub CheckHKZArtikelNummer()
        ' Bit 2 is set only when both values are empty; subtracting 2 after testing the bit clears
        ' it without touching other bits.
        If HKZ = "" AndAlso ArtikelNummer = "" Then
            InfoFlag = InfoFlag Or 2
        Else
            If (InfoFlag And 2) = 2 Then
                InfoFlag = InfoFlag - 2 'Fehler-Flag entfernen
            End If
        End If
    End Sub

    Public Overrides Property Menge() As Double
        Get
            Return MyBase.Menge
        End Get
        Set(ByVal value As Double)
            MyBase.Menge = value
            ' HatWarnungen depends on a zero quantity, so it is re-announced on every change.
            PropertyChanged("HatWarnungen")
        End Set
    End Property

    ''' <summary>
    ''' Encodes the quantity as an 8-character field in thousandths: a sign character ("-" or "0")
    ''' followed by zero-padded digits. For example, 2.5 gives 2500 and "00002500", -1.25 gives
    ''' "-0001250", and 0 gives "00000000". CInt rounds to whole thousandths.
    ''' </summary>
    Friend ReadOnly Property MengeZumSchreiben() As Object
        Get
            If Menge <> 0 Then
                Dim I As Integer = CInt(Menge * 1000)
                Dim Z As String

                If I < 0 Then
                    Z = "-"
                Else
                    Z = "0"
                End If

                Z &= StrDup(7 - Len(Math.Abs(I).ToString), "0") & Format(Math.Abs(I), "00")
                Return Z
            Else
                Return StrDup(8, "0")
            End If
        End Get
    End Property


    Public Property VKz() As String
        Get
            Return strVKz
        End Get
        Set(ByVal value As String)
            strVKz = value
            PropertyChanged("VKz")
        End Set
    End Property

#End Region


#End Region


#Region "IO"

    ''' <summary>
    ''' Writes nothing unless the parent collection is a clsUGSPositionCollection.
    ''' </summary>
    Public Overrides Sub Write(ByVal m_fs As StreamWriter)
        Dim Z As String
        Dim ColVerw As clsUGSPositionCollection = TryCast(ParentPositionCollection, clsUGSPositionCollection)
        If Not ColVerw Is Nothing Then
            ' ErweiterteUGS chooses the layout. Both layouts start with KZ, a blank, HKZ in 4
            ' columns, article number in 17, the 8-character quantity and VKz in 4, which is the
            ' whole short line. The extended layout adds a blank, unit 4, Kennung 1, manufacturer
            ' number 80 and text 80, matching the offsets TryParseErweitert reads. Reading
            ' ArtikelText here can trigger the lazy lookup.
            If ColVerw.ErweiterteUGS Then
                'Länge 161 Char
                Z = KZ & " " & String.Format("{0,-4}", HKZ) & String.Format("{0,-17}", ArtikelNummer) & MengeZumSchreiben & String.Format("{0,-4}", VKz) & " " & String.Format("{0,-4}", MengenEinheit) & String.Format("{0,-1}", Kennung) & String.Format("{0,-80}", HerstellerNr) & String.Format("{0,-80}", ArtikelText)
                m_fs.WriteLine(Z)
            Else
                'Länge 31 Char
                Z = KZ & " " & String.Format("{0,-4:G}", HKZ) & String.Format("{0,-17}", ArtikelNummer) & MengeZumSchreiben & String.Format("{0,-4:G}", VKz)
                m_fs.WriteLine(Z)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the short layout. Padding with 36 blanks makes the fixed substrings up to column 35
    ''' exist even for short lines. A first character other than KZ returns False with nothing set,
    ''' and exceptions are shown in a message box and also give False.
    ''' </summary>
    Public Overrides Function TryParse(ByVal Zeile As String) As Boolean
        Try
            Zeile = Zeile & Space(36)
            If KZ = Zeile.Substring(0, 1) Then
                HKZ = Trim(Zeile.Substring(2, 4))
                ArtikelNummer = Trim(Zeile.Substring(6, 17))
                ' A minus anywhere in the quantity field is replaced by 0, the digits are parsed
                ' as thousandths and the result is negated: "-0001250" gives 1250, then 1.25, then
                ' -1.25. A field that does not parse leaves Menge at 0.
                If InStr(1, Zeile.Substring(23, 8), "-") Then
                    Zeile = Zeile.Substring(0, 23) & Zeile.Substring(23, 8).Replace("-", "0") & Zeile.Substring(31)
                    Double.TryParse(Zeile.Substring(23, 8), Menge)
                    If Quatero.Basis.Datentypen.UtilDouble.IsDouble(Menge) Then Menge = Menge / 1000.0
                    Menge = Menge * -1.0
                Else
                    Double.TryParse(Zeile.Substring(23, 8), Menge)
                    If Quatero.Basis.Datentypen.UtilDouble.IsDouble(Menge) Then Menge = Menge / 1000.0
                End If
                VKz = Trim(Zeile.Substring(31, 4))
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Reads the extended layout: the same leading fields plus unit, Kennung, manufacturer number
    ''' and text, with 202 padding blanks covering columns up to 200. Unit and Kennung keep their
    ''' padding spaces, dividing by -1000 negates in the same step, and setting ArtikelText marks
    ''' the article as read.
    ''' </summary>
    Private Function TryParseErweitert(ByVal Zeile As String) As Boolean
        Try
            Zeile = Zeile & Space(202)
            If KZ = Zeile.First Then
                HKZ = Trim(Quatero.Basis.Datentypen.UtilString.NZ(Zeile.Substring(2, 4)))
                ArtikelNummer = Trim(Quatero.Basis.Datentypen.UtilString.NZ(Zeile.Substring(6, 17)))
                If InStr(1, Zeile.Substring(23, 8), "-") Then
                    Zeile = Zeile.Substring(0, 23) & Zeile.Substring(23, 8).Replace("-", "0") & Zeile.Substring(31)
                    Double.TryParse(Zeile.Substring(23, 8), Menge)
                    Menge = Menge / -1000.0
                Else
                    Double.TryParse(Zeile.Substring(23, 8), Menge)
                    Menge = Menge / 1000.0
                End If
                VKz = Trim(Zeile.Substring(31, 4))
                MengenEinheit = Zeile.Substring(36, 4)
                Kennung = Zeile.Substring(40, 1)
                HerstellerNr = Trim(Zeile.Substring(41, 80))
                ArtikelText = Trim(Zeile.Substring(121, 80))
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Record kind written first on each line and expected first when parsing.
    ''' </summary>
    Public Overrides ReadOnly Property KZ() As String
        Get
            Return "A"
        End Get
    End Property
#End Region


#Region "Konstruktor"

    Public Sub New(ByVal ParentCol As clsBasePositionCollection, ByVal LfdNummer As Integer, ByVal S As String)
        MyBase.New(ParentCol, LfdNummer, S)
    End Sub

    ''' <summary>
    ''' Links the record to an order position without copying its data; CopyFrom does the copying.
    ''' </summary>
    Public Sub New(ByVal ParentCol As clsBasePositionCollection, ByVal LfdNummer As Integer, ByVal P As clsBaseProjektRegiePosition)
        MyBase.New(ParentCol, LfdNummer, "")
        AuftragPosition = P
    End Sub

    ''' <summary>
    ''' Fills every field through the property setters, so the flag checks run and the given text
    ''' suppresses the article lookup.
    ''' </summary>
    Public Sub New(ByVal ParentCol As clsBasePositionCollection, ByVal LfdNummer As Integer, ByVal AHKZ As String, ByVal AArtikelNummer As String, ByVal AMenge As Double, ByVal AVKz As String, ByVal AMengenEinheit As String, ByVal AKennung As String, ByVal AHerstelleNr As String, ByVal AArtikeltext As String)
        Me.New(ParentCol, LfdNummer, "")
        HKZ = AHKZ
        ArtikelNummer = AArtikelNummer

        Menge = AMenge
        VKz = AVKz
        MengenEinheit = AMengenEinheit
        Kennung = AKennung
        HerstellerNr = AHerstelleNr
        ArtikelText = AArtikeltext
    End Sub

#End Region

End Class
#End Region

#End Region

''' <summary>
''' Net, gross and tax of a part amount; MWST returns the stored value or, when that is 0, Brutto -
''' Netto, e.g. 100 and 119 give 19.
''' </summary>
Public Structure TypTeilbetrag
    Public Netto As Double
    Public Brutto As Double
    Private dblMWST As Double
    Public Property MWST() As Double
        Get
            If dblMWST = 0 Then
                Return Brutto - Netto
            Else
                Return dblMWST
            End If
        End Get
        Set(ByVal value As Double)
            dblMWST = value
        End Set
    End Property
End Structure
