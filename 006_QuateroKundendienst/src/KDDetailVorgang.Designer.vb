<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDDetailVorgang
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDDetailVorgang))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.bsPositionen = New System.Windows.Forms.BindingSource(Me.components)
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.txtArbPLZOrt = New Quatero.Controls.EvrovanTextBox
        Me.txtArbStrasse = New Quatero.Controls.EvrovanTextBox
        Me.txtArbName3 = New Quatero.Controls.EvrovanTextBox
        Me.txtArbName2 = New Quatero.Controls.EvrovanTextBox
        Me.txtArbName1 = New Quatero.Controls.EvrovanTextBox
        Me.txtArbNummer = New Quatero.Controls.EvrovanTextBox
        Me.lblArbNummer = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblArbLandPLZOrt = New System.Windows.Forms.Label
        Me.lblArbStrasse = New System.Windows.Forms.Label
        Me.lblArbName3 = New System.Windows.Forms.Label
        Me.lblArbName2 = New System.Windows.Forms.Label
        Me.lblArbName1 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox
        Me.txtPLZOrt = New Quatero.Controls.EvrovanTextBox
        Me.txtStrasse = New Quatero.Controls.EvrovanTextBox
        Me.txtName3 = New Quatero.Controls.EvrovanTextBox
        Me.txtName2 = New Quatero.Controls.EvrovanTextBox
        Me.txtName1 = New Quatero.Controls.EvrovanTextBox
        Me.txtAdrNummer = New Quatero.Controls.EvrovanTextBox
        Me.lblNummer = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblLandPLZOrt = New System.Windows.Forms.Label
        Me.lblStrasse = New System.Windows.Forms.Label
        Me.lblName3 = New System.Windows.Forms.Label
        Me.lblName2 = New System.Windows.Forms.Label
        Me.lblName1 = New System.Windows.Forms.Label
        Me.LabelName3 = New System.Windows.Forms.Label
        Me.LabelPLZOrt = New System.Windows.Forms.Label
        Me.LabelStraße = New System.Windows.Forms.Label
        Me.LabelName2 = New System.Windows.Forms.Label
        Me.LabelName1 = New System.Windows.Forms.Label
        Me.bsTermine = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsKopf = New System.Windows.Forms.BindingSource(Me.components)
        Me.KdDetailVorgänge_Splitter2 = New Quatero.Controls.EvrovanSplitContainer
        Me.grpTermine = New Quatero.Controls.EvrovanGroupBox
        Me.lblTerminLfdNr = New System.Windows.Forms.Label
        Me.bNavTermine = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.lblTerminLfdNrAnzeige = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.txtArt = New Quatero.Controls.EvrovanTextBox
        Me.txtErteiltAm = New Quatero.Controls.EvrovanTextBox
        Me.txtErteiltWie = New Quatero.Controls.EvrovanTextBox
        Me.txtErteiltDurch = New Quatero.Controls.EvrovanTextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtDurchzuführende = New Quatero.Controls.EvrovanTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDurchgeführte = New Quatero.Controls.EvrovanTextBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.txtMonteur = New Quatero.Controls.EvrovanTextBox
        Me.txtTermin = New Quatero.Controls.EvrovanTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTerminDauer = New Quatero.Controls.EvrovanTextBox
        Me.txtTerminZeit = New Quatero.Controls.EvrovanTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.bNavPositionen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.lblGesamtBrutto = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.lblGesamtNetto = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.grdPositionen = New Quatero.Controls.EvrovanDataGridView
        Me.btnVorgangAnzeigen = New Quatero.Controls.EvrovanButton
        Me.KdHeaderLabel1 = New Quatero.Kundendienst.KDHeaderLabel
        Me.btnDatenBilder = New Quatero.Controls.EvrovanButton
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        CType(Me.bsTermine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsKopf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KdDetailVorgänge_Splitter2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KdDetailVorgänge_Splitter2.Panel1.SuspendLayout()
        Me.KdDetailVorgänge_Splitter2.Panel2.SuspendLayout()
        Me.KdDetailVorgänge_Splitter2.SuspendLayout()
        Me.grpTermine.SuspendLayout()
        CType(Me.bNavTermine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavTermine.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPositionen.SuspendLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bsPositionen
        '
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.EvrovanGroupBox1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.EvrovanGroupBox3, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(7, 33)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(746, 186)
        Me.TableLayoutPanel2.TabIndex = 44
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtArbPLZOrt)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtArbStrasse)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtArbName3)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtArbName2)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtArbName1)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtArbNummer)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblArbNummer)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label4)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblArbLandPLZOrt)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblArbStrasse)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblArbName3)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblArbName2)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblArbName1)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label12)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label13)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label14)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label16)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label17)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(376, 3)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(367, 180)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 9
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Arbeitsstelle"
        '
        'txtArbPLZOrt
        '
        Me.txtArbPLZOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArbPLZOrt.Location = New System.Drawing.Point(85, 145)
        Me.txtArbPLZOrt.MaxLength = 2147483646
        Me.txtArbPLZOrt.Name = "txtArbPLZOrt"
        Me.txtArbPLZOrt.ReadOnly = True
        Me.txtArbPLZOrt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArbPLZOrt.Size = New System.Drawing.Size(251, 20)
        Me.txtArbPLZOrt.EvrovanDataBoundProzentBox = False
        Me.txtArbPLZOrt.EvrovanFormatEnabled = False
        Me.txtArbPLZOrt.EvrovanFormatString = "#,##0.00"
        Me.txtArbPLZOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtArbPLZOrt.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtArbPLZOrt.EvrovanOnFocusTextSelected = False
        Me.txtArbPLZOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtArbPLZOrt.EvrovanProzentText = "0,00000"
        Me.txtArbPLZOrt.EvrovanSetDefaultValue = True
        Me.txtArbPLZOrt.EvrovanWinContextMenuEnabled = True
        Me.txtArbPLZOrt.TabIndex = 87
        Me.txtArbPLZOrt.TabStop = False
        '
        'txtArbStrasse
        '
        Me.txtArbStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArbStrasse.Location = New System.Drawing.Point(85, 120)
        Me.txtArbStrasse.MaxLength = 2147483646
        Me.txtArbStrasse.Name = "txtArbStrasse"
        Me.txtArbStrasse.ReadOnly = True
        Me.txtArbStrasse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArbStrasse.Size = New System.Drawing.Size(251, 20)
        Me.txtArbStrasse.EvrovanDataBoundProzentBox = False
        Me.txtArbStrasse.EvrovanFormatEnabled = False
        Me.txtArbStrasse.EvrovanFormatString = "#,##0.00"
        Me.txtArbStrasse.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtArbStrasse.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtArbStrasse.EvrovanOnFocusTextSelected = False
        Me.txtArbStrasse.EvrovanProzentAusgabeAktivieren = False
        Me.txtArbStrasse.EvrovanProzentText = "0,00000"
        Me.txtArbStrasse.EvrovanSetDefaultValue = True
        Me.txtArbStrasse.EvrovanWinContextMenuEnabled = True
        Me.txtArbStrasse.TabIndex = 86
        Me.txtArbStrasse.TabStop = False
        '
        'txtArbName3
        '
        Me.txtArbName3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArbName3.Location = New System.Drawing.Point(85, 95)
        Me.txtArbName3.MaxLength = 2147483646
        Me.txtArbName3.Name = "txtArbName3"
        Me.txtArbName3.ReadOnly = True
        Me.txtArbName3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArbName3.Size = New System.Drawing.Size(251, 20)
        Me.txtArbName3.EvrovanDataBoundProzentBox = False
        Me.txtArbName3.EvrovanFormatEnabled = False
        Me.txtArbName3.EvrovanFormatString = "#,##0.00"
        Me.txtArbName3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtArbName3.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtArbName3.EvrovanOnFocusTextSelected = False
        Me.txtArbName3.EvrovanProzentAusgabeAktivieren = False
        Me.txtArbName3.EvrovanProzentText = "0,00000"
        Me.txtArbName3.EvrovanSetDefaultValue = True
        Me.txtArbName3.EvrovanWinContextMenuEnabled = True
        Me.txtArbName3.TabIndex = 85
        Me.txtArbName3.TabStop = False
        '
        'txtArbName2
        '
        Me.txtArbName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArbName2.Location = New System.Drawing.Point(85, 70)
        Me.txtArbName2.MaxLength = 2147483646
        Me.txtArbName2.Name = "txtArbName2"
        Me.txtArbName2.ReadOnly = True
        Me.txtArbName2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArbName2.Size = New System.Drawing.Size(251, 20)
        Me.txtArbName2.EvrovanDataBoundProzentBox = False
        Me.txtArbName2.EvrovanFormatEnabled = False
        Me.txtArbName2.EvrovanFormatString = "#,##0.00"
        Me.txtArbName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtArbName2.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtArbName2.EvrovanOnFocusTextSelected = False
        Me.txtArbName2.EvrovanProzentAusgabeAktivieren = False
        Me.txtArbName2.EvrovanProzentText = "0,00000"
        Me.txtArbName2.EvrovanSetDefaultValue = True
        Me.txtArbName2.EvrovanWinContextMenuEnabled = True
        Me.txtArbName2.TabIndex = 84
        Me.txtArbName2.TabStop = False
        '
        'txtArbName1
        '
        Me.txtArbName1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArbName1.Location = New System.Drawing.Point(85, 45)
        Me.txtArbName1.MaxLength = 2147483646
        Me.txtArbName1.Name = "txtArbName1"
        Me.txtArbName1.ReadOnly = True
        Me.txtArbName1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArbName1.Size = New System.Drawing.Size(251, 20)
        Me.txtArbName1.EvrovanDataBoundProzentBox = False
        Me.txtArbName1.EvrovanFormatEnabled = False
        Me.txtArbName1.EvrovanFormatString = "#,##0.00"
        Me.txtArbName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtArbName1.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtArbName1.EvrovanOnFocusTextSelected = False
        Me.txtArbName1.EvrovanProzentAusgabeAktivieren = False
        Me.txtArbName1.EvrovanProzentText = "0,00000"
        Me.txtArbName1.EvrovanSetDefaultValue = True
        Me.txtArbName1.EvrovanWinContextMenuEnabled = True
        Me.txtArbName1.TabIndex = 83
        Me.txtArbName1.TabStop = False
        '
        'txtArbNummer
        '
        Me.txtArbNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArbNummer.Location = New System.Drawing.Point(85, 20)
        Me.txtArbNummer.MaxLength = 2147483646
        Me.txtArbNummer.Name = "txtArbNummer"
        Me.txtArbNummer.ReadOnly = True
        Me.txtArbNummer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArbNummer.Size = New System.Drawing.Size(251, 20)
        Me.txtArbNummer.EvrovanDataBoundProzentBox = False
        Me.txtArbNummer.EvrovanFormatEnabled = False
        Me.txtArbNummer.EvrovanFormatString = "#,##0.00"
        Me.txtArbNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtArbNummer.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtArbNummer.EvrovanOnFocusTextSelected = False
        Me.txtArbNummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtArbNummer.EvrovanProzentText = "0,00000"
        Me.txtArbNummer.EvrovanSetDefaultValue = True
        Me.txtArbNummer.EvrovanWinContextMenuEnabled = True
        Me.txtArbNummer.TabIndex = 82
        Me.txtArbNummer.TabStop = False
        '
        'lblArbNummer
        '
        Me.lblArbNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblArbNummer.Location = New System.Drawing.Point(85, 23)
        Me.lblArbNummer.Name = "lblArbNummer"
        Me.lblArbNummer.Size = New System.Drawing.Size(144, 13)
        Me.lblArbNummer.TabIndex = 45
        Me.lblArbNummer.Text = "[Nummer]"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(13, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Nummer"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblArbLandPLZOrt
        '
        Me.lblArbLandPLZOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblArbLandPLZOrt.Location = New System.Drawing.Point(85, 148)
        Me.lblArbLandPLZOrt.Name = "lblArbLandPLZOrt"
        Me.lblArbLandPLZOrt.Size = New System.Drawing.Size(266, 13)
        Me.lblArbLandPLZOrt.TabIndex = 43
        Me.lblArbLandPLZOrt.Text = "[Land PLZ Ort]"
        '
        'lblArbStrasse
        '
        Me.lblArbStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblArbStrasse.Location = New System.Drawing.Point(85, 123)
        Me.lblArbStrasse.Name = "lblArbStrasse"
        Me.lblArbStrasse.Size = New System.Drawing.Size(266, 13)
        Me.lblArbStrasse.TabIndex = 42
        Me.lblArbStrasse.Text = "[Strasse]"
        '
        'lblArbName3
        '
        Me.lblArbName3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblArbName3.Location = New System.Drawing.Point(85, 98)
        Me.lblArbName3.Name = "lblArbName3"
        Me.lblArbName3.Size = New System.Drawing.Size(266, 13)
        Me.lblArbName3.TabIndex = 40
        Me.lblArbName3.Text = "[Name3]"
        '
        'lblArbName2
        '
        Me.lblArbName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblArbName2.Location = New System.Drawing.Point(85, 73)
        Me.lblArbName2.Name = "lblArbName2"
        Me.lblArbName2.Size = New System.Drawing.Size(266, 13)
        Me.lblArbName2.TabIndex = 39
        Me.lblArbName2.Text = "[Name2]"
        '
        'lblArbName1
        '
        Me.lblArbName1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblArbName1.Location = New System.Drawing.Point(85, 48)
        Me.lblArbName1.Name = "lblArbName1"
        Me.lblArbName1.Size = New System.Drawing.Size(266, 13)
        Me.lblArbName1.TabIndex = 38
        Me.lblArbName1.Text = "[Name1]"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 98)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Name 3"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(10, 148)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 13)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "PLZ Ort"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 123)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 13)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "Straße"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 73)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Name 2"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 13)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Name 1"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtPLZOrt)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtStrasse)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtName3)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtName2)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtName1)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtAdrNummer)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblNummer)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblLandPLZOrt)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblStrasse)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblName3)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblName2)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblName1)
        Me.EvrovanGroupBox3.Controls.Add(Me.LabelName3)
        Me.EvrovanGroupBox3.Controls.Add(Me.LabelPLZOrt)
        Me.EvrovanGroupBox3.Controls.Add(Me.LabelStraße)
        Me.EvrovanGroupBox3.Controls.Add(Me.LabelName2)
        Me.EvrovanGroupBox3.Controls.Add(Me.LabelName1)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(367, 180)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 4
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Rechnungsadresse"
        '
        'txtPLZOrt
        '
        Me.txtPLZOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPLZOrt.Location = New System.Drawing.Point(85, 145)
        Me.txtPLZOrt.MaxLength = 2147483646
        Me.txtPLZOrt.Name = "txtPLZOrt"
        Me.txtPLZOrt.ReadOnly = True
        Me.txtPLZOrt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPLZOrt.Size = New System.Drawing.Size(251, 20)
        Me.txtPLZOrt.EvrovanDataBoundProzentBox = False
        Me.txtPLZOrt.EvrovanFormatEnabled = False
        Me.txtPLZOrt.EvrovanFormatString = "#,##0.00"
        Me.txtPLZOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPLZOrt.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtPLZOrt.EvrovanOnFocusTextSelected = False
        Me.txtPLZOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtPLZOrt.EvrovanProzentText = "0,00000"
        Me.txtPLZOrt.EvrovanSetDefaultValue = True
        Me.txtPLZOrt.EvrovanWinContextMenuEnabled = True
        Me.txtPLZOrt.TabIndex = 81
        Me.txtPLZOrt.TabStop = False
        '
        'txtStrasse
        '
        Me.txtStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStrasse.Location = New System.Drawing.Point(85, 120)
        Me.txtStrasse.MaxLength = 2147483646
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.ReadOnly = True
        Me.txtStrasse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStrasse.Size = New System.Drawing.Size(251, 20)
        Me.txtStrasse.EvrovanDataBoundProzentBox = False
        Me.txtStrasse.EvrovanFormatEnabled = False
        Me.txtStrasse.EvrovanFormatString = "#,##0.00"
        Me.txtStrasse.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStrasse.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtStrasse.EvrovanOnFocusTextSelected = False
        Me.txtStrasse.EvrovanProzentAusgabeAktivieren = False
        Me.txtStrasse.EvrovanProzentText = "0,00000"
        Me.txtStrasse.EvrovanSetDefaultValue = True
        Me.txtStrasse.EvrovanWinContextMenuEnabled = True
        Me.txtStrasse.TabIndex = 80
        Me.txtStrasse.TabStop = False
        '
        'txtName3
        '
        Me.txtName3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName3.Location = New System.Drawing.Point(85, 95)
        Me.txtName3.MaxLength = 2147483646
        Me.txtName3.Name = "txtName3"
        Me.txtName3.ReadOnly = True
        Me.txtName3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtName3.Size = New System.Drawing.Size(251, 20)
        Me.txtName3.EvrovanDataBoundProzentBox = False
        Me.txtName3.EvrovanFormatEnabled = False
        Me.txtName3.EvrovanFormatString = "#,##0.00"
        Me.txtName3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName3.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtName3.EvrovanOnFocusTextSelected = False
        Me.txtName3.EvrovanProzentAusgabeAktivieren = False
        Me.txtName3.EvrovanProzentText = "0,00000"
        Me.txtName3.EvrovanSetDefaultValue = True
        Me.txtName3.EvrovanWinContextMenuEnabled = True
        Me.txtName3.TabIndex = 79
        Me.txtName3.TabStop = False
        '
        'txtName2
        '
        Me.txtName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName2.Location = New System.Drawing.Point(85, 70)
        Me.txtName2.MaxLength = 2147483646
        Me.txtName2.Name = "txtName2"
        Me.txtName2.ReadOnly = True
        Me.txtName2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtName2.Size = New System.Drawing.Size(251, 20)
        Me.txtName2.EvrovanDataBoundProzentBox = False
        Me.txtName2.EvrovanFormatEnabled = False
        Me.txtName2.EvrovanFormatString = "#,##0.00"
        Me.txtName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName2.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtName2.EvrovanOnFocusTextSelected = False
        Me.txtName2.EvrovanProzentAusgabeAktivieren = False
        Me.txtName2.EvrovanProzentText = "0,00000"
        Me.txtName2.EvrovanSetDefaultValue = True
        Me.txtName2.EvrovanWinContextMenuEnabled = True
        Me.txtName2.TabIndex = 78
        Me.txtName2.TabStop = False
        '
        'txtName1
        '
        Me.txtName1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName1.Location = New System.Drawing.Point(85, 45)
        Me.txtName1.MaxLength = 2147483646
        Me.txtName1.Name = "txtName1"
        Me.txtName1.ReadOnly = True
        Me.txtName1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtName1.Size = New System.Drawing.Size(251, 20)
        Me.txtName1.EvrovanDataBoundProzentBox = False
        Me.txtName1.EvrovanFormatEnabled = False
        Me.txtName1.EvrovanFormatString = "#,##0.00"
        Me.txtName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName1.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtName1.EvrovanOnFocusTextSelected = False
        Me.txtName1.EvrovanProzentAusgabeAktivieren = False
        Me.txtName1.EvrovanProzentText = "0,00000"
        Me.txtName1.EvrovanSetDefaultValue = True
        Me.txtName1.EvrovanWinContextMenuEnabled = True
        Me.txtName1.TabIndex = 77
        Me.txtName1.TabStop = False
        '
        'txtAdrNummer
        '
        Me.txtAdrNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdrNummer.Location = New System.Drawing.Point(85, 20)
        Me.txtAdrNummer.MaxLength = 2147483646
        Me.txtAdrNummer.Name = "txtAdrNummer"
        Me.txtAdrNummer.ReadOnly = True
        Me.txtAdrNummer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAdrNummer.Size = New System.Drawing.Size(251, 20)
        Me.txtAdrNummer.EvrovanDataBoundProzentBox = False
        Me.txtAdrNummer.EvrovanFormatEnabled = False
        Me.txtAdrNummer.EvrovanFormatString = "#,##0.00"
        Me.txtAdrNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAdrNummer.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtAdrNummer.EvrovanOnFocusTextSelected = False
        Me.txtAdrNummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtAdrNummer.EvrovanProzentText = "0,00000"
        Me.txtAdrNummer.EvrovanSetDefaultValue = True
        Me.txtAdrNummer.EvrovanWinContextMenuEnabled = True
        Me.txtAdrNummer.TabIndex = 76
        Me.txtAdrNummer.TabStop = False
        '
        'lblNummer
        '
        Me.lblNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNummer.Location = New System.Drawing.Point(85, 23)
        Me.lblNummer.Name = "lblNummer"
        Me.lblNummer.Size = New System.Drawing.Size(144, 13)
        Me.lblNummer.TabIndex = 45
        Me.lblNummer.Text = "[Nummer]"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(13, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Nummer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLandPLZOrt
        '
        Me.lblLandPLZOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLandPLZOrt.Location = New System.Drawing.Point(85, 148)
        Me.lblLandPLZOrt.Name = "lblLandPLZOrt"
        Me.lblLandPLZOrt.Size = New System.Drawing.Size(266, 13)
        Me.lblLandPLZOrt.TabIndex = 43
        Me.lblLandPLZOrt.Text = "[Land PLZ Ort]"
        '
        'lblStrasse
        '
        Me.lblStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStrasse.Location = New System.Drawing.Point(85, 123)
        Me.lblStrasse.Name = "lblStrasse"
        Me.lblStrasse.Size = New System.Drawing.Size(266, 13)
        Me.lblStrasse.TabIndex = 42
        Me.lblStrasse.Text = "[Strasse]"
        '
        'lblName3
        '
        Me.lblName3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName3.Location = New System.Drawing.Point(85, 98)
        Me.lblName3.Name = "lblName3"
        Me.lblName3.Size = New System.Drawing.Size(266, 13)
        Me.lblName3.TabIndex = 40
        Me.lblName3.Text = "[Name3]"
        '
        'lblName2
        '
        Me.lblName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName2.Location = New System.Drawing.Point(85, 73)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(266, 13)
        Me.lblName2.TabIndex = 39
        Me.lblName2.Text = "[Name2]"
        '
        'lblName1
        '
        Me.lblName1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName1.Location = New System.Drawing.Point(85, 48)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(266, 13)
        Me.lblName1.TabIndex = 38
        Me.lblName1.Text = "[Name1]"
        '
        'LabelName3
        '
        Me.LabelName3.Location = New System.Drawing.Point(10, 98)
        Me.LabelName3.Name = "LabelName3"
        Me.LabelName3.Size = New System.Drawing.Size(69, 13)
        Me.LabelName3.TabIndex = 35
        Me.LabelName3.Text = "Name 3"
        Me.LabelName3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelPLZOrt
        '
        Me.LabelPLZOrt.Location = New System.Drawing.Point(10, 148)
        Me.LabelPLZOrt.Name = "LabelPLZOrt"
        Me.LabelPLZOrt.Size = New System.Drawing.Size(69, 13)
        Me.LabelPLZOrt.TabIndex = 34
        Me.LabelPLZOrt.Text = "PLZ Ort"
        Me.LabelPLZOrt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelStraße
        '
        Me.LabelStraße.Location = New System.Drawing.Point(16, 123)
        Me.LabelStraße.Name = "LabelStraße"
        Me.LabelStraße.Size = New System.Drawing.Size(63, 13)
        Me.LabelStraße.TabIndex = 33
        Me.LabelStraße.Text = "Straße"
        Me.LabelStraße.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelName2
        '
        Me.LabelName2.Location = New System.Drawing.Point(10, 73)
        Me.LabelName2.Name = "LabelName2"
        Me.LabelName2.Size = New System.Drawing.Size(69, 13)
        Me.LabelName2.TabIndex = 31
        Me.LabelName2.Text = "Name 2"
        Me.LabelName2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelName1
        '
        Me.LabelName1.Location = New System.Drawing.Point(10, 48)
        Me.LabelName1.Name = "LabelName1"
        Me.LabelName1.Size = New System.Drawing.Size(69, 13)
        Me.LabelName1.TabIndex = 30
        Me.LabelName1.Text = "Name 1"
        Me.LabelName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bsTermine
        '
        '
        'bsKopf
        '
        '
        'KdDetailVorgänge_Splitter2
        '
        Me.KdDetailVorgänge_Splitter2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdDetailVorgänge_Splitter2.Location = New System.Drawing.Point(1, 222)
        Me.KdDetailVorgänge_Splitter2.Name = "KdDetailVorgänge_Splitter2"
        Me.KdDetailVorgänge_Splitter2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KdDetailVorgänge_Splitter2.Panel1
        '
        Me.KdDetailVorgänge_Splitter2.Panel1.Controls.Add(Me.grpTermine)
        '
        'KdDetailVorgänge_Splitter2.Panel2
        '
        Me.KdDetailVorgänge_Splitter2.Panel2.Controls.Add(Me.EvrovanGroupBox2)
        Me.KdDetailVorgänge_Splitter2.Size = New System.Drawing.Size(762, 348)
        Me.KdDetailVorgänge_Splitter2.SplitterDistance = 171
        Me.KdDetailVorgänge_Splitter2.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.KdDetailVorgänge_Splitter2.EvrovanSCPanel2MinSize = 25
        Me.KdDetailVorgänge_Splitter2.EvrovanSCSplitterRegistryKey = "KdDetailVorgänge_Splitter2"
        Me.KdDetailVorgänge_Splitter2.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.KdDetailVorgänge_Splitter2.TabIndex = 43
        '
        'grpTermine
        '
        Me.grpTermine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTermine.Controls.Add(Me.lblTerminLfdNr)
        Me.grpTermine.Controls.Add(Me.bNavTermine)
        Me.grpTermine.Controls.Add(Me.TableLayoutPanel1)
        Me.grpTermine.Location = New System.Drawing.Point(8, 0)
        Me.grpTermine.Name = "grpTermine"
        Me.grpTermine.Size = New System.Drawing.Size(741, 165)
        Me.grpTermine.EvrovanScalingEnabled = True
        Me.grpTermine.TabIndex = 43
        Me.grpTermine.TabStop = False
        Me.grpTermine.Text = "Termin"
        '
        'lblTerminLfdNr
        '
        Me.lblTerminLfdNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTerminLfdNr.BackColor = System.Drawing.Color.Red
        Me.lblTerminLfdNr.Location = New System.Drawing.Point(320, 144)
        Me.lblTerminLfdNr.Name = "lblTerminLfdNr"
        Me.lblTerminLfdNr.Size = New System.Drawing.Size(89, 13)
        Me.lblTerminLfdNr.TabIndex = 43
        Me.lblTerminLfdNr.Text = "[TerminLfdNr]"
        Me.lblTerminLfdNr.Visible = False
        '
        'bNavTermine
        '
        Me.bNavTermine.AddNewItem = Nothing
        Me.bNavTermine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavTermine.AutoSize = False
        Me.bNavTermine.CountItem = Me.ToolStripLabel1
        Me.bNavTermine.DeleteItem = Nothing
        Me.bNavTermine.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavTermine.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavTermine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTerminLfdNrAnzeige, Me.ToolStripSeparator4, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripTextBox1, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator3})
        Me.bNavTermine.Location = New System.Drawing.Point(8, 139)
        Me.bNavTermine.MoveFirstItem = Me.ToolStripButton1
        Me.bNavTermine.MoveLastItem = Me.ToolStripButton4
        Me.bNavTermine.MoveNextItem = Me.ToolStripButton3
        Me.bNavTermine.MovePreviousItem = Me.ToolStripButton2
        Me.bNavTermine.Name = "bNavTermine"
        Me.bNavTermine.PositionItem = Me.ToolStripTextBox1
        Me.bNavTermine.ShowItemToolTips = False
        Me.bNavTermine.Size = New System.Drawing.Size(726, 21)
        Me.bNavTermine.TabIndex = 7
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(44, 18)
        Me.ToolStripLabel1.Text = "von {0}"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'lblTerminLfdNrAnzeige
        '
        Me.lblTerminLfdNrAnzeige.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTerminLfdNrAnzeige.ForeColor = System.Drawing.Color.Blue
        Me.lblTerminLfdNrAnzeige.Name = "lblTerminLfdNrAnzeige"
        Me.lblTerminLfdNrAnzeige.Size = New System.Drawing.Size(86, 18)
        Me.lblTerminLfdNrAnzeige.Text = "[TerminLfdNr]"
        Me.lblTerminLfdNrAnzeige.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 21)
        Me.ToolStripSeparator4.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 18)
        Me.ToolStripButton1.Text = "Erste verschieben"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 18)
        Me.ToolStripButton2.Text = "Vorherige verschieben"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 21)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.AccessibleName = "Position"
        Me.ToolStripTextBox1.AutoSize = False
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(50, 23)
        Me.ToolStripTextBox1.Text = "0"
        Me.ToolStripTextBox1.ToolTipText = "Aktuelle Position"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 21)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 18)
        Me.ToolStripButton3.Text = "Nächste verschieben"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.RightToLeftAutoMirrorImage = True
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 18)
        Me.ToolStripButton4.Text = "Letzte verschieben"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 21)
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDurchzuführende, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDurchgeführte, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 15)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 47.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(732, 122)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 4
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 133.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.txtArt, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtErteiltAm, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtErteiltWie, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtErteiltDurch, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label22, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label24, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label26, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label27, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(369, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(360, 41)
        Me.TableLayoutPanel4.TabIndex = 46
        '
        'txtArt
        '
        Me.txtArt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtArt.Location = New System.Drawing.Point(278, 20)
        Me.txtArt.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtArt.MaxLength = 2147483646
        Me.txtArt.Name = "txtArt"
        Me.txtArt.ReadOnly = True
        Me.txtArt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArt.Size = New System.Drawing.Size(81, 20)
        Me.txtArt.EvrovanDataBoundProzentBox = False
        Me.txtArt.EvrovanFormatEnabled = False
        Me.txtArt.EvrovanFormatString = "#,##0.00"
        Me.txtArt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtArt.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtArt.EvrovanOnFocusTextSelected = False
        Me.txtArt.EvrovanProzentAusgabeAktivieren = False
        Me.txtArt.EvrovanProzentText = "0,00000"
        Me.txtArt.EvrovanSetDefaultValue = True
        Me.txtArt.EvrovanWinContextMenuEnabled = True
        Me.txtArt.TabIndex = 88
        Me.txtArt.TabStop = False
        '
        'txtErteiltAm
        '
        Me.txtErteiltAm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtErteiltAm.Location = New System.Drawing.Point(85, 0)
        Me.txtErteiltAm.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtErteiltAm.MaxLength = 2147483646
        Me.txtErteiltAm.Name = "txtErteiltAm"
        Me.txtErteiltAm.ReadOnly = True
        Me.txtErteiltAm.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErteiltAm.Size = New System.Drawing.Size(127, 20)
        Me.txtErteiltAm.EvrovanDataBoundProzentBox = False
        Me.txtErteiltAm.EvrovanFormatEnabled = False
        Me.txtErteiltAm.EvrovanFormatString = "#,##0.00"
        Me.txtErteiltAm.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtErteiltAm.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtErteiltAm.EvrovanOnFocusTextSelected = False
        Me.txtErteiltAm.EvrovanProzentAusgabeAktivieren = False
        Me.txtErteiltAm.EvrovanProzentText = "0,00000"
        Me.txtErteiltAm.EvrovanSetDefaultValue = True
        Me.txtErteiltAm.EvrovanWinContextMenuEnabled = True
        Me.txtErteiltAm.TabIndex = 89
        Me.txtErteiltAm.TabStop = False
        '
        'txtErteiltWie
        '
        Me.txtErteiltWie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtErteiltWie.Location = New System.Drawing.Point(278, 0)
        Me.txtErteiltWie.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtErteiltWie.MaxLength = 2147483646
        Me.txtErteiltWie.Name = "txtErteiltWie"
        Me.txtErteiltWie.ReadOnly = True
        Me.txtErteiltWie.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErteiltWie.Size = New System.Drawing.Size(81, 20)
        Me.txtErteiltWie.EvrovanDataBoundProzentBox = False
        Me.txtErteiltWie.EvrovanFormatEnabled = False
        Me.txtErteiltWie.EvrovanFormatString = "#,##0.00"
        Me.txtErteiltWie.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtErteiltWie.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtErteiltWie.EvrovanOnFocusTextSelected = False
        Me.txtErteiltWie.EvrovanProzentAusgabeAktivieren = False
        Me.txtErteiltWie.EvrovanProzentText = "0,00000"
        Me.txtErteiltWie.EvrovanSetDefaultValue = True
        Me.txtErteiltWie.EvrovanWinContextMenuEnabled = True
        Me.txtErteiltWie.TabIndex = 87
        Me.txtErteiltWie.TabStop = False
        '
        'txtErteiltDurch
        '
        Me.txtErteiltDurch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtErteiltDurch.Location = New System.Drawing.Point(85, 20)
        Me.txtErteiltDurch.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtErteiltDurch.MaxLength = 2147483646
        Me.txtErteiltDurch.Name = "txtErteiltDurch"
        Me.txtErteiltDurch.ReadOnly = True
        Me.txtErteiltDurch.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErteiltDurch.Size = New System.Drawing.Size(127, 20)
        Me.txtErteiltDurch.EvrovanDataBoundProzentBox = False
        Me.txtErteiltDurch.EvrovanFormatEnabled = False
        Me.txtErteiltDurch.EvrovanFormatString = "#,##0.00"
        Me.txtErteiltDurch.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtErteiltDurch.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtErteiltDurch.EvrovanOnFocusTextSelected = False
        Me.txtErteiltDurch.EvrovanProzentAusgabeAktivieren = False
        Me.txtErteiltDurch.EvrovanProzentText = "0,00000"
        Me.txtErteiltDurch.EvrovanSetDefaultValue = True
        Me.txtErteiltDurch.EvrovanWinContextMenuEnabled = True
        Me.txtErteiltDurch.TabIndex = 86
        Me.txtErteiltDurch.TabStop = False
        '
        'Label22
        '
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label22.Location = New System.Drawing.Point(218, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 21)
        Me.Label22.TabIndex = 53
        Me.Label22.Text = "Art"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Location = New System.Drawing.Point(218, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(54, 20)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "Erteilt wie"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label26.Location = New System.Drawing.Point(3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(76, 20)
        Me.Label26.TabIndex = 32
        Me.Label26.Text = "Erteilt am"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label27.Location = New System.Drawing.Point(3, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(76, 21)
        Me.Label27.TabIndex = 51
        Me.Label27.Text = "Erteilt durch"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDurchzuführende
        '
        Me.txtDurchzuführende.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDurchzuführende.Location = New System.Drawing.Point(3, 66)
        Me.txtDurchzuführende.MaxLength = 2147483646
        Me.txtDurchzuführende.Multiline = True
        Me.txtDurchzuführende.Name = "txtDurchzuführende"
        Me.txtDurchzuführende.ReadOnly = True
        Me.txtDurchzuführende.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDurchzuführende.Size = New System.Drawing.Size(360, 53)
        Me.txtDurchzuführende.EvrovanDataBoundProzentBox = False
        Me.txtDurchzuführende.EvrovanFormatEnabled = False
        Me.txtDurchzuführende.EvrovanFormatString = "#,##0.00"
        Me.txtDurchzuführende.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtDurchzuführende.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtDurchzuführende.EvrovanOnFocusTextSelected = False
        Me.txtDurchzuführende.EvrovanProzentAusgabeAktivieren = False
        Me.txtDurchzuführende.EvrovanProzentText = "0,00000"
        Me.txtDurchzuführende.EvrovanSetDefaultValue = True
        Me.txtDurchzuführende.EvrovanWinContextMenuEnabled = True
        Me.txtDurchzuführende.TabIndex = 44
        Me.txtDurchzuführende.TabStop = False
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(3, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(360, 16)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Durchzuführende Arbeiten"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(369, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 16)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Durchgeführte Arbeiten"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDurchgeführte
        '
        Me.txtDurchgeführte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDurchgeführte.Location = New System.Drawing.Point(369, 66)
        Me.txtDurchgeführte.MaxLength = 2147483646
        Me.txtDurchgeführte.Multiline = True
        Me.txtDurchgeführte.Name = "txtDurchgeführte"
        Me.txtDurchgeführte.ReadOnly = True
        Me.txtDurchgeführte.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDurchgeführte.Size = New System.Drawing.Size(360, 53)
        Me.txtDurchgeführte.EvrovanDataBoundProzentBox = False
        Me.txtDurchgeführte.EvrovanFormatEnabled = False
        Me.txtDurchgeführte.EvrovanFormatString = "#,##0.00"
        Me.txtDurchgeführte.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtDurchgeführte.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtDurchgeführte.EvrovanOnFocusTextSelected = False
        Me.txtDurchgeführte.EvrovanProzentAusgabeAktivieren = False
        Me.txtDurchgeführte.EvrovanProzentText = "0,00000"
        Me.txtDurchgeführte.EvrovanSetDefaultValue = True
        Me.txtDurchgeführte.EvrovanWinContextMenuEnabled = True
        Me.txtDurchgeführte.TabIndex = 42
        Me.txtDurchgeführte.TabStop = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 138.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 97.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.txtMonteur, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.txtTermin, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label19, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.txtTerminDauer, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.txtTerminZeit, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label18, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label11, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label20, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(360, 41)
        Me.TableLayoutPanel3.TabIndex = 45
        '
        'txtMonteur
        '
        Me.txtMonteur.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMonteur.Location = New System.Drawing.Point(77, 20)
        Me.txtMonteur.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtMonteur.MaxLength = 2147483646
        Me.txtMonteur.Name = "txtMonteur"
        Me.txtMonteur.ReadOnly = True
        Me.txtMonteur.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMonteur.Size = New System.Drawing.Size(132, 20)
        Me.txtMonteur.EvrovanDataBoundProzentBox = False
        Me.txtMonteur.EvrovanFormatEnabled = False
        Me.txtMonteur.EvrovanFormatString = "#,##0.00"
        Me.txtMonteur.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMonteur.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtMonteur.EvrovanOnFocusTextSelected = False
        Me.txtMonteur.EvrovanProzentAusgabeAktivieren = False
        Me.txtMonteur.EvrovanProzentText = "0,00000"
        Me.txtMonteur.EvrovanSetDefaultValue = True
        Me.txtMonteur.EvrovanWinContextMenuEnabled = True
        Me.txtMonteur.TabIndex = 83
        Me.txtMonteur.TabStop = False
        '
        'txtTermin
        '
        Me.txtTermin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTermin.Location = New System.Drawing.Point(77, 0)
        Me.txtTermin.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtTermin.MaxLength = 2147483646
        Me.txtTermin.Name = "txtTermin"
        Me.txtTermin.ReadOnly = True
        Me.txtTermin.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTermin.Size = New System.Drawing.Size(132, 20)
        Me.txtTermin.EvrovanDataBoundProzentBox = False
        Me.txtTermin.EvrovanFormatEnabled = False
        Me.txtTermin.EvrovanFormatString = "#,##0.00"
        Me.txtTermin.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTermin.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtTermin.EvrovanOnFocusTextSelected = False
        Me.txtTermin.EvrovanProzentAusgabeAktivieren = False
        Me.txtTermin.EvrovanProzentText = "0,00000"
        Me.txtTermin.EvrovanSetDefaultValue = True
        Me.txtTermin.EvrovanWinContextMenuEnabled = True
        Me.txtTermin.TabIndex = 82
        Me.txtTermin.TabStop = False
        '
        'Label19
        '
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Location = New System.Drawing.Point(215, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 21)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "Dauer"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTerminDauer
        '
        Me.txtTerminDauer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTerminDauer.Location = New System.Drawing.Point(266, 20)
        Me.txtTerminDauer.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtTerminDauer.MaxLength = 2147483646
        Me.txtTerminDauer.Name = "txtTerminDauer"
        Me.txtTerminDauer.ReadOnly = True
        Me.txtTerminDauer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTerminDauer.Size = New System.Drawing.Size(91, 20)
        Me.txtTerminDauer.EvrovanDataBoundProzentBox = False
        Me.txtTerminDauer.EvrovanFormatEnabled = False
        Me.txtTerminDauer.EvrovanFormatString = "#,##0.00"
        Me.txtTerminDauer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTerminDauer.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtTerminDauer.EvrovanOnFocusTextSelected = False
        Me.txtTerminDauer.EvrovanProzentAusgabeAktivieren = False
        Me.txtTerminDauer.EvrovanProzentText = "0,00000"
        Me.txtTerminDauer.EvrovanSetDefaultValue = True
        Me.txtTerminDauer.EvrovanWinContextMenuEnabled = True
        Me.txtTerminDauer.TabIndex = 85
        Me.txtTerminDauer.TabStop = False
        '
        'txtTerminZeit
        '
        Me.txtTerminZeit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTerminZeit.Location = New System.Drawing.Point(266, 0)
        Me.txtTerminZeit.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtTerminZeit.MaxLength = 2147483646
        Me.txtTerminZeit.Name = "txtTerminZeit"
        Me.txtTerminZeit.ReadOnly = True
        Me.txtTerminZeit.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTerminZeit.Size = New System.Drawing.Size(91, 20)
        Me.txtTerminZeit.EvrovanDataBoundProzentBox = False
        Me.txtTerminZeit.EvrovanFormatEnabled = False
        Me.txtTerminZeit.EvrovanFormatString = "#,##0.00"
        Me.txtTerminZeit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTerminZeit.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtTerminZeit.EvrovanOnFocusTextSelected = False
        Me.txtTerminZeit.EvrovanProzentAusgabeAktivieren = False
        Me.txtTerminZeit.EvrovanProzentText = "0,00000"
        Me.txtTerminZeit.EvrovanSetDefaultValue = True
        Me.txtTerminZeit.EvrovanWinContextMenuEnabled = True
        Me.txtTerminZeit.TabIndex = 84
        Me.txtTerminZeit.TabStop = False
        '
        'Label18
        '
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Location = New System.Drawing.Point(215, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 20)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "Zeit"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 20)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Termin"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Location = New System.Drawing.Point(3, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 21)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "Monteur"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.bNavPositionen)
        Me.EvrovanGroupBox2.Controls.Add(Me.grdPositionen)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(8, 3)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(741, 168)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 42
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Positionen"
        '
        'bNavPositionen
        '
        Me.bNavPositionen.AddNewItem = Nothing
        Me.bNavPositionen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavPositionen.AutoSize = False
        Me.bNavPositionen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavPositionen.CountItemFormat = "{0} Sätze"
        Me.bNavPositionen.DeleteItem = Nothing
        Me.bNavPositionen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavPositionen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavPositionen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.ToolStripLabel3, Me.lblGesamtBrutto, Me.ToolStripLabel2, Me.ToolStripSeparator5, Me.ToolStripLabel4, Me.lblGesamtNetto, Me.ToolStripLabel5})
        Me.bNavPositionen.Location = New System.Drawing.Point(6, 143)
        Me.bNavPositionen.MoveFirstItem = Nothing
        Me.bNavPositionen.MoveLastItem = Nothing
        Me.bNavPositionen.MoveNextItem = Nothing
        Me.bNavPositionen.MovePreviousItem = Nothing
        Me.bNavPositionen.Name = "bNavPositionen"
        Me.bNavPositionen.PositionItem = Nothing
        Me.bNavPositionen.Size = New System.Drawing.Size(729, 21)
        Me.bNavPositionen.TabIndex = 6
        Me.bNavPositionen.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 18)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 21)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(10, 18)
        Me.ToolStripLabel3.Text = " "
        '
        'lblGesamtBrutto
        '
        Me.lblGesamtBrutto.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblGesamtBrutto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblGesamtBrutto.Name = "lblGesamtBrutto"
        Me.lblGesamtBrutto.Size = New System.Drawing.Size(31, 18)
        Me.lblGesamtBrutto.Text = "0,00"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(89, 18)
        Me.ToolStripLabel2.Text = "Gesamt brutto: "
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 21)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(10, 18)
        Me.ToolStripLabel4.Text = " "
        '
        'lblGesamtNetto
        '
        Me.lblGesamtNetto.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblGesamtNetto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblGesamtNetto.Name = "lblGesamtNetto"
        Me.lblGesamtNetto.Size = New System.Drawing.Size(31, 18)
        Me.lblGesamtNetto.Text = "0,00"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(84, 18)
        Me.ToolStripLabel5.Text = "Gesamt netto: "
        '
        'grdPositionen
        '
        Me.grdPositionen.AllowUserToAddRows = False
        Me.grdPositionen.AllowUserToDeleteRows = False
        Me.grdPositionen.AllowUserToOrderColumns = True
        Me.grdPositionen.AllowUserToResizeRows = False
        Me.grdPositionen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPositionen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPositionen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPositionen.Location = New System.Drawing.Point(6, 19)
        Me.grdPositionen.MultiSelect = False
        Me.grdPositionen.Name = "grdPositionen"
        Me.grdPositionen.RowHeadersVisible = False
        Me.grdPositionen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdPositionen.ShowCellToolTips = False
        Me.grdPositionen.Size = New System.Drawing.Size(729, 121)
        Me.grdPositionen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Nr."
        EvrovanDataGridViewDefaultColumn1.Width = 44
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn2.Visible = False
        EvrovanDataGridViewDefaultColumn2.Width = 51
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Bestellnummer"
        EvrovanDataGridViewDefaultColumn3.Width = 99
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Kurztext1"
        EvrovanDataGridViewDefaultColumn4.Width = 212
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Kurztext2"
        EvrovanDataGridViewDefaultColumn5.Visible = False
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Kurztext3"
        EvrovanDataGridViewDefaultColumn6.Visible = False
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Menge"
        EvrovanDataGridViewDefaultColumn7.Width = 67
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Multi"
        EvrovanDataGridViewDefaultColumn8.Visible = False
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "EK"
        EvrovanDataGridViewDefaultColumn9.Width = 90
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "VK"
        EvrovanDataGridViewDefaultColumn10.Width = 77
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Einheit"
        EvrovanDataGridViewDefaultColumn11.Width = 59
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Artikelident"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Artikelnummer"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Rabatt"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn14.Width = 80
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdPositionen.EvrovanDGVEditColumns = Nothing
        Me.grdPositionen.EvrovanDGVRegistryKey = "KdDetailVorgang_grdPositionen"
        Me.grdPositionen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdPositionen.EvrovanDGVStyle = True
        Me.grdPositionen.TabIndex = 3
        '
        'btnVorgangAnzeigen
        '
        Me.btnVorgangAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVorgangAnzeigen.Image = CType(resources.GetObject("btnVorgangAnzeigen.Image"), System.Drawing.Image)
        Me.btnVorgangAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorgangAnzeigen.Location = New System.Drawing.Point(9, 576)
        Me.btnVorgangAnzeigen.Name = "btnVorgangAnzeigen"
        Me.btnVorgangAnzeigen.Size = New System.Drawing.Size(145, 32)
        Me.btnVorgangAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorgangAnzeigen.EvrovanClickOnEnter = False
        Me.btnVorgangAnzeigen.EvrovanImageKey = "Regie"
        Me.btnVorgangAnzeigen.TabIndex = 40
        Me.btnVorgangAnzeigen.Text = "Vorgang anzeigen"
        Me.btnVorgangAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorgangAnzeigen.UseVisualStyleBackColor = True
        '
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = My.Resources.Resources.Maennle_MitGabel_oRand_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(766, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Vorgang"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDatenBilder
        '
        Me.btnDatenBilder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDatenBilder.Image = CType(resources.GetObject("btnDatenBilder.Image"), System.Drawing.Image)
        Me.btnDatenBilder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDatenBilder.Location = New System.Drawing.Point(160, 576)
        Me.btnDatenBilder.Name = "btnDatenBilder"
        Me.btnDatenBilder.Size = New System.Drawing.Size(123, 32)
        Me.btnDatenBilder.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDatenBilder.EvrovanClickOnEnter = False
        Me.btnDatenBilder.EvrovanImageKey = "Dokumente"
        Me.btnDatenBilder.TabIndex = 47
        Me.btnDatenBilder.Text = "Daten / Bilder"
        Me.btnDatenBilder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDatenBilder.UseVisualStyleBackColor = True
        '
        'KDDetailVorgang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 618)
        Me.Controls.Add(Me.btnDatenBilder)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.KdDetailVorgänge_Splitter2)
        Me.Controls.Add(Me.btnVorgangAnzeigen)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KDDetailVorgang"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Vorgang"
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox3.PerformLayout()
        CType(Me.bsTermine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsKopf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KdDetailVorgänge_Splitter2.Panel1.ResumeLayout(False)
        Me.KdDetailVorgänge_Splitter2.Panel2.ResumeLayout(False)
        CType(Me.KdDetailVorgänge_Splitter2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KdDetailVorgänge_Splitter2.ResumeLayout(False)
        Me.grpTermine.ResumeLayout(False)
        CType(Me.bNavTermine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavTermine.ResumeLayout(False)
        Me.bNavTermine.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavPositionen.ResumeLayout(False)
        Me.bNavPositionen.PerformLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As Quatero.Kundendienst.KDHeaderLabel
    Friend WithEvents btnVorgangAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents bsPositionen As System.Windows.Forms.BindingSource
    Friend WithEvents KdDetailVorgänge_Splitter2 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents grpTermine As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents bNavPositionen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdPositionen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDurchgeführte As Quatero.Controls.EvrovanTextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblArbNummer As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblArbLandPLZOrt As System.Windows.Forms.Label
    Friend WithEvents lblArbStrasse As System.Windows.Forms.Label
    Friend WithEvents lblArbName3 As System.Windows.Forms.Label
    Friend WithEvents lblArbName2 As System.Windows.Forms.Label
    Friend WithEvents lblArbName1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblNummer As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblLandPLZOrt As System.Windows.Forms.Label
    Friend WithEvents lblStrasse As System.Windows.Forms.Label
    Friend WithEvents lblName3 As System.Windows.Forms.Label
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents LabelName3 As System.Windows.Forms.Label
    Friend WithEvents LabelPLZOrt As System.Windows.Forms.Label
    Friend WithEvents LabelStraße As System.Windows.Forms.Label
    Friend WithEvents LabelName2 As System.Windows.Forms.Label
    Friend WithEvents LabelName1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtDurchzuführende As Quatero.Controls.EvrovanTextBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents bNavTermine As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsTermine As System.Windows.Forms.BindingSource
    Friend WithEvents bsKopf As System.Windows.Forms.BindingSource
    Friend WithEvents lblTerminLfdNrAnzeige As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblTerminLfdNr As System.Windows.Forms.Label
    Friend WithEvents txtPLZOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtStrasse As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtName3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtName2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtName1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAdrNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtArbPLZOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtArbStrasse As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtArbName3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtArbName2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtArbName1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtArbNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtTermin As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtArt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtErteiltWie As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtErteiltDurch As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtTerminDauer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtTerminZeit As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtMonteur As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtErteiltAm As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblGesamtBrutto As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblGesamtNetto As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnDatenBilder As Quatero.Controls.EvrovanButton
End Class
