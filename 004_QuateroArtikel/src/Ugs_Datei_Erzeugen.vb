' Dialog that gathers the settings for writing a UGS file from the ArtikelUGS rows of the current
' program ID. The constructor runs Init, which fills default values and shows how many rows are
' waiting. The checkbox switches the extra fields of the extended format on or off. The create
' button copies the inputs into the V record of a new UGS object, picking the extended or the
' plain record. It then calls Create, UgsSchreiben and Close in that order.
Imports DatenHandling_Tools
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class Ugs_Datei_Erzeugen

    Public Property Dateiname As String
    Public Property Pfad As String
    Public Property ErweitertesFormat As Boolean
    Public Property Kommentar1 As String
    Public Property Kommentar2 As String
    Public Property Datum As Date
    Public Property Lohnminuten As Double
    Public Property Pauschalpreis As Double

    Private m_ProgID As String

    ''' <summary>
    ''' Returns an empty string when the dialog is not confirmed, so cancelling also clears tbxPfad
    ''' in the click handler.
    ''' </summary>
    Private Function OrdnerWählen() As String
        Dim strOrdnerName As String = ""
        Dim Kommentar1 As String = ""
        Dim Kommentar2 As String = ""
        Dim strDatum As String = ""
        Dim btnResult As New Windows.Forms.DialogResult

        btnResult = OrdnerSuchen.ShowDialog()
        If btnResult = Windows.Forms.DialogResult.OK Then
            strOrdnerName = OrdnerSuchen.SelectedPath
        End If

        Return strOrdnerName
    End Function

    Private Sub Init()

        ' m_ProgID is set before the row count below, which filters on it.
        m_ProgID = SharedFunktionen.GetProgId()

        tbxPfad.Text = globalVorgaben.UGSPfad
        tbxDateiName.Text = "EvrovanUGS.UGS"
        tbxPfad.Focus()
        tbxDateiName.Focus()

        tbxKommentar1.EvrovanText = ""
        tbxKommentar2.EvrovanText = ""
        tbxDatum.Text = Date.Today
        chkErweiterteUGS.Checked = False
        tbxLohnminuten.EvrovanText = 0
        tbxPauschalpreis.EvrovanText = 0

        ' Single quotes are doubled so the program ID stays one SQL string literal.
        Dim AnzahlSätze As Integer = SqlConnector.DCount("ID", "ArtikelUGS", "ProgID='" & Replace(m_ProgID, "'", "''") & "'")
        If NZ(AnzahlSätze) > 0 Then
            tbxAnzahlSätze.Text = "Sätze zum Verarbeiten: " + AnzahlSätze.ToString
        Else
            tbxAnzahlSätze.Text = "Es wurde keine Artikel zum Erzeugen einer UGS Datei bereitgestellt"
        End If
        tbxAnzahlSätze.Enabled = False
        ' The first five characters of the time of day give hours and minutes, so 09:05:33.1234567
        ' becomes 09:05.
        tbxUhrzeit.Text = UtilString.Left(Now.TimeOfDay.ToString, 5)

    End Sub

    Public Sub New()
        InitializeComponent()
        Init()
    End Sub

    Private Sub Quell_Pfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quell_Pfad_Suchen.Click
        tbxPfad.Text = OrdnerWählen()
    End Sub

    Private Sub chkErweiterteUGS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkErweiterteUGS.CheckedChanged

        ' Every field is hidden first, so after each change the visibility matches the checkbox
        ' state.
        lblPauschalpreis.Visible = False
        lblLohnminuten.Visible = False
        lblUhrzeit.Visible = False
        tbxPauschalpreis.Visible = False
        tbxLohnminuten.Visible = False
        tbxUhrzeit.Visible = False

        If chkErweiterteUGS.Checked Then
            lblPauschalpreis.Visible = True
            lblLohnminuten.Visible = True
            tbxPauschalpreis.Visible = True
            tbxLohnminuten.Visible = True
            lblUhrzeit.Visible = True
            tbxUhrzeit.Visible = True
        End If
    End Sub

    Private Sub btnUgsErstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUgsErstellen.Click

        Dim u As New UGS

        u.DateiName = tbxDateiName.Text
        u.Pfad = tbxPfad.Text
        u.ErweitertesUGSFormat = chkErweiterteUGS.Checked

        If chkErweiterteUGS.Checked Then
            u.m_SatzErweitert_V.KZ = "V"
            u.m_SatzErweitert_V.Kommentar1 = tbxKommentar1.textInhalt
            u.m_SatzErweitert_V.Kommentar2 = tbxKommentar2.textInhalt
            u.m_SatzErweitert_V.Datum = tbxDatum.Text
            u.m_SatzErweitert_V.Datum_8 = tbxDatum.Text
            u.m_SatzErweitert_V.LohnMinuten = tbxLohnminuten.Text
            ' The entered flat price is multiplied by 100, so 12.5 is stored as 1250.
            u.m_SatzErweitert_V.Pauschalpreis = CDbl(tbxPauschalpreis.Text) * 100
            u.m_SatzErweitert_V.Uhrzeit = tbxUhrzeit.Text
        Else
            u.m_Satz_V.KZ = "V"
            u.m_Satz_V.Kommentar1 = tbxKommentar1.textInhalt
            u.m_Satz_V.Kommentar2 = tbxKommentar2.textInhalt
            u.m_Satz_V.Datum = tbxDatum.Text
        End If


        ' If Create returns False, nothing is written and no message appears.
        If u.Create Then
            ' The progress control and the HKZ checkbox are passed through, and Close follows only
            ' after writing finishes.
            u.UgsSchreiben(UgsFortschritt, chkMitHKZ.Checked)
            u.Close()
            EvrovanMsgBox.Show("Verarbeitung abgeschlossen", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

    End Sub

    Private Sub Ugs_Datei_Erzeugen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Runs after Init, so the create button ends up with focus instead of the text boxes.
        btnUgsErstellen.Focus()
    End Sub

End Class
