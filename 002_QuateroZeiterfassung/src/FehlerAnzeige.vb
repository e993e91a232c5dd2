' Shows a modal error dialog with a title, description and message; callers use the shared Show,
' which builds the form and waits until OK closes it.
Imports Quatero.Basis.Forms
Imports Quatero.Controls

Public Class FehlerAnzeige : Inherits EvrovanForm

    Public Shared Sub Show(ByVal _Titel As String, ByVal _Beschreibung As String, ByVal _Nachricht As String)
        Dim FehlerForm As New FehlerAnzeige(_Titel, _Beschreibung, _Nachricht)
        FehlerForm.ShowDialog()
    End Sub

    Public Sub New(ByVal _Titel As String, ByVal _Beschreibung As String, ByVal _Nachricht As String)
        '' This call is required by the designer.
        InitializeComponent()
        '' Add any initialization after the InitializeComponent() call.
        Me.Text = _Titel
        ' The text boxes exist only after InitializeComponent, so they are filled here.
        Me.txtBeschreibung.Text = _Beschreibung
        Me.txtMessage.Text = _Nachricht
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
