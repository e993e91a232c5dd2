''' <summary>
''' Dialog of the EvrovanButton designer: shows the images of a list and returns the key of the
''' one picked (double click or OK) in ImageKey.
''' </summary>
Public Class EvrovanButtonBildAuswahl
    Inherits Form

    Private WithEvents lstBilder As New ListView
    Private WithEvents cmdOK As New Button
    Private ReadOnly cmdAbbrechen As New Button

    Public Property ImageKey As String

    Public Sub New(ByVal Bilder As ImageList, ByVal AktuellerKey As String)
        Text = "Bild auswählen"
        Size = New Size(480, 400)
        StartPosition = FormStartPosition.CenterParent
        ImageKey = AktuellerKey

        lstBilder.LargeImageList = Bilder
        lstBilder.MultiSelect = False
        lstBilder.HideSelection = False
        lstBilder.Dock = DockStyle.Fill
        For Each Key As String In Bilder.Images.Keys
            Dim Eintrag As ListViewItem = lstBilder.Items.Add(Key, Key, Key)
            Eintrag.Selected = (Key = AktuellerKey)
        Next

        cmdOK.Text = "OK"
        cmdAbbrechen.Text = "Abbrechen"
        cmdAbbrechen.DialogResult = DialogResult.Cancel
        Dim Leiste As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 34}
        Leiste.Controls.AddRange({cmdAbbrechen, cmdOK})
        Controls.Add(lstBilder)
        Controls.Add(Leiste)
        AcceptButton = cmdOK
        CancelButton = cmdAbbrechen
    End Sub

    Private Sub Auswahl_Übernehmen(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click, lstBilder.ItemActivate
        If lstBilder.SelectedItems.Count = 0 Then Exit Sub
        ImageKey = lstBilder.SelectedItems(0).Name
        DialogResult = DialogResult.OK
    End Sub

End Class
