Imports System.Windows.Forms


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormData
    Inherits EvrovanForm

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
        Me.components = New System.ComponentModel.Container()
        Me.grdAuswahl = New System.Windows.Forms.DataGridView()
        Me.bNavAuswahl = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToResizeRows = False
        Me.grdAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdAuswahl.Location = New System.Drawing.Point(1, 1)
        Me.grdAuswahl.MultiSelect = False
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.Size = New System.Drawing.Size(391, 184)
        Me.grdAuswahl.TabIndex = 11
        '
        'bNavAuswahl
        '
        Me.bNavAuswahl.AddNewItem = Nothing
        Me.bNavAuswahl.AutoSize = False
        Me.bNavAuswahl.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAuswahl.CountItemFormat = "{0} Sätze"
        Me.bNavAuswahl.DeleteItem = Nothing
        Me.bNavAuswahl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren})
        Me.bNavAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavAuswahl.Location = New System.Drawing.Point(0, 188)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(392, 25)
        Me.bNavAuswahl.TabIndex = 12
        Me.bNavAuswahl.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 22)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'FormData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(392, 213)
        Me.Controls.Add(Me.grdAuswahl)
        Me.Controls.Add(Me.bNavAuswahl)
        Me.Name = "FormData"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.TopMost = True
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdAuswahl As System.Windows.Forms.DataGridView
    Friend WithEvents bNavAuswahl As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents bs As System.Windows.Forms.BindingSource
End Class
