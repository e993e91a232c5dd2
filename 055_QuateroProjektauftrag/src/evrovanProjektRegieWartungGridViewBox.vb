''' <summary>
''' Grid cell whose editor is the search combo and whose value is a string. When editing starts, the
''' cell fills the editor's text from its Value, or from DefaultNewRowValue when Value is Nothing
''' (the new-row case). It also sets the editor's height to match the row's height.
''' </summary>
Public Class evrovanProjektRegieWartungGridViewBox
    Inherits System.Windows.Forms.DataGridViewTextBoxCell


    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, _
                                                  ByVal initialFormattedValue As Object, _
                                                  ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle)

        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim CV As evrovanGridViewProjektRegieWartungSucheingabe = CType(Me.DataGridView.EditingControl, evrovanGridViewProjektRegieWartungSucheingabe)
        If Me.Value Is Nothing Then
            CV.Text = CType(Me.DefaultNewRowValue, String)
        Else
            CV.Text = CType(Me.Value, String)
        End If
        CV.Height = Me.DataGridView.Rows(Me.RowIndex).Height
    End Sub


    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Return GetType(evrovanGridViewProjektRegieWartungSucheingabe)
        End Get
    End Property

    Public Overrides ReadOnly Property ValueType() As System.Type
        Get
            Return GetType(System.String)
        End Get
    End Property
End Class
