' Asks the current user for a free-text description and, on OK, writes a ProgLog entry of the
' caller's prefix plus that text, under the module and importance given to the constructor. The OK
' handler rejects an empty description, and the text-changed handler warns when the length limit
' is reached; both share one hint label and warning icon.
Imports Quatero.Basis

Public Class ProgLogAbfrageFenster
#Region "Global Variablen"
    Private Property AddString As String
    Private Property Modul As Basis.ProgLog.EvrovanModul
    Private Property Wichtigkeit As Basis.ProgLog.Wichtigkeit

#End Region
#Region "Formevents"
    Public Sub New(ByVal Addstring As String, ByVal Modul As Basis.ProgLog.EvrovanModul, ByVal Wichtigkeit As Basis.ProgLog.Wichtigkeit)
        InitializeComponent()
        PictureBox1.Image = System.Drawing.SystemIcons.Shield.ToBitmap
        PictureBox2.Image = System.Drawing.SystemIcons.Exclamation.ToBitmap
        txtBenutzer.Text = Basis.ZugriffRecht.GetCurrentUserName()
        Me.AddString = Addstring & "; "
        Me.Modul = Modul
        Me.Wichtigkeit = Wichtigkeit
        ' The limit uses the prefix length before "; " was appended, so a 10-character prefix
        ' leaves 990 characters for the description.
        txtBeschreibung.MaxLength = 1000 - Addstring.Length
    End Sub
#End Region
#Region "Subs"

#End Region
#Region "Non Events"

#End Region
#Region "Events"
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        ' Clears any earlier warning, so only this click's outcome is shown.
        PictureBox2.Visible = False
        lblHinweis.Visible = False
        If txtBeschreibung.Text.Length > 0 Then
            ProgLog.Anlegen(Modul, AddString + txtBeschreibung.Text, Wichtigkeit)
            ' Setting DialogResult closes the modal dialog, and the caller sees OK only after the
            ' entry is written.
            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            PictureBox2.Visible = True
            lblHinweis.Visible = True
            lblHinweis.Text = "Es wurde keine Beschreibung angegeben"
        End If

    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        DialogResult = System.Windows.Forms.DialogResult.Abort
    End Sub
    Private Sub txtBeschreibung_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles txtBeschreibung.TextChanged
        lblHinweis.Visible = False
        PictureBox2.Visible = False
        ' Fires only when the text exactly fills the limit.
        If txtBeschreibung.MaxLength = txtBeschreibung.Text.Length Then
            PictureBox2.Visible = True
            lblHinweis.Visible = True
            lblHinweis.Text = "Die maximale Anzahl an Zeichen wurde erreicht"
        End If
    End Sub
#End Region
End Class
