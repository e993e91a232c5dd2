<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AdrPLZOrt
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrPLZOrt))
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.grdPLZ = New Quatero.Controls.EvrovanDataGridView()
        Me.btnSuchen = New Quatero.Controls.EvrovanButton()
        Me.txtPLZ = New Quatero.Controls.EvrovanTextBox()
        Me.BelletraLabel1 = New Quatero.Controls.EvrovanLabel()
        Me.BelletraLabel2 = New Quatero.Controls.EvrovanLabel()
        Me.txtOrt = New Quatero.Controls.EvrovanTextBox()
        Me.BelletraLabel3 = New Quatero.Controls.EvrovanLabel()
        Me.txtVorwahl = New Quatero.Controls.EvrovanTextBox()
        CType(Me.grdPLZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.White
        Me.btnOK.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(179, 369)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 21)
        Me.btnOK.TabIndex = 0
        Me.btnOK.TabStop = False
        Me.btnOK.Text = "OK"
        Me.btnOK.TextColor = System.Drawing.Color.Black
        Me.btnOK.UseVisualStyleBackColor = False
        Me.btnOK.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnOK.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnOK.Belletra_BorderRadius = 0
        Me.btnOK.Belletra_BorderSize = 1
        Me.btnOK.Belletra_UseCustomFlatDesign = False
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.BackColor = System.Drawing.Color.White
        Me.btnAbbrechen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAbbrechen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnAbbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbbrechen.ForeColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Location = New System.Drawing.Point(280, 369)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(95, 21)
        Me.btnAbbrechen.TabIndex = 1
        Me.btnAbbrechen.TabStop = False
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextColor = System.Drawing.Color.Black
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        Me.btnAbbrechen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnAbbrechen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Belletra_BorderRadius = 0
        Me.btnAbbrechen.Belletra_BorderSize = 1
        Me.btnAbbrechen.Belletra_UseCustomFlatDesign = False
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        '
        'grdPLZ
        '
        Me.grdPLZ.AllowUserToAddRows = False
        Me.grdPLZ.AllowUserToDeleteRows = False
        Me.grdPLZ.AllowUserToResizeRows = False
        Me.grdPLZ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPLZ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPLZ.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPLZ.Location = New System.Drawing.Point(1, 116)
        Me.grdPLZ.Name = "grdPLZ"
        Me.grdPLZ.RowHeadersVisible = False
        Me.grdPLZ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPLZ.ShowCellToolTips = False
        Me.grdPLZ.Size = New System.Drawing.Size(385, 243)
        Me.grdPLZ.TabIndex = 2
        Me.grdPLZ.TabStop = False
        Me.grdPLZ.EvrovanDGVColsNotInvisible = Nothing
        Me.grdPLZ.EvrovanDGVEditColumns = Nothing
        Me.grdPLZ.EvrovanDGVRegistryKey = ""
        Me.grdPLZ.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdPLZ.EvrovanDGVStyle = True
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchen.BackColor = System.Drawing.Color.White
        Me.btnSuchen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSuchen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnSuchen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSuchen.ForeColor = System.Drawing.Color.Black
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(288, 86)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(87, 24)
        Me.btnSuchen.TabIndex = 2
        Me.btnSuchen.Text = "Suchen"
        Me.btnSuchen.TextColor = System.Drawing.Color.Black
        Me.btnSuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSuchen.UseVisualStyleBackColor = False
        Me.btnSuchen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnSuchen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnSuchen.Belletra_BorderRadius = 0
        Me.btnSuchen.Belletra_BorderSize = 1
        Me.btnSuchen.Belletra_UseCustomFlatDesign = False
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSuchen.EvrovanClickOnEnter = False
        Me.btnSuchen.EvrovanImageKey = "Suchen"
        '
        'txtPLZ
        '
        Me.txtPLZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPLZ.Location = New System.Drawing.Point(60, 8)
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(315, 20)
        Me.txtPLZ.TabIndex = 3
        Me.txtPLZ.EvrovanDataBoundProzentBox = False
        Me.txtPLZ.EvrovanFormatEnabled = False
        Me.txtPLZ.EvrovanFormatString = "#,##0.00"
        Me.txtPLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPLZ.EvrovanOnFocusTextSelected = False
        Me.txtPLZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtPLZ.EvrovanProzentText = "0,00000"
        Me.txtPLZ.EvrovanSetDefaultValue = True
        Me.txtPLZ.EvrovanWinContextMenuEnabled = True
        '
        'BelletraLabel1
        '
        Me.BelletraLabel1.AutoSize = True
        Me.BelletraLabel1.Location = New System.Drawing.Point(27, 11)
        Me.BelletraLabel1.Name = "BelletraLabel1"
        Me.BelletraLabel1.Size = New System.Drawing.Size(27, 13)
        Me.BelletraLabel1.TabIndex = 26
        Me.BelletraLabel1.Text = "PLZ"
        Me.BelletraLabel1.EvrovanWährungAnzeigen = False
        '
        'BelletraLabel2
        '
        Me.BelletraLabel2.AutoSize = True
        Me.BelletraLabel2.Location = New System.Drawing.Point(33, 37)
        Me.BelletraLabel2.Name = "BelletraLabel2"
        Me.BelletraLabel2.Size = New System.Drawing.Size(21, 13)
        Me.BelletraLabel2.TabIndex = 28
        Me.BelletraLabel2.Text = "Ort"
        Me.BelletraLabel2.EvrovanWährungAnzeigen = False
        '
        'txtOrt
        '
        Me.txtOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrt.Location = New System.Drawing.Point(60, 34)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(315, 20)
        Me.txtOrt.TabIndex = 0
        Me.txtOrt.EvrovanDataBoundProzentBox = False
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOrt.EvrovanOnFocusTextSelected = False
        Me.txtOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtOrt.EvrovanProzentText = "0,00000"
        Me.txtOrt.EvrovanSetDefaultValue = True
        Me.txtOrt.EvrovanWinContextMenuEnabled = True
        '
        'BelletraLabel3
        '
        Me.BelletraLabel3.AutoSize = True
        Me.BelletraLabel3.Location = New System.Drawing.Point(9, 63)
        Me.BelletraLabel3.Name = "BelletraLabel3"
        Me.BelletraLabel3.Size = New System.Drawing.Size(45, 13)
        Me.BelletraLabel3.TabIndex = 30
        Me.BelletraLabel3.Text = "Vorwahl"
        Me.BelletraLabel3.EvrovanWährungAnzeigen = False
        '
        'txtVorwahl
        '
        Me.txtVorwahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVorwahl.Location = New System.Drawing.Point(60, 60)
        Me.txtVorwahl.Name = "txtVorwahl"
        Me.txtVorwahl.Size = New System.Drawing.Size(315, 20)
        Me.txtVorwahl.TabIndex = 1
        Me.txtVorwahl.EvrovanDataBoundProzentBox = False
        Me.txtVorwahl.EvrovanFormatEnabled = False
        Me.txtVorwahl.EvrovanFormatString = "#,##0.00"
        Me.txtVorwahl.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorwahl.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorwahl.EvrovanOnFocusTextSelected = False
        Me.txtVorwahl.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorwahl.EvrovanProzentText = "0,00000"
        Me.txtVorwahl.EvrovanSetDefaultValue = True
        Me.txtVorwahl.EvrovanWinContextMenuEnabled = True
        '
        'AdrPLZOrt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 400)
        Me.Controls.Add(Me.BelletraLabel3)
        Me.Controls.Add(Me.txtVorwahl)
        Me.Controls.Add(Me.BelletraLabel2)
        Me.Controls.Add(Me.txtOrt)
        Me.Controls.Add(Me.BelletraLabel1)
        Me.Controls.Add(Me.btnSuchen)
        Me.Controls.Add(Me.txtPLZ)
        Me.Controls.Add(Me.grdPLZ)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrPLZOrt"
        Me.Text = "Postleitzahl auswählen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        CType(Me.grdPLZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents grdPLZ As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents txtPLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents BelletraLabel1 As Quatero.Controls.EvrovanLabel
    Friend WithEvents BelletraLabel2 As Quatero.Controls.EvrovanLabel
    Friend WithEvents txtOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents BelletraLabel3 As Quatero.Controls.EvrovanLabel
    Friend WithEvents txtVorwahl As Quatero.Controls.EvrovanTextBox
End Class
