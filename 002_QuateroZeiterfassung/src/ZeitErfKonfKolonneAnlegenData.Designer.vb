<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfKonfKolonneAnlegenData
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnDelAlle = New System.Windows.Forms.Button
        Me.btnAddAlle = New System.Windows.Forms.Button
        Me.btnDelAuswahl = New System.Windows.Forms.Button
        Me.btnAddAuswahl = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblAusgewaehltGrdv = New System.Windows.Forms.Label
        Me.lblAuswahlGrdv = New System.Windows.Forms.Label
        Me.grdvAusgewählt = New Quatero.Controls.EvrovanDataGridView
        Me.grdvZurAuswahl = New Quatero.Controls.EvrovanDataGridView
        Me.tbKolonnenName = New Quatero.Controls.EvrovanTextBox
        Me.tbTomTomID = New Quatero.Controls.EvrovanTextBox
        Me.BSAusgewaehlt = New System.Windows.Forms.BindingSource(Me.components)
        Me.BSAuswahl = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdvAusgewählt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvZurAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSAusgewaehlt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnDelAlle)
        Me.GroupBox1.Controls.Add(Me.btnAddAlle)
        Me.GroupBox1.Controls.Add(Me.btnDelAuswahl)
        Me.GroupBox1.Controls.Add(Me.btnAddAuswahl)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblAusgewaehltGrdv)
        Me.GroupBox1.Controls.Add(Me.lblAuswahlGrdv)
        Me.GroupBox1.Controls.Add(Me.grdvAusgewählt)
        Me.GroupBox1.Controls.Add(Me.grdvZurAuswahl)
        Me.GroupBox1.Controls.Add(Me.tbKolonnenName)
        Me.GroupBox1.Controls.Add(Me.tbTomTomID)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(538, 522)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "ZeitErfKonfKolonneAnlegenData"
        Me.GroupBox1.Text = "Zusammenstellung"
        '
        'btnDelAlle
        '
        Me.btnDelAlle.Image = Global.Quatero.Zeiterfassung.My.Resources.Resources.DoubleLeftArrow
        Me.btnDelAlle.Location = New System.Drawing.Point(252, 239)
        Me.btnDelAlle.Name = "btnDelAlle"
        Me.btnDelAlle.Size = New System.Drawing.Size(23, 23)
        Me.btnDelAlle.TabIndex = 16
        Me.btnDelAlle.Tag = "ZeitErfKonfKolonneAnlegenData"
        Me.btnDelAlle.UseVisualStyleBackColor = True
        '
        'btnAddAlle
        '
        Me.btnAddAlle.Image = Global.Quatero.Zeiterfassung.My.Resources.Resources.DoubleRightArrow
        Me.btnAddAlle.Location = New System.Drawing.Point(252, 210)
        Me.btnAddAlle.Name = "btnAddAlle"
        Me.btnAddAlle.Size = New System.Drawing.Size(23, 23)
        Me.btnAddAlle.TabIndex = 15
        Me.btnAddAlle.Tag = "ZeitErfKonfKolonneAnlegenData"
        Me.btnAddAlle.UseVisualStyleBackColor = True
        '
        'btnDelAuswahl
        '
        Me.btnDelAuswahl.Image = Global.Quatero.Zeiterfassung.My.Resources.Resources.LeftArrow
        Me.btnDelAuswahl.Location = New System.Drawing.Point(252, 147)
        Me.btnDelAuswahl.Name = "btnDelAuswahl"
        Me.btnDelAuswahl.Size = New System.Drawing.Size(23, 23)
        Me.btnDelAuswahl.TabIndex = 14
        Me.btnDelAuswahl.Tag = "ZeitErfKonfKolonneAnlegenData"
        Me.btnDelAuswahl.UseVisualStyleBackColor = True
        '
        'btnAddAuswahl
        '
        Me.btnAddAuswahl.Image = Global.Quatero.Zeiterfassung.My.Resources.Resources.RightArrow
        Me.btnAddAuswahl.Location = New System.Drawing.Point(252, 118)
        Me.btnAddAuswahl.Name = "btnAddAuswahl"
        Me.btnAddAuswahl.Size = New System.Drawing.Size(23, 23)
        Me.btnAddAuswahl.TabIndex = 13
        Me.btnAddAuswahl.Tag = "ZeitErfKonfKolonneAnlegenData"
        Me.btnAddAuswahl.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(281, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Tag = "ZeitErfKonfKolonneAnlegenData"
        Me.Label2.Text = "TomTomID:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Tag = "ZeitErfKonfKolonneAnlegenData"
        Me.Label1.Text = "Kolonne"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAusgewaehltGrdv
        '
        Me.lblAusgewaehltGrdv.Location = New System.Drawing.Point(278, 56)
        Me.lblAusgewaehltGrdv.Name = "lblAusgewaehltGrdv"
        Me.lblAusgewaehltGrdv.Size = New System.Drawing.Size(190, 13)
        Me.lblAusgewaehltGrdv.TabIndex = 8
        Me.lblAusgewaehltGrdv.Tag = "ZeitErfKonfKolonneAnlegenData"
        Me.lblAusgewaehltGrdv.Text = "ausgewählte Einträge"
        '
        'lblAuswahlGrdv
        '
        Me.lblAuswahlGrdv.Location = New System.Drawing.Point(6, 56)
        Me.lblAuswahlGrdv.Name = "lblAuswahlGrdv"
        Me.lblAuswahlGrdv.Size = New System.Drawing.Size(190, 13)
        Me.lblAuswahlGrdv.TabIndex = 7
        Me.lblAuswahlGrdv.Tag = "ZeitErfKonfKolonneAnlegenData"
        Me.lblAuswahlGrdv.Text = "zur Auswahl stehend"
        '
        'grdvAusgewählt
        '
        Me.grdvAusgewählt.AllowUserToAddRows = False
        Me.grdvAusgewählt.AllowUserToDeleteRows = False
        Me.grdvAusgewählt.AllowUserToResizeRows = False
        Me.grdvAusgewählt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdvAusgewählt.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdvAusgewählt.Location = New System.Drawing.Point(281, 72)
        Me.grdvAusgewählt.Name = "grdvAusgewählt"
        Me.grdvAusgewählt.RowHeadersVisible = False
        Me.grdvAusgewählt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdvAusgewählt.Size = New System.Drawing.Size(240, 422)
        Me.grdvAusgewählt.EvrovanDGVColsNotInvisible = Nothing
        Me.grdvAusgewählt.EvrovanDGVEditColumns = Nothing
        Me.grdvAusgewählt.EvrovanDGVRegistryKey = ""
        Me.grdvAusgewählt.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdvAusgewählt.TabIndex = 3
        Me.grdvAusgewählt.Tag = "ZeitErfKonfKolonneAnlegenData"
        '
        'grdvZurAuswahl
        '
        Me.grdvZurAuswahl.AllowUserToAddRows = False
        Me.grdvZurAuswahl.AllowUserToDeleteRows = False
        Me.grdvZurAuswahl.AllowUserToResizeRows = False
        Me.grdvZurAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdvZurAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdvZurAuswahl.Location = New System.Drawing.Point(6, 72)
        Me.grdvZurAuswahl.Name = "grdvZurAuswahl"
        Me.grdvZurAuswahl.RowHeadersVisible = False
        Me.grdvZurAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdvZurAuswahl.Size = New System.Drawing.Size(240, 422)
        Me.grdvZurAuswahl.EvrovanDGVColsNotInvisible = Nothing
        Me.grdvZurAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdvZurAuswahl.EvrovanDGVRegistryKey = ""
        Me.grdvZurAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdvZurAuswahl.TabIndex = 1
        Me.grdvZurAuswahl.Tag = "ZeitErfKonfKolonneAnlegenData"
        '
        'tbKolonnenName
        '
        Me.tbKolonnenName.Location = New System.Drawing.Point(127, 23)
        Me.tbKolonnenName.Name = "tbKolonnenName"
        Me.tbKolonnenName.ReadOnly = True
        Me.tbKolonnenName.Size = New System.Drawing.Size(119, 20)
        Me.tbKolonnenName.EvrovanDataBoundProzentBox = False
        Me.tbKolonnenName.EvrovanFormatEnabled = False
        Me.tbKolonnenName.EvrovanFormatString = "#,##0.00"
        Me.tbKolonnenName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbKolonnenName.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbKolonnenName.EvrovanOnFocusTextSelected = False
        Me.tbKolonnenName.EvrovanProzentAusgabeAktivieren = False
        Me.tbKolonnenName.EvrovanProzentText = "0,00000"
        Me.tbKolonnenName.EvrovanSetDefaultValue = True
        Me.tbKolonnenName.EvrovanWinContextMenuEnabled = True
        Me.tbKolonnenName.TabIndex = 9
        Me.tbKolonnenName.Tag = "ZeitErfKonfKolonneAnlegenData"
        '
        'tbTomTomID
        '
        Me.tbTomTomID.Enabled = False
        Me.tbTomTomID.Location = New System.Drawing.Point(397, 23)
        Me.tbTomTomID.Name = "tbTomTomID"
        Me.tbTomTomID.Size = New System.Drawing.Size(34, 20)
        Me.tbTomTomID.EvrovanDataBoundProzentBox = False
        Me.tbTomTomID.EvrovanFormatEnabled = False
        Me.tbTomTomID.EvrovanFormatString = "#,##0.00"
        Me.tbTomTomID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbTomTomID.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbTomTomID.EvrovanOnFocusTextSelected = False
        Me.tbTomTomID.EvrovanProzentAusgabeAktivieren = False
        Me.tbTomTomID.EvrovanProzentText = "0,00000"
        Me.tbTomTomID.EvrovanSetDefaultValue = True
        Me.tbTomTomID.EvrovanWinContextMenuEnabled = True
        Me.tbTomTomID.TabIndex = 10
        Me.tbTomTomID.Tag = "ZeitErfKonfKolonneAnlegenData"
        '
        'ZeitErfKonfKolonneAnlegenData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 523)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ZeitErfKonfKolonneAnlegenData"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfEinstellungen
        Me.Tag = "ZeitErfKonfKolonneAnlegenData"
        Me.Text = "ZeitErfKonfKolonneAnlegenData"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdvAusgewählt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvZurAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSAusgewaehlt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAusgewaehltGrdv As System.Windows.Forms.Label
    Friend WithEvents lblAuswahlGrdv As System.Windows.Forms.Label
    Friend WithEvents grdvAusgewählt As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents grdvZurAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents tbKolonnenName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbTomTomID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents BSAusgewaehlt As System.Windows.Forms.BindingSource
    Friend WithEvents BSAuswahl As System.Windows.Forms.BindingSource
    Friend WithEvents btnDelAlle As System.Windows.Forms.Button
    Friend WithEvents btnAddAlle As System.Windows.Forms.Button
    Friend WithEvents btnDelAuswahl As System.Windows.Forms.Button
    Friend WithEvents btnAddAuswahl As System.Windows.Forms.Button
End Class
