<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrPLZOrt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrPLZOrt))
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.grdPLZ = New Quatero.Controls.EvrovanDataGridView()
        Me.btnSuchen = New Quatero.Controls.EvrovanButton()
        Me.txtPLZ = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.txtOrt = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.txtVorwahl = New Quatero.Controls.EvrovanTextBox()
        CType(Me.grdPLZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(208, 369)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 23)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        Me.btnOK.TabIndex = 0
        Me.btnOK.TabStop = False
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(309, 369)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(95, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 1
        Me.btnAbbrechen.TabStop = False
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'grdPLZ
        '
        Me.grdPLZ.AllowUserToAddRows = False
        Me.grdPLZ.AllowUserToDeleteRows = False
        Me.grdPLZ.AllowUserToResizeRows = False
        Me.grdPLZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdPLZ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPLZ.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPLZ.Location = New System.Drawing.Point(1, 116)
        Me.grdPLZ.Name = "grdPLZ"
        Me.grdPLZ.RowHeadersVisible = False
        Me.grdPLZ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPLZ.ShowCellToolTips = False
        Me.grdPLZ.Size = New System.Drawing.Size(414, 243)
        Me.grdPLZ.EvrovanDGVColsNotInvisible = Nothing
        Me.grdPLZ.EvrovanDGVEditColumns = Nothing
        Me.grdPLZ.EvrovanDGVRegistryKey = ""
        Me.grdPLZ.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdPLZ.EvrovanDGVStyle = True
        Me.grdPLZ.TabIndex = 2
        Me.grdPLZ.TabStop = False
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(317, 86)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(87, 24)
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSuchen.EvrovanClickOnEnter = False
        Me.btnSuchen.EvrovanImageKey = "Suchen"
        Me.btnSuchen.TabIndex = 2
        Me.btnSuchen.Text = "Suchen"
        Me.btnSuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'txtPLZ
        '
        Me.txtPLZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPLZ.Location = New System.Drawing.Point(60, 8)
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(344, 20)
        Me.txtPLZ.EvrovanDataBoundProzentBox = False
        Me.txtPLZ.EvrovanFormatEnabled = False
        Me.txtPLZ.EvrovanFormatString = "#,##0.00"
        Me.txtPLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPLZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtPLZ.EvrovanProzentText = "0,00000"
        Me.txtPLZ.TabIndex = 3
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(27, 11)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(27, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 26
        Me.EvrovanLabel1.Text = "PLZ"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(33, 37)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(21, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 28
        Me.EvrovanLabel2.Text = "Ort"
        '
        'txtOrt
        '
        Me.txtOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrt.Location = New System.Drawing.Point(60, 34)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(344, 20)
        Me.txtOrt.EvrovanDataBoundProzentBox = False
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtOrt.EvrovanProzentText = "0,00000"
        Me.txtOrt.TabIndex = 0
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(9, 63)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(45, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 30
        Me.EvrovanLabel3.Text = "Vorwahl"
        '
        'txtVorwahl
        '
        Me.txtVorwahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVorwahl.Location = New System.Drawing.Point(60, 60)
        Me.txtVorwahl.Name = "txtVorwahl"
        Me.txtVorwahl.Size = New System.Drawing.Size(344, 20)
        Me.txtVorwahl.EvrovanDataBoundProzentBox = False
        Me.txtVorwahl.EvrovanFormatEnabled = False
        Me.txtVorwahl.EvrovanFormatString = "#,##0.00"
        Me.txtVorwahl.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorwahl.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorwahl.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorwahl.EvrovanProzentText = "0,00000"
        Me.txtVorwahl.TabIndex = 1
        '
        'AdrPLZOrt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 400)
        Me.Controls.Add(Me.EvrovanLabel3)
        Me.Controls.Add(Me.txtVorwahl)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.txtOrt)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.btnSuchen)
        Me.Controls.Add(Me.txtPLZ)
        Me.Controls.Add(Me.grdPLZ)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "AdrPLZOrt"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Postleitzahl auswählen"
        CType(Me.grdPLZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents grdPLZ As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents txtPLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtVorwahl As Quatero.Controls.EvrovanTextBox
End Class
