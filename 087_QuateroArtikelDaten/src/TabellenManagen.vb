' Reads and writes article data through a shared SQL connector, with all context held in the
' instance. Callers set identifiers first: the article number via Ident, plus Hkz, BestellNr and,
' for sub-articles, Unter_Hkz and Unter_BestellNr. Each public method then works only from those
' fields and its arguments. ArtikelText builds a display text from the article's own text, loaded
' by EigenenTextHolen, or from the stored-procedure text in Get_ArtikelText, plus optional customs
' and origin lines. The remaining methods insert or update rows in article side tables. Option
' Compare Text makes the string "=" comparisons in this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports System.Web
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datentypen

''' <summary>
''' Has no database state of its own; every method opens its work against
''' Artikel_GlobalVar.SqlConnector. Successive calls on one instance reuse whatever identifiers were
''' set last.
''' </summary>
Public Class TabellenManagen

#Region "Feldvariable"

#Region "Allgemein"
    Private m_Hkz As String
    Private m_Bestellnr As String
    Private m_RefNr As String
    Private m_Unter_Hkz As String
    Private m_Unter_Bestellnr As String
    ''' <summary>
    ''' Quantity for a new sub-article row. Init sets it to 1, so a sub-article gets quantity 1
    ''' unless Menge is assigned.
    ''' </summary>
    Private m_Menge As Double
    ''' <summary>
    ''' Written unchanged into the Steuerung column of Artikel_Unterartikel. Init sets it to 0.
    ''' </summary>
    Private m_Steuerung As Integer
    Private m_Artikel_Nummer As Long
    Private m_EigenerText_Bezeichnung As String
    Private m_EigenerText_Text1 As String
    Private m_EigenerText_Text2 As String
    Private m_EigenerText_LangText As String
    Private m_VKListe As Double
    Private m_PreisFest As Boolean
    Private m_AlleRefArtikel As Boolean
    Private m_VonRefNummer As String
    Private m_BisRefNummer As String
    Private m_Modul As String
    Private m_ErsterAufruf As Boolean
#End Region

#End Region

#Region "Eigenschaften"
    Public WriteOnly Property Modul As String
        Set(value As String)
            m_Modul = value
        End Set
    End Property
    Public WriteOnly Property BisRefNummer As String
        Set(value As String)
            m_BisRefNummer = value
        End Set
    End Property
    Public WriteOnly Property VonRefNummer As String
        Set(value As String)
            m_VonRefNummer = value
        End Set
    End Property
    Public WriteOnly Property AlleRefArtikel As Boolean
        Set(value As Boolean)
            m_AlleRefArtikel = value
        End Set
    End Property
    Property EigenerText_Bezeichnung() As String
        '==========================================
        Get
            Return m_EigenerText_Bezeichnung
        End Get
        Set(ByVal value As String)
            m_EigenerText_Bezeichnung = value
        End Set
    End Property
    Property EigenerText_Text1() As String
        '=================================
        Get
            Return m_EigenerText_Text1
        End Get
        Set(ByVal value As String)
            m_EigenerText_Text1 = value
        End Set
    End Property
    Property EigenerText_Text2() As String
        '=================================
        Get
            Return m_EigenerText_Text2
        End Get
        Set(ByVal value As String)
            m_EigenerText_Text2 = value
        End Set
    End Property
    Property EigenerText_Langtext() As String
        '===================================
        Get
            Return m_EigenerText_LangText
        End Get
        Set(ByVal value As String)
            m_EigenerText_LangText = value
        End Set
    End Property
    ' --- neuer Tabelleneinrag
    Public WriteOnly Property Steuerung As Integer
        Set(ByVal value As Integer)
            m_Steuerung = value
        End Set
    End Property
    Public WriteOnly Property Menge As Double
        Set(ByVal value As Double)
            m_Menge = value
        End Set
    End Property
    Property ReferenzNummer() As String
        Get
            Return m_RefNr
        End Get
        Set(ByVal value As String)
            m_RefNr = value
        End Set
    End Property
    Property Hkz As String
        '=================
        Get
            Return m_Hkz
        End Get
        Set(Value As String)
            m_Hkz = Value
        End Set
    End Property
    Property BestellNr As String
        '=======================
        Get
            Return m_Bestellnr
        End Get
        Set(Value As String)
            m_Bestellnr = Value
        End Set
    End Property
    Property Unter_Hkz As String
        '========================
        Get
            Return m_Unter_Hkz
        End Get
        Set(Value As String)
            m_Unter_Hkz = Value
        End Set
    End Property
    Property Unter_BestellNr As String
        '=============================
        Get
            Return m_Unter_Bestellnr
        End Get
        Set(Value As String)
            m_Unter_Bestellnr = Value
        End Set
    End Property
    Property LangText_ErsterAufruf As Boolean
        '====================================
        Get
            Return m_ErsterAufruf
        End Get
        Set(Value As Boolean)
            m_ErsterAufruf = Value
        End Set
    End Property
    ''' <summary>
    ''' Sets the article number that EigenenTextHolen, EigenenTextSchreiben, ArtikelText and
    ''' RefArtikelTabelle_Fuellen use as their key.
    ''' </summary>
    Public WriteOnly Property Ident As Long
        '=================================
        Set(ByVal value As Long)
            m_Artikel_Nummer = value
        End Set
    End Property

