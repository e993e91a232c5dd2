''' <summary>Opens the other programs an address is handed to (the letter program).</summary>
Public Class AdrAufrufe

    ''' <summary>Opens a short letter to the address.</summary>
    Public Shared Sub OpenBriefProgramm(ByVal nAdr As Adresse)
        Dim frm As New BelleTra.Textverarbeitung.KurzBrief.frmKurzBriefMain(nAdr.Nummer, nAdr.Gruppe)
        frm.Show()
    End Sub

End Class
