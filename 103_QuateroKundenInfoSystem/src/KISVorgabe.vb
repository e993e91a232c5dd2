' A settings form for a background colour. The colour is kept as a Win32 colour integer in the
' text of txtHintergrundFarbe, and txtHintergrundFarbeAuswahl shows it as a swatch. On load, the
' stored number is turned into the swatch colour. The two buttons write to both boxes together:
' one sets a fixed default, and the other sets the colour picked in a dialog.
Imports Quatero.Basis.Allgemein
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms

Public Class KISVorgabe
    Inherits VorgabeForm

    Public Sub New()
        InitializeComponent()
        Call LoadFormular()
    End Sub

    Private Sub KISVorgabe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' CInt throws if the text is empty or not a whole number, so the text box must already
        ' hold a valid integer when the form loads.
        txtHintergrundFarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(CInt(txtHintergrundFarbe.Text))
    End Sub


    Private Sub KISVorgabe_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues = True Then
        End If
    End Sub

    Private Sub LoadFormular()


    End Sub

    Private Sub btnStandardFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandardFarbe.Click
        ' The swatch and the text get the same number, so they stay consistent.
        txtHintergrundFarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(16041896)
        txtHintergrundFarbe.Text = "16041896"
    End Sub

    Private Sub btnHintergrundFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHintergrundFarbe.Click
        Dim dialog As New ColorDialog()

        Dim result As DialogResult = dialog.ShowDialog()

        ' Any result other than Cancel counts as a confirmed choice.
        If result <> DialogResult.Cancel Then
            txtHintergrundFarbeAuswahl.BackColor = dialog.Color
            ' The value is stored as a Win32 integer, the same format the Load handler reads back.
            txtHintergrundFarbe.Text = CStr(Drawing.ColorTranslator.ToWin32(dialog.Color))
        End If
    End Sub

End Class
