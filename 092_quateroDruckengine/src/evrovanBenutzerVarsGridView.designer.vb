<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class evrovanBenutzerVarsGridView
    Inherits System.Windows.Forms.DataGridView

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.   
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        VarName = New DataGridViewTextBoxColumn
        VarName.Width = 150
        VarTyp = New DataGridViewComboBoxColumn
        VarWert = New DataGridViewTextBoxColumn
        VarWert.Width = 200
        Me.Columns.AddRange(New DataGridViewColumn() {VarName, VarTyp, VarWert})
        Me.VarName.HeaderText = "Variablenname"
        Me.VarName.Name = "Name"
        Me.VarTyp.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        Me.VarTyp.HeaderText = "Typ"
        Me.VarTyp.Items.AddRange(New Object() {"Zahl", "Text", "Ja/Nein"})
        Me.VarTyp.Name = "Typ"
        Me.VarWert.HeaderText = "Wert"
        Me.VarWert.Name = "Wert"
    End Sub

    Friend WithEvents VarName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VarTyp As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents VarWert As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
