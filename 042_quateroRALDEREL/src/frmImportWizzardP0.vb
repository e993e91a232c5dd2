' First import step, where the user picks an Excel file. The forward button shows only while the
' first selected file exists, and moving on passes the whole selection to frmImportWizzardP1.
Imports Quatero.Basis.IxmeTo

Public Class frmImportWizzardP0
    Inherits evrovanBaseWizzardSubForm

    Public Overrides Function BezeichnungWizzardSchritt() As String
        Return "Auswahl der Exceldatei"
    End Function

    Public Overrides Function WeiterMöglich() As Boolean
        Dim mySelectedFiles = GewählteDatei.SelectedFiles
        If mySelectedFiles IsNot Nothing Then
            If mySelectedFiles.Count > 0 Then
                ' The collection is indexed from 1 here, and only the first entry is checked, so
                ' one missing file keeps forward hidden.
                Return UtilSystem.FileExist(CStr(mySelectedFiles.Item(1)))
            End If
        End If
        Return False
    End Function

    Public Overrides Function ZurückMöglich() As Boolean
        Return False
    End Function

    Public Overrides Function NextForm() As evrovanBaseWizzardSubForm
        Return New frmImportWizzardP1() With {.GewählteDateien = GewählteDatei.SelectedFiles}
    End Function

    Private Sub DateienGewählt(sender As Object, e As EventArgs)
        ParentWizzard.cmdWeiter.Visible = WeiterMöglich()
    End Sub

    Private Sub frmWizzardP0_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Hooking TextChanged re-checks cmdWeiter on every change to the file name, not only when
        ' the step loads.
        AddHandler GewählteDatei.FileName.TextChanged, AddressOf DateienGewählt
    End Sub

End Class