#End Region

#Region "Methoden"
    ''' <summary>
    ''' Runs the procedure Artikel_RefArtikelTabelleFuellen for the current reference number, Hkz
    ''' and article number, tagged with the program id from SharedFunktionen.GetProgId. The
    ''' all-articles flag, the range bounds, the order number and the module name come from the
    ''' arguments. Nothing is returned. Any exception is shown in a message box and swallowed, so
    ''' callers cannot tell success from failure.
    ''' </summary>
    Public Sub RefArtikelTabelle_Fuellen(
        Optional ByVal AlleRefArtikel As Boolean = False,
        Optional ByVal VonRefNummer As String = "",
        Optional ByVal BisRefNummer As String = "",
        Optional ByVal ArtikelBestellNr As String = "",
        Optional ByVal Modul As String = "Artikel")

        Try
            Dim Cmd As New SqlClient.SqlCommand

            Dim ProgID As String = SharedFunktionen.GetProgId()
            Cmd.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandText = "Artikel_RefArtikelTabelleFuellen"
            Cmd.Parameters.AddWithValue("@ProgID", ProgID)
            Cmd.Parameters.AddWithValue("@Modul", Modul)
            Cmd.Parameters.AddWithValue("@RefNummer", m_RefNr)
            Cmd.Parameters.AddWithValue("@AktHKz", m_Hkz)
            Cmd.Parameters.AddWithValue("@ArtikelIdent", m_Artikel_Nummer)
            Cmd.Parameters.AddWithValue("@AlleRefArtikel", AlleRefArtikel)
            Cmd.Parameters.AddWithValue("@VonRefNummer", VonRefNummer)
            Cmd.Parameters.AddWithValue("@BisRefNummer", BisRefNummer)
            Cmd.Parameters.AddWithValue("@ArtikelBestellNr", ArtikelBestellNr)
            Cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text to show for the article; the choice depends on Art. With EigenerText, the
    ''' own long text is returned even if empty. With ArtikelText, the own long text is returned
    ''' when not empty; otherwise the code falls through. Any other Art goes straight to the stored
    ''' text. After that, labelled extra lines are appended when LangTextMitZollUndCo is True and
    ''' the matching global setting is on.
    ''' </summary>
    Public Function ArtikelText(Optional ByVal Art As Sätze.TextArt_Artikel = Sätze.TextArt_Artikel.ArtikelText,
                                Optional ByVal LangTextMitZollUndCo As Boolean = True) As String
        '========================================================================================
        Dim Text1 As String = ""
        Dim Text2 As String = ""
        Dim Text3 As String = ""
        Try
            ' 1:  vom Programm abhängtig (Angebot, Auftrag, Lieferschein) oder Artikelstamm
            If Art = Sätze.TextArt_Artikel.EigenerText Or Art = Sätze.TextArt_Artikel.ArtikelText Then
                ' Refreshes the m_EigenerText_* fields from ArtikelEigeneTexte. This overwrites
                ' any values a caller assigned through the EigenerText_* properties.
                EigenenTextHolen() ' Bezeichnung, Text1, Text2, Langtext, Texttyp, Seitenumbruch
                Text1 = m_EigenerText_Text1
                Text2 = m_EigenerText_Text2
                Text3 = m_EigenerText_LangText
                ' Assigning to the function name sets the value that Exit Function returns on the
                ' next line.
                ArtikelText = Text3
                ' In VB, And binds tighter than Or, so this reads as EigenerText Or (ArtikelText
                ' And long text not empty). Example: Art = ArtikelText with an empty long text
                ' does not exit and continues to Get_ArtikelText.
                If Art = Sätze.TextArt_Artikel.EigenerText Or (Art = Sätze.TextArt_Artikel.ArtikelText) And Not UtilString.IsStringLeer(Text3) Then Exit Function
            End If

            ' Falls back to the text assembled from the Artikel_Text procedure's outputs.
            Text3 = Get_ArtikelText()
            If Not UtilString.IsStringLeer(Text3) Then
                ' Strips one trailing CRLF only. Example: "abc" & vbCrLf & vbCrLf becomes "abc" &
                ' vbCrLf.
                If UtilString.Right(UtilString.NZ(Text3), 2) = vbCrLf Then
                    Text3 = UtilString.Left(UtilString.NZ(Text3), Len(Text3) - 2)
                End If
            End If

            Dim StrLangTextExtra As String = ""
            Dim rst As DataTable

            ' Reads rst.Rows(0) unguarded. If no Artikel row matches, the exception lands in the
            ' Catch, and the whole result becomes an empty string even when Text3 was found.
            rst = Artikel_GlobalVar.SqlConnector.GetData("SELECT Gewicht, ZollNummer," _
                   & "eCIATss, PraefUrsprung, HandelUrsprung FROM Artikel" _
                   & " WHERE Nummer=" & m_Artikel_Nummer)

            ' Each enabled, non-empty field adds a labelled line. Only the customs number line has
            ' no leading CRLF, so the block starts with a line break whenever that line is absent.
            ' Example: only weight 2.5 gives vbCrLf & "Gewicht: 2.5 kg".
            If LangTextMitZollUndCo Then
                If VorgabenVerwalten.globalVorgaben.LangTextMitZollNummer Then
                    If Not UtilString.IsStringLeer(rst.Rows(0)("ZollNummer")) Then StrLangTextExtra = "Zolltarifummer: " & rst.Rows(0)("ZollNummer") & " "
                End If
                If VorgabenVerwalten.globalVorgaben.LangTextMiteClATss Then
                    If Not UtilString.IsStringLeer(rst.Rows(0)("eCIATss")) Then StrLangTextExtra &= vbCrLf & "eCl@ss: " & rst.Rows(0)("eCIATss") & " "
                End If
                If VorgabenVerwalten.globalVorgaben.LangTextMitpräferenziellerUrsprung Then
                    If Not UtilString.IsStringLeer(rst.Rows(0)("PraefUrsprung")) Then StrLangTextExtra &= vbCrLf & "präferenzieller Ursprung: " & rst.Rows(0)("PraefUrsprung") & " "
                End If
                If VorgabenVerwalten.globalVorgaben.LangTextMitGewicht Then
                    If Not UtilString.IsStringLeer(rst.Rows(0)("Gewicht")) Then StrLangTextExtra += vbCrLf + "Gewicht: " + UtilString.NZ(rst.Rows(0)("Gewicht")) + " kg"
                End If
                If VorgabenVerwalten.globalVorgaben.LangTextMitUrsprungsland Then
                    If Not UtilString.IsStringLeer(rst.Rows(0)("HandelUrsprung")) Then StrLangTextExtra &= vbCrLf & "Ursprungsland: " & rst.Rows(0)("HandelUrsprung")
                End If
            Else
                StrLangTextExtra = ""
            End If

            If Not UtilString.IsStringLeer(StrLangTextExtra) Then
                ' A separator is added only between a non-empty text and the extras. With the
                ' weight-only example this yields Text3, CRLF, CRLF, then the weight line.
                If Not UtilString.IsStringLeer(Text3) Then Text3 &= vbCrLf
                Return Text3 & StrLangTextExtra
            Else
                Return Text3
            End If

        Catch ex As Exception
            ' Unlike the other methods, errors here are silent and yield an empty text.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Calls the Artikel_Text procedure, which returns the long text in five VarChar(8000) output
    ''' parameters. They are concatenated in order 1 to 5, skipping empty ones, so the result can
    ''' reach 40000 characters. Errors show a message box and return an empty string.
    ''' </summary>
    Private Function Get_ArtikelText() As String
        '====================================
        Try
            Dim Cmd As New SqlClient.SqlCommand

            Cmd.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandText = "Artikel_Text"
            Cmd.Parameters.AddWithValue("@Nummer", m_Artikel_Nummer)
            Cmd.Parameters.AddWithValue("@HKZ", m_Hkz)
            Cmd.Parameters.AddWithValue("@BestellNr", m_Bestellnr)
            ' The first-call flag lets the procedure behave differently on the first request for
            ' an instance.
            Cmd.Parameters.AddWithValue("@ErsterAufruf", m_ErsterAufruf)
            Cmd.Parameters.Add("@LangText1", SqlDbType.VarChar, 8000)
            Cmd.Parameters("@LangText1").Direction = ParameterDirection.Output
            Cmd.Parameters.Add("@LangText2", SqlDbType.VarChar, 8000)
            Cmd.Parameters("@LangText2").Direction = ParameterDirection.Output
            Cmd.Parameters.Add("@LangText3", SqlDbType.VarChar, 8000)
            Cmd.Parameters("@LangText3").Direction = ParameterDirection.Output
            Cmd.Parameters.Add("@LangText4", SqlDbType.VarChar, 8000)
            Cmd.Parameters("@LangText4").Direction = ParameterDirection.Output
            Cmd.Parameters.Add("@LangText5", SqlDbType.VarChar, 8000)
            Cmd.Parameters("@LangText5").Direction = ParameterDirection.Output
            Cmd.ExecuteNonQuery()
            Dim StrText As String = ""

            If Not UtilString.IsStringLeer(Cmd.Parameters("@LangText1").Value) Then StrText += UtilString.NZ(Cmd.Parameters("@LangText1").Value)
            If Not UtilString.IsStringLeer(Cmd.Parameters("@LangText2").Value) Then StrText += UtilString.NZ(Cmd.Parameters("@LangText2").Value)
            If Not UtilString.IsStringLeer(Cmd.Parameters("@LangText3").Value) Then StrText += UtilString.NZ(Cmd.Parameters("@LangText3").Value)
            If Not UtilString.IsStringLeer(Cmd.Parameters("@LangText4").Value) Then StrText += UtilString.NZ(Cmd.Parameters("@LangText4").Value)
            If Not UtilString.IsStringLeer(Cmd.Parameters("@LangText5").Value) Then StrText += UtilString.NZ(Cmd.Parameters("@LangText5").Value)

            Return UtilString.NZ(StrText)

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""
        End Try

    End Function    ' Get_ArtikelText

    ''' <summary>
    ''' Loads Text1, Text2 and Textfeld of the current article from ArtikelEigeneTexte into the
    ''' EigenerText fields. The Bezeichnung field is left untouched.
    ''' </summary>
    Public Sub EigenenTextHolen()
        '========================
        Try
            Dim rst As DataTable
            Dim Sql As String
            ' Clearing first means a zero article number, a missing row or an exception leaves
            ' empty texts, not values from an earlier article.
            m_EigenerText_LangText = ""
            m_EigenerText_Text1 = ""
            m_EigenerText_Text2 = ""
            ' A zero article number skips the query entirely.
            If Not UtilInt.NumLeer(m_Artikel_Nummer) Then
                Sql = "SELECT Text1, Text2, Textfeld FROM ArtikelEigeneTexte WHERE Nummer=" & m_Artikel_Nummer
                rst = Artikel_GlobalVar.SqlConnector.GetData(Sql)
                If UtilInt.NumLeer(rst.Rows.Count) Then
                Else
                    ' Only the first returned row is used; NZ maps database nulls to "".
                    m_EigenerText_LangText = UtilString.NZ(rst.Rows(0)("TextFeld"), "")
                    m_EigenerText_Text1 = UtilString.NZ(rst.Rows(0)("Text1"), "")
                    m_EigenerText_Text2 = UtilString.NZ(rst.Rows(0)("Text2"), "")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Upserts the current article's own texts. If a row with this Nummer exists it updates that
    ''' row; otherwise it inserts one. Exceptions from the connector are not caught here.
    ''' </summary>
    Public Sub EigenenTextSchreiben()
        '============================
        Dim rst As DataTable
        Dim Strsql As String

        rst = Artikel_GlobalVar.SqlConnector.GetData("SELECT Nummer FROM ArtikelEigeneTexte WHERE Nummer=" & m_Artikel_Nummer)
        Dim StrSqlHead As String
        Dim StrSqlData As String
        Dim blnupdate As Boolean

        ' No existing row means an INSERT. Head and data start as an open column list "(Nummer"
        ' and an open value list "(<number>", and both are closed when the statement is assembled.
        If UtilInt.NumLeer(rst.Rows.Count) Then
            StrSqlHead = "(Nummer"
            StrSqlData = "(" + Convert.ToString(m_Artikel_Nummer)
            blnupdate = False
        Else
            ' For an UPDATE, the head becomes the SET list, starting with the unchanged key
            ' assignment; the data string stays unused.
            StrSqlHead = "Nummer=" + Convert.ToString(m_Artikel_Nummer)
            StrSqlData = ""
            blnupdate = True
        End If

        ' Each call receives the column name, the value and the update flag (plus its negation)
        ' and extends StrSqlHead and StrSqlData by reference. The order of these calls fixes the
        ' column order.
        UtilString.sql_NullPruefenundBasteln_String(StrSqlHead, StrSqlData, "Bezeichnung", m_EigenerText_Bezeichnung, blnupdate, Not blnupdate)
        UtilString.sql_NullPruefenundBasteln_String(StrSqlHead, StrSqlData, "Bestellnummer", m_Bestellnr, blnupdate, Not blnupdate)
        UtilString.sql_NullPruefenundBasteln_String(StrSqlHead, StrSqlData, "Text1", m_EigenerText_Text1, blnupdate, Not blnupdate)
        UtilString.sql_NullPruefenundBasteln_String(StrSqlHead, StrSqlData, "Text2", m_EigenerText_Text2, blnupdate, Not blnupdate)
        UtilString.sql_NullPruefenundBasteln_String(StrSqlHead, StrSqlData, "TextFeld", m_EigenerText_LangText, blnupdate, Not blnupdate)

        If Not blnupdate Then
            ' Closes the two lists opened above. Example with number 42: "INSERT INTO
            ' ArtikelEigeneTexte(Nummer, ...) VALUES (42, ...);".
            Strsql = "INSERT INTO ArtikelEigeneTexte" + StrSqlHead + ") VALUES " + StrSqlData + ");"
        Else
            Strsql = "Update ArtikelEigeneTexte SET " + StrSqlHead + " WHERE Nummer=" + Convert.ToString(m_Artikel_Nummer)
        End If

        ' RunSql reports failure as False; only a message box informs the user.
        If Not Artikel_GlobalVar.SqlConnector.RunSql(Strsql) Then
            MsgBox("Schreiben eigner Text fehlgeschlagen")
        End If

    End Sub

    ''' <summary>
    ''' Sets the Revnummer column of the Artikel rows matching the current Hkz and BestellNr to
    ''' m_RefNr. Single quotes in the key values are doubled so they stay inside the SQL literals.
    ''' </summary>
    Public Sub RefArtikelAnlegen()
        '=========================
        Dim SqlU As New SqlShortUpdate("Artikel", "Hkz='" & Replace(m_Hkz, "'", "''") & "' AND BestellNr='" & Replace(m_Bestellnr, "'", "''") & "'")
        SqlU.AddFeldWithValue("Revnummer", m_RefNr)
        SqlU.Execute()
    End Sub
    ''' <summary>
    ''' Adds the current article (Hkz, BestellNr) as the next element of the given travel zone in
    ''' FahrtZone_Elemente. The result of RunSql is ignored.
    ''' </summary>
    Public Sub FahrtzonenElemente_Anlegen(ByVal Fahrtzone As Integer)
        '=============================================================
        Dim Strsql As String
        Dim Satznr As Long
        Dim Tabelle As String = "FahrtZone_Elemente"

        ' - Satznummer ermitteln
        Satznr = UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DMax("Lfdnr", Tabelle, "KopfNummer=" & Fahrtzone), 0) + 1
        Strsql = "INSERT INTO " & Tabelle & " (KopfNummer,Hkz,Bestellnr,LfdNr)"
        Strsql += " VALUES (" & Fahrtzone & ",'" & Replace(m_Hkz, "'", "''") & "','" & Replace(m_Bestellnr, "'", "''") & "'," & Satznr & ")"
        Artikel_GlobalVar.SqlConnector.RunSql(Strsql)
    End Sub
    ''' <summary>
    ''' Links the sub-article (Unter_Hkz, Unter_BestellNr) to the main article (Hkz, BestellNr) in
    ''' Artikel_Unterartikel, together with quantity and Steuerung.
    ''' </summary>
    Public Sub UnterArtikelAnlegen()
        '============================
        Dim Strsql As String
        Dim Satznr As Long
        Dim Tabelle As String = "Artikel_Unterartikel"

        ' Running numbers count per main article. Example: a main article whose highest LfdNr is 2
        ' gets 3 for its next sub-article.
        Satznr = UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DMax("Lfdnr", Tabelle, "HauptHkz='" & Replace(m_Hkz, "'", "''") & "' AND HauptBestellnr='" & Replace(m_Bestellnr, "'", "''") & "'"), 0) + 1
        Strsql = "INSERT INTO " & Tabelle & " (HauptHkz,HauptBestellnr,UnterHkz,UnterBestellnr,LfdNr,Menge,Steuerung)"
        ' The quantity goes through UtilString.ReplaceKomma before entering the SQL text. Text
        ' values have single quotes doubled.
        Strsql += " VALUES ('" & Replace(m_Hkz, "'", "''") & "','" & Replace(m_Bestellnr, "'", "''") & "','" & Replace(m_Unter_Hkz, "'", "''") & "','" & Replace(m_Unter_Bestellnr, "'", "''") & "'," & Satznr & "," & UtilString.ReplaceKomma(m_Menge) & "," & UtilInt.NZ(m_Steuerung, 0) & ")"
        Artikel_GlobalVar.SqlConnector.RunSql(Strsql)

    End Sub

#End Region

#Region "Konstruktoren"
    ''' <summary>
    ''' Sets the defaults the methods rely on: quantity 1, Steuerung 0, first-call True, module
    ''' "Artikel" and empty order number, designation and range bounds. Hkz, RefNr and the
    ''' sub-article keys are not set here.
    ''' </summary>
    Private Sub Init()
        m_PreisFest = False
        m_Menge = 1
        m_Steuerung = 0
        m_EigenerText_Bezeichnung = ""
        m_ErsterAufruf = True
        m_AlleRefArtikel = False
        m_VonRefNummer = ""
        m_BisRefNummer = ""
        m_Bestellnr = ""
        m_Modul = "Artikel"

    End Sub
    ''' <summary>
    ''' The only constructor, so every instance starts from the Init defaults.
    ''' </summary>
    Public Sub New()
        Init()
    End Sub
#End Region

End Class
