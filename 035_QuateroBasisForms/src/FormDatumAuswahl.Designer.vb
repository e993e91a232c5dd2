<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDatumAuswahl
    Inherits EvrovanForm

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
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.ctlTxtDatumEingabe = New Quatero.Controls.ctlDatumEingabe()
        Me.ctlKalender = New Quatero.Controls.EvrovanMonthCalendar()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(36, 238)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 23)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(137, 238)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(95, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.ctlTxtDatumEingabe)
        Me.EvrovanGroupBox1.Controls.Add(Me.ctlKalender)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(3, 4)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(229, 227)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 6
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Datum"
        '
        'ctlTxtDatumEingabe
        '
        Me.ctlTxtDatumEingabe.Location = New System.Drawing.Point(15, 21)
        Me.ctlTxtDatumEingabe.Name = "ctlTxtDatumEingabe"
        Me.ctlTxtDatumEingabe.Size = New System.Drawing.Size(200, 20)
        Me.ctlTxtDatumEingabe.EvrovanDatumEingabe = True
        Me.ctlTxtDatumEingabe.EvrovanUhrzeitEingabe = False
        Me.ctlTxtDatumEingabe.TabIndex = 0
        Me.ctlTxtDatumEingabe.Text = "14.05.2014"
        '
        'ctlKalender
        '
        Me.ctlKalender.DateChangedCallback = Nothing

        Me.ctlKalender.Location = New System.Drawing.Point(15, 49)
        Me.ctlKalender.MaxSelectionCount = 1
        Me.ctlKalender.Name = "ctlKalender"
        Me.ctlKalender.ShowTodayCircle = False
        Me.ctlKalender.ShowWeekNumbers = True
        Me.ctlKalender.TabIndex = 1

        '
        'FormDatumAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(236, 269)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDatumAuswahl"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Datum auswählen"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents ctlTxtDatumEingabe As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents ctlKalender As Quatero.Controls.EvrovanMonthCalendar

End Class
