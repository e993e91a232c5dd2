<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EvrovanWebBrowserCtrl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EvrovanWebBrowserCtrl))
        Me.ctrlEvrovanWebBrowser = New Quatero.Controls.EvrovanWebBrowser()
        Me.btnEvrovan = New Quatero.Controls.EvrovanButton()
        Me.btnRechts = New Quatero.Controls.EvrovanButton()
        Me.btnZurück = New Quatero.Controls.EvrovanButton()
        Me.tbxUrl = New Quatero.Controls.EvrovanTextBox()
        Me.SuspendLayout()
        '
        'ctrlEvrovanWebBrowser
        '
        Me.ctrlEvrovanWebBrowser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ctrlEvrovanWebBrowser.Location = New System.Drawing.Point(14, 52)
        Me.ctrlEvrovanWebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.ctrlEvrovanWebBrowser.Name = "ctrlEvrovanWebBrowser"
        Me.ctrlEvrovanWebBrowser.Size = New System.Drawing.Size(609, 395)
        Me.ctrlEvrovanWebBrowser.TabIndex = 0
        '
        'btnEvrovan
        '
        Me.btnEvrovan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEvrovan.Image = CType(resources.GetObject("btnEvrovan.Image"), System.Drawing.Image)
        Me.btnEvrovan.Location = New System.Drawing.Point(597, 17)
        Me.btnEvrovan.Name = "btnEvrovan"
        Me.btnEvrovan.Size = New System.Drawing.Size(26, 24)
        Me.btnEvrovan.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnEvrovan.EvrovanClickOnEnter = False
        Me.btnEvrovan.EvrovanImageKey = "EvrovanIcon"
        Me.btnEvrovan.TabIndex = 8
        Me.btnEvrovan.UseVisualStyleBackColor = True
        '
        'btnRechts
        '
        Me.btnRechts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRechts.Image = CType(resources.GetObject("btnRechts.Image"), System.Drawing.Image)
        Me.btnRechts.Location = New System.Drawing.Point(505, 17)
        Me.btnRechts.Name = "btnRechts"
        Me.btnRechts.Size = New System.Drawing.Size(26, 24)
        Me.btnRechts.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnRechts.EvrovanClickOnEnter = False
        Me.btnRechts.EvrovanImageKey = "PfeilRechts"
        Me.btnRechts.TabIndex = 7
        Me.btnRechts.UseVisualStyleBackColor = True
        '
        'btnZurück
        '
        Me.btnZurück.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZurück.Image = CType(resources.GetObject("btnZurück.Image"), System.Drawing.Image)
        Me.btnZurück.Location = New System.Drawing.Point(473, 17)
        Me.btnZurück.Name = "btnZurück"
        Me.btnZurück.Size = New System.Drawing.Size(26, 24)
        Me.btnZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnZurück.EvrovanClickOnEnter = False
        Me.btnZurück.EvrovanImageKey = "PfeilLinks"
        Me.btnZurück.TabIndex = 6
        Me.btnZurück.UseVisualStyleBackColor = True
        '
        'tbxUrl
        '
        Me.tbxUrl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxUrl.Location = New System.Drawing.Point(14, 17)
        Me.tbxUrl.Name = "tbxUrl"
        Me.tbxUrl.Size = New System.Drawing.Size(453, 20)
        Me.tbxUrl.EvrovanDataBoundProzentBox = False
        Me.tbxUrl.EvrovanFormatEnabled = False
        Me.tbxUrl.EvrovanFormatString = "#,##0.00"
        Me.tbxUrl.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxUrl.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxUrl.TabIndex = 5
        '
        'EvrovanWebBrowserCtrl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnEvrovan)
        Me.Controls.Add(Me.btnRechts)
        Me.Controls.Add(Me.btnZurück)
        Me.Controls.Add(Me.tbxUrl)
        Me.Controls.Add(Me.ctrlEvrovanWebBrowser)
        Me.Name = "EvrovanWebBrowserCtrl"
        Me.Size = New System.Drawing.Size(628, 450)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ctrlEvrovanWebBrowser As Quatero.Controls.EvrovanWebBrowser
    Friend WithEvents btnEvrovan As Quatero.Controls.EvrovanButton
    Friend WithEvents btnRechts As Quatero.Controls.EvrovanButton
    Friend WithEvents btnZurück As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxUrl As Quatero.Controls.EvrovanTextBox

End Class
