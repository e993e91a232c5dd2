' Informs the user about switching the time-tracking module and offers ways to act on it. A button
' can open the switchover settings, and the form closes itself once the stored module value reads
' "12". A link opens a PDF document.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports System.Windows.Forms
Imports Quatero.Controls


Public Class ZeitErfUmstellungInfo

    Private Sub cmdBuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuchen.Click
        Me.Close()
    End Sub

    Private Sub btnModulUmstellung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModulUmstellung.Click
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Zeiterfassung, "Modulumstellung", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
        ' "10" is the fallback when no value is stored. Only "12" closes the form; any other
        ' result leaves it open.
        If Vorgabe.GetVorgabewert("EvrovanModul_Zeiterfassung", "10") = "12" Then
            Me.Close()
        End If
    End Sub

    Private Sub llblPDF_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblPDF.LinkClicked
        ' Hands the address to the operating system, which opens it in the default handler.
        System.Diagnostics.Process.Start("https://www.hersteller.example/ZEUmstellung.pdf")
    End Sub
End Class
