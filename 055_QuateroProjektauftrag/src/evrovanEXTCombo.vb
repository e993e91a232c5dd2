Imports System.Windows.Forms

''' <summary>
''' Combo box whose drop-down shows a control of this part (IEvrovanUserCtrlCombo, e.g. the status
''' tree). The just-in-time combo of Quatero.Controls hosts it in its drop-down; the control closes
''' the drop-down through its CloseComboBoxDelegate, and when it is hidden the combo shows the
''' control's display text.
''' </summary>
Public Class evrovanEXTCombo
    Inherits Quatero.Controls.EvrovanComboBoxJustInTime

    Private objUserCtrl As IEvrovanUserCtrlCombo

    Public Overloads Sub AddControl(ByVal AChildControl As IEvrovanUserCtrlCombo)
        objUserCtrl = AChildControl
        AChildControl.SetDesignUserInterface()
        AChildControl.CloseComboBoxDelegate = AddressOf CloseDropDown
        AddHandler DirectCast(AChildControl, Control).VisibleChanged, AddressOf UserCtrl_VisibleChanged
        MyBase.AddControl(AChildControl)
    End Sub

    Private Sub CloseDropDown()
        Dim DropDown = TryCast(DirectCast(objUserCtrl, Control).Parent, ToolStripDropDown)
        If DropDown IsNot Nothing Then DropDown.Close()
    End Sub

    Private Sub UserCtrl_VisibleChanged(sender As Object, e As EventArgs)
        If Not DirectCast(sender, Control).Visible Then Me.Text = objUserCtrl.GetDisplayText
    End Sub

End Class
