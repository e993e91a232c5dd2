<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileSelectionMitPlatzhalterTextBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.cmdSelectFile = New System.Windows.Forms.Button()
        Me.FileName = New evrovanPlatzhalterRTFTextBox()
        Me.SuspendLayout()
        '
        'cmdSelectFile
        '
        Me.cmdSelectFile.Location = New System.Drawing.Point(199, 0)
        Me.cmdSelectFile.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSelectFile.Name = "cmdSelectFile"
        Me.cmdSelectFile.Size = New System.Drawing.Size(24, 23)
        Me.cmdSelectFile.TabIndex = 3
        Me.cmdSelectFile.Text = "..."
        Me.cmdSelectFile.UseVisualStyleBackColor = True
        '
        'FileName
        '
        Me.FileName.ASCIIMode = True
        Me.FileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FileName.DateinamenErzeugung = True
        Me.FileName.DatenProvider = Nothing
        Me.FileName.DetectUrls = False
        Me.FileName.EnableAutoDragDrop = True
        Me.FileName.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.FileName.Location = New System.Drawing.Point(6, 4)
        Me.FileName.Multiline = False
        Me.FileName.Name = "FileName"
        Me.FileName.Size = New System.Drawing.Size(193, 19)
        Me.FileName.TabIndex = 4
        Me.FileName.Text = ""
        Me.FileName.Variablen = Nothing
        Me.FileName.WordWrap = False
        '
        'FileSelectionMitPlatzhalterTextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FileName)
        Me.Controls.Add(Me.cmdSelectFile)
        Me.Name = "FileSelectionMitPlatzhalterTextBox"
        Me.Size = New System.Drawing.Size(228, 28)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSelectFile As System.Windows.Forms.Button
    Friend WithEvents FileName As evrovanPlatzhalterRTFTextBox
End Class
