Imports System.Data.SqlClient
Imports Quatero.Controls
Imports Quatero.Artikel.Daten

''' <summary>
''' Fills the lookup lists of the article and stock screens (stores, suppliers, shelves, goods and
''' rebate groups) and finds a stock article from what is typed in a search box. The article
''' screen's Quatero.Artikel.Artikel_FormularControls builds on it.
''' </summary>
Public Class Artikel_FormularControls

    ''' <summary>
    ''' Shows the rows of Tabelle: a multi-column box gets its columns, a plain one Anzeige as text
    ''' and Wert as value. MitLeerEintrag puts an empty first entry (no choice) in front.
    ''' </summary>
    Protected Sub ComboFüllen(ByVal cbo As ComboBox, ByVal Tabelle As DataTable, ByVal Wert As String, ByVal Anzeige As String, ByVal Spaltenbreiten As String, ByVal MitLeerEintrag As Boolean)
        If MitLeerEintrag Then
            Dim Leer As DataRow = Tabelle.NewRow()
            For Each Spalte As DataColumn In Tabelle.Columns
                If Spalte.DataType Is GetType(String) Then Leer(Spalte) = ""
            Next
            Tabelle.Rows.InsertAt(Leer, 0)
        End If
        Dim mc As EvrovanMCComboBox = TryCast(cbo, EvrovanMCComboBox)
        If mc IsNot Nothing Then
            Dim Spalten As String() = (From c As DataColumn In Tabelle.Columns Select c.ColumnName).ToArray()
            mc.ValueMember = Wert
            mc.MehrspaltigeComboBoxSetzen(Tabelle, Spalten.Length, Spalten, Spaltenbreiten)
        Else
            cbo.DataSource = Tabelle
            cbo.DisplayMember = Anzeige
            cbo.ValueMember = Wert
        End If
    End Sub

    Public Sub LagerComboSetzen(ByVal cbo As ComboBox, Optional ByVal MitLeerEintrag As Boolean = True)
        ComboFüllen(cbo, Artikel_SqlConnector.SqlConnector.GetData("SELECT Nummer, Bezeichnung FROM Lager ORDER BY Nummer"),
                    "Nummer", "Bezeichnung", "50;150", MitLeerEintrag)
    End Sub

    Public Sub HändlerComboSetzen(ByVal cbo As ComboBox, Optional ByVal MitLeerEintrag As Boolean = True)
        ComboFüllen(cbo, Artikel_SqlConnector.SqlConnector.GetData("SELECT Nummer, Name FROM Händler ORDER BY Nummer"),
                    "Nummer", "Nummer", "50;200", MitLeerEintrag)
    End Sub

    ''' <summary>The shelves that stock articles are kept in.</summary>
    Public Sub LagerfachComboSetzen(ByVal cbo As ComboBox, Optional ByVal MitLeerEintrag As Boolean = True)
        ComboFüllen(cbo, Artikel_SqlConnector.SqlConnector.GetData("SELECT DISTINCT [Lagerfach Nr] FROM LagerKopf WHERE ISNULL([Lagerfach Nr],'') <> '' ORDER BY [Lagerfach Nr]"),
                    "Lagerfach Nr", "Lagerfach Nr", "100", MitLeerEintrag)
    End Sub

    ''' <summary>The main goods groups of the supplier HKZ, of all suppliers when HKZ is empty.</summary>
    Public Sub HauptWarenGruppeComboSetzen(ByVal cbo As ComboBox, Optional ByVal HKZ As String = "", Optional ByVal MitLeerEintrag As Boolean = False)
        Using cmd As New SqlCommand("SELECT DISTINCT Haupt FROM WarenGruppen WHERE (@HKZ = '' OR HKZ = @HKZ) ORDER BY Haupt")
            cmd.Parameters.AddWithValue("@HKZ", If(HKZ, ""))
            cmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            ComboFüllen(cbo, Artikel_SqlConnector.SqlConnector.GetData(cmd), "Haupt", "Haupt", "100", MitLeerEintrag)
        End Using
    End Sub

    ''' <summary>The rebate groups of the supplier HKZ, of all suppliers when HKZ is empty.</summary>
    Public Sub RabattGruppeComboSetzen(ByVal cbo As ComboBox, ByVal HKZ As String, Optional ByVal MitLeerEintrag As Boolean = False)
        Using cmd As New SqlCommand("SELECT DISTINCT Nummer, Bezeichnung FROM RabattGruppen WHERE (@HKZ = '' OR HKZ = @HKZ) ORDER BY Nummer")
            cmd.Parameters.AddWithValue("@HKZ", If(HKZ, ""))
            cmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            ComboFüllen(cbo, Artikel_SqlConnector.SqlConnector.GetData(cmd), "Nummer", "Nummer", "75;200", MitLeerEintrag)
        End Using
    End Sub

    ''' <summary>The bundles (ArtikelMakro_Kopf) of the supplier HKZ, of all suppliers when HKZ is empty.</summary>
    Public Sub MakroComboSetzen(ByVal cbo As ComboBox, Optional ByVal MitLeerEintrag As Boolean = True, Optional ByVal HKZ As String = "")
        Using cmd As New SqlCommand("SELECT MakroNummer, Bezeichnung, HKZ FROM ArtikelMakro_Kopf WHERE (@HKZ = '' OR HKZ = @HKZ) ORDER BY MakroNummer")
            cmd.Parameters.AddWithValue("@HKZ", If(HKZ, ""))
            cmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            ComboFüllen(cbo, Artikel_SqlConnector.SqlConnector.GetData(cmd), "MakroNummer", "MakroNummer", "100;200;50", MitLeerEintrag)
        End Using
    End Sub

    ''' <summary>The saved note lists of the search window (Artikel_Suche_Notizen): name, then ID.</summary>
    Public Sub NotizZettelComboSetzen(ByVal cbo As ComboBox)
        ComboFüllen(cbo, Artikel_SqlConnector.SqlConnector.GetData("SELECT Bezeichnung, ID FROM Artikel_Suche_Notizen ORDER BY Bezeichnung"),
                    "ID", "Bezeichnung", "200;0", False)
    End Sub

    ''' <summary>
    ''' The value in column Spalte (counted from 1) of the row chosen in a multi-column box; Nothing
    ''' when nothing is chosen.
    ''' </summary>
    Public Function Get_SpaltenWert_From_Combo(ByVal cbo As EvrovanMCComboBox, ByVal Spalte As Integer) As Object
        If cbo.SourceDataTable Is Nothing OrElse cbo.SelectedIndex < 0 OrElse cbo.SelectedIndex >= cbo.SourceDataTable.Rows.Count Then Return Nothing
        Return cbo.SourceDataTable.Rows(cbo.SelectedIndex)(Spalte - 1)
    End Function

    Public Sub BestellNrSuchenUndBesetzen(ByVal tbx As TextBox, ByVal cbx As ComboBox, ByVal Lager As Integer)
        LagerArtikelSuchenUndBesetzen("BestellNr", tbx, cbx, Lager)
    End Sub

    Public Sub ArtikelNrSuchenUndBesetzen(ByVal tbx As TextBox, ByVal cbx As ComboBox, ByVal Lager As Integer)
        LagerArtikelSuchenUndBesetzen("ArtikelNummer", tbx, cbx, Lager)
    End Sub

    Public Sub MatchcodeSuchenUndBesetzen(ByVal tbx As TextBox, ByVal cbx As ComboBox, ByVal Lager As Integer)
        LagerArtikelSuchenUndBesetzen("Matchcode", tbx, cbx, Lager)
    End Sub

    ''' <summary>
    ''' Finds the first article of the store Lager whose Feld starts with the text of tbx (and whose
    ''' supplier is the one in cbx, when one is chosen) and puts its Feld and supplier into the two
    ''' boxes. Returns False, and leaves both boxes as they are, when none is found.
    ''' </summary>
    Protected Function LagerArtikelSuchenUndBesetzen(ByVal Feld As String, ByVal tbx As TextBox, ByVal cbx As ComboBox, ByVal Lager As Integer) As Boolean
        Using cmd As New SqlCommand("SELECT TOP 1 Artikel.HKZ, Artikel." & Feld & " AS Wert FROM LagerKopf INNER JOIN Artikel ON LagerKopf.ArtikelIdent = Artikel.Nummer" &
                                    " WHERE LagerKopf.Lagernummer = @Lager AND Artikel." & Feld & " LIKE @Text AND (@HKZ = '' OR Artikel.HKZ = @HKZ) ORDER BY Artikel." & Feld)
            cmd.Parameters.AddWithValue("@Lager", Lager)
            cmd.Parameters.AddWithValue("@Text", tbx.Text & "%")
            cmd.Parameters.AddWithValue("@HKZ", If(cbx.Text, ""))
            cmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            Dim dt As DataTable = Artikel_SqlConnector.SqlConnector.GetData(cmd)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
            tbx.Text = Convert.ToString(dt.Rows(0)("Wert"))
            ' Late bound, so that a multi-column box takes the value through its own SelectedValue.
            Dim Box As Object = cbx
            Box.SelectedValue = Convert.ToString(dt.Rows(0)("HKZ"))
            cbx.Text = Convert.ToString(dt.Rows(0)("HKZ"))
            Return True
        End Using
    End Function

End Class
