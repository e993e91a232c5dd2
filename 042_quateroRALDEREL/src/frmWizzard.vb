''' <summary>
''' Presents a wizard whose current page, an evrovanBaseWizzardSubForm, sits in SubForm, and offers
''' itself as a menu export entry through IExportInterface. The Zurück and Weiter buttons pass
''' clicks to the current page, and CheckZurückWeiterButtons lets buttons be shown again.
''' StartExport opens the form modally.
''' </summary>
Public Class frmWizzard
    Implements ImportInterface.IExportInterface

    Public Property objParentClass As ImportInterface.IInterface Implements ImportInterface.IExportInterface.objParentClass

    Public Property WizzardSubForm As evrovanBaseWizzardSubForm
        Get
            Return TryCast(SubForm.SubForm, evrovanBaseWizzardSubForm)
        End Get
        Set(ByVal value As evrovanBaseWizzardSubForm)
            value.ParentWizzard = Me
            SubForm.SubForm = value
            ' Zurück is hidden for every newly set page, and CheckZurückWeiterButtons can only
            ' make buttons visible, never hide them.
            cmdZurück.Visible = False
            cmdWeiter.Visible = value.WeiterMöglich()
        End Set
    End Property

    Private Sub cmdZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZurück.Click
        Dim frm As evrovanBaseWizzardSubForm = TryCast(SubForm.SubForm, evrovanBaseWizzardSubForm)
        If frm IsNot Nothing Then
            frm.ExecuteZurück()
        End If
    End Sub

    Private Sub cmdWeiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeiter.Click
        Dim frm As evrovanBaseWizzardSubForm = TryCast(SubForm.SubForm, evrovanBaseWizzardSubForm)
        If frm IsNot Nothing Then
            frm.ExecuteWeiter()
        End If
    End Sub

    Private Sub frmImportWizzard_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Gives Weiter a right margin equal to Zurück's left margin: with a panel width of 600,
        ' Zurück.Left of 12 and a Weiter width of 90, Weiter.Left becomes 498.
        cmdWeiter.Left = SplitContainer1.Panel2.Width - cmdZurück.Left - cmdWeiter.Width
    End Sub

    Public Sub CheckZurückWeiterButtons()
        Dim frm As evrovanBaseWizzardSubForm = TryCast(SubForm.SubForm, evrovanBaseWizzardSubForm)
        If frm IsNot Nothing Then

            If frm.WeiterMöglich() Then
                cmdWeiter.Visible = True
            End If

            If frm.ZurückMöglich() Then
                cmdZurück.Visible = True
            End If
        End If
    End Sub

    Public Function MenuBezeichnung() As String Implements ImportInterface.IExportInterface.MenuBezeichnung
        Return "quatero - Excel Export"
    End Function

    Public Function StartExport() As Boolean Implements ImportInterface.IExportInterface.StartExport
        ' The dialog result is discarded and True is always returned.
        ShowDialog()
        Return True
    End Function

End Class
