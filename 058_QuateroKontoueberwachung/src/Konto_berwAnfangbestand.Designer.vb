<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KontoüberwAnfangbest
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblText = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblWährung = New System.Windows.Forms.Label
        Me.txtBetrag = New Quatero.Controls.EvrovanTextBox
        Me.btnOK = New Quatero.Controls.EvrovanButton
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(13, 13)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(320, 50)
        Me.lblText.TabIndex = 9
        Me.lblText.Text = "lblText"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Anfangsbestand"
        '
        'lblWährung
        '
        Me.lblWährung.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWährung.Location = New System.Drawing.Point(293, 77)
        Me.lblWährung.Name = "lblWährung"
        Me.lblWährung.Size = New System.Drawing.Size(48, 18)
        Me.lblWährung.TabIndex = 2
        Me.lblWährung.Text = "EUR"
        Me.lblWährung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBetrag
        '
        Me.txtBetrag.Location = New System.Drawing.Point(169, 78)
        Me.txtBetrag.Name = "txtBetrag"
        Me.txtBetrag.Size = New System.Drawing.Size(118, 20)
        Me.txtBetrag.EvrovanDataBoundProzentBox = False
        Me.txtBetrag.EvrovanFormatEnabled = True
        Me.txtBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetrag.EvrovanOnFocusTextSelected = False
        Me.txtBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetrag.EvrovanProzentText = "0,00000"
        Me.txtBetrag.TabIndex = 0
        Me.txtBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(258, 114)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'KontoüberwAnfangbest
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(344, 145)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtBetrag)
        Me.Controls.Add(Me.lblWährung)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KontoüberwAnfangbest"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Konto Anfgangsbestand"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWährung As System.Windows.Forms.Label
    Friend WithEvents txtBetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
End Class
