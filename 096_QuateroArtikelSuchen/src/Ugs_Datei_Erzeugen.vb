Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class Ugs_Datei_Erzeugen
    Inherits Basis.Forms.EvrovanForm

    Public Property Dateiname As String
    Public Property Pfad As String
    Public Property ErweitertesFormat As Boolean
    Public Property Kommentar1 As String
    Public Property Kommentar2 As String
    Public Property Datum As Date
    Public Property Lohnminuten As Double
    Public Property Pauschalpreis As Double


#Region "Private Methoden"
    ''' <summary>
    ''' Returns an empty string when the dialog is not confirmed with OK.
    ''' </summary>
    Private Function OrdnerWählen() As String
        Dim Ergebnis As DialogResult

        Dim NeuerOrdnerPfad As String = ""
        Dim Ordnermeldung As String = ""
        Dim Ordnername As String = ""
        Dim Info As String = ""

        Ergebnis = OrdnerSuchen.ShowDialog()

        If Ergebnis = DialogResult.OK Then
            NeuerOrdnerPfad = OrdnerSuchen.SelectedPath
        End If
        Return NeuerOrdnerPfad

    End Function
    Private m_ProgID As String
    Private Sub Init()

        m_ProgID = Artikel_GlobalVar.GetProgId


        tbxPfad.Text = VorgabenVerwalten.globalVorgaben().UGSPfad
        tbxDateiName.Text = "EvrovanUGS.UGS"

        tbxPfad.Focus()
        tbxDateiName.Focus()


        tbxKommentar1.EvrovanText = ""
        tbxKommentar2.EvrovanText = ""

        tbxDatum.Text = Date.Today
        chkErweiterteUGS.Checked = False

        tbxLohnminuten.EvrovanText = 0
        tbxPauschalpreis.EvrovanText = 0


        'Regel, daß nur ausgewählte Sätze in die UGS Datei aufgenommen werden
        'Aus Datentransfer.vb
        'Anzahl übernehmen die eingelesen wurden.
        Dim anzahl As Integer
        ' Only rows staged in ArtikelUGS under this program's ProgID are counted. Single quotes
        ' are doubled so the id stays one SQL string literal.
        anzahl = Artikel_GlobalVar.SqlConnector.DCount("ID", "ArtikelUGS", "ProgID='" & Replace(m_ProgID, "'", "''") & "'")
        If UtilInt.NZ(anzahl) > 0 Then
            tbxAnzahlSätze.Text = "Sätze zum Verarbeiten: " & anzahl.ToString
        Else
            tbxAnzahlSätze.Text = "Es wurde keine Artikel zum Erzeugen einer UGS Datei bereitgestellt"
        End If
        tbxAnzahlSätze.Enabled = False

        ' The first five characters of the time of day give "hh:mm", so 09:05:33.1234567 becomes
        ' "09:05".
        tbxUhrzeit.Text = UtilString.Left(Now.TimeOfDay.ToString, 5)

    End Sub
#End Region


#Region "Public Methoden"
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()

    End Sub
#End Region


#Region "Control Ereignisse"
    Private Sub Quell_Pfad_Suchen_Click(sender As Object, e As EventArgs) Handles Quell_Pfad_Suchen.Click

        tbxPfad.Text = OrdnerWählen()

    End Sub

    ''' <summary>
    ''' Everything is hidden first and then shown again only when the box is checked, so the labels
    ''' and boxes always match the checkbox state.
    ''' </summary>
    Private Sub chkErweiterteUGS_CheckedChanged(sender As Object, e As EventArgs) Handles chkErweiterteUGS.CheckedChanged
        '2019-06-20 für erweiterte UGS ab 1.1
        lblPauschalpreis.Visible = False
        lblLohnminuten.Visible = False
        lblUhrzeit.Visible = False
        tbxPauschalpreis.Visible = False
        tbxLohnminuten.Visible = False
        tbxUhrzeit.Visible = False

        If chkErweiterteUGS.Checked = True Then
            lblPauschalpreis.Visible = True
            lblLohnminuten.Visible = True
            tbxPauschalpreis.Visible = True
            tbxLohnminuten.Visible = True
            lblUhrzeit.Visible = True
            tbxUhrzeit.Visible = True
        End If
    End Sub

#End Region

    Private Sub btnUgsErstellen_Click(sender As Object, e As EventArgs) Handles btnUgsErstellen.Click

        '2019-06-19
        'Hier muß es zwischen UGS 1.00 Version und UGS 1.1 Version unterscheiden
        'Ab UGS 1.1 müssen mehr Sätze berücksichtigt werden.

        'Auf den Daten der Form ein oder zwei UGS Satzbeschreibungen aufsetzen
        'Diese durchlaufen und in eine Datei schreiben.

        '2019-06-19 UGS Klasse soll die UGS Daten aus den SQL Daten aufsetzen
        Dim theUgs As New Daten.UGS

        theUgs.DateiName = tbxDateiName.Text
        theUgs.Pfad = tbxPfad.Text
        theUgs.ErweitertesUGSFormat = chkErweiterteUGS.Checked

        ' Only the V record that matches the checkbox is filled. UgsSchreiben receives the same
        ' flag through ErweitertesUGSFormat.
        If chkErweiterteUGS.Checked Then
            '2019-06-20 erweitertes UGS Format
            theUgs.m_SatzErweitert_V.KZ = "V"
            theUgs.m_SatzErweitert_V.Kommentar1 = Me.tbxKommentar1.textInhalt
            theUgs.m_SatzErweitert_V.Kommentar2 = Me.tbxKommentar2.textInhalt
            theUgs.m_SatzErweitert_V.Datum = Me.tbxDatum.Text
            theUgs.m_SatzErweitert_V.Datum_8 = Me.tbxDatum.Text
            theUgs.m_SatzErweitert_V.LohnMinuten = Me.tbxLohnminuten.Text
            ' The flat price is multiplied by 100 before it is stored, so an entry of 12.50
            ' becomes 1250. The text is converted implicitly using the current culture.
            theUgs.m_SatzErweitert_V.Pauschalpreis = Me.tbxPauschalpreis.Text * 100%
            theUgs.m_SatzErweitert_V.Uhrzeit = Me.tbxUhrzeit.Text

        Else
            theUgs.m_Satz_V.KZ = "V"
            theUgs.m_Satz_V.Kommentar1 = Me.tbxKommentar1.textInhalt
            theUgs.m_Satz_V.Kommentar2 = Me.tbxKommentar2.textInhalt
            theUgs.m_Satz_V.Datum = Me.tbxDatum.Text

        End If


        ' Writing and closing run only when Create succeeds. Otherwise no message is shown.
        If theUgs.Create() Then
            theUgs.UgsSchreiben(UgsFortschritt, chkMitHKZ.Checked)
            theUgs.Close()
            'Die Datei ist entweder geöffnet
            'Oder es wurde ein neues Ergebnis erstellt.
            EvrovanMsgBox.Show("Verarbeitung abgeschlossen", EvrovanMsgBoxStyle.ButtonOKOnly)

        End If

    End Sub

    ''' <summary>
    ''' Focus is set here, after the form has loaded, rather than in Init.
    ''' </summary>
    Private Sub Ugs_Datei_Erzeugen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'mit Deaktivierung openReminder, closeReminder Setzen von FocusHere() Problem
        Me.btnUgsErstellen.Focus()
    End Sub
End Class
