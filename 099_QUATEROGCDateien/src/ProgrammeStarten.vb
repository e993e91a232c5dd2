' Keeps at most one shared FormManager. The first call creates it with the form, and later calls
' show forms through it. When its message loop exits, the field is cleared so a new one is
' created.
Imports Quatero.Basis.App
Imports Quatero.Basis.Forms

Public Class ProgrammeStarten
    Private Shared WithEvents frmManagerGCOnline As FormManager
    Private Shared Sub frmManagerArtikelDatanorm_MessageLoopExit() Handles frmManagerGCOnline.MessageLoopExit
        frmManagerGCOnline = Nothing
    End Sub

    Public Shared Sub OpenGCOnlineForm(ByVal frm As Form)
        If frmManagerGCOnline Is Nothing Then
            frmManagerGCOnline = New FormManager(frm)
        Else
            frmManagerGCOnline.ShowForm(frm)
        End If
    End Sub

End Class
