<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class evrovanAsyncCommand
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(evrovanAsyncCommand))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnAbbruch = New System.Windows.Forms.Button
        Me.strInfoText = New System.Windows.Forms.Label
        Me.LaufBox = New System.Windows.Forms.PictureBox
        Me.PanelLaufBox = New System.Windows.Forms.Panel
        Me.TimerLaufBox = New System.Windows.Forms.Timer(Me.components)
        Me.LaufRechts = New System.Windows.Forms.PictureBox
        Me.LaufLinks = New System.Windows.Forms.PictureBox
        Me.strVerstricheneZeit = New System.Windows.Forms.Label
        Me.AnzeigeProzErledigt = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LaufBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLaufBox.SuspendLayout()
        CType(Me.LaufRechts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LaufLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(401, 304)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.UseWaitCursor = True
        '
        'btnAbbruch
        '
        Me.btnAbbruch.Location = New System.Drawing.Point(143, 238)
        Me.btnAbbruch.Name = "btnAbbruch"
        Me.btnAbbruch.Size = New System.Drawing.Size(117, 31)
        Me.btnAbbruch.TabIndex = 1
        Me.btnAbbruch.Text = "&Abbruch"
        Me.btnAbbruch.UseVisualStyleBackColor = True
        Me.btnAbbruch.UseWaitCursor = True
        '
        'strInfoText
        '
        Me.strInfoText.AutoSize = True
        Me.strInfoText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.strInfoText.Location = New System.Drawing.Point(30, 80)
        Me.strInfoText.Name = "strInfoText"
        Me.strInfoText.Size = New System.Drawing.Size(57, 16)
        Me.strInfoText.TabIndex = 2
        Me.strInfoText.Text = "Info Text"
        Me.strInfoText.UseMnemonic = False
        Me.strInfoText.UseWaitCursor = True
        '
        'LaufBox
        '
        Me.LaufBox.Image = CType(resources.GetObject("LaufBox.Image"), System.Drawing.Image)
        Me.LaufBox.Location = New System.Drawing.Point(0, -1)
        Me.LaufBox.Name = "LaufBox"
        Me.LaufBox.Size = New System.Drawing.Size(50, 20)
        Me.LaufBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LaufBox.TabIndex = 3
        Me.LaufBox.TabStop = False
        Me.LaufBox.UseWaitCursor = True
        '
        'PanelLaufBox
        '
        Me.PanelLaufBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLaufBox.Controls.Add(Me.LaufBox)
        Me.PanelLaufBox.Location = New System.Drawing.Point(26, 160)
        Me.PanelLaufBox.Name = "PanelLaufBox"
        Me.PanelLaufBox.Size = New System.Drawing.Size(350, 21)
        Me.PanelLaufBox.TabIndex = 4
        Me.PanelLaufBox.UseWaitCursor = True
        '
        'TimerLaufBox
        '
        Me.TimerLaufBox.Enabled = True
        Me.TimerLaufBox.Interval = 50
        '
        'LaufRechts
        '
        Me.LaufRechts.Image = CType(resources.GetObject("LaufRechts.Image"), System.Drawing.Image)
        Me.LaufRechts.Location = New System.Drawing.Point(27, 215)
        Me.LaufRechts.Name = "LaufRechts"
        Me.LaufRechts.Size = New System.Drawing.Size(50, 20)
        Me.LaufRechts.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LaufRechts.TabIndex = 6
        Me.LaufRechts.TabStop = False
        Me.LaufRechts.UseWaitCursor = True
        '
        'LaufLinks
        '
        Me.LaufLinks.Image = CType(resources.GetObject("LaufLinks.Image"), System.Drawing.Image)
        Me.LaufLinks.Location = New System.Drawing.Point(26, 238)
        Me.LaufLinks.Name = "LaufLinks"
        Me.LaufLinks.Size = New System.Drawing.Size(50, 20)
        Me.LaufLinks.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LaufLinks.TabIndex = 7
        Me.LaufLinks.TabStop = False
        Me.LaufLinks.UseWaitCursor = True
        '
        'strVerstricheneZeit
        '
        Me.strVerstricheneZeit.AutoSize = True
        Me.strVerstricheneZeit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.strVerstricheneZeit.Location = New System.Drawing.Point(172, 184)
        Me.strVerstricheneZeit.Name = "strVerstricheneZeit"
        Me.strVerstricheneZeit.Size = New System.Drawing.Size(58, 16)
        Me.strVerstricheneZeit.TabIndex = 9
        Me.strVerstricheneZeit.Text = "00:00:00"
        Me.strVerstricheneZeit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.strVerstricheneZeit.UseWaitCursor = True
        '
        'AnzeigeProzErledigt
        '
        Me.AnzeigeProzErledigt.AutoSize = True
        Me.AnzeigeProzErledigt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnzeigeProzErledigt.Location = New System.Drawing.Point(171, 215)
        Me.AnzeigeProzErledigt.Name = "AnzeigeProzErledigt"
        Me.AnzeigeProzErledigt.Size = New System.Drawing.Size(58, 16)
        Me.AnzeigeProzErledigt.TabIndex = 10
        Me.AnzeigeProzErledigt.Text = "00:00:00"
        Me.AnzeigeProzErledigt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnzeigeProzErledigt.UseWaitCursor = True
        Me.AnzeigeProzErledigt.Visible = False
        '
        'evrovanAsyncCommand
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 304)
        Me.ControlBox = False
        Me.Controls.Add(Me.AnzeigeProzErledigt)
        Me.Controls.Add(Me.strVerstricheneZeit)
        Me.Controls.Add(Me.LaufLinks)
        Me.Controls.Add(Me.LaufRechts)
        Me.Controls.Add(Me.PanelLaufBox)
        Me.Controls.Add(Me.strInfoText)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "evrovanAsyncCommand"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.UseWaitCursor = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LaufBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLaufBox.ResumeLayout(False)
        Me.PanelLaufBox.PerformLayout()
        CType(Me.LaufRechts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LaufLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAbbruch As System.Windows.Forms.Button
    Friend WithEvents strInfoText As System.Windows.Forms.Label
    Friend WithEvents LaufBox As System.Windows.Forms.PictureBox
    Friend WithEvents PanelLaufBox As System.Windows.Forms.Panel
    Friend WithEvents TimerLaufBox As System.Windows.Forms.Timer
    Friend WithEvents LaufRechts As System.Windows.Forms.PictureBox
    Friend WithEvents LaufLinks As System.Windows.Forms.PictureBox
    Friend WithEvents strVerstricheneZeit As System.Windows.Forms.Label
    Friend WithEvents AnzeigeProzErledigt As System.Windows.Forms.Label

End Class
