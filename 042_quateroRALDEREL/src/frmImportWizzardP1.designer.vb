<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportWizzardP1
    Inherits quatero.RALDEREL.evrovanBaseWizzardSubForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportWizzardP1))
        Me.VorhandeneKapitel = New System.Windows.Forms.ListBox()
        Me.NeueKapitelNr = New System.Windows.Forms.NumericUpDown()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.strKapitelBezeichnung = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.SheetNameGewählt = New Quatero.Controls.EvrovanTextBox()
        Me.cmdGetSheet = New Quatero.Controls.EvrovanButton()
        Me.cmdUnterteilungen = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.Unterteilungen = New Quatero.Controls.EvrovanTextBox()
        CType(Me.NeueKapitelNr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VorhandeneKapitel
        '
        Me.VorhandeneKapitel.DisplayMember = "BEZ"
        Me.VorhandeneKapitel.Dock = System.Windows.Forms.DockStyle.Left
        Me.VorhandeneKapitel.FormattingEnabled = True
        Me.VorhandeneKapitel.Location = New System.Drawing.Point(0, 0)
        Me.VorhandeneKapitel.Name = "VorhandeneKapitel"
        Me.VorhandeneKapitel.Size = New System.Drawing.Size(234, 377)
        Me.VorhandeneKapitel.TabIndex = 0
        Me.VorhandeneKapitel.ValueMember = "KapitelID"
        '
        'NeueKapitelNr
        '
        Me.NeueKapitelNr.Location = New System.Drawing.Point(383, 150)
        Me.NeueKapitelNr.Name = "NeueKapitelNr"
        Me.NeueKapitelNr.Size = New System.Drawing.Size(105, 20)
        Me.NeueKapitelNr.TabIndex = 1
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(301, 152)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(76, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 2
        Me.EvrovanLabel1.Text = "Kapitelnummer"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'strKapitelBezeichnung
        '
        Me.strKapitelBezeichnung.Location = New System.Drawing.Point(383, 124)
        Me.strKapitelBezeichnung.Name = "strKapitelBezeichnung"
        Me.strKapitelBezeichnung.Size = New System.Drawing.Size(202, 20)
        Me.strKapitelBezeichnung.EvrovanDataBoundProzentBox = False
        Me.strKapitelBezeichnung.EvrovanFormatEnabled = False
        Me.strKapitelBezeichnung.EvrovanFormatString = "#,##0.00"
        Me.strKapitelBezeichnung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.strKapitelBezeichnung.EvrovanOnFocusCursorOnTextEnd = False
        Me.strKapitelBezeichnung.EvrovanProzentAusgabeAktivieren = False
        Me.strKapitelBezeichnung.EvrovanProzentText = "0,00000"
        Me.strKapitelBezeichnung.TabIndex = 5
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(277, 127)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(100, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 6
        Me.EvrovanLabel2.Text = "Kapitelbezeichnung"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(243, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(312, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Bitte wählen Sie das zu importierende Tabellenblatt"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(309, 64)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(68, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 9
        Me.EvrovanLabel3.Text = "Tabellenblatt"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SheetNameGewählt
        '
        Me.SheetNameGewählt.Location = New System.Drawing.Point(383, 62)
        Me.SheetNameGewählt.Name = "SheetNameGewählt"
        Me.SheetNameGewählt.Size = New System.Drawing.Size(170, 20)
        Me.SheetNameGewählt.EvrovanDataBoundProzentBox = False
        Me.SheetNameGewählt.EvrovanFormatEnabled = False
        Me.SheetNameGewählt.EvrovanFormatString = "#,##0.00"
        Me.SheetNameGewählt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.SheetNameGewählt.EvrovanOnFocusCursorOnTextEnd = False
        Me.SheetNameGewählt.EvrovanProzentAusgabeAktivieren = False
        Me.SheetNameGewählt.EvrovanProzentText = "0,00000"
        Me.SheetNameGewählt.TabIndex = 8
        '
        'cmdGetSheet
        '
        Me.cmdGetSheet.Image = CType(resources.GetObject("cmdGetSheet.Image"), System.Drawing.Image)
        Me.cmdGetSheet.Location = New System.Drawing.Point(557, 60)
        Me.cmdGetSheet.Name = "cmdGetSheet"
        Me.cmdGetSheet.Size = New System.Drawing.Size(26, 24)
        Me.cmdGetSheet.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdGetSheet.EvrovanClickOnEnter = False
        Me.cmdGetSheet.EvrovanImageKey = "Excel"
        Me.cmdGetSheet.TabIndex = 10
        Me.cmdGetSheet.Text = "<<<"
        Me.cmdGetSheet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGetSheet.UseVisualStyleBackColor = True
        '
        'cmdUnterteilungen
        '
        Me.cmdUnterteilungen.Image = CType(resources.GetObject("cmdUnterteilungen.Image"), System.Drawing.Image)
        Me.cmdUnterteilungen.Location = New System.Drawing.Point(557, 86)
        Me.cmdUnterteilungen.Name = "cmdUnterteilungen"
        Me.cmdUnterteilungen.Size = New System.Drawing.Size(26, 24)
        Me.cmdUnterteilungen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdUnterteilungen.EvrovanClickOnEnter = False
        Me.cmdUnterteilungen.EvrovanImageKey = "Excel"
        Me.cmdUnterteilungen.TabIndex = 13
        Me.cmdUnterteilungen.Tag = "Step2;"
        Me.cmdUnterteilungen.Text = "<<<"
        Me.cmdUnterteilungen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdUnterteilungen.UseVisualStyleBackColor = True
        Me.cmdUnterteilungen.Visible = False
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(247, 90)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(130, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 12
        Me.EvrovanLabel4.Tag = "Step2;"
        Me.EvrovanLabel4.Text = "Bauelementunterteilungen"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.EvrovanLabel4.Visible = False
        '
        'Unterteilungen
        '
        Me.Unterteilungen.Location = New System.Drawing.Point(383, 88)
        Me.Unterteilungen.Name = "Unterteilungen"
        Me.Unterteilungen.Size = New System.Drawing.Size(170, 20)
        Me.Unterteilungen.EvrovanDataBoundProzentBox = False
        Me.Unterteilungen.EvrovanFormatEnabled = False
        Me.Unterteilungen.EvrovanFormatString = "#,##0.00"
        Me.Unterteilungen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Unterteilungen.EvrovanOnFocusCursorOnTextEnd = False
        Me.Unterteilungen.EvrovanProzentAusgabeAktivieren = False
        Me.Unterteilungen.EvrovanProzentText = "0,00000"
        Me.Unterteilungen.TabIndex = 11
        Me.Unterteilungen.Tag = "Step2;"
        Me.Unterteilungen.Visible = False
        '
        'frmImportWizzardP1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 377)
        Me.Controls.Add(Me.cmdUnterteilungen)
        Me.Controls.Add(Me.EvrovanLabel4)
        Me.Controls.Add(Me.Unterteilungen)
        Me.Controls.Add(Me.cmdGetSheet)
        Me.Controls.Add(Me.EvrovanLabel3)
        Me.Controls.Add(Me.SheetNameGewählt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.strKapitelBezeichnung)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.NeueKapitelNr)
        Me.Controls.Add(Me.VorhandeneKapitel)
        Me.Name = "frmWizzardP1"
        Me.Text = "Form1"
        CType(Me.NeueKapitelNr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VorhandeneKapitel As System.Windows.Forms.ListBox
    Friend WithEvents NeueKapitelNr As System.Windows.Forms.NumericUpDown
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents strKapitelBezeichnung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents SheetNameGewählt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmdGetSheet As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdUnterteilungen As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents Unterteilungen As Quatero.Controls.EvrovanTextBox
End Class
