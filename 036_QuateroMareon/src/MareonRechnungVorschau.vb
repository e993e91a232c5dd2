''' <summary>
''' Vorschau für die Zusatztexte einer Mareonrechnung
''' </summary>
Public Class MareonRechnungVorschau

#Region "Var&Prop"

    Public Property MareonAuftrag As MareonAuftrag

    Public Property MareonRechnung As WebService.TelbeNia.WarenkorbXML.Warenkorb

    Public Property MareonStatusHistorie As DataTable

#End Region

    ''' <summary>
    ''' New für gleichzeitigen Aufruf mit Übergabe von MareonRechnungsdatei und MareonAuftragsdatei
    ''' </summary>
    ''' <param name="nMareonAuftrag">AuftragMareon</param>
    ''' <param name="nMareonRechnung">RechnungMareon</param>
    Public Sub New(ByVal nMareonAuftrag As MareonAuftrag, ByVal nMareonRechnung As WebService.TelbeNia.WarenkorbXML.Warenkorb,
                   ByVal nMareonStatusHistorie As DataTable)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.MareonAuftrag = nMareonAuftrag
        Me.MareonRechnung = nMareonRechnung
        Me.MareonStatusHistorie = nMareonStatusHistorie

        ' ShowData reads all three properties, so they must be set before this call; a Nothing
        ' order or invoice throws here.
        ShowData()

    End Sub

    ''' <summary>
    ''' Daten in Form anzeigen
    ''' </summary>
    Private Sub ShowData()

        Me.Text = Me.Text & " " & MareonAuftrag.RechNrMareon

        txtAuftragsNr.Text = MareonAuftrag.AnzeigeAuftragsNr
        txtMareonRechNr.Text = MareonAuftrag.RechNrMareon

        If Basis.Datentypen.UtilString.IsStringLeer(MareonRechnung.ZusatzText1) Then
            txtRechnungstext.Text = "Keine Rechnungsdetails in dieser Rechnung enthalten."
        Else
            ' A multiline TextBox breaks lines only on CRLF, so bare LF line ends are widened.
            txtRechnungstext.Text = MareonRechnung.ZusatzText1.Replace(vbLf, vbCrLf)
        End If

        If Not Basis.Datentypen.UtilString.IsStringLeer(MareonRechnung.ZusatzText2) Then
            ' Appended after a line break even when ZusatzText1 was empty, so it then follows the
            ' placeholder text.
            txtRechnungstext.Text &= vbCrLf & MareonRechnung.ZusatzText2.Replace(vbLf, vbCrLf)
        End If

        ' The grid defines no columns, so they come from the DataTable's columns.
        grdStatusHistorie.AutoGenerateColumns = True
        grdStatusHistorie.DataSource = Me.MareonStatusHistorie

    End Sub

    ''' <summary>
    ''' Button Schließen
    ''' </summary>
    Private Sub btnSchließen_Click(ByVal sender As System.Object,
                            ByVal e As System.EventArgs) Handles btnSchließen.Click

        Me.Close()

    End Sub


End Class
