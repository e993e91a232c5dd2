''' <summary>Opens the other programs an address is handed to (the short letter program).</summary>
Public Class AdrAufrufe

    Public Shared Sub OpenBriefProgramm(ByVal nAdr As Adresse)
        Dim frm As New Quatero.Textverarbeitung.KurzBrief.frmKurzBriefMain(nAdr.Nummer, nAdr.Gruppe)
        frm.Show()
    End Sub

End Class
