' Reads semicolon-separated article master data lines from a file in code page 850 and exposes
' each line's fields, picked by fixed column index, through the overridden properties of
' clsBaseArtikelStammdatenImport. clsPBSEasyImport keeps one open StreamReader: set Dateiname,
' call MoveFirst, then MoveNext while EOF is False, and finally CloseFile. Each move splits the
' line into strWerte on the reader instance and also returns a new instance built from the same
' line, whose constructor runs DatenAuswerten to fill price groups, future prices and packaging
' articles. clsPBSEasyKipImport shares this read cycle but maps only two columns and does no
' evaluation.
Option Compare Text
Option Explicit On


Imports BelleTra.Artikel
Imports System.IO
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.Variables
Imports LiBraS.Artikel.Interfaces

''' <summary>
''' Column numbers used below are zero-based positions in the split line; the highest one read is
''' 145, so a line needs at least 146 semicolon-separated fields for all accessors to work.
''' </summary>
Public Class clsPBSEasyImport
    Inherits clsBaseArtikelStammdatenImport

    Dim strFileName As String
    ''' <summary>
    ''' Accumulates each line's length plus two for a CR LF line terminator.
    ''' </summary>
    Dim intBytesGelesen As Integer
    ''' <summary>
    ''' One-based number of the last line read, copied into Datenzeile of each returned record.
    ''' </summary>
    Dim intCurLine As Integer
    Dim objFileReader As StreamReader
    Dim strWerte() As String
    Public Overrides Property LieferantNr_LiBraS As Integer
    Dim m_LieferantName As String
    Dim m_LieferantNameAbgerufen As Boolean

    ''' <summary>
    ''' Resolved lazily on first read and cached through m_LieferantNameAbgerufen, so at most one
    ''' lookup pass runs per instance, even when that pass fails.
    ''' </summary>
    Public Property LieferantName As String
        Get
            If Not m_LieferantNameAbgerufen Then
                Try
                    ' First tries the supplier address whose GLN equals column 1; single quotes
                    ' are doubled so the value stays inside the SQL string literal.
                    If Not UtilString.IsStringLeer(GLN_Lieferant) Then
                        m_LieferantName = Quatero.Basis.Datenbank.SqlConnect.DLookUp("Name1", "Adressen", "Gruppe=3 and GLN='" & GLN_Lieferant.Replace("'", "''") & "'")
                    End If
                    ' Falls back to the supplier number only when the GLN lookup gave nothing and
                    ' a positive number is set.
                    If UtilString.IsStringLeer(m_LieferantName) And LieferantNr_LiBraS > 0 Then
                        m_LieferantName = Quatero.Basis.Datenbank.SqlConnect.DLookUp("Name1", "Adressen", "Gruppe=3 and Nummer=" & LieferantNr_LiBraS.ToString)
                    End If
                Catch ex As Exception
                    ' A database error leaves the name empty instead of propagating.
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

    Public Overrides Property MatchCode As String
        Get
            Return strWerte(41)
        End Get
        Set(ByVal Value As String)
            strWerte(41) = Value
        End Set
    End Property

    ''' <summary>
    ''' Joins the description columns 41 and 42 with a line break, adding column 42 only when it is
    ''' not blank; the setter writes to the base class and does not change what this getter returns.
    ''' </summary>
    Public Overrides Property Bezeichnung As String
        Get
            If Trim(strWerte(42)) <> "" Then
                Return strWerte(41) & vbNewLine & strWerte(42)
            Else
                Return strWerte(41)
            End If
        End Get
        Set(value As String)
            MyBase.Bezeichnung = value
        End Set
    End Property

    Public Overrides Property GLN_Lieferant As String
        Get
            Return (strWerte(1))
        End Get
        Set(ByVal Value As String)
            strWerte(1) = Value
        End Set
    End Property

    Public Overrides Property Warengruppe As String
        Get
            ' For these two supplier GLNs the group is the first three characters of the order
            ' number, e.g. "ABC1234" gives "ABC"; every other supplier gets "XXX". Assignments are
            ' ignored.
            If GLN_Lieferant = "4388888002610" Or GLN_Lieferant = "4399901576926" Then
                Return Left(BestellNr, 3)
            Else
                Return "XXX"
            End If
        End Get
        Set(value As String)

        End Set
    End Property

    Public Overrides Property HerstellerArtikelnummer As String
        Get
            Return strWerte(14)
        End Get
        Set(ByVal Value As String)
            strWerte(14) = Value
        End Set
    End Property

    Public Overrides Property Zolltarifnummer As String
        Get
            Return strWerte(16)
        End Get
        Set(ByVal Value As String)
            strWerte(16) = Value
        End Set
    End Property

    Public Overrides Property EAN As String
        Get
            ' Column 10 is preferred, and column 12 is used when 10 is empty.
            If UtilString.IsStringLeer(strWerte(10)) Then
                Return strWerte(12)
            Else
                Return strWerte(10)
            End If
        End Get
        Set(ByVal Value As String)
            strWerte(10) = Value
        End Set
    End Property

    Public Overrides Property BestellNr As String
        Get
            ' Uses column 15 when it is not blank, otherwise the manufacturer article number from
            ' column 14; if both are blank, column 15 is returned as it is, which may be empty or
            ' Nothing.
            If Not strWerte(15) Is Nothing AndAlso strWerte(15).Trim <> "" Then
                Return strWerte(15)
            Else
                If Not HerstellerArtikelnummer Is Nothing AndAlso HerstellerArtikelnummer.Trim <> "" Then
                    Return HerstellerArtikelnummer
                Else
                    Return strWerte(15)
                End If
            End If

        End Get
        Set(ByVal Value As String)
            strWerte(15) = Value
        End Set
    End Property

    Public Overrides Property Verlag As String
        Get
            Return strWerte(44)
        End Get
        Set(ByVal Value As String)
            strWerte(4) = Value
        End Set
    End Property

    Public Overrides Property Verlag_ORG As String
        Get
            Return strWerte(4)
        End Get
        Set(ByVal Value As String)
            strWerte(4) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the looked-up supplier name, so reading this property can trigger the database query
    ''' in LieferantName.
    ''' </summary>
    Public Overrides Property VerlagZusammenschlussBezeichnung As String
        Get
            Return LieferantName
        End Get
        Set(value As String)
            strWerte(4) = value
        End Set
    End Property

    Public Overrides Property Einheit As String
        Get
            Return (strWerte(62))
        End Get
        Set(ByVal Value As String)
            strWerte(62) = Value
        End Set
    End Property

    Public Overrides Property MinBestellMenge As Double
        Get
            ' Val reads only the leading number and uses a dot as the decimal separator, so "12
            ' ST" gives 12, "1,5" gives 1 and an empty field gives 0.
            Return Val(strWerte(61))
        End Get
        Set(ByVal Value As Double)
            strWerte(61) = CStr(Value)
        End Set
    End Property

    ''' <summary>
    ''' Parses an eight-character yyyyMMdd value; any other length yields Nothing, which is
    ''' DateTime.MinValue and is treated by the callers as no date. Non-numeric parts make CInt
    ''' throw.
    ''' </summary>
    Private Function GetDate(S As String) As DateTime
        If S <> "" AndAlso S.Length = 8 Then
            Return DateSerial(CInt(Left(S, 4)), CInt(Mid(S, 5, 2)), CInt(Right(S, 2)))
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Date of the net list purchase price: column 78 when filled, otherwise column 6.
    ''' </summary>
    Private Function DatumListenEK() As DateTime
        If strWerte(78) <> "" Then
            Return GetDate(strWerte(78))
        Else
            Return GetDate(strWerte(6))
        End If
    End Function

    Public Overrides Property Ek As Double
        Get
            ' A list price dated after today is not returned here but is queued as a future
            ' ListenEK price by DatenAuswerten; the comparison with Nothing (MinValue) skips
            ' missing dates.
            If DatumListenEK() > Nothing AndAlso DatumListenEK() > Date.Today Then
                Return 0
            End If
            ' Only EUR is accepted, and Option Compare Text makes the check case-insensitive; the
            ' net price in column 74 is divided by the price basis in column 75, e.g. 12.50 per 10
            ' gives 1.25. Any other currency raises an exception.
            If strWerte(77) = "EUR" Then
                Return FeldListenEK() / Val(strWerte(75))
            Else
                Throw New Exception("Ungültiges WKZ für EK Berechnung " & strWerte(77))
            End If
        End Get
        Set(value As Double)
            MyBase.Ek = value
        End Set
    End Property

    Private Function FeldListenEK() As Double
        Try
            Return Val(strWerte(74))
        Catch ex As Exception
            Throw New Exception("Ungültige Wert für Netto ListenEK (Spalte)" & strWerte(74))
        End Try
    End Function

    Public Overrides Property VK As Double
        Get
            Dim dbVK As Double = 0

            ' Uses recommended price group 1 only when its validity date is before today; an empty
            ' date parses to MinValue and therefore counts as valid, while a date of today or
            ' later leaves dbVK at 0.
            If DatumGültigkeit_VKEmpfohlenBrutto(1) < Date.Today Then
                dbVK = VKEmpfohlenBrutto(1)
            Else
                'Preis ist ungültig
            End If

            ' Without a usable group 1 price, the VK of the base article is looked up and scaled
            ' by Preiseinheit, e.g. a base VK of 0.40 with a price unit of 10 gives 4.00.
            If dbVK = 0 Then
                dbVK = getVKBasisArtikel()
                If dbVK > 0 Then
                    If Preiseinheit > 0 Then
                        Return dbVK * Preiseinheit
                    Else
                        Return dbVK
                    End If
                End If
            End If
            Return dbVK
        End Get
        Set(value As Double)
            MyBase.VK = value
        End Set
    End Property

    Public Overrides Property VKBrutto As Double
        Get
            ' Applies the tax percentage from column 73, e.g. VK 10 at 19 gives 11.9.
            Return CDec(Me.VK * (Val(strWerte(73)) / 100 + 1))
        End Get
        Set(value As Double)
        End Set
    End Property

    Public Overrides Property Preiseinheit As Double
        Get
            ' An empty column 63 means a price unit of 1.
            Return CDbl(IIf(strWerte(63) = "", 1, Val(strWerte(63))))
        End Get
        Set(value As Double)
        End Set
    End Property
    ''' <summary>
    ''' Looks up VK of the article whose ISBN equals the base article EAN in column 65; returns 0
    ''' when there is no base EAN or the query throws.
    ''' </summary>
    Function getVKBasisArtikel() As Double
        Dim dbVK As Double = 0
        If EAN_Basisartikel() = String.Empty Then
            Return 0
        End If
        Try

            dbVK = Belletra.Basis.ObjectHandler.Ressources.SQLConnection.getValueFromRow("Artikel", "VK", "0", "ISBN='" & EAN_Basisartikel().Replace("'", "''") & "'")
        Catch ex As Exception
            dbVK = 0
        End Try
        Return dbVK
    End Function
    Public Overrides Property MwSt_Satz_LiBraS As Integer
        Get
            ' Passes the tax percentage from column 73 to GlobalVar.GetMWST and returns its
            ' integer result.
            Return GlobalVar.GetMWST(Val(strWerte(73)))
        End Get
        Set(value As Integer)
            MyBase.MwSt_Satz_LiBraS = value
        End Set
    End Property

    Public Overrides Property GewichtIn_Gramm As Double
        Get
            ' Column 46 holds the unit code of the weight in column 45: GRM is taken as grams, KGM
            ' is multiplied by 1000 (1.5 KGM gives 1500), and any other code falls back to the
            ' base value.
            If strWerte(46) = "GRM" Then
                Return Val(strWerte(45))
            ElseIf strWerte(46) = "KGM" Then
                'Einlesung als Kilogramm
                Return Val(strWerte(45)) * 1000
            Else
                Return MyBase.GewichtIn_Gramm
            End If
        End Get
        Set(value As Double)
            MyBase.GewichtIn_Gramm = value
        End Set
    End Property

    Public Overrides Property BreiteIn_mm As Double
        Get
            ' Width comes from column 59 with its unit in column 60, MMT as millimetres and MTR
            ' times 1000; height and depth below follow the same pattern with columns 51/52 and
            ' 53/54.
            If strWerte(60) = "MMT" Then
                Return Val(strWerte(59))
            ElseIf strWerte(60) = "MTR" Then
                Return Val(strWerte(59)) * 1000
            Else
                Return MyBase.BreiteIn_mm
            End If
        End Get
        Set(value As Double)
            MyBase.BreiteIn_mm = value
        End Set
    End Property

    Public Overrides Property HöheIn_mm As Double
        Get
            If strWerte(52) = "MMT" Then
                Return Val(strWerte(51))
            ElseIf strWerte(52) = "MTR" Then
                Return Val(strWerte(51)) * 1000
            Else
                Return MyBase.HöheIn_mm
            End If
        End Get
        Set(value As Double)
            MyBase.HöheIn_mm = value
        End Set
    End Property

    Public Overrides Property TiefeIn_mm As Double
        Get
            If strWerte(54) = "MMT" Then
                Return Val(strWerte(53))
            ElseIf strWerte(54) = "MTR" Then
                Return Val(strWerte(53)) * 1000
            Else
                Return MyBase.TiefeIn_mm
            End If
        End Get
        Set(value As Double)
            MyBase.TiefeIn_mm = value
        End Set
    End Property

    Public Overrides Property Unterstuetzt_Aktiv As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
            MyBase.Unterstuetzt_Aktiv = value
        End Set
    End Property

    Public Overrides Property Aktiv() As Boolean
        Get
            Try
                ' Status 2 in column 9 marks the article inactive; an empty or non-numeric value
                ' makes CInt throw, and the article then counts as active.
                Return CInt(strWerte(9)) <> 2
            Catch ex As Exception
                Return True
            End Try
        End Get
        Set(value As Boolean)
            MyBase.Aktiv = value
        End Set
    End Property

    Public Property Dateiname As String
        Get
            Return strFileName
        End Get
        Set(Value As String)
            ' Stores the file size in bytes, which RecordCount reports instead of a line count.
            strFileName = Value
            Dim infFile As New FileInfo(strFileName)
            intFileSize = CInt(infFile.Length)
        End Set
    End Property

    ''' <summary>
    ''' Opens the file for shared reading and reads the first line; an empty file yields a record
    ''' built from an empty string. The reader instance keeps its own split fields and evaluation,
    ''' while the returned new instance carries the same line and its line number.
    ''' </summary>
    Public Overrides Function MoveFirst() As clsBaseArtikelStammdatenImport
        Dim stm As New FileStream(strFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
        objFileReader = New StreamReader(stm, System.Text.Encoding.GetEncoding(850))
        Dim results As String
        results = objFileReader.ReadLine()
        If results Is Nothing Then results = ""
        'Gesplittete Werte erzeugen
        strWerte = results.Split(CChar(";"))
        Dim newStammdaten As New clsPBSEasyImport(results)
        intBytesGelesen = results.Length + 2
        intCurLine += 1
        newStammdaten.Datenzeile = intCurLine
        DatenAuswerten()
        Return newStammdaten
    End Function

    ''' <summary>
    ''' Call only after MoveFirst and while EOF is False, because ReadLine returns Nothing after the
    ''' last line and the split would then fail.
    ''' </summary>
    Public Overrides Function MoveNext() As clsBaseArtikelStammdatenImport
        Dim Datenzeile As String
        'Datenzeile aus Datei holen
        Datenzeile = objFileReader.ReadLine()
        Dim newAdresse As New clsPBSEasyImport(Datenzeile)
        'Gesplittete Werte erzeugen
        strWerte = Datenzeile.Split(CChar(";"))
        intBytesGelesen += Datenzeile.Length + 2
        intCurLine += 1
        newAdresse.Datenzeile = intCurLine
        DatenAuswerten()
        Return newAdresse
    End Function

    ''' <summary>
    ''' Price groups 1 to 5 lie in blocks seven columns apart, and Nr selects the price column, e.g.
    ''' Nr 2 reads column 122; an empty field gives 0.
    ''' </summary>
    Private Function VKEmpfohlenBrutto(Nr As Byte) As Double
        If strWerte(CInt(Choose(Nr, 115, 122, 129, 136, 143))) <> "" Then
            Return Val(strWerte(CInt(Choose(Nr, 115, 122, 129, 136, 143))))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' The price basis sits one column after the price (Nr 2 reads 123); an empty or unreadable
    ''' field gives 1, so the division in DatenAuswerten then leaves the price unchanged.
    ''' </summary>
    Private Function PreisbasisVKBrutto(Nr As Byte) As Double
        Try
            If strWerte(CInt(Choose(Nr, 116, 123, 130, 137, 144))) <> "" Then
                Return Val(strWerte(CInt(Choose(Nr, 116, 123, 130, 137, 144))))
            End If
        Catch ex As Exception

        End Try
        Return 1
    End Function
    Private Function PreiseinheitVKBrutto(Nr As Byte) As String
        Return (strWerte(CInt(Choose(Nr, 117, 124, 131, 138, 145))))
    End Function
    ''' <summary>
    ''' The validity date sits two columns before the price (Nr 2 reads 120) and is parsed by
    ''' GetDate.
    ''' </summary>
    Private Function DatumGültigkeit_VKEmpfohlenBrutto(Nr As Byte) As DateTime
        Return GetDate(strWerte(CInt(Choose(Nr, 113, 120, 127, 134, 141))))
    End Function
    Private Function EAN_Basisartikel() As String
        Return Trim(strWerte(65))
    End Function
    ''' <summary>
    ''' Rebuilds the price group list from the current line; EmpfohlenePreise is created only when
    ''' missing and is appended to but not cleared here.
    ''' </summary>
    Private Sub DatenAuswerten()
        ListePreisgruppenVKs = New List(Of LiBraSArtikelImport.TypArtikelGruppenVK)
        For Nr As Byte = 1 To 5
            If VKEmpfohlenBrutto(Nr) > 0 Then
                ' A validity date of today or later makes this a future recommended price, while
                ' an earlier or missing date makes it a current group price divided by its basis,
                ' e.g. 12.00 per 10 gives 1.20 for group Nr.
                If DatumGültigkeit_VKEmpfohlenBrutto(Nr) >= Date.Today Then
                    If EmpfohlenePreise Is Nothing Then
                        EmpfohlenePreise = New List(Of LiBraSArtikelImport.ArtikelEmpfohlenerPreis)
                    End If
                    EmpfohlenePreise.Add(New LiBraSArtikelImport.ArtikelEmpfohlenerPreis(LiBraSArtikelImport.TypZeitabhängigerPreis.ListenVK, VKEmpfohlenBrutto(Nr), DatumGültigkeit_VKEmpfohlenBrutto(Nr)))
                Else
                    Dim newPreisgruppe As New LiBraSArtikelImport.TypArtikelGruppenVK
                    newPreisgruppe.GueltigAb = DatumGültigkeit_VKEmpfohlenBrutto(Nr)
                    newPreisgruppe.LiBraS_Preisgruppe = Nr
                    newPreisgruppe.VK = VKEmpfohlenBrutto(Nr) / PreisbasisVKBrutto(Nr)
                    ListePreisgruppenVKs.Add(newPreisgruppe)
                End If
            End If
        Next
        ' A future list purchase price is recorded with its date, which pairs with the 0 the Ek
        ' getter returns for it.
        If DatumListenEK() > Nothing AndAlso DatumListenEK() > Date.Today Then
            If EmpfohlenePreise Is Nothing Then
                EmpfohlenePreise = New List(Of LiBraSArtikelImport.ArtikelEmpfohlenerPreis)
            End If
            EmpfohlenePreise.Add(New LiBraSArtikelImport.ArtikelEmpfohlenerPreis(LiBraSArtikelImport.TypZeitabhängigerPreis.ListenEK, FeldListenEK(), DatumListenEK()))
        End If

        If EAN_Basisartikel() <> "" Then
            'PBS Easy hat keine Listenpreise von Verpackungsartikel, daher einfach die Daten des Hauptartikels übernehmen.
            VerpackungArtikel = New List(Of LiBraSArtikelImport.TypArtikelVerpackungsArtikel)
            Dim newArtikel As New LiBraSArtikelImport.TypArtikelVerpackungsArtikel
            newArtikel.EAN = EAN_Basisartikel()
            newArtikel.EinheitText = strWerte(64)
            newArtikel.VerpackEinh = CDbl(IIf(strWerte(63) = "", 1, Val(strWerte(63))))
            VerpackungArtikel.Add(newArtikel)
        End If
    End Sub

    Public Overrides Function EOF() As Boolean
        Return objFileReader.EndOfStream
    End Function

    ''' <summary>
    ''' Provides 201 empty slots so properties can be read or set before any line is loaded.
    ''' </summary>
    Public Sub New()
        strWerte = New String(200) {}
    End Sub

    ''' <summary>
    ''' Stays -1 until Dateiname is set.
    ''' </summary>
    Dim intFileSize As Integer = -1
    ''' <summary>
    ''' Builds a record from one line and evaluates its prices and packaging articles right away.
    ''' </summary>
    Public Sub New(Datenzeile As String)
        strWerte = Datenzeile.Split(CChar(";"))
        DatenAuswerten()
    End Sub
    Public Overrides Function RecordCount() As Long
        Return intFileSize
    End Function

    Public Overrides Function CloseFile() As Boolean
        objFileReader.Close()
        Return True
    End Function
