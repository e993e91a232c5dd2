<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeWordvorlagen
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpVorgabeWordvorlagen))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdVorlagen = New System.Windows.Forms.DataGridView()
        Me.TypId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WordVorlage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonAuswahl = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ButtonEdit = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.bNavTerminarten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorAddNewItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdVorlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavTerminarten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavTerminarten.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.grdVorlagen)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(522, 272)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Terminbestätigung - Vorlagen"
        '
        'grdVorlagen
        '
        Me.grdVorlagen.AllowUserToResizeRows = False
        Me.grdVorlagen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVorlagen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVorlagen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TypId, Me.Bezeichnung, Me.WordVorlage, Me.ButtonAuswahl, Me.ButtonEdit})
        Me.grdVorlagen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdVorlagen.Location = New System.Drawing.Point(15, 19)
        Me.grdVorlagen.Name = "grdVorlagen"
        Me.grdVorlagen.Size = New System.Drawing.Size(490, 230)
        Me.grdVorlagen.TabIndex = 3
        '
        'TypId
        '
        Me.TypId.DataPropertyName = "ID"
        Me.TypId.HeaderText = "ID"
        Me.TypId.Name = "TypId"
        Me.TypId.Visible = False
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.Width = 120
        '
        'WordVorlage
        '
        Me.WordVorlage.DataPropertyName = "WordVorlage"
        Me.WordVorlage.HeaderText = "Worddatei"
        Me.WordVorlage.Name = "WordVorlage"
        Me.WordVorlage.Width = 270
        '
        'ButtonAuswahl
        '
        Me.ButtonAuswahl.HeaderText = ""
        Me.ButtonAuswahl.Name = "ButtonAuswahl"
        Me.ButtonAuswahl.Text = "..."
        Me.ButtonAuswahl.UseColumnTextForButtonValue = True
        Me.ButtonAuswahl.Width = 25
        '
        'ButtonEdit
        '
        Me.ButtonEdit.HeaderText = ""
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Text = "../"
        Me.ButtonEdit.UseColumnTextForButtonValue = True
        Me.ButtonEdit.Width = 25
        '
        'bNavTerminarten
        '
        Me.bNavTerminarten.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.bNavTerminarten.CountItem = Me.BindingNavigatorCountItem
        Me.bNavTerminarten.CountItemFormat = "{0} Sätze"
        Me.bNavTerminarten.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.bNavTerminarten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavTerminarten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavTerminarten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.bNavTerminarten.Location = New System.Drawing.Point(0, 290)
        Me.bNavTerminarten.MoveFirstItem = Nothing
        Me.bNavTerminarten.MoveLastItem = Nothing
        Me.bNavTerminarten.MoveNextItem = Nothing
        Me.bNavTerminarten.MovePreviousItem = Nothing
        Me.bNavTerminarten.Name = "bNavTerminarten"
        Me.bNavTerminarten.PositionItem = Nothing
        Me.bNavTerminarten.Size = New System.Drawing.Size(548, 25)
        Me.bNavTerminarten.TabIndex = 4
        Me.bNavTerminarten.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(53, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.EvrovanImageKey = "Plus"
        Me.BindingNavigatorAddNewItem.Text = "Neu hinzufügen"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItem.Text = "Löschen"
        '
        'tpVorgabeWordvorlagen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(548, 315)
        Me.Controls.Add(Me.bNavTerminarten)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "tpVorgabeWordvorlagen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdVorlagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavTerminarten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavTerminarten.ResumeLayout(False)
        Me.bNavTerminarten.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grdVorlagen As System.Windows.Forms.DataGridView
    Friend WithEvents bNavTerminarten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents TypId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WordVorlage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAuswahl As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ButtonEdit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents BindingNavigatorAddNewItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
End Class
