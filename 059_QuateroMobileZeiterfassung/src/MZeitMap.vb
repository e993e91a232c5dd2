Public Class MZeitMap

    Public Property GPS As String
    Public Property Adresse As String

    Private Sub MZeitMap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        'GPS-Position wird mit einem blauen Punkt "A" gekennzeichnet und
        'die Adresse wird mit einem grünen Punkt "B" gekennzeichnet
        Dim url As New Uri("http://maps.google.com/maps/api/staticmap?size=600x600&markers=color:blue|label:A|" & GPS & "&markers=color:green|label:B|" & Adresse & "&sensor=false")
        MZeitBrowser.Url = url
    End Sub
End Class
