Imports System.Data.SqlClient
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Daten

''' <summary>
''' The search of the article finder: the articles that match the search text (order number,
''' matchcode, article number or short text) of the chosen dealer, the article taken with OK, and
''' the dialog and finder ways to open it.
''' </summary>
Partial Public Class Artikel_Finder

    ''' <summary>The dealer (HKZ) of the article taken with OK, "" when none was taken.</summary>
    Public ReadOnly Property GetHKZ As String
        Get
            Return m_GetHkz
        End Get
    End Property

    ''' <summary>The order number of the article taken with OK.</summary>
    Public ReadOnly Property GetBestellnr As String
        Get
            Return m_GetBestellnr
        End Get
    End Property

    ''' <summary>The article number (Artikel.Nummer) of the article taken with OK.</summary>
    Public ReadOnly Property GetArtikelIdent As Integer
        Get
            Return m_GetArtikelIdent
        End Get
    End Property

    ''' <summary>
    ''' The articles whose order number, matchcode, article number or short text begins with
    ''' SuchBegriff, of the dealer HKZ ("" for all dealers), at most MaxAnzahl, deleted ones left out;
    ''' NurLager 1 keeps the articles kept in a store, 2 those with stock.
    ''' </summary>
    Public Shared Function ArtikelSuchen(ByVal SuchBegriff As String, ByVal HKZ As String, Optional ByVal MaxAnzahl As Integer = 500, Optional ByVal NurLager As Integer = 0) As DataTable
        Using cmd As New SqlCommand("SELECT TOP (@Max) Nummer, HKZ, BestellNr, ArtikelNummer, MatchCode, Text1, Text2, Brutto, Netto FROM Artikel " &
                                    "WHERE (@HKZ = '' OR HKZ = @HKZ) AND ISNULL(Gelöscht, 0) = 0 AND (@Such = '' OR BestellNr LIKE @Such + '%' " &
                                    "OR MatchCode LIKE @Such + '%' OR ArtikelNummer LIKE @Such + '%' OR Text1 LIKE @Such + '%') " &
                                    "AND (@Lager = 0 OR EXISTS (SELECT 1 FROM LagerKopf k WHERE k.HKZ = Artikel.HKZ AND k.BestellNr = Artikel.BestellNr AND (@Lager = 1 OR k.Lagerbestand > 0))) ORDER BY HKZ, BestellNr")
            cmd.Parameters.AddWithValue("@Max", If(MaxAnzahl > 0, MaxAnzahl, 500))
            cmd.Parameters.AddWithValue("@HKZ", UtilString.NZ(HKZ, ""))
            cmd.Parameters.AddWithValue("@Such", UtilString.NZ(SuchBegriff, ""))
            cmd.Parameters.AddWithValue("@Lager", NurLager)
            cmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
            Return Artikel_SqlConnector.SqlConnector.GetData(cmd)
        End Using
    End Function

    ''' <summary>Fills the article grid from the search text and the chosen dealer.</summary>
    Private Sub SucheStarten(ByVal HKZ As String, ByVal Begriff As String)
        Dim Treffer As DataTable = ArtikelSuchen(Begriff, HKZ, Artikel_MaxInSuchListe, If(chkNurBestand.Checked, 2, If(chkNurLagerArtikel.Checked OrElse btnNurLagerArtikel.Checked, 1, 0)))
        grdArtikel.DataSource = Treffer
        If Treffer Is Nothing Then Exit Sub
        StatusAnzeigen(Treffer.Rows.Count & " Artikel gefunden", False)
        ' The article that was asked for is selected when it is among the hits.
        If Not UtilString.IsStringLeer(m_AufrufBestellNr) Then
            SharedFunktionen.ZeileInGridMarkieren(grdArtikel, "BestellNr", m_AufrufBestellNr)
        End If
    End Sub

    ''' <summary>
    ''' Opens the finder as a dialog, the search filled with Hkz and BestellNr; GetHKZ, GetBestellnr
    ''' and GetArtikelIdent then give the article taken with OK.
    ''' </summary>
    Public Sub ArtikelSucheDialog(ByVal Hkz As String, ByVal BestellNr As String)
        m_AufrufHKZ = UtilString.NZ(Hkz, "")
        m_AufrufBestellNr = UtilString.NZ(BestellNr, "")
        m_GetHkz = "" : m_GetBestellnr = "" : m_GetArtikelIdent = 0
        Me.OK.Visible = True
        Me.Abbrechen.Visible = True
        SuchBegriff.Text = m_AufrufBestellNr
        SucheStarten(m_AufrufHKZ, m_AufrufBestellNr)
        Me.ShowDialog()
    End Sub

    ''' <summary>Opens the finder as a free window, without OK and Abbrechen.</summary>
    Public Sub ArtikelSucheFinder()
        FinderAnzeigeSetzen()
        Me.Show()
    End Sub

    ''' <summary>
    ''' Starts a search from another screen (the stock screen after a UGS file): the articles of Hkz
    ''' that match Begriff; Anzeigen brings the finder to the front.
    ''' </summary>
    Public Sub SucheVonAussenStarten(ByVal Hkz As String, ByVal Begriff As String, ByVal Anzeigen As Boolean)
        m_AufrufHKZ = UtilString.NZ(Hkz, "")
        SuchBegriff.Text = UtilString.NZ(Begriff, "")
        SucheStarten(m_AufrufHKZ, SuchBegriff.Text)
        If Anzeigen Then Me.Activate()
    End Sub

    ''' <summary>Shows a message in the status line; Wichtig shows it in red.</summary>
    Private Sub StatusAnzeigen(ByVal Meldung As String, Optional ByVal Wichtig As Boolean = False)
        StatusZeile.Text = Meldung
        StatusZeile.ForeColor = If(Wichtig, Color.Red, SystemColors.WindowText)
    End Sub

    ''' <summary>
    ''' Shows the named screen in the article area: "Artikel" the article screen (ArtikelBearbeitung,
    ''' on the chosen article), "Lager" the stock screen (sfhLagerBearbeitung), which takes its
    ''' article from the article screen kept behind it.
    ''' </summary>
    Private Sub Subform_Besetzen(ByVal FormName As String)
        If Not TypeOf ArtikelBearbeitung.SubForm Is ArtikelMain Then
            ArtikelBearbeitung.SubForm = New ArtikelMain(Me)
            If m_MerkeArtikel <> 0 Then ArtikelMainForm.ArtikelAnzeigen(m_MerkeArtikel)
        End If
        ArtikelBearbeitung.Visible = FormName = "Artikel"
        sfhLagerBearbeitung.Visible = FormName = "Lager"
        If FormName = "Lager" Then
            If Not TypeOf sfhLagerBearbeitung.SubForm Is LagerMain Then sfhLagerBearbeitung.SubForm = New LagerMain(Me, EkPreiseAnzeigen)
            sfhLagerBearbeitung.BringToFront()
        Else
            ArtikelBearbeitung.BringToFront()
        End If
    End Sub

    ''' <summary>The article screen of the finder (Nothing before it is shown).</summary>
    Public ReadOnly Property ArtikelMainForm As ArtikelMain
        Get
            Return TryCast(ArtikelBearbeitung.SubForm, ArtikelMain)
        End Get
    End Property

    Private Sub btnSuchen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSuchen.Click
        SucheStarten(m_AufrufHKZ, SuchBegriff.Text)
    End Sub

    ''' <summary>Takes the chosen article and closes the dialog.</summary>
    Private Sub OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK.Click
        If grdArtikel.CurrentRow IsNot Nothing Then
            Dim Zeile As DataRowView = TryCast(grdArtikel.CurrentRow.DataBoundItem, DataRowView)
            If Zeile IsNot Nothing Then
                m_GetHkz = UtilString.NZ(Zeile("HKZ"), "")
                m_GetBestellnr = UtilString.NZ(Zeile("BestellNr"), "")
                m_GetArtikelIdent = UtilInt.NZ(Zeile("Nummer"), 0)
                If m_OKCallBack IsNot Nothing Then
                    m_OKCallBack(m_GetHkz, m_GetBestellnr, UtilDouble.NZ(Zeile("Netto"), 0), UtilDouble.NZ(Zeile("Brutto"), 0))
                End If
            End If
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Abbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Abbrechen.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
