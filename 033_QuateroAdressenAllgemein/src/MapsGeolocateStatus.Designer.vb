<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MapsGeolocateStatus
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Me.progBarStatus = New System.Windows.Forms.ProgressBar()
        Me.lblStatusInfo = New System.Windows.Forms.Label()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.SuspendLayout()
        '
        'progBarStatus
        '
        Me.progBarStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progBarStatus.Location = New System.Drawing.Point(12, 26)
        Me.progBarStatus.Name = "progBarStatus"
        Me.progBarStatus.Size = New System.Drawing.Size(404, 23)
        Me.progBarStatus.TabIndex = 0
        '
        'lblStatusInfo
        '
        Me.lblStatusInfo.AutoSize = True
        Me.lblStatusInfo.Location = New System.Drawing.Point(12, 9)
        Me.lblStatusInfo.Name = "lblStatusInfo"
        Me.lblStatusInfo.Size = New System.Drawing.Size(55, 13)
        Me.lblStatusInfo.TabIndex = 1
        Me.lblStatusInfo.Text = "StatusInfo"
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Location = New System.Drawing.Point(325, 65)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(91, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'MapsGeolocateStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 100)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.lblStatusInfo)
        Me.Controls.Add(Me.progBarStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MapsGeolocateStatus"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Koordinaten ermitteln"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents progBarStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatusInfo As System.Windows.Forms.Label
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton

End Class
