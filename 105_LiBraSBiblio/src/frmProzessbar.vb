''' <summary>
''' Klasse stellt die flash-Meldung während des Vorgangs zu verfügung
''' </summary>
''' <remarks>kann für jeden Arbeitsgang benötigt werden
''' </remarks>
Public Class frmProzessbar
    Dim dblMaxAnzahl As Double

    Public Sub ProzBarStart(ByVal IntMaxAnzahl As Double)
        dblMaxAnzahl = IntMaxAnzahl
        txtbis.Text = dblMaxAnzahl
        ProgressBar1.Step = 1

    End Sub
    Public Sub ProzBarInit(ByVal zähler As Integer, Optional ByVal Suchbegriff As String = "")
        txtvon.Text = zähler
        txtSuchbegriff.Text = Suchbegriff
        ' ProzBarStart must run first. The bar keeps its default range of 0 to 100, so the counter
        ' is scaled: 50 of 200 gives 50 * (100 / 200) = 25.
        ProgressBar1.Value = zähler * (100 / dblMaxAnzahl)
        Me.Refresh()
        Application.DoEvents()

    End Sub
    Public Sub ProzBarEnde()
        For i = 0 To 1000
            Application.DoEvents()
        Next

        Me.Close()

    End Sub


    Private Sub frmProzessbar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
