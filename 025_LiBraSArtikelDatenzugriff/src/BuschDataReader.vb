' Reads supplier article master data from text files into objects derived from
' clsBaseArtikelStammdatenImport, with one class per file layout. Each class is used in the same
' order. Setting Dateiname stores the path and the file length in bytes. MoveFirst opens the file
' as ISO-8859-1, skips the first line and returns a new instance built from the second. MoveNext
' returns one built from each following line until EOF reports the end of the stream, and
' CloseFile closes the reader. The returned per-line instance, not the reader, carries the values:
' the first class copies fixed-width columns in its constructor, the other two compute their
' properties from the split fields on every read. Option Compare Text makes all string comparisons
' and Select Case matches here case-insensitive.
Option Compare Text
Option Strict On
Imports LiBraSArtikelImport
Imports LiBraS.Artikel.Interfaces
Imports BelleTra.Basis.Variables
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

''' <summary>
''' Reader for a fixed-width layout. The Datenzeile constructor maps character positions of one line
''' to base-class properties.
''' </summary>
Public Class clsBuschDataReader
    Inherits clsBaseArtikelStammdatenImport
    Private strFileName As String
    ''' <summary>
    ''' Running byte count. Each line adds its length plus 2 for a CR LF terminator, which matches
    ''' the file only when lines end in two characters and each character is one byte.
    ''' </summary>
    Private intBytesGelesen As Integer
    Private objFileReader As System.IO.StreamReader
    Private strWerte() As String
    ''' <summary>
    ''' Stays -1 until Dateiname is set. RecordCount returns this byte length, not a count of lines.
    ''' </summary>
    Private intFileSize As Integer = -1

    Public Property LieferantNr As Integer
    Private m_LieferantName As String
    Private m_LieferantNameAbgerufen As Boolean
    Public Property LieferantName As String
        Get
            ' The lookup runs at most once per instance: a failed query caches an empty name and
            ' sets the flag, so it is not retried. Only the getter sets the flag, so a name
            ' assigned before the first read is replaced by the lookup.
            If Not m_LieferantNameAbgerufen Then
                Try
                    ' LieferantNr is 0 after either constructor unless a caller sets it before
                    ' reading the name.
                    m_LieferantName = SqlConnect.DLookUp("Name1", "Adressen", "Gruppe=3 and Nummer=" & LieferantNr.ToString)
                Catch ex As Exception
                    m_LieferantName = ""
                End Try
                m_LieferantNameAbgerufen = True
            End If
            Return m_LieferantName
        End Get
        Set(value As String)
            m_LieferantName = value
        End Set
    End Property
    Public Sub New()
        LieferantNr = 0
    End Sub
    ''' <summary>
    ''' Offsets are zero-based: order number 7–17, match code 18–46, EAN 47–59, product group 61–62,
    ''' minimum quantity 63–66, tax code 68, EK 69–75, VK 76–82. A non-blank line shorter than 83
    ''' characters throws ArgumentOutOfRangeException at the first Substring past its end.
    ''' </summary>
    Public Sub New(Datenzeile As String)
        LieferantNr = 0
        ' A blank or whitespace-only line leaves every article property at its default.
        If Datenzeile.Trim <> String.Empty Then
            BestellNr = Datenzeile.Substring(7, 11).Trim
            MatchCode = Datenzeile.Substring(18, 29).Trim
            EAN = Datenzeile.Substring(47, 13)
            Warengruppe = Datenzeile.Substring(61, 2)
            Dim dblMin As Double = MinBestellMenge
            ' Double.TryParse sets its output to 0 when parsing fails. So a non-numeric field
            ' gives MinBestellMenge 0 rather than keeping the seeded value; the same holds for VK
            ' and Ek below.
            Double.TryParse(Datenzeile.Substring(63, 4), dblMin)
            MinBestellMenge = dblMin
            ' Code 1 takes GlobalVar.Mwst_Voll and code 2 takes GlobalVar.Mwst_Halb, each
            ' multiplied by 100. Any other character leaves MwST_Satz unchanged.
            Select Case Datenzeile.Substring(68, 1)
                Case "1" : MwST_Satz = GlobalVar.Mwst_Voll * 100
                Case "2" : MwST_Satz = GlobalVar.Mwst_Halb * 100
            End Select
            ' The value returned by GetMWST is not used here.
            GlobalVar.GetMWST(MwST_Satz)
            dblMin = VK
            ' Leading zeros are trimmed and the result is divided by 100, so the digits 0001295
            ' become 1295 and then 12.95. An all-zero field trims to an empty string, fails to
            ' parse and gives 0, which the <> 0 test keeps.
            Double.TryParse(Datenzeile.Substring(76, 7).TrimStart("0"c), dblMin)
            VK = dblMin
            If VK <> 0 Then VK /= 100
            dblMin = Ek
            ' EK uses the same scheme on the seven characters just before the VK field.
            Double.TryParse(Datenzeile.Substring(69, 7).TrimStart("0"c), dblMin)
            Ek = dblMin
            If Ek <> 0 Then Ek /= 100
        End If
    End Sub

    ''' <summary>
    ''' The reader instance only walks the file. Its own strWerte is split on semicolons, while the
    ''' returned instance reads the same line by position.
    ''' </summary>
    Public Overrides Function MoveFirst() As clsBaseArtikelStammdatenImport
        Dim fs As New IO.FileStream(strFileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
        objFileReader = New System.IO.StreamReader(fs, System.Text.Encoding.GetEncoding("iso-8859-1"))
        Dim Zeile1 As String = objFileReader.ReadLine

        ' If the file has fewer than two lines, ReadLine returns Nothing here and Split throws
        ' NullReferenceException.
        Dim Zeile As String = objFileReader.ReadLine
        strWerte = Zeile.Split(";"c)
        Dim tmpImporter As New clsBuschDataReader(Zeile)
        intBytesGelesen = Zeile.Length + 2
        Return tmpImporter
    End Function

    ''' <summary>
    ''' Callers must check EOF first. At the end of the stream ReadLine returns Nothing, and the
    ''' constructor's Trim then throws.
    ''' </summary>
    Public Overrides Function MoveNext() As clsBaseArtikelStammdatenImport
        Dim Zeile As String = objFileReader.ReadLine
        Dim tmpImporter As New clsBuschDataReader(Zeile)
        strWerte = Zeile.Split(";"c)
        intBytesGelesen += Zeile.Length + 2
        Return tmpImporter
    End Function

    ''' <summary>
    ''' A newline after the last record does not keep this False, because ReadLine has already
    ''' consumed it.
    ''' </summary>
    Public Overrides Function EOF() As Boolean
        Return objFileReader.EndOfStream
    End Function

    Public Overrides Function RecordCount() As Long
        Return intFileSize
    End Function

    Public Overrides Function CloseFile() As Boolean
        objFileReader.Close()
        Return True
    End Function

    Public Property Dateiname As String
        Get
            Return strFileName
        End Get
        Set(value As String)
            strFileName = value
            ' The file must exist when the name is assigned, or FileInfo.Length throws
            ' FileNotFoundException. CInt throws OverflowException for lengths above
            ' Integer.MaxValue.
            Dim tmpFileInfo As New IO.FileInfo(strFileName)
            intFileSize = CInt(tmpFileInfo.Length)
        End Set
    End Property

End Class

''' <summary>
''' Reader for a semicolon-separated layout. It has up to five sales units in fields 19–38, four
''' fields each: EAN, a flag read by EAN, a unit text and a quantity. Unit 1 uses 19–22, unit 2 uses
''' 23–26, and so on.
''' </summary>
Public Class clsPBSDeutschlandImport
    Inherits clsBaseArtikelStammdatenImport
    Private strFileName As String
    Private intBytesGelesen As Integer
    Private objFileReader As System.IO.StreamReader
    Private strWerte() As String
    Private intFileSize As Integer = -1

    Private m_LieferantName As String
    Private m_LieferantNameAbgerufen As Boolean
    Public Overrides Property LieferantNr_LiBraS As Integer
    Public Property LieferantName As String
        Get
            If Not m_LieferantNameAbgerufen Then
                Try
                    ' The GLN match is tried first, with single quotes doubled so the value stays
                    ' inside one SQL string literal. The Nummer match is tried only when that
                    ' gives an empty name and LieferantNr_LiBraS is positive.
                    If Not UtilString.IsStringLeer(GLN_Lieferant) Then
                        m_LieferantName = SqlConnect.DLookUp("Name1", "Adressen", "Gruppe=3 and GLN='" & GLN_Lieferant.Replace("'", "''") & "'")
                    End If
                    If UtilString.IsStringLeer(m_LieferantName) And LieferantNr_LiBraS > 0 Then
                        m_LieferantName = SqlConnect.DLookUp("Name1", "Adressen", "Gruppe=3 and Nummer=" & LieferantNr_LiBraS.ToString)
                    End If
                Catch ex As Exception
                    m_LieferantName = ""
                End Try
                m_LieferantNameAbgerufen = True
            End If
            Return m_LieferantName
        End Get
        Set(value As String)
            m_LieferantName = value
        End Set
    End Property

    Public Sub New()
        WarengruppenArt = "Artikel;"
        ' ReDim creates 201 elements, indexes 0 to 200, all Nothing. The field indexes used by the
        ' getters therefore exist before any line has been read.
        ReDim strWerte(200)
    End Sub

    ''' <summary>
    ''' A getter whose index is at or beyond the field count throws IndexOutOfRangeException. The
    ''' unit-based members read up to index 38, so a line needs at least 39 fields for them.
    ''' </summary>
    Public Sub New(Datenzeile As String)
        WarengruppenArt = "Artikel;"
        strWerte = Datenzeile.Split(";"c)
    End Sub

    Public Overrides Property MatchCode As String
        Get
            Return strWerte(3)
        End Get
        Set(value As String)
            strWerte(3) = value
        End Set
    End Property
    Public Overrides Property Bezeichnung As String
        Get
            ' For example, field 4 "Ordner" and field 5 "123" give "Ordner", a CR LF, then
            ' "HerstellerNr: 123".
            Return strWerte(4) & vbCrLf & "HerstellerNr: " & strWerte(5)
        End Get
        Set(value As String)
            strWerte(3) = value
        End Set
    End Property
    Public Overrides Property Warengruppe As String
        Get
            ' Returns the fixed text XXX whatever the line contains.
            Return "XXX"
        End Get
        Set(value As String)
            strWerte(6) = value
        End Set
    End Property
    Public Overrides Property WarGrSchreibenWennBelegt As Boolean
        Get
            Return False
        End Get
        Set(value As Boolean)
        End Set
    End Property
    Public Overrides Property WarengruppeBezeichnung As String
        Get
            Return strWerte(7)
        End Get
        Set(value As String)
            strWerte(7) = value
        End Set
    End Property
    Public Overrides Property Verlag_ORG As String
        Get
            ' Verlag_ORG and Verlag both read field 8, and both setters discard the value.
            Return strWerte(8)
        End Get
        Set(value As String)

        End Set
    End Property
    Public Overrides Property Verlag As String
        Get
            Return strWerte(8)
        End Get
        Set(value As String)

        End Set
    End Property

    ''' <summary>
    ''' Both constructors set this to "Artikel;".
    ''' </summary>
    Public Overrides Property WarengruppenArt As String

    Public Overrides Property BestellNr As String
        Get
            Return strWerte(2)
        End Get
        Set(value As String)
            strWerte(2) = value
        End Set
    End Property

    Private m_WeiterEAN As List(Of String)
    Public Overrides Property WeitereEAN As List(Of String)
        Get
            ' Built on first read and then cached. It collects each unit EAN that is non-empty,
            ' differs from the EAN property and has quantity "1". Example: unit 1 has EAN A, flag
            ' 1 and quantity 1; unit 2 has EAN B and quantity 1. Then EAN is A and this list holds
            ' only B.
            If m_WeiterEAN Is Nothing Then
                m_WeiterEAN = New List(Of String)
                If (strWerte(19) <> "") And (strWerte(19) <> EAN) And (strWerte(22) = "1") Then
                    m_WeiterEAN.Add(strWerte(19))
                End If
                If (strWerte(23) <> "") And (strWerte(23) <> EAN) And (strWerte(26) = "1") Then
                    m_WeiterEAN.Add(strWerte(23))
                End If
                If (strWerte(27) <> "") And (strWerte(27) <> EAN) And (strWerte(30) = "1") Then
                    m_WeiterEAN.Add(strWerte(27))
                End If
                If (strWerte(31) <> "") And (strWerte(31) <> EAN) And (strWerte(34) = "1") Then
                    m_WeiterEAN.Add(strWerte(31))
                End If
                If (strWerte(35) <> "") And (strWerte(35) <> EAN) And (strWerte(38) = "1") Then
                    m_WeiterEAN.Add(strWerte(35))
                End If
            End If
            Return m_WeiterEAN
        End Get
        Set(value As List(Of String))
            m_WeiterEAN = value
        End Set
    End Property

    ''' <summary>
    ''' Unknown codes return Nothing. Because of Option Compare Text, "st" matches "ST" as well.
    ''' </summary>
    Public Function getMengeneinheitText(Einheit As String) As String
        Select Case Einheit
            Case "BG" : Return "Bogen"
            Case "BK" : Return "Blisterkarte"
            Case "BL" : Return "Blatt"
            Case "BT" : Return "Beutel"
            Case "DS" : Return "Dose"
            Case "ET" : Return "Etui"
            Case "FL" : Return "Flasche"
            Case "GA" : Return "Garnitur"
            Case "GL" : Return "Glas"
            Case "KA" : Return "Karton"
            Case "P" : Return "Palette"
            Case "PA" : Return "Pack"
            Case "PG" : Return "Packung"
            Case "RL" : Return "Rolle"
            Case "SA" : Return "Satz"
            Case "SC" : Return "Schachtel"
            Case "SET" : Return "Set"
            Case "SO" : Return "Sortiment"
            Case "ST" : Return "Stück"
            Case "TB" : Return "Tube"
        End Select
        Return Nothing
    End Function

    Public Overrides Property EAN As String
        Get
            ' The first unit whose flag is "1" wins, checked in the order of fields 20, 24, 28,
            ' 32, 36. For example, flags 0, 1, 1 give the EAN from field 23.
            If strWerte(20) = "1" Then Return strWerte(19)
            If strWerte(24) = "1" Then Return strWerte(23)
            If strWerte(28) = "1" Then Return strWerte(27)
            If strWerte(32) = "1" Then Return strWerte(31)
            If strWerte(36) = "1" Then Return strWerte(35)

            ' If no flag is "1", the first unit's EAN is used only when its flag is "0" and the
            ' EAN is non-empty. Otherwise the result is an empty string, and the setter ignores
            ' assignments.
            If strWerte(20) = "0" And strWerte(19) <> "" Then Return strWerte(19)
            Return ""
        End Get
        Set(value As String)

        End Set
    End Property

    Public Overrides Property VK As Double
        Get
            ' Points are replaced with commas before CType, which converts using the current
            ' culture. Under a culture with a comma decimal separator, "12.50" becomes "12,50" and
            ' gives 12.5.
            Return CType(strWerte(17).Replace(".", ","), Double)
        End Get
        Set(value As Double)
            ' Stores into the base property, which this getter does not read.
            MyBase.VK = value
        End Set
    End Property

    Public Overrides Property VKBrutto As Double
        Get
            Return VK
        End Get
        Set(value As Double)
            MyBase.VK = value
        End Set
    End Property

    Public Overrides Property HauptartikelEnthältVerpackungsartikel As Boolean = False

    Public Overrides Property Preiseinheit As Double
        Get
            ' Always yields 1; the setter discards its value.
            Dim dblTmp As Double
            Try
                dblTmp = 1
            Catch ex As Exception
                dblTmp = 1
            End Try
            Return dblTmp
        End Get
        Set(value As Double)

        End Set
    End Property
    Public Overrides Property Ek As Double
        Get
            ' Field 16, converted like VK, divided by field 14. For example, 25.00 and 10 give
            ' 2.5. Double division does not throw, so a 0 in field 14 yields infinity, or NaN when
            ' both are 0.
            Return (CType(strWerte(16).Replace(".", ","), Double)) / (CType(strWerte(14), Double))
        End Get
        Set(value As Double)
            MyBase.Ek = value
        End Set
    End Property

    Public Overrides Property MwST_Satz As Double
        Get
            ' Field 9 is converted without the point-to-comma replacement used for the prices.
            Return CType(strWerte(9), Double)
        End Get
        Set(value As Double)
            MyBase.MwST_Satz = value
        End Set
    End Property
    Public Overrides Property MwSt_Satz_LiBraS As Integer
        Get
            ' Recomputed on each read from the field-9 rate; values assigned through the setter
            ' are not read back here.
            Return GlobalVar.GetMWST(MwST_Satz)
        End Get
        Set(value As Integer)
            MyBase.MwSt_Satz_LiBraS = value
        End Set
    End Property


    Private m_VerpackungArtikel As List(Of TypArtikelVerpackungsArtikel)
    Public Overrides Property VerpackungArtikel As List(Of TypArtikelVerpackungsArtikel)
        Get
            ' Built once on first read. Each non-empty unit EAN whose quantity is not "1" becomes
            ' a packaging article with the row's Bezeichnung and MatchCode, the unit text and its
            ' quantity; units with quantity "1" go to WeitereEAN instead. A non-numeric quantity
            ' makes CType throw InvalidCastException.
            If m_VerpackungArtikel Is Nothing Then
                m_VerpackungArtikel = New List(Of TypArtikelVerpackungsArtikel)
                '==== Verkaufseinheit 1 ===
                Dim tmpVAr As TypArtikelVerpackungsArtikel
                If (strWerte(19) <> "") And (strWerte(22) <> "1") Then
                    tmpVAr = New TypArtikelVerpackungsArtikel
                    tmpVAr.EAN = strWerte(19)
                    tmpVAr.Bezeichnung = Bezeichnung
                    tmpVAr.EinheitText = strWerte(21)
                    tmpVAr.Matchcode = MatchCode
                    tmpVAr.VerpackEinh = CType(strWerte(22), Double)
                    m_VerpackungArtikel.Add(tmpVAr)
                End If

                '==== Verkaufseinheit 2 ===
                If (strWerte(23) <> "") And (strWerte(26) <> "1") Then
                    tmpVAr = New TypArtikelVerpackungsArtikel
                    tmpVAr.EAN = strWerte(23)
                    tmpVAr.Bezeichnung = Bezeichnung
                    tmpVAr.EinheitText = strWerte(25)
                    tmpVAr.Matchcode = MatchCode
                    tmpVAr.VerpackEinh = CType(strWerte(26), Double)
                    m_VerpackungArtikel.Add(tmpVAr)
                End If

                '==== Verkaufseinheit 3 ===
                If (strWerte(27) <> "") And (strWerte(30) <> "1") Then
                    tmpVAr = New TypArtikelVerpackungsArtikel
                    tmpVAr.EAN = strWerte(27)
                    tmpVAr.Bezeichnung = Bezeichnung
                    tmpVAr.EinheitText = strWerte(29)
                    tmpVAr.Matchcode = MatchCode
                    tmpVAr.VerpackEinh = CType(strWerte(30), Double)
                    m_VerpackungArtikel.Add(tmpVAr)
                End If

                '==== Verkaufseinheit 4 ===
                If (strWerte(31) <> "") And (strWerte(34) <> "1") Then
                    tmpVAr = New TypArtikelVerpackungsArtikel
                    tmpVAr.EAN = strWerte(31)
                    tmpVAr.Bezeichnung = Bezeichnung
                    tmpVAr.EinheitText = strWerte(33)
                    tmpVAr.Matchcode = MatchCode
                    tmpVAr.VerpackEinh = CType(strWerte(34), Double)
                    m_VerpackungArtikel.Add(tmpVAr)
                End If

                '==== Verkaufseinheit 5 ===
                If (strWerte(35) <> "") And (strWerte(38) <> "1") Then
                    tmpVAr = New TypArtikelVerpackungsArtikel
                    tmpVAr.EAN = strWerte(35)
                    tmpVAr.Bezeichnung = Bezeichnung
                    tmpVAr.EinheitText = strWerte(37)
                    tmpVAr.Matchcode = MatchCode
                    tmpVAr.VerpackEinh = CType(strWerte(38), Double)
                    m_VerpackungArtikel.Add(tmpVAr)
                End If
            End If

            Return m_VerpackungArtikel
        End Get
        Set(value As List(Of TypArtikelVerpackungsArtikel))
            m_VerpackungArtikel = value
        End Set
    End Property

    Public Overrides Property VerlagZusammenschlussBezeichnung As String
        Get
            ' Reading this triggers the cached supplier-name lookup. Each per-line instance has
            ' its own cache, so the query can run once for every row.
            Return LieferantName
        End Get
        Set(value As String)

        End Set
    End Property

    Public Overrides Function MoveFirst() As clsBaseArtikelStammdatenImport
        Dim fs As New IO.FileStream(strFileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
        objFileReader = New System.IO.StreamReader(fs, System.Text.Encoding.GetEncoding("iso-8859-1"))
        Dim Zeile1 As String = objFileReader.ReadLine

        Dim Zeile As String = objFileReader.ReadLine
        strWerte = Zeile.Split(";"c)
        ' The returned instance splits the same line itself. The reader's strWerte copy only
        ' mirrors the current row.
        Dim tmpImporter As New clsPBSDeutschlandImport(Zeile)
        intBytesGelesen = Zeile.Length + 2
        Return tmpImporter
    End Function

    Public Overrides Function MoveNext() As clsBaseArtikelStammdatenImport
        Dim Zeile As String = objFileReader.ReadLine
        ' As in the other reader, EOF must be checked first, because a Nothing line makes the
        ' constructor's Split throw.
        Dim tmpImporter As New clsPBSDeutschlandImport(Zeile)
        strWerte = Zeile.Split(";"c)
        intBytesGelesen += Zeile.Length + 2
        Return tmpImporter
    End Function

    Public Overrides Function EOF() As Boolean
        Return objFileReader.EndOfStream
    End Function

    Public Overrides Function RecordCount() As Long
        Return intFileSize
    End Function

    Public Overrides Function CloseFile() As Boolean
        objFileReader.Close()
        Return True
    End Function

    Public Property Dateiname As String
        Get
            Return strFileName
        End Get
        Set(value As String)
            strFileName = value
            Dim tmpFileInfo As New IO.FileInfo(strFileName)
            ' Same existence and size rules as the other Dateiname setter.
            intFileSize = CInt(tmpFileInfo.Length)
        End Set
    End Property

End Class


Partial Public Class clsBuchKatalogImport
    Inherits clsBaseArtikelStammdatenImport
    ''' <summary>
    ''' Reader for a pipe-separated layout. Unlike the other two, it numbers its data rows and
    ''' resets the price-group list for each row.
    ''' </summary>
    Private strFileName As String
    Private intBytesGelesen As Integer
    Private intCurLine As Integer
    Private objFileReader As System.IO.StreamReader
    Private strWerte() As String

    Public Overrides Property LieferantNr_LiBraS As Integer
    Public Overrides Property MatchCode As String
        Get
            Return strWerte(1)
        End Get
        Set(value As String)
            strWerte(1) = value
        End Set
    End Property
    Public Overrides Property MatchcodeSchreibenWennBelegt As Boolean
        Get
            ' Fixed at False; assignments are ignored.
            Return False
        End Get
        Set(value As Boolean)

        End Set
    End Property
    Public Overrides Property Bezeichnung As String
        Get
            Return strWerte(2)
        End Get
        Set(value As String)
            MyBase.Bezeichnung = value
        End Set
    End Property
    Public Overrides Property HerstellerArtikelnummer As String
        Get
            Return strWerte(4)
        End Get
        Set(value As String)
            strWerte(4) = value
        End Set
    End Property

    Public Overrides Property EAN As String
        Get
            If strWerte(0) = "8713797081245" Then System.Diagnostics.Debugger.Break()
            Return strWerte(0)
        End Get
        Set(value As String)
            strWerte(0) = value
        End Set
    End Property

    Public Overrides Property BestellNr As String
        Get
            Return strWerte(3)
        End Get
        Set(value As String)
            strWerte(3) = value
        End Set
    End Property

    Public Overrides Property Verlag_ORG As String
        Get
            ' Field 46 backs both the getter and the setter.
            Return strWerte(46)
        End Get
        Set(value As String)
            strWerte(46) = value
        End Set
    End Property

    Public Overrides Property Einheit As String
        Get
            ' The getter reads field 13, but the setter writes field 62.
            Return strWerte(13)
        End Get
        Set(value As String)
            strWerte(62) = value
        End Set
    End Property


    ''' <summary>
    ''' Only a string of exactly 8 characters is parsed, as four year digits, two month digits and
    ''' two day digits. Anything else, including an empty string, returns the default Date value.
    ''' Non-numeric parts make CType throw InvalidCastException, and DateSerial rolls an
    ''' out-of-range month or day over into the next unit.
    ''' </summary>
    Private Function GetDate(S As String) As Date
        If S <> "" Then
            If S.Length = 8 Then
                Return DateSerial(CType(Left(S, 4), Integer), CType(Mid(S, 5, 2), Integer), CType(Right(S, 2), Integer))
            End If
        End If
        Return CDate(Nothing)
    End Function

    Private Function DatumListenEK() As Date
        ' Field 78 takes precedence, and field 6 is used only when field 78 is empty. Lines with
        ' fewer than 79 fields throw IndexOutOfRangeException.
        If strWerte(78) <> "" Then
            Return GetDate(strWerte(78))
        Else
            Return GetDate(strWerte(6))
        End If
    End Function

    Public Overrides Property VKBrutto As Double
        Get
            ' Net price times (1 + rate/100), divided by Preiseinheit and passed through CDec. For
            ' example, VKNetto 10, field 8 = 19 and Preiseinheit 1 give 11.9. A Preiseinheit of 0
            ' makes the Double division yield infinity, which CDec cannot represent.
            Return CDec(VKNetto * (1 + Val(CType(strWerte(8), Double) / 100)) / Preiseinheit)
        End Get
        Set(value As Double)

        End Set
    End Property

    Public Property VKNetto As Double
        Get
            ' Val recognises only a point as the decimal separator, so commas are turned into
            ' points first. Val stops at the first character it cannot read and returns 0 for an
            ' empty field.
            Return Val(strWerte(35).Replace(",", "."))
        End Get
        Set(value As Double)

        End Set
    End Property

    Public Overrides Property Preiseinheit As Double
        Get
            ' An empty field 25 means 1, and any other text is read with Val. IIf evaluates both
            ' branches, which is harmless here.
            Return CType(IIf(strWerte(25) = "", 1, Val(strWerte(25))), Double)
        End Get
        Set(value As Double)

        End Set
    End Property

    Public Overrides Property MwSt_Satz_LiBraS As Integer
        Get
            ' Unlike MwST_Satz in the other reader, the rate string goes through Val, so trailing
            ' non-numeric text is ignored.
            Return GlobalVar.GetMWST(Val(strWerte(8)))
        End Get
        Set(value As Integer)
            MyBase.MwSt_Satz_LiBraS = value
        End Set
    End Property

    Private intFileSize As Integer = -1

    Public Property Dateiname As String
        Get
            Return strFileName
        End Get
        Set(value As String)
            strFileName = value
            Dim tmpFileInfo As New IO.FileInfo(strFileName)
            ' Same existence and Integer-size rules as the other readers' Dateiname setters.
            intFileSize = CInt(tmpFileInfo.Length)
        End Set
    End Property

    Public Overrides Function MoveFirst() As clsBaseArtikelStammdatenImport
        Dim fs As New IO.FileStream(strFileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
        objFileReader = New System.IO.StreamReader(fs, System.Text.Encoding.GetEncoding("ISO-8859-1"))

        ' The first line is read only to be discarded.
        Dim Zeile As String = objFileReader.ReadLine
        Zeile = objFileReader.ReadLine
        ' An empty file or a single header line gives an empty string here instead of Nothing, so
        ' MoveFirst returns an instance whose only field is empty.
        If Zeile Is Nothing Then Zeile = ""
        strWerte = Zeile.Split("|"c)
        Dim tmpImporter As New clsBuchKatalogImport(Zeile)
        intBytesGelesen = Zeile.Length + 2
        ' intCurLine counts data rows starting at 1 and is stamped onto the returned instance's
        ' Datenzeile. It is not reset here, so a second pass keeps counting from the earlier
        ' total.
        intCurLine += 1
        tmpImporter.Datenzeile = intCurLine
        ' This resets the reader's own price-group list; the new instance has already reset its
        ' own in its constructor.
        DatenAuswerten()
        Return tmpImporter
    End Function

    Public Overrides Function MoveNext() As clsBaseArtikelStammdatenImport
        ' EOF must be checked first. At the end of the stream ReadLine returns Nothing, and the
        ' constructor's Split throws NullReferenceException.
        Dim Zeile As String = objFileReader.ReadLine
        Dim tmpImporter As New clsBuchKatalogImport(Zeile)
        strWerte = Zeile.Split("|"c)
        intBytesGelesen += Zeile.Length + 2
        intCurLine += 1
        tmpImporter.Datenzeile = intCurLine
        DatenAuswerten()
        Return tmpImporter
    End Function

    Private Sub DatenAuswerten()
        ' Each call replaces the list with a new empty one; no entries are added here.
        ListePreisgruppenVKs = New List(Of TypArtikelGruppenVK)
    End Sub

    Public Overrides Function EOF() As Boolean
        Return objFileReader.EndOfStream
    End Function

    Public Sub New()
        ' Gives 201 Nothing fields, indexes 0 to 200, so the field indexes used here, up to 78,
        ' exist before a line is read.
        ReDim strWerte(200)
    End Sub

    Public Sub New(Datenzeile As String)
        ' Fields are split on the pipe character, and a line with fewer fields than a getter's
        ' index makes that getter throw IndexOutOfRangeException.
        strWerte = Datenzeile.Split("|"c)
        DatenAuswerten()
    End Sub

    Public Overrides Function RecordCount() As Long
        ' Returns the byte length recorded by Dateiname, or -1 if it was never set.
        Return intFileSize
    End Function

    Public Overrides Function CloseFile() As Boolean
        objFileReader.Close()
        Return True
    End Function
End Class
