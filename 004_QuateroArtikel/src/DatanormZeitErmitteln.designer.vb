Imports Quatero.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatanormZeitErmitteln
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
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbxBenötigt = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbxStop = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxStart = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbxTestDatei = New Quatero.Controls.EvrovanTextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.btnTestStart = New Quatero.Controls.EvrovanButton()
        Me.grdVergleichsRechner = New Quatero.Controls.EvrovanDataGridView()
        Me.grpVergleichsrechner = New Quatero.Controls.EvrovanGroupBox()
        Me.Rechner = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Durchschnittlich = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Zeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Datum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RechnerID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dateigröße = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.grdVergleichsRechner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVergleichsrechner.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.Label5)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label4)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxBenötigt)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxStop)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxStart)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxTestDatei)
        Me.EvrovanGroupBox1.Controls.Add(Me.ShapeContainer1)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(21, 21)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(475, 147)
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Testdaten"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(163, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Tag = "Startzeit;"
        Me.Label5.Text = "Sekunden"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(31, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Tag = "Startzeit;"
        Me.Label4.Text = "Dauer"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxBenötigt
        '
        Me.tbxBenötigt.Location = New System.Drawing.Point(78, 121)
        Me.tbxBenötigt.Name = "tbxBenötigt"
        Me.tbxBenötigt.Size = New System.Drawing.Size(79, 20)
        Me.tbxBenötigt.EvrovanDataBoundProzentBox = False
        Me.tbxBenötigt.EvrovanFormatEnabled = False
        Me.tbxBenötigt.EvrovanFormatString = "#,##0.00"
        Me.tbxBenötigt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxBenötigt.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxBenötigt.EvrovanProzentAusgabeAktivieren = False
        Me.tbxBenötigt.EvrovanProzentText = "0,00000"
        Me.tbxBenötigt.TabIndex = 7
        Me.tbxBenötigt.Tag = "Startzeit;"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(35, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Tag = "Startzeit;"
        Me.Label3.Text = "Ende"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxStop
        '
        Me.tbxStop.Location = New System.Drawing.Point(78, 84)
        Me.tbxStop.Name = "tbxStop"
        Me.tbxStop.Size = New System.Drawing.Size(150, 20)
        Me.tbxStop.EvrovanDataBoundProzentBox = False
        Me.tbxStop.EvrovanFormatEnabled = False
        Me.tbxStop.EvrovanFormatString = "#,##0.00"
        Me.tbxStop.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxStop.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStop.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStop.EvrovanProzentText = "0,00000"
        Me.tbxStop.TabIndex = 5
        Me.tbxStop.Tag = "Startzeit;"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Tag = "Startzeit;"
        Me.Label2.Text = "Anfang"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxStart
        '
        Me.tbxStart.Location = New System.Drawing.Point(78, 58)
        Me.tbxStart.Name = "tbxStart"
        Me.tbxStart.Size = New System.Drawing.Size(150, 20)
        Me.tbxStart.EvrovanDataBoundProzentBox = False
        Me.tbxStart.EvrovanFormatEnabled = False
        Me.tbxStart.EvrovanFormatString = "#,##0.00"
        Me.tbxStart.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxStart.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStart.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStart.EvrovanProzentText = "0,00000"
        Me.tbxStart.TabIndex = 3
        Me.tbxStart.Tag = "Startzeit;"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Testdatei"
        '
        'tbxTestDatei
        '
        Me.tbxTestDatei.Location = New System.Drawing.Point(78, 28)
        Me.tbxTestDatei.Name = "tbxTestDatei"
        Me.tbxTestDatei.Size = New System.Drawing.Size(380, 20)
        Me.tbxTestDatei.EvrovanDataBoundProzentBox = False
        Me.tbxTestDatei.EvrovanFormatEnabled = False
        Me.tbxTestDatei.EvrovanFormatString = "#,##0.00"
        Me.tbxTestDatei.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxTestDatei.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxTestDatei.EvrovanProzentAusgabeAktivieren = False
        Me.tbxTestDatei.EvrovanProzentText = "0,00000"
        Me.tbxTestDatei.TabIndex = 0
        Me.tbxTestDatei.Text = "C:\datanorm\EvrovanDataTest.001"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(469, 128)
        Me.ShapeContainer1.TabIndex = 10
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.Tag = "Startzeit;"
        Me.LineShape1.X1 = 26
        Me.LineShape1.X2 = 224
        Me.LineShape1.Y1 = 97
        Me.LineShape1.Y2 = 97
        '
        'btnTestStart
        '
        Me.btnTestStart.Location = New System.Drawing.Point(21, 184)
        Me.btnTestStart.Name = "btnTestStart"
        Me.btnTestStart.Size = New System.Drawing.Size(405, 67)
        Me.btnTestStart.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnTestStart.EvrovanClickOnEnter = False
        Me.btnTestStart.EvrovanImageKey = Nothing
        Me.btnTestStart.TabIndex = 2
        Me.btnTestStart.Text = "Test starten"
        Me.btnTestStart.UseVisualStyleBackColor = True
        '
        'grdVergleichsRechner
        '
        Me.grdVergleichsRechner.AllowUserToAddRows = False
        Me.grdVergleichsRechner.AllowUserToDeleteRows = False
        Me.grdVergleichsRechner.AllowUserToResizeRows = False
        Me.grdVergleichsRechner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdVergleichsRechner.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVergleichsRechner.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Rechner, Me.Durchschnittlich, Me.Zeit, Me.Datum, Me.RechnerID, Me.Dateigröße})
        Me.grdVergleichsRechner.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdVergleichsRechner.Location = New System.Drawing.Point(6, 28)
        Me.grdVergleichsRechner.Name = "grdVergleichsRechner"
        Me.grdVergleichsRechner.RowHeadersVisible = False
        Me.grdVergleichsRechner.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVergleichsRechner.ShowCellToolTips = False
        Me.grdVergleichsRechner.Size = New System.Drawing.Size(363, 194)
        Me.grdVergleichsRechner.EvrovanDGVColsNotInvisible = Nothing
        Me.grdVergleichsRechner.EvrovanDGVEditColumns = Nothing
        Me.grdVergleichsRechner.EvrovanDGVRegistryKey = "EvrovanForm_DataZeitTest"
        Me.grdVergleichsRechner.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdVergleichsRechner.EvrovanDGVStyle = True
        Me.grdVergleichsRechner.TabIndex = 1
        '
        'grpVergleichsrechner
        '
        Me.grpVergleichsrechner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpVergleichsrechner.Controls.Add(Me.grdVergleichsRechner)
        Me.grpVergleichsrechner.Location = New System.Drawing.Point(502, 21)
        Me.grpVergleichsrechner.Name = "grpVergleichsrechner"
        Me.grpVergleichsrechner.Size = New System.Drawing.Size(375, 230)
        Me.grpVergleichsrechner.TabIndex = 2
        Me.grpVergleichsrechner.TabStop = False
        Me.grpVergleichsrechner.Text = "Andere Systeme im Vergleich"
        '
        'Rechner
        '
        Me.Rechner.DataPropertyName = "Rechner"
        Me.Rechner.FillWeight = 250.0!
        Me.Rechner.HeaderText = "Rechner"
        Me.Rechner.Name = "Rechner"
        Me.Rechner.Width = 250
        '
        'Durchschnittlich
        '
        Me.Durchschnittlich.DataPropertyName = "Durchschnittlich"
        Me.Durchschnittlich.HeaderText = "Schnitt(B/Sek)"
        Me.Durchschnittlich.Name = "Durchschnittlich"
        '
        'Zeit
        '
        Me.Zeit.DataPropertyName = "Zeit"
        Me.Zeit.HeaderText = "Zeit(Sekunden)"
        Me.Zeit.Name = "Zeit"
        Me.Zeit.Visible = False
        '
        'Datum
        '
        Me.Datum.DataPropertyName = "Datum"
        Me.Datum.HeaderText = "Datum"
        Me.Datum.Name = "Datum"
        Me.Datum.Visible = False
        '
        'RechnerID
        '
        Me.RechnerID.DataPropertyName = "RechnerID"
        Me.RechnerID.HeaderText = "RechnerID"
        Me.RechnerID.Name = "RechnerID"
        Me.RechnerID.Visible = False
        '
        'Dateigröße
        '
        Me.Dateigröße.DataPropertyName = "Dateigröße"
        Me.Dateigröße.HeaderText = "Dateigröße"
        Me.Dateigröße.Name = "Dateigröße"
        Me.Dateigröße.Visible = False
        '
        'DatanormZeitErmitteln
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(915, 285)
        Me.Controls.Add(Me.grpVergleichsrechner)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.btnTestStart)
        Me.Name = "DatanormZeitErmitteln"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        CType(Me.grdVergleichsRechner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVergleichsrechner.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As EvrovanGroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents tbxBenötigt As EvrovanTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tbxStop As EvrovanTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tbxStart As EvrovanTextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tbxTestDatei As EvrovanTextBox
    Friend WithEvents btnTestStart As EvrovanButton
    Friend WithEvents grdVergleichsRechner As EvrovanDataGridView
    Friend WithEvents grpVergleichsrechner As EvrovanGroupBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Rechner As DataGridViewTextBoxColumn
    Friend WithEvents Durchschnittlich As DataGridViewTextBoxColumn
    Friend WithEvents Zeit As DataGridViewTextBoxColumn
    Friend WithEvents Datum As DataGridViewTextBoxColumn
    Friend WithEvents RechnerID As DataGridViewTextBoxColumn
    Friend WithEvents Dateigröße As DataGridViewTextBoxColumn
End Class
