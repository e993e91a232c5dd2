' Represents one fixed-width "A" line of a UGS import/export file and moves its data between such
' lines, other A records and project order positions. TryParse and TryParseErweitert cut a line
' into fields, Write builds a line in the short or extended layout chosen by the parent
' collection, and CopyFrom/CopyTo map fields to and from clsBaseProjektRegiePosition. The article
' text is looked up lazily by order number through ArtikelBestellNrSuchen, which can fall back to
' every dealer in the Händler table. Setting HKZ, ArtikelNummer or the looked-up text updates bits
' in InfoFlag, from which HatFehler and HatWarnungen are derived. Option Compare Text makes every
' = and <> string comparison here case-insensitive, including the record-type check against KZ.
Option Compare Text

Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag
Imports Quatero.Artikel
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Suchen
Imports Quatero.Regieauftrag.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Projektauftrag.Datenzugriff.tblHaendlerTableAdapters

Public Class clsUGSSatz_A
    Inherits clsBaseImportExportSatz

    Private strMengenEinheit As String = ""
    Private strKennung As String = ""
    Private strHerstellerNr As String = ""
    ''' <summary>
    ''' True once the text is known, either from a lookup attempt or from the setter; it stops
    ''' ArtikelText from searching again.
    ''' </summary>
    Private blnArtikelGelesen As Boolean = False
    Private intInfoFlag As Integer = 0
    Private strArtikelText As String = ""

    Public Overrides Sub ReadFromArtikel(objSource As ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection, Rohstoffe As Collection, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)

        Debug.Print("A-Satz von Artikel einlesen ")

    End Sub

    ''' <summary>
    ''' Accepts project order positions and other A records as sources; anything else is left to the
    ''' base class.
    ''' </summary>
    Public Overrides Function CanCopyFrom(Src As clsBasePosition) As Boolean
        If TypeOf (Src) Is clsBaseProjektRegiePosition Then Return True
        If TypeOf (Src) Is clsUGSSatz_A Then Return True
        Return MyBase.CanCopyFrom(Src)
    End Function

    Public Overrides Sub CopyFrom(P As clsBasePosition)

        ' A project order position is checked first; it is also linked as AuftragPosition.
        Dim objProjektReg As clsBaseProjektRegiePosition = TryCast(P, clsBaseProjektRegiePosition)
        If objProjektReg IsNot Nothing Then
            Me.AuftragPosition = P
            Me.HKZ = objProjektReg.HKZ
            Me.ArtikelNummer = objProjektReg.BestellNummer
            Me.Menge = objProjektReg.AktAnzeigeMengeAusmultipliziert
            Me.VKz = ""
            ' Joins the three short texts, inserting a space before Kurz2 and Kurz3 only when they
            ' are not blank, e.g. "Rohr", "", "DN50" gives "Rohr DN50". Going through the setter
            ' marks the text as read, so no article search is started.
            Me.ArtikelText = objProjektReg.Kurz1 & IIf(objProjektReg.Kurz2.Trim <> "", " ", "") & objProjektReg.Kurz2 & _
                IIf(objProjektReg.Kurz3.Trim <> "", " ", "") & objProjektReg.Kurz3
            Me.MengenEinheit = objProjektReg.Einheit
        Else
            ' Copies the field values of another A record; Kennung, HerstellerNr and the linked
            ' position are not taken. Reading objP.ArtikelText can start the lazy lookup on the
            ' source record.
            If TypeOf (P) Is clsUGSSatz_A Then
                Dim objP As clsUGSSatz_A = TryCast(P, clsUGSSatz_A)
                Me.HKZ = objP.HKZ
                Me.ArtikelNummer = objP.ArtikelNummer
                Me.Menge = objP.Menge
                Me.VKz = objP.VKz
                Me.ArtikelText = objP.ArtikelText
                Me.MengenEinheit = objP.MengenEinheit
                objP = Nothing
            End If
        End If
    End Sub

    Public Overloads Overrides Function CanCopyTo(Dest As clsBasePosition) As Boolean
        If TypeOf (Dest) Is clsBaseProjektRegiePosition Then Return True
        Return MyBase.CanCopyTo(Dest)
    End Function

    Public Overrides Sub CopyTo(P As clsBasePosition)

        Dim objProjektReg As clsBaseProjektRegiePosition = TryCast(P, clsBaseProjektRegiePosition)
        If objProjektReg IsNot Nothing Then
            ' The position is filled from the article data of all dealers first, and quantity and
            ' unit are overwritten afterwards, so this record's values win over the article's; an
            ' order number left empty by the read is replaced by ArtikelNummer.
            objProjektReg.ReadFromArtikelAlleHändler(Me.HKZ, Me.ArtikelNummer, True, True, True)
            If objProjektReg.BestellNummer = "" Then
                objProjektReg.BestellNummer = Me.ArtikelNummer
            End If
            objProjektReg.Menge = Me.Menge
            objProjektReg.Einheit = Me.MengenEinheit
            Me.AuftragPosition = P
        Else
            ' Copies HKZ, ArtikelNummer, Menge, VKz and ArtikelText into another A record.
            If TypeOf (P) Is clsUGSSatz_A Then
                Dim Pa As clsUGSSatz_A = TryCast(P, clsUGSSatz_A)
                Pa.HKZ = Me.HKZ
                Pa.ArtikelNummer = Me.ArtikelNummer
                Pa.Menge = Me.Menge
                Pa.VKz = Me.VKz
                Pa.ArtikelText = Me.ArtikelText
                Pa = Nothing
            End If
        End If
    End Sub

    Public Overridable Property MengenEinheit As String
        Get
            Return strMengenEinheit
        End Get
        Set(value As String)
            strMengenEinheit = value
            PropertyChanged("MengenEinheit")
        End Set
    End Property

    Public Property Kennung As String
        Get
            Return strKennung
        End Get
        Set(value As String)
            strKennung = value
            PropertyChanged("Kennung")
        End Set
    End Property

    Public Property HerstellerNr As String
        Get
            Return strHerstellerNr
        End Get
        Set(value As String)
            strHerstellerNr = value
            PropertyChanged("HerstellerNr")
        End Set
    End Property

    ''' <summary>
    ''' Reports whether ArtikelText has already been resolved or set.
    ''' </summary>
    Public Function ArtikelGelesen() As Boolean
        Return blnArtikelGelesen
    End Function

    ''' <summary>
    ''' Runs an exact search on the order number within one HKZ and accepts the hit only if its HKZ
    ''' and order number equal the inputs, compared case-insensitively. Otherwise, if allowed, each
    ''' dealer number from the Händler table is tried in turn with fallback disabled and no price
    ''' group, so recursion goes one level deep and the first match is returned; Nothing means no
    ''' dealer had the article.
    ''' </summary>
    Public Shared Function ArtikelBestellNrSuchen(HKZ As String, BestNr As String, LangtextLesen As Boolean, AlleHKZFallsNichtGefunden As Boolean, Preisgruppe As String) As ArtikelSuchSatz

        Dim SearchArtikel As New Suche
        SearchArtikel.AufrufVonModul = ArtikelSuchenStored.eAufrufModule.Projektregie_Auftrag_Intern
        SearchArtikel.HKZ = HKZ
        SearchArtikel.SuchIndex = ArtikelSuche.SuchIndexe.Bestellnummer
        SearchArtikel.LangTextLesen = LangtextLesen
        SearchArtikel.Suchbegriff = BestNr.Trim
        SearchArtikel.Suchart = ArtikelSuchenStored.enumSuchRichtung.identSuche
        SearchArtikel.PreisPerBeruecksichtigen = True
        SearchArtikel.PreisGruppe = Preisgruppe
        SearchArtikel.StartSatzSuche(False)

        If Not SearchArtikel.ArtikelSatz Is Nothing AndAlso SearchArtikel.AnzahlSaetze > 0 AndAlso _
            SearchArtikel.ArtikelSatz.HKZ = HKZ AndAlso SearchArtikel.ArtikelSatz.BestellNr = BestNr Then

            Return SearchArtikel.ArtikelSatz
        Else
            If AlleHKZFallsNichtGefunden Then
                Dim objTable As New HändlerTableAdapter
                Dim tbl As tblHaendler.HändlerDataTable
                Dim Satz As ArtikelSuchSatz
                tbl = objTable.GetDataBy()
                For Each row As tblHaendler.HändlerRow In tbl.Rows
                    Satz = ArtikelBestellNrSuchen(row.Nummer, BestNr, LangtextLesen, False, "")
                    If Satz IsNot Nothing Then
                        Return Satz
                    End If
                Next
            End If
        End If

        Return Nothing
    End Function

    Public Overridable Property InfoFlag As Integer
        '               1: Artikel unbekannt
        '               2: HKZ+Artikelnummer nicht da
        '               3: Sowohl 1 als auch 2  
        '               4: Warnung: Menge 0
        Get
            Return intInfoFlag
        End Get
        Set(value As Integer)
            ' The setter notifies the derived warning and error properties and their tooltips,
            ' because they are all computed from this value.
            intInfoFlag = value
            PropertyChanged("InfoFlag", False)
            PropertyChanged("HatWarnungen", False)
            PropertyChanged("WarnungenToolTip", False)
            PropertyChanged("HatFehler", False)
            PropertyChanged("FehlerToolTip", False)
        End Set
    End Property

    Public Overrides ReadOnly Property HatWarnungen As Boolean
        Get
            ' Errors suppress warnings. A zero quantity warns even without bit 4, and bit 4 counts
            ' only when it is the sole set bit: 4 warns, while 5 is an error.
            If Not HatFehler AndAlso (InfoFlag = 4 OrElse Menge = 0) Then Return True
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property HatFehler As Boolean
        Get
            ' True when bit 1 or bit 2 is set, e.g. 2 or 3; a value of 4 alone is not an error.
            If (InfoFlag And 3) Then Return True
            Return False
        End Get
    End Property

    Public Overridable Property ArtikelText As String
        Get
            Dim Satz As ArtikelSuchSatz

            ' The search runs once, on the first read with a non-empty ArtikelNummer; with an
            ' empty number nothing is marked read, so a read after the number is set still
            ' searches.
            If blnArtikelGelesen = False Then
                If ArtikelNummer <> "" Then
                    Satz = ArtikelBestellNrSuchen(HKZ, ArtikelNummer, False, True, "")
                    If Not Satz Is Nothing Then
                        ' Joined with spaces and cut to 80 characters, the width of the text field
                        ' in the extended layout.
                        strArtikelText = Left(Satz.Text1 & " " & Satz.Text2 & " " & Satz.Text3, 80)
                        If (InfoFlag And 1) = 1 Then
                            InfoFlag = InfoFlag - 1
                        End If
                        ' The hit may come from another dealer through the fallback, so HKZ takes
                        ' the dealer it was found under; the setter reruns CheckHKZArtikelNummer.
                        Me.HKZ = Satz.HKZ
                    Else
                        strArtikelText = "Artikel nicht gefunden"
                        ' Bit 1 makes HatFehler true.
                        InfoFlag = InfoFlag Or 1
                    End If
                    blnArtikelGelesen = True
                End If
            End If
            Return strArtikelText
        End Get
        Set(value As String)
            ' A directly set text counts as read, so parsed or copied texts are not replaced by a
            ' lookup.
            strArtikelText = value
            blnArtikelGelesen = True
            PropertyChanged("ArtikelText")
        End Set
    End Property


    Public Overrides Sub UpdateAuftragPosition()
        If AuftragPosition Is Nothing Then
            Debug.Print("")
        End If
    End Sub

    Public Overrides Property HKZ As String
        Get
            Return MyBase.HKZ
        End Get
        Set(value As String)
            MyBase.HKZ = value
            CheckHKZArtikelNummer()
        End Set
    End Property

    Public Overrides Property ArtikelNummer As String
        Get
            Return MyBase.ArtikelNummer
        End Get
        Set(value As String)
            MyBase.ArtikelNummer = value
            CheckHKZArtikelNummer()
        End Set
    End Property

    ''' <summary>
    ''' Bit 2 is set only when both values are empty and cleared as soon as either has one;
    ''' subtracting only after the And test leaves the other bits intact.
    ''' </summary>
    Private Sub CheckHKZArtikelNummer()
        If HKZ = "" AndAlso ArtikelNummer = "" Then
            InfoFlag = InfoFlag Or 2
        Else
            If (InfoFlag And 2) = 2 Then InfoFlag = InfoFlag - 2
        End If
    End Sub

    Public Overrides Property Menge As Double
        Get
            Return MyBase.Menge
        End Get
        Set(value As Double)
            MyBase.Menge = value
            ' HatWarnungen depends on Menge being 0.
            PropertyChanged("HatWarnungen")
        End Set
    End Property

    ''' <summary>
    ''' Builds the 8-character quantity field in thousandths: a sign character ("-" or "0"), zero
    ''' padding, then the absolute value. Example: 12.5 gives 12500, padded to "00012500"; -3 gives
    ''' "-0003000"; 0 gives "00000000". Assigning to Integer rounds the product to a whole number
    ''' (ties to even) and fails outside Integer range; more than seven digits make the StrDup count
    ''' negative, which raises an error.
    ''' </summary>
    Friend ReadOnly Property MengeZumSchreiben
        Get
            Dim Nachkomma As Integer
            Dim Vorzeichen As String

            If Menge <> 0 Then
                Nachkomma = Menge * 1000
                If Nachkomma < 0 Then Vorzeichen = "-" Else Vorzeichen = "0"
                Return Vorzeichen & StrDup(7 - Len(Math.Abs(Nachkomma).ToString), "0") & Format(Math.Abs(Nachkomma), "00")
            Else
                Return StrDup(8, "0")
            End If
        End Get
    End Property

    Private strVKz As String = ""
    Public Property VKz As String
        Get
            Return strVKz
        End Get
        Set(value As String)
            strVKz = value
            PropertyChanged("VKz")
        End Set
    End Property

    Public Overrides Sub Write(m_fs As System.IO.StreamWriter)
        Dim Zeile As String
        Dim Col As clsUGSPositionCollection = TryCast(ParentPositionCollection, clsUGSPositionCollection)

        ' Nothing is written unless the parent collection is a clsUGSPositionCollection; its
        ' ErweiterteUGS flag selects the layout.
        If Col IsNot Nothing Then
            If Col.ErweiterteUGS Then
                ' Zero-based columns: 0 KZ, 1 blank, 2-5 HKZ, 6-22 ArtikelNummer, 23-30 quantity,
                ' 31-34 VKz, 35 blank, 36-39 unit, 40 Kennung, 41-120 HerstellerNr, 121-200
                ' ArtikelText, matching TryParseErweitert. Left alignment only pads, so a longer
                ' value is not cut and shifts every later field. Reading ArtikelText here can
                ' start the lookup.
                Zeile = KZ & " " & String.Format("{0,-4}", HKZ) & String.Format("{0,-17}", ArtikelNummer) & _
                       MengeZumSchreiben & _
                       String.Format("{0,-4}", VKz) & " " & _
                       String.Format("{0,-4}", MengenEinheit) & _
                       String.Format("{0,-1}", Kennung) & _
                       String.Format("{0,-80}", HerstellerNr) & _
                       String.Format("{0,-80}", ArtikelText)
                m_fs.WriteLine(Zeile)
            Else
                ' The short layout ends after VKz at column 34, the range TryParse reads.
                Zeile = KZ & " " & String.Format("{0,-4:G}", HKZ) & String.Format("{0,-17}", ArtikelNummer) & _
                    MengeZumSchreiben & _
                    String.Format("{0,-4:G}", VKz)
                m_fs.WriteLine(Zeile)

            End If
        End If

    End Sub

    Public Overrides Function TryParse(Zeile As String) As Boolean
        Try
            ' The 36 blanks let every Substring up to column 35 succeed on short lines; a line
            ' ending before the quantity field yields Menge 0.
            Zeile = Zeile & Space(36)

            ' Lines of other record types return False; under Option Compare Text a lowercase "a"
            ' also matches.
            If KZ = Zeile.Substring(0, 1) Then
                HKZ = Trim(Zeile.Substring(2, 4))
                ArtikelNummer = Trim(Zeile.Substring(6, 17))

                ' A minus anywhere in the field is replaced by 0 and the value negated after
                ' scaling, e.g. "-0012500" becomes 12500, then 12.5, then -12.5.
                If InStr(1, Zeile.Substring(23, 8), "-") <> 0 Then
                    Zeile = Zeile.Substring(0, 23) & Zeile.Substring(23, 8).Replace("-", "0") & Zeile.Substring(31)

                    ' Menge is passed ByRef through its property, so the setter runs after the
                    ' call; an unparsable field sets it to 0, which shows as a warning.
                    Double.TryParse(Zeile.Substring(23, 8), Menge)
                    If Datentypen.UtilDouble.IsDouble(Menge) Then
                        Menge = Menge / 1000
                    End If
                    Menge = Menge * -1  'Anzusetzen
                Else
                    Double.TryParse(Zeile.Substring(23, 8), Menge)
                    If Datentypen.UtilDouble.IsDouble(Menge) Then
                        Menge = Menge / 1000
                    End If
                End If
                ' The text fields are not read in this layout, so ArtikelText stays unread and is
                ' looked up on first access.
                VKz = Trim(Zeile.Substring(31, 4))
                Return True
            End If
        Catch ex As Exception
            ' Any exception is shown in a message box and the line is reported as not parsed.
            MsgBox(ex.ToString)
        End Try
        Return False
    End Function

    Private Function TryParseErweitert(Zeile As String) As Boolean

        Try
            ' The 202 blanks ensure that the last field, ArtikelText at columns 121-200, can
            ' always be cut out. Unlike TryParse, the quantity is scaled without a validity check
            ' and MengenEinheit is kept untrimmed.
            Zeile = Zeile & Space(202)

            If KZ = Zeile.First Then
                HKZ = Trim(UtilString.NZ(Zeile.Substring(2, 4)))
                ArtikelNummer = Trim(UtilString.NZ(Zeile.Substring(6, 17)))

                If InStr(1, Zeile.Substring(23, 8), "-") <> 0 Then
                    Zeile = Zeile.Substring(0, 23) & Zeile.Substring(23, 8).Replace("-", "0") & Zeile.Substring(31)

                    Double.TryParse(Zeile.Substring(23, 8), Menge)
                    Menge = Menge / -1000
                Else
                    Double.TryParse(Zeile.Substring(23, 8), Menge)
                    Menge = Menge / 1000

                End If
                VKz = Trim(Zeile.Substring(31, 4))
                MengenEinheit = Zeile.Substring(36, 4)

                Kennung = Zeile.Substring(40, 1)
                HerstellerNr = Trim(Zeile.Substring(41, 80))
                ' Set last through the setter, which marks the text as read, so even a blank text
                ' from the line suppresses the article lookup.
                ArtikelText = Trim(Zeile.Substring(121, 80))
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Record type letter, written in column 0 and checked when parsing.
    ''' </summary>
    Public Overrides ReadOnly Property KZ As String
        Get
            Return "A"
        End Get
    End Property

    Public Sub New(ByVal ParentCol As clsBasePositionCollection, LfdNummer As Integer, S As String)
        MyBase.New(ParentCol, LfdNummer, S)
    End Sub

    Public Sub New(ByVal ParentCol As clsBasePositionCollection, LfdNummer As Integer, P As clsAuftragPosition)
        MyBase.New(ParentCol, LfdNummer, "")
        ' Links an existing order position without copying any of its values.
        Me.AuftragPosition = P
    End Sub

    Public Sub New(ByVal ParentCol As clsBasePositionCollection, LfdNummer As Integer,
                   AHKZ As String, AArtikelNummer As String, AMenge As Double, AVKz As String, AMengenEinheit As String, _
                   AKennung As String, AHerstelleNr As String, AArtikeltext As String)

        Me.New(ParentCol, LfdNummer, "")
        ' Fields go through their properties, so bit 2 of InfoFlag is checked and the given text
        ' is marked as read, which prevents a lookup.
        Me.HKZ = AHKZ
        Me.ArtikelNummer = AArtikelNummer
        Me.Menge = AMenge
        Me.VKz = AVKz
        Me.MengenEinheit = AMengenEinheit
        Me.Kennung = AKennung
        Me.HerstellerNr = AHerstelleNr
        Me.ArtikelText = AArtikeltext

    End Sub

End Class
