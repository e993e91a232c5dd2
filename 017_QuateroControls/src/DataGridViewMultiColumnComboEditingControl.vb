Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>
''' Editing control of DataGridViewMultiColumnComboCell: the grid's combo box whose list shows the
''' fields of each entry (the columns of a row, or the properties of an object) side by side in the
''' widths of DropDownColumnsWidth; a width of 0 hides that field. Without widths, and in the box
''' itself, the entry's text is shown.
''' </summary>
Public Class DataGridViewMultiColumnComboEditingControl
    Inherits DataGridViewComboBoxEditingControl

    Public ownerCell As DataGridViewMultiColumnComboCell

    Public Property DropDownColumnsWidth As Integer()

    Public Sub New()
        MyBase.New()
        DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 AndAlso e.Index < Items.Count Then
            Dim Item As Object = Items(e.Index)
            Dim Format As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis
            Dim Felder As PropertyDescriptorCollection = Nothing
            If Item IsNot Nothing AndAlso Not (TypeOf Item Is String OrElse Item.GetType().IsValueType) Then Felder = TypeDescriptor.GetProperties(Item)

            If DropDownColumnsWidth Is Nothing OrElse Felder Is Nothing OrElse (e.State And DrawItemState.ComboBoxEdit) = DrawItemState.ComboBoxEdit Then
                TextRenderer.DrawText(e.Graphics, GetItemText(Item), e.Font, e.Bounds, e.ForeColor, Format)
            Else
                Dim Links As Integer = e.Bounds.Left
                For i As Integer = 0 To Math.Min(Felder.Count, DropDownColumnsWidth.Length) - 1
                    If DropDownColumnsWidth(i) > 0 Then
                        TextRenderer.DrawText(e.Graphics, Convert.ToString(Felder(i).GetValue(Item)), e.Font, New Rectangle(Links, e.Bounds.Top, DropDownColumnsWidth(i), e.Bounds.Height), e.ForeColor, Format)
                        Links += DropDownColumnsWidth(i)
                    End If
                Next
            End If
        End If
        e.DrawFocusRectangle()
        MyBase.OnDrawItem(e)
    End Sub

End Class
