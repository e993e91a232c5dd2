Imports Quatero.Basis.Forms

''' <summary>
''' Asks what a copy of an article takes along (ArtikelKopieAuswahlOption), starting from the
''' locally saved choice; OK saves the choice as the new default.
''' </summary>
Public Class ArtikelKopieAuswahl
    Inherits EvrovanForm

    Private ReadOnly chkImportBlockierungen As New CheckBox With {.Text = "Import-Blockierungen kopieren", .AutoSize = True, .Location = New Point(12, 12)}

    Public Sub New()
        Text = "Artikel kopieren"
        ClientSize = New Size(280, 80)
        AuswahlOption.LoadLocalDefaultOptionen()
        chkImportBlockierungen.Checked = AuswahlOption.CopyArtikelImportBlockierungen
        Dim btnOK As New Button With {.Text = "Kopieren", .Location = New Point(12, 45), .DialogResult = DialogResult.OK}
        Dim btnAbbrechen As New Button With {.Text = "Abbrechen", .Location = New Point(100, 45), .DialogResult = DialogResult.Cancel}
        AddHandler btnOK.Click, Sub()
                                    AuswahlOption.CopyArtikelImportBlockierungen = chkImportBlockierungen.Checked
                                    AuswahlOption.SaveLocalDefaultOptionen()
                                End Sub
        Controls.AddRange({chkImportBlockierungen, btnOK, btnAbbrechen})
        AcceptButton = btnOK
        CancelButton = btnAbbrechen
    End Sub

    Public ReadOnly Property AuswahlOption As New ArtikelKopieAuswahlOption

End Class
