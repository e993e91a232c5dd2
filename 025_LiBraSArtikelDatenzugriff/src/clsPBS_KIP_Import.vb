' Imports article master data from a semicolon-separated file read in code page 850, mapping fixed
' columns of each line onto the overridden properties of clsBaseArtikelStammdatenImport. A line
' holds the article fields in its first columns and then, from column 19 on, five EAN blocks of
' four columns, each with an EAN, a base flag, a unit text and a quantity. The EAN getter returns
' the first block flagged as base, while DatenVerarbeiten turns each block flagged 0 into a
' packaging article. The read cycle is MoveFirst, then MoveNext while EOF is False, then
' CloseFile, and each move returns a new instance built from the line.
Option Compare Text
Imports System.IO
Imports BelleTra.Artikel
Imports LiBraS.Artikel.Interfaces

Public Class clsPBS_KIP_Import
    Inherits clsBaseArtikelStammdatenImport
    Dim strFileName As String
    Dim objFileReader As StreamReader
    Dim strWerte() As String
    Dim intBytesGelesen As Integer = 0

    Public Overrides Property Preiseinheit As Double
        Get
            Return Val(strWerte(14))
        End Get
        Set(value As Double)
            strWerte(14) = value
        End Set
    End Property

    Public Overrides Property Einheit As String
        Get
            Return strWerte(13)
        End Get
        Set(value As String)
            strWerte(13) = value
        End Set
    End Property

    Public Overrides Property Ek As Double
        Get
            Return Val(strWerte(16))
        End Get
        Set(value As Double)
            strWerte(16) = value
        End Set
    End Property

    Public Overrides Property ListenEK As Double
        Get
            Return Val(strWerte(15))
        End Get
        Set(value As Double)
            strWerte(15) = value
        End Set
    End Property

    ''' <summary>
    ''' VK and VKEmpfohlen both map to column 17, so setting one also changes the other.
    ''' </summary>
    Public Overrides Property VK As Double
        Get
            Return Val(strWerte(17))
        End Get
        Set(value As Double)
            strWerte(17) = value
        End Set
    End Property

    Public Overrides Property VKEmpfohlen As Double
        Get
            Return Val(strWerte(17))
        End Get
        Set(value As Double)
            strWerte(17) = value
        End Set
    End Property

    ''' <summary>
    ''' Val returns 0 for text instead of throwing, so this catch covers a line too short to have
    ''' column 10; the error is logged through AddVerarbeitungInfoFehler and 1 is assumed.
    ''' </summary>
    Public Overrides Property Verkauf_Mindestabnahme As Double
        Get
            Try
                Return Val(strWerte(10))
            Catch ex As Exception
                AddVerarbeitungInfoFehler("Verkauf_Mindestabnahme " & ex.Message)
                Return 1
            End Try

        End Get
        Set(value As Double)
            strWerte(10) = value.ToString
        End Set
    End Property

    Public Overrides Property MwSt_Satz_LiBraS As Integer
        Get
            Dim rate As Double = Val(strWerte(9))
            Return Belletra.Basis.Variables.GlobalVar.GetMWST(rate)
        End Get
        Set(value As Integer)
            MyBase.MwSt_Satz_LiBraS = value
        End Set
    End Property


    ''' <summary>
    ''' Scans the five EAN blocks in order and returns the first non-empty EAN whose base flag is 1;
    ''' if there is none, the base class value is used.
    ''' </summary>
    Public Overrides Property EAN As String
        Get
            Dim ean_ As String = ""
            Dim Basis As Integer
            For EANBlockNr As Integer = 1 To 5
                Dim bestmenge As Double = 0
                Dim einheittextWährendVerarbeitung As String = ""
                VerarbeiteEANSpalten(CType(EANBlockNr, Byte), bestmenge, ean_, Basis, einheittextWährendVerarbeitung)
                If ean_ <> "" Then
                    If Basis = 1 Then
                        Return ean_
                    End If
                End If
            Next
            Return MyBase.EAN
        End Get
        Set(value As String)
            MyBase.EAN = value
        End Set
    End Property


    Public Overrides Property BestellNr As String
        Get
            Return strWerte(2)
        End Get
        Set(value As String)
            strWerte(2) = value
        End Set
    End Property

    Public Overrides Property MatchCode As String
        Get
            Return strWerte(3)
        End Get
        Set(value As String)
            strWerte(3) = value
        End Set
    End Property

    ''' <summary>
    ''' Joins columns 3 and 4 with a space, so an empty column 4 leaves a trailing space.
    ''' </summary>
    Public Overrides Property Bezeichnung As String
        Get
            Dim S As String = strWerte(3) & " " & strWerte(4)
            Return S
        End Get
        Set(value As String)
            MyBase.Bezeichnung = value
        End Set
    End Property

    Public Overrides Property HerstellerArtikelnummer As String
        Get
            Return strWerte(5)
        End Get
        Set(value As String)
            strWerte(5) = value
        End Set
    End Property

    Public Overrides Property Warengruppe As String
        Get
            Return strWerte(6)
        End Get
        Set(value As String)
            strWerte(6) = value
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

    Public Overrides Property HerstellerName As String
        Get
            Return strWerte(8)
        End Get
        Set(value As String)
            strWerte(8) = value
        End Set
    End Property

    ''' <summary>
    ''' Always False for this format; packaging entries are supplied through VerpackungArtikel
    ''' instead.
    ''' </summary>
    Public Overrides Property HauptartikelEnthältVerpackungsartikel As Boolean
        Get
            Return False
        End Get
        Set(value As Boolean)
            MyBase.HauptartikelEnthältVerpackungsartikel = value
        End Set
    End Property
    ''' <summary>
    ''' Block n starts at column 19 + (n - 1) * 4, e.g. block 3 uses columns 27 to 30 and block 5
    ''' uses columns 35 to 38, so a line needs at least 39 fields. The base flag goes through CInt
    ''' and must be numeric.
    ''' </summary>
    Private Sub VerarbeiteEANSpalten(EANBlockNr As Byte, ByRef BestMenge As Double, ByRef EAN As String, ByRef Basis As Integer, ByRef Mengeneinheit As String)
        Dim ColIdx As Integer = CInt(19 + (EANBlockNr - 1) * 4) 'Spalte S (19)

        EAN = strWerte(ColIdx)
        Basis = CInt(strWerte(ColIdx + 1))
        Mengeneinheit = strWerte(ColIdx + 2)
        BestMenge = Val(strWerte(ColIdx + 3))
    End Sub

    ''' <summary>
    ''' Adds a packaging article for each block that has an EAN and base flag 0, taking its unit
    ''' text and quantity from that block. VerpackungArtikel is created only when missing and is not
    ''' cleared here.
    ''' </summary>
    Private Sub DatenVerarbeiten()
        Dim ean As String = ""
        Dim Basis As Integer
        Dim Einheit As String = ""
        Dim BestMenge As Double

        For EANBlockNr As Integer = 1 To 5
            VerarbeiteEANSpalten(CType(EANBlockNr, Byte), BestMenge, ean, Basis, Einheit)
            If ean <> "" AndAlso Basis = 0 Then 'Verpackungsartikel
                If VerpackungArtikel Is Nothing Then
                    VerpackungArtikel = New List(Of LiBraSArtikelImport.TypArtikelVerpackungsArtikel)
                End If
                Dim newArtikel As New LiBraSArtikelImport.TypArtikelVerpackungsArtikel
                newArtikel.EAN = ean
                newArtikel.EinheitText = Einheit
                newArtikel.VerpackEinh = BestMenge
                VerpackungArtikel.Add(newArtikel)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the file for shared reading, and both the reader instance and the returned record
    ''' split and process the first line.
    ''' </summary>
    Public Overrides Function MoveFirst() As clsBaseArtikelStammdatenImport
        Dim stm As New FileStream(strFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
        objFileReader = New StreamReader(stm, System.Text.Encoding.GetEncoding(850))
        Dim results As String
        results = objFileReader.ReadLine()
        'Gesplittete Werte erzeugen
        strWerte = results.Split(CChar(";"))
        Dim newStammdaten As New clsPBS_KIP_Import(results)
        intBytesGelesen = results.Length + 2
        DatenVerarbeiten()
        Return newStammdaten
    End Function

    ''' <summary>
    ''' Call only while EOF is False, because ReadLine returns Nothing after the last line.
    ''' </summary>
    Public Overrides Function MoveNext() As clsBaseArtikelStammdatenImport
        Dim Datenzeile As String
        'Datenzeile aus Datei holen
        Datenzeile = objFileReader.ReadLine()
        Dim newAdresse As New clsPBS_KIP_Import(Datenzeile)
        'Gesplittete Werte erzeugen
        strWerte = Datenzeile.Split(CChar(";"))
        DatenVerarbeiten()
        intBytesGelesen += Datenzeile.Length + 2
        Return newAdresse
    End Function

    Public Overrides Function EOF() As Boolean
        Return objFileReader.EndOfStream
    End Function

    Dim intFileSize As Integer
    Public Overrides Function RecordCount() As Long
        Return intFileSize
    End Function
    ''' <summary>
    ''' Builds a record from one line and derives its packaging articles right away.
    ''' </summary>
    Public Sub New(S As String)
        strWerte = S.Split(CChar(";"))
        DatenVerarbeiten()
    End Sub
    ''' <summary>
    ''' Provides 201 empty slots so properties can be set before any line is loaded.
    ''' </summary>
    Public Sub New()
        strWerte = New String(200) {}
    End Sub

    Public Overrides Function CloseFile() As Boolean
        objFileReader.Close()
        Return True
    End Function
End Class
