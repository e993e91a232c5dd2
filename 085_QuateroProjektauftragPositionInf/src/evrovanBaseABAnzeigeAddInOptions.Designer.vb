Imports Quatero.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class evrovanBaseABAnzeigeAddInOptions
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.CB1 = New Quatero.Controls.EvrovanComboBox()
        Me.CB2 = New Quatero.Controls.EvrovanComboBox()
        Me.CB3 = New Quatero.Controls.EvrovanComboBox()
        Me.CB4 = New Quatero.Controls.EvrovanComboBox()
        Me.CB5 = New Quatero.Controls.EvrovanComboBox()
        Me.CB6 = New Quatero.Controls.EvrovanComboBox()
        Me.CB7 = New Quatero.Controls.EvrovanComboBox()
        Me.CB8 = New Quatero.Controls.EvrovanComboBox()
        Me.LIndexReihenfolge = New Quatero.Controls.evrovanLabel()
        Me.IndexReihenfolge = New Quatero.Controls.EvrovanTextBox()
        Me.cmdAlsGlobal = New Quatero.Controls.EvrovanButton()
        Me.cmdVonGlobal = New Quatero.Controls.EvrovanButton()
        Me.SuspendLayout()
        '
        'CB1
        '
        Me.CB1.DisplayMember = "Bez"
        Me.CB1.FormattingEnabled = True
        Me.CB1.Location = New System.Drawing.Point(198, 34)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(158, 21)
        Me.CB1.TabIndex = 10
        Me.CB1.ValueMember = "ID"
        Me.CB1.Visible = False
        '
        'CB2
        '
        Me.CB2.DisplayMember = "Bez"
        Me.CB2.FormattingEnabled = True
        Me.CB2.Location = New System.Drawing.Point(198, 61)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(158, 21)
        Me.CB2.TabIndex = 11
        Me.CB2.ValueMember = "ID"
        Me.CB2.Visible = False
        '
        'CB3
        '
        Me.CB3.DisplayMember = "Bez"
        Me.CB3.FormattingEnabled = True
        Me.CB3.Location = New System.Drawing.Point(198, 88)
        Me.CB3.Name = "CB3"
        Me.CB3.Size = New System.Drawing.Size(158, 21)
        Me.CB3.TabIndex = 12
        Me.CB3.ValueMember = "ID"
        Me.CB3.Visible = False
        '
        'CB4
        '
        Me.CB4.DisplayMember = "Bez"
        Me.CB4.FormattingEnabled = True
        Me.CB4.Location = New System.Drawing.Point(198, 115)
        Me.CB4.Name = "CB4"
        Me.CB4.Size = New System.Drawing.Size(158, 21)
        Me.CB4.TabIndex = 13
        Me.CB4.ValueMember = "ID"
        Me.CB4.Visible = False
        '
        'CB5
        '
        Me.CB5.DisplayMember = "Bez"
        Me.CB5.FormattingEnabled = True
        Me.CB5.Location = New System.Drawing.Point(198, 142)
        Me.CB5.Name = "CB5"
        Me.CB5.Size = New System.Drawing.Size(158, 21)
        Me.CB5.TabIndex = 14
        Me.CB5.ValueMember = "ID"
        Me.CB5.Visible = False
        '
        'CB6
        '
        Me.CB6.DisplayMember = "Bez"
        Me.CB6.FormattingEnabled = True
        Me.CB6.Location = New System.Drawing.Point(198, 169)
        Me.CB6.Name = "CB6"
        Me.CB6.Size = New System.Drawing.Size(158, 21)
        Me.CB6.TabIndex = 15
        Me.CB6.ValueMember = "ID"
        Me.CB6.Visible = False
        '
        'CB7
        '
        Me.CB7.DisplayMember = "Bez"
        Me.CB7.FormattingEnabled = True
        Me.CB7.Location = New System.Drawing.Point(198, 196)
        Me.CB7.Name = "CB7"
        Me.CB7.Size = New System.Drawing.Size(158, 21)
        Me.CB7.TabIndex = 16
        Me.CB7.ValueMember = "ID"
        Me.CB7.Visible = False
        '
        'CB8
        '
        Me.CB8.DisplayMember = "Bez"
        Me.CB8.FormattingEnabled = True
        Me.CB8.Location = New System.Drawing.Point(198, 223)
        Me.CB8.Name = "CB8"
        Me.CB8.Size = New System.Drawing.Size(158, 21)
        Me.CB8.TabIndex = 17
        Me.CB8.ValueMember = "ID"
        Me.CB8.Visible = False
        '
        'LIndexReihenfolge
        '
        Me.LIndexReihenfolge.AutoSize = True
        Me.LIndexReihenfolge.Location = New System.Drawing.Point(32, 11)
        Me.LIndexReihenfolge.Name = "LIndexReihenfolge"
        Me.LIndexReihenfolge.Size = New System.Drawing.Size(100, 13)
        Me.LIndexReihenfolge.EvrovanWährungAnzeigen = False
        Me.LIndexReihenfolge.TabIndex = 18
        Me.LIndexReihenfolge.Text = "Reihenfolgeposition"
        '
        'IndexReihenfolge
        '
        Me.IndexReihenfolge.Location = New System.Drawing.Point(155, 8)
        Me.IndexReihenfolge.Name = "IndexReihenfolge"
        Me.IndexReihenfolge.Size = New System.Drawing.Size(100, 20)
        Me.IndexReihenfolge.EvrovanDataBoundProzentBox = False
        Me.IndexReihenfolge.EvrovanFormatEnabled = False
        Me.IndexReihenfolge.EvrovanFormatString = "#0"
        Me.IndexReihenfolge.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.IndexReihenfolge.EvrovanOnFocusCursorOnTextEnd = False
        Me.IndexReihenfolge.EvrovanProzentAusgabeAktivieren = False
        Me.IndexReihenfolge.EvrovanProzentText = "0,00000"
        Me.IndexReihenfolge.TabIndex = 19
        '
        'cmdAlsGlobal
        '
        Me.cmdAlsGlobal.Location = New System.Drawing.Point(15, 259)
        Me.cmdAlsGlobal.Name = "cmdAlsGlobal"
        Me.cmdAlsGlobal.Size = New System.Drawing.Size(136, 29)
        Me.cmdAlsGlobal.EvrovanButtonSize = CType(0, Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption)
        Me.cmdAlsGlobal.EvrovanClickOnEnter = False
        Me.cmdAlsGlobal.EvrovanImageKey = Nothing
        Me.cmdAlsGlobal.TabIndex = 20
        Me.cmdAlsGlobal.Text = "Als Standard"
        Me.cmdAlsGlobal.UseVisualStyleBackColor = True
        '
        'cmdVonGlobal
        '
        Me.cmdVonGlobal.Location = New System.Drawing.Point(157, 259)
        Me.cmdVonGlobal.Name = "cmdVonGlobal"
        Me.cmdVonGlobal.Size = New System.Drawing.Size(136, 29)
        Me.cmdVonGlobal.EvrovanButtonSize = CType(0, Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption)
        Me.cmdVonGlobal.EvrovanClickOnEnter = False
        Me.cmdVonGlobal.EvrovanImageKey = Nothing
        Me.cmdVonGlobal.TabIndex = 21
        Me.cmdVonGlobal.Text = "Standard übernehmen"
        Me.cmdVonGlobal.UseVisualStyleBackColor = True
        '
        'evrovanBaseABAnzeigeAddInOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmdVonGlobal)
        Me.Controls.Add(Me.cmdAlsGlobal)
        Me.Controls.Add(Me.IndexReihenfolge)
        Me.Controls.Add(Me.LIndexReihenfolge)
        Me.Controls.Add(Me.CB8)
        Me.Controls.Add(Me.CB7)
        Me.Controls.Add(Me.CB6)
        Me.Controls.Add(Me.CB5)
        Me.Controls.Add(Me.CB4)
        Me.Controls.Add(Me.CB3)
        Me.Controls.Add(Me.CB2)
        Me.Controls.Add(Me.CB1)
        Me.Name = "evrovanBaseABAnzeigeAddInOptions"
        Me.Size = New System.Drawing.Size(416, 310)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CB1 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents CB2 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents CB3 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents CB4 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents CB5 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents CB6 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents CB7 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents CB8 As Quatero.Controls.EvrovanComboBox
    Friend WithEvents LIndexReihenfolge As Quatero.Controls.evrovanLabel
    Friend WithEvents IndexReihenfolge As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmdAlsGlobal As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdVonGlobal As Quatero.Controls.EvrovanButton

End Class
