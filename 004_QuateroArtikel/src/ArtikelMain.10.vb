Imports System.Data.SqlClient
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Daten

''' <summary>
''' The article of the screen: SqlRe holds its row of Artikel (m_SqlString reads it), the fields
''' are bound to its columns by name (FelderGebunden once), Bearbeiten edits and saves it
''' (SpeichernOk), btnAbbrechen reads it anew; a new article is a new row of SqlRe.
''' </summary>
Partial Public Class ArtikelMain

    ''' <summary>The fields whose column has another name.</summary>
    Private Shared ReadOnly FeldSpalten As New Dictionary(Of String, String) From {
        {"ListenVk", "VKListe"}, {"ZuschlagVK", "VKZuschlag"}, {"ekfest", "EKFest"}, {"VkListeFest", "VKListeFest"},
        {"chkHautpArtikel", "HauptArtikel"}, {"chkNotiz_Anzeigen", "Notiz_anzeigen"}, {"tbxeCIATss", "eCIATss"},
        {"tbxPraefUrsprung", "PraefUrsprung"}, {"tbxHandelUrsprung", "HandelUrsprung"}, {"RevNummer_Info", "RevNummer"}}

    Public Sub New(Optional ByVal Hauptform As Artikel_Finder = Nothing)
        InitializeComponent()
        m_Hauptform = Hauptform
        m_ArtikelMain = Me
        For Each Feld As Control In {Bearbeiten, btnAbbrechen, Nummer}
            EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Feld)
        Next
        ListenSetzen()
    End Sub

    ''' <summary>The dealer of the shown article ("" when none is shown).</summary>
    Public ReadOnly Property AktHKZ As String
        Get
            Return If(ArtikelGeladen(), UtilString.NZ(SqlRe.DataTable.Rows(0)("HKZ"), ""), "")
        End Get
    End Property

    Public ReadOnly Property BearbeitungsStatus As ArtikelStatus
        Get
            Return m_BearbeitungsStatus
        End Get
    End Property

    Private Function ArtikelGeladen() As Boolean
        Return SqlRe IsNot Nothing AndAlso SqlRe.DataTable.Rows.Count > 0
    End Function

    Private Sub ListenSetzen()
        Dim FC As New Artikel_FormularControls
        FC.HändlerComboSetzen(HKZ, False)
        FC.HändlerComboSetzen(Bestellen_BeiHkz, True)
        FC.RabattGruppeComboSetzen(RabattGr, "", True)
        FC.ZuschlagGruppeComboSetzen(ZuschlGr)
        FC.PreisPerComboSetzen(PreisPer)
        FC.MengenEinheitenComboSetzen(Mengeneinheit)
        FC.HauptWarenGruppeComboSetzen(HauptWarenGruppe, "", True)
        FC.KostenstelleComboSetzen(Kostenstelle)
        FC.CUComboSetzen(CU)
    End Sub

    ''' <summary>Shows the article Nummer (the finder's chosen article).</summary>
    Public Sub ArtikelAnzeigen(ByVal ArtikelNummer As Integer)
        Dim cmd As New SqlCommand("SELECT * FROM Artikel WHERE Nummer = @Nummer", Artikel_SqlConnector.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@Nummer", ArtikelNummer)
        SatzLesen(cmd)
    End Sub

    ''' <summary>Shows the article of dealer ArtHKZ with order number ArtBestellNr.</summary>
    Public Sub ArtikelAnzeigen(ByVal ArtHKZ As String, ByVal ArtBestellNr As String)
        Dim cmd As New SqlCommand("SELECT * FROM Artikel WHERE HKZ = @HKZ AND BestellNr = @BestellNr", Artikel_SqlConnector.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@HKZ", UtilString.NZ(ArtHKZ, ""))
        cmd.Parameters.AddWithValue("@BestellNr", UtilString.NZ(ArtBestellNr, ""))
        SatzLesen(cmd)
    End Sub

    Private Sub SatzLesen(ByVal cmd As SqlCommand)
        m_SqlString = cmd.CommandText
        SqlRe = Artikel_SqlConnector.SqlConnector.GetDataEdit(cmd)
        FelderAnzeigen()
        MaskenModusSetzen(ArtikelStatus.Ansehen)
        If ArtikelGeladen() Then
            UnterArtikelAnzeigen()
            ReferenzenAnzeigen()
            PreisGruppenAnzeigen()
            Dim Ctrls As New Quatero.Artikel.Suchen.Artikel_FormularControls.ArtikelControls With {.HKZ = AktHKZ, .BestellNummer = UtilString.NZ(BestellNr.Text, "")}
            Ctrls.grdBestellDatenSetzen(grdBestellungen, BestellungSummen)
        End If
    End Sub

    ''' <summary>
    ''' An empty article of dealer NeuHKZ for entry: EK multiplier 1, price per 1, created now, its
    ''' list and net price shown.
    ''' </summary>
    Public Sub ArtikelNeu(ByVal NeuHKZ As String)
        m_SqlString = "SELECT * FROM Artikel WHERE 1 = 0"
        SqlRe = Artikel_SqlConnector.SqlConnector.GetDataEdit(m_SqlString)
        Dim Satz As DataRow = SqlRe.DataTable.NewRow()
        For Each Spalte As DataColumn In SqlRe.DataTable.Columns
            If Spalte.DataType Is GetType(Boolean) Then Satz(Spalte) = False
        Next
        Satz("HKZ") = UtilString.NZ(NeuHKZ, "")
        Satz("EKMulti") = 1
        Satz("PreisPer") = 1
        Satz("AnlageDatum") = Now
        SqlRe.DataTable.Rows.Add(Satz)
        FelderAnzeigen()
        MaskenModusSetzen(ArtikelStatus.Anlegen)
        ' A new article has no Datanorm prices: its list price is typed in.
        btnDatanormPreisEinblenden_Click(btnDatanormPreisEinblenden, EventArgs.Empty)
        BestellNr.Focus()
    End Sub

    ''' <summary>Binds each field to the column of its name, once; later rows only change the source.</summary>
    Private Sub FelderAnzeigen()
        BS_Artikel.DataSource = SqlRe.DataTable
        If FelderGebunden Then Exit Sub
        For Each Spalte As DataColumn In SqlRe.DataTable.Columns
            Dim Namen = FeldSpalten.Where(Function(p) p.Value = Spalte.ColumnName).Select(Function(p) p.Key).Concat({Spalte.ColumnName})
            For Each Feld As Control In Namen.SelectMany(Function(n) Controls.Find(n, True)).Distinct().ToList()
                Dim Modus As DataSourceUpdateMode = If(Spalte.ReadOnly OrElse Spalte.DataType Is GetType(DateTime) OrElse Feld Is RevNummer_Info, DataSourceUpdateMode.Never, DataSourceUpdateMode.OnPropertyChanged)
                Dim Liste As ComboBox = TryCast(Feld, ComboBox)
                If TypeOf Feld Is CheckBox Then
                    Feld.DataBindings.Add("Checked", BS_Artikel, Spalte.ColumnName, True, Modus, False)
                ElseIf Liste IsNot Nothing AndAlso Liste.DataSource IsNot Nothing AndAlso Liste.DisplayMember <> Liste.ValueMember Then
                    Feld.DataBindings.Add("SelectedValue", BS_Artikel, Spalte.ColumnName, True, Modus)
                ElseIf TypeOf Feld Is TextBox OrElse Liste IsNot Nothing OrElse TypeOf Feld Is RichTextBox Then
                    Feld.DataBindings.Add("Text", BS_Artikel, Spalte.ColumnName, True, Modus)
                End If
            Next
        Next
        FelderGebunden = True
    End Sub

    ''' <summary>Ansehen locks the fields; Bearbeiten and Anlegen free them and turn Bearbeiten into the save button.</summary>
    Private Sub MaskenModusSetzen(ByVal Status As ArtikelStatus)
        m_BearbeitungsStatus = Status
        _DatenStatus = Status
        EvrovanFormContorlsEnabledOption.ControlsEnabled = Status <> ArtikelStatus.Ansehen
        Bearbeiten.Text = If(Status = ArtikelStatus.Ansehen, "&Bearbeiten", "&Speichern")
        Bearbeiten.Enabled = Status <> ArtikelStatus.Ansehen OrElse ArtikelGeladen()
        btnAbbrechen.Visible = Status <> ArtikelStatus.Ansehen
    End Sub

    ''' <summary>
    ''' Writes the article: dealer and order number must be given, and a new one must not stand
    ''' yet; then it is shown again as stored, with its number.
    ''' </summary>
    Public Function Speichern() As Boolean
        SpeichernOk = False
        If Not ArtikelGeladen() Then Return False
        Validate()
        BS_Artikel.EndEdit()
        Dim Satz As DataRow = SqlRe.DataTable.Rows(0)
        Dim SatzHKZ As String = UtilString.NZ(Satz("HKZ"), ""), SatzBestellNr As String = UtilString.NZ(Satz("BestellNr"), "")
        If SatzHKZ = "" OrElse SatzBestellNr = "" Then
            EvrovanMsgBox.Show("Bitte geben Sie Händler und Bestellnummer an", EvrovanMsgBoxStyle.ButtonOKOnly, "Speichern nicht möglich")
            Return False
        End If
        If m_BearbeitungsStatus = ArtikelStatus.Anlegen AndAlso New ArtikelSatzVerarbeiten With {.DatenSourceFürOpenFestlegen = Sätze.DatenSourceBeimLesen.Artikel}.SchonDa(SatzHKZ, SatzBestellNr) Then
            EvrovanMsgBox.Show("Den Artikel " & SatzBestellNr & " gibt es bei Händler " & SatzHKZ & " schon", EvrovanMsgBoxStyle.ButtonOKOnly, "Speichern nicht möglich")
            Return False
        End If
        Satz("AenderungsDatum") = Now
        SpeichernOk = SqlRe.SaveChanges()
        If SpeichernOk Then ArtikelAnzeigen(SatzHKZ, SatzBestellNr)
        Return SpeichernOk
    End Function

    ''' <summary>The article's prices in the price groups (ArtikelPreise).</summary>
    Private Sub PreisGruppenAnzeigen()
        Dim cmd As New SqlCommand("SELECT ArtikelIdent, PreisGruppe, Preis, BerechnetAm FROM ArtikelPreise WHERE ArtikelIdent = @Nummer ORDER BY PreisGruppe", Artikel_SqlConnector.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@Nummer", UtilInt.NZ(SqlRe.DataTable.Rows(0)("Nummer"), 0))
        sqlRe_PreisGruppen = Artikel_SqlConnector.SqlConnector.GetDataEdit(cmd)
        grdPreisGruppen.DataSource = sqlRe_PreisGruppen.DataTable
    End Sub

    ''' <summary>An article being edited is saved or discarded, as the user chooses, before another is shown.</summary>
    Public Sub ÄnderungenPrüfen()
        If m_BearbeitungsStatus = ArtikelStatus.Ansehen Then Exit Sub
        If EvrovanMsgBox.Show("Ihre Änderungen am Artikel wurden noch nicht gespeichert", EvrovanMsgBoxStyle.ButtonYesNo, "Speichern", "Verwerfen") = EvrovanMsgBoxResult.EvrovanYes Then
            Speichern()
        Else
            MaskenModusSetzen(ArtikelStatus.Ansehen)
        End If
    End Sub

End Class
