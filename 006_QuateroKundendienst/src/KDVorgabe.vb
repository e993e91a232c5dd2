' Settings dialog for the customer service module: background colour, address and plant sort order
' for the customer tree, how many days ahead due dates are reported, and a default stack-list
' choice. The constructor fills every choice list through LoadFormular, so the lists exist before
' the Load event runs. Load turns the stored colour number into the preview box, and the two
' colour buttons keep that number and the preview in step. The due-date checkbox decides whether
' the day list and its label are visible.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Imports Quatero.Basis.Registry
Imports Quatero.Kundendienst.KDBaumProvider
Imports Quatero.Kundendienst.Allgemein

Public Class KDVorgabe



    ''' <summary>
    ''' LoadFormular must come after InitializeComponent because it writes to combo boxes that the
    ''' designer code creates.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call LoadFormular()

    End Sub

    Private Sub KDVorgabe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load

        ' The text is read as a Win32 colour integer. CInt throws if the text is not numeric, so
        ' the field must hold a number when the form loads.
        Me.txtHintergrundFarbeAuswahl.BackColor = System.Drawing.ColorTranslator.FromWin32(CInt(Me.txtHintergrundFarbe.Text))

    End Sub

    Private Sub KDVorgabe_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues Then
        End If
    End Sub

    Private Sub LoadFormular()
        Dim dt As New DataTable

        ' Datentabelle erstellen
        dt.Columns.Add("Felder")

        ' Adressfelder an Tabelle übergeben
        Call FeldHinzufügen(dt, "Nummer")
        ' Rows are shown in the order they are added here, so this call order is the order the
        ' user sees in the address sort list.
        Call FeldHinzufügen(dt, "UnterGruppeText")
        Call FeldHinzufügen(dt, "SuchName")
        Call FeldHinzufügen(dt, "Anrede")
        Call FeldHinzufügen(dt, "Name1")
        Call FeldHinzufügen(dt, "Name2")
        Call FeldHinzufügen(dt, "Straße")
        Call FeldHinzufügen(dt, "Land")
        Call FeldHinzufügen(dt, "PLZ")
        Call FeldHinzufügen(dt, "Ort")
        Call FeldHinzufügen(dt, "Telefon")
        Call FeldHinzufügen(dt, "Fax")
        Call FeldHinzufügen(dt, "eMail")
        Call FeldHinzufügen(dt, "Handy")
        Call FeldHinzufügen(dt, "zuHänden")

        ' Tabelle dem Auswahlfeld bekanntmachen
        Me.cmbKDBaumAdrSortierung.DataSource = dt
        ' Display and value use the same column, so the selected value is the field name string
        ' itself, for example "PLZ".
        Me.cmbKDBaumAdrSortierung.DisplayMember = "Felder"
        Me.cmbKDBaumAdrSortierung.ValueMember = "Felder"

        ' The list alternates each enum member's integer value and its name, separated by
        ' semicolons, which gives two value/text pairs.
        Me.cmbKDBaumAnlageSortierung.SetWerteliste(CInt(KdBaumAnlagenSortierOption.Erstellreihnenfolge) & ";" _
        & KdBaumAnlagenSortierOption.Erstellreihnenfolge.ToString & ";" _
        & CInt(KdBaumAnlagenSortierOption.Bezeichnung) & ";" _
        & KdBaumAnlagenSortierOption.Bezeichnung.ToString)

        ' Each entry pairs a day count with its text from KDFälligkeitProvider. The counts are a
        ' fixed set from 0 to 90, not a continuous range, so 8 or 45 days cannot be chosen.
        Me.cmbFälligVorherMeldenTage.SetWerteliste("0" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(0, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "1" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(1, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "2" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(2, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "3" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(3, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "4" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(4, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "5" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(5, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "6" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(6, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "7" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(7, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "10" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(10, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "14" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(14, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "21" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(21, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "30" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(30, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "60" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(60, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";" _
        & "90" & ";" _
        & KDFälligkeitProvider.GetFälligkeitsTageText(90, KDFälligkeitProvider.FälligkeitsTageTextTyp.VorgabewerteText) & ";")

        ' Called once here so the day list and label start out matching the checkbox's initial
        ' state. After that, the CheckedChanged handler keeps them in sync.
        SetFälligMeldungCtlsStatus()

        Dim valueStr As String = ""

        ' Builds value;name pairs from every member of KDStapelListeFunkAuswahl, so new members
        ' appear without changing this code. A member X with value 0 adds "0;X;".
        Dim aEnum As Array = System.[Enum].GetValues(GetType(KDStapelListeFunkAuswahl))
        For Each item In aEnum
            valueStr += CInt(item).ToString & ";" & item.ToString & ";"
        Next

        Me.cmbRegieStandardauswahl.SetWerteliste(valueStr)

    End Sub

    Private Sub SetFälligMeldungCtlsStatus()
        Me.cmbFälligVorherMeldenTage.Visible = Me.chkFälligkeitenMelden.Checked
        Me.lblVorFälligkeitMelden.Visible = Me.chkFälligkeitenMelden.Checked
    End Sub

    ''' <summary>
    ''' dt must already have the column "Felder"; LoadFormular adds it before the first call.
    ''' </summary>
    Private Sub FeldHinzufügen(ByVal dt As DataTable, ByVal FeldName As String)
        Dim Zeile As DataRow
        Zeile = dt.NewRow()
        Zeile.Item("Felder") = FeldName
        dt.Rows.Add(Zeile)
    End Sub

    Private Sub btnStandardFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandardFarbe.Click
        ' The preview and the text field are set from the same number, so the stored value and
        ' what the user sees agree.
        Me.txtHintergrundFarbeAuswahl.BackColor = System.Drawing.ColorTranslator.FromWin32(16041896)
        Me.txtHintergrundFarbe.Text = "16041896"

    End Sub

    Private Sub btnHintergrundFarbe_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnHintergrundFarbe.Click

        Dim dlgColor As New ColorDialog

        ' Cancelling leaves both the preview and the stored number unchanged.
        If dlgColor.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Me.txtHintergrundFarbeAuswahl.BackColor = dlgColor.Color
        ' ToWin32 gives the same integer form that the Load handler reads back with FromWin32.
        Me.txtHintergrundFarbe.Text = ColorTranslator.ToWin32(dlgColor.Color)

    End Sub

    Private Sub btnKonsistenzPrüfen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKonsistenzPrüfen.Click

        ' The wait cursor covers only the synchronous CheckStarten call and is reset when that
        ' call returns.
        Me.Cursor = Cursors.WaitCursor

        Dim CheckProvider As New KDBaumCheckProvider
        Call CheckProvider.CheckStarten()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub chkFälligkeitenMelden_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFälligkeitenMelden.CheckedChanged
        SetFälligMeldungCtlsStatus()
    End Sub
End Class