End Class

''' <summary>
''' Uses the same read cycle as clsPBSEasyImport but maps only EAN (column 11) and purchase price
''' (column 12), with no price or packaging evaluation.
''' </summary>
Public Class clsPBSEasyKipImport
    Inherits clsBaseArtikelStammdatenImport
    Dim strFileName As String
    Dim objFileReader As StreamReader
    Dim strWerte() As String
    Private intBytesGelesen As Integer = 0

    Public Overrides Property Ek As Double
        Get
            ' Dots are swapped for commas before CDbl, which parses with the current culture, so a
            ' comma decimal separator is assumed: "1.25" becomes "1,25" and reads as 1.25 under
            ' such a culture.
            Return CDbl(strWerte(12).Replace(".", ","))
        End Get
        Set(value As Double)
            strWerte(12) = value
        End Set
    End Property

    Public Overrides Property EAN As String
        Get
            Return strWerte(11)
        End Get
        Set(value As String)
            MyBase.EAN = value
        End Set
    End Property

    Public Property Dateiname As String
        Get
            Return strFileName
        End Get
        Set(Value As String)
            strFileName = Value
            Dim infFile As New FileInfo(strFileName)
            intFileSize = CInt(infFile.Length)
        End Set
    End Property

    Public Overrides Function MoveFirst() As clsBaseArtikelStammdatenImport
        Dim stm As New FileStream(strFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
        objFileReader = New StreamReader(stm, System.Text.Encoding.GetEncoding(850))
        Dim results As String
        results = objFileReader.ReadLine()
        If results Is Nothing Then results = ""
        'Gesplittete Werte erzeugen
        strWerte = results.Split(CChar(";"))
        ' The returned record is built from the line, and this class keeps no line counter.
        Dim newStammdaten As New clsPBSEasyKipImport(results)
        intBytesGelesen = results.Length + 2
        Return newStammdaten
    End Function

    Public Overrides Function MoveNext() As clsBaseArtikelStammdatenImport
        Dim Datenzeile As String
        'Datenzeile aus Datei holen
        Datenzeile = objFileReader.ReadLine()
        Dim newAdresse As New clsPBSEasyKipImport(Datenzeile)
        'Gesplittete Werte erzeugen
        strWerte = Datenzeile.Split(CChar(";"))
        intBytesGelesen += Datenzeile.Length + 2
        Return newAdresse
    End Function
    Public Overrides Function EOF() As Boolean
        Return objFileReader.EndOfStream
    End Function

    ''' <summary>
    ''' Defaults to 0 until Dateiname is set, and RecordCount returns this byte size.
    ''' </summary>
    Dim intFileSize As Integer
    Public Overrides Function RecordCount() As Long
        Return intFileSize
    End Function
    Public Sub New(S As String)
        strWerte = S.Split(CChar(";"))
    End Sub
    Public Sub New()
        strWerte = New String(200) {}
    End Sub

    Public Overrides Function CloseFile() As Boolean
        objFileReader.Close()
        Return True
    End Function
End Class
