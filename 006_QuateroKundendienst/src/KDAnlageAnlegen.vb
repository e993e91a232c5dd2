' A small dialog for picking the equipment macro of a new installation. It fills a drop-down list
' with every macro when it is built. On OK it stores the selected macro in AuswahlKDMakro, and the
' button's DialogResult also closes the dialog, so a caller reads the property after ShowDialog.
Imports Quatero.Kundendienst.Allgemein

''' <summary>
''' Asks which equipment macro a new installation follows; AuswahlKDMakro holds the choice after
''' OK.
''' </summary>
Public Class KDAnlageAnlegen
    Inherits Quatero.Basis.Forms.EvrovanForm

    Friend WithEvents cmbMakro As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList, .DisplayMember = "Bezeichnung", .Name = "cmbMakro"}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK, .Name = "btnOK"}

    Public Property AuswahlKDMakro As KDMakroKopf

    Public Sub New()
        Text = "Anlage anlegen"
        Size = New Size(320, 110)
        Controls.Add(cmbMakro)
        Controls.Add(btnOK)
        AcceptButton = btnOK
        ' The list comes from the macro collection, and the DisplayMember set above shows each
        ' macro's Bezeichnung.
        cmbMakro.DataSource = KDMakroKopfProvider.GetMakrosKopfCollection().ToList()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' TryCast gives Nothing when the list is empty and nothing is selected.
        AuswahlKDMakro = TryCast(cmbMakro.SelectedItem, KDMakroKopf)
    End Sub

End Class
