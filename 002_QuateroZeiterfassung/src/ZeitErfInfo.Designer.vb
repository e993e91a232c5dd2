<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfInfo
    Inherits Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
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
        Me.trvInfo = New System.Windows.Forms.TreeView()
        Me.imageList = New Quatero.Basis.Bilder(Me.components)
        Me.BWLoadSollIst = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'trvInfo
        '
        Me.trvInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvInfo.ImageIndex = 0
        Me.trvInfo.ImageList = Me.imageList.ImageListMenueImage
        Me.trvInfo.Location = New System.Drawing.Point(0, 0)
        Me.trvInfo.Name = "trvInfo"
        Me.trvInfo.SelectedImageIndex = 0
        Me.trvInfo.Size = New System.Drawing.Size(394, 562)
        Me.trvInfo.TabIndex = 0
        '
        'BWLoadSollIst
        '
        Me.BWLoadSollIst.WorkerSupportsCancellation = True
        '
        'ZeitErfInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 562)
        Me.Controls.Add(Me.trvInfo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ZeitErfInfo"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "ZeitErfInfo"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents trvInfo As System.Windows.Forms.TreeView
    Friend WithEvents imageList As Quatero.Basis.Bilder
    Friend WithEvents BWLoadSollIst As System.ComponentModel.BackgroundWorker
End Class
