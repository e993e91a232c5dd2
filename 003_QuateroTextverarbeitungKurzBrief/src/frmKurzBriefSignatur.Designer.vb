<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKurzBriefSignatur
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKurzBriefSignatur))
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.cmdNeu = New Quatero.Controls.EvrovanButton()
        Me.EvrovanDGVSignatur = New Quatero.Controls.EvrovanDataGridView()
        Me.UserIDName = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUserID = New Quatero.Controls.EvrovanTextBox()
        Me.SFH_Signatur = New Quatero.Controls.SubFormHolder()
        Me.txtText = New System.Windows.Forms.Label()
        Me.txtBezeichnung = New System.Windows.Forms.Label()
        Me.cmdSpeichern = New Quatero.Controls.EvrovanButton()
        Me.SignaturBezeichnung = New Quatero.Controls.EvrovanTextBox()
        Me.BS_Signatur = New System.Windows.Forms.BindingSource(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdAddSignatur = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        CType(Me.EvrovanDGVSignatur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Signatur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanDGVSignatur)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.UserIDName)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.cmdNeu)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.txtUserID)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.SFH_Signatur)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.txtText)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.txtBezeichnung)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.cmdSpeichern)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.SignaturBezeichnung)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(655, 511)
        Me.EvrovanSplitContainer1.SplitterDistance = 193
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = CType(0, Quatero.Controls.EvrovanSplitContainerSaveOption)
        Me.EvrovanSplitContainer1.TabIndex = 0
        '
        'cmdNeu
        '
        Me.cmdNeu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNeu.Location = New System.Drawing.Point(12, 482)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(26, 24)
        Me.cmdNeu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdNeu.EvrovanClickOnEnter = False
        Me.cmdNeu.EvrovanImageKey = Nothing
        Me.cmdNeu.TabIndex = 1
        Me.cmdNeu.Text = "+"
        Me.cmdNeu.UseVisualStyleBackColor = True
        Me.cmdNeu.Visible = False
        '
        'EvrovanDGVSignatur
        '
        Me.EvrovanDGVSignatur.AllowUserToAddRows = False
        Me.EvrovanDGVSignatur.AllowUserToDeleteRows = False
        Me.EvrovanDGVSignatur.AllowUserToResizeRows = False
        Me.EvrovanDGVSignatur.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanDGVSignatur.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.EvrovanDGVSignatur.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.EvrovanDGVSignatur.Location = New System.Drawing.Point(3, 11)
        Me.EvrovanDGVSignatur.MultiSelect = False
        Me.EvrovanDGVSignatur.Name = "EvrovanDGVSignatur"
        Me.EvrovanDGVSignatur.RowHeadersVisible = False
        Me.EvrovanDGVSignatur.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.EvrovanDGVSignatur.ShowCellToolTips = False
        Me.EvrovanDGVSignatur.Size = New System.Drawing.Size(187, 468)
        Me.EvrovanDGVSignatur.EvrovanDGVColsNotInvisible = Nothing
        Me.EvrovanDGVSignatur.EvrovanDGVEditColumns = Nothing
        Me.EvrovanDGVSignatur.EvrovanDGVRegistryKey = "EvrovanForm_EvrovanDGVSignatur"
        Me.EvrovanDGVSignatur.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.EvrovanDGVSignatur.EvrovanDGVStyle = True
        Me.EvrovanDGVSignatur.TabIndex = 0
        '
        'UserIDName
        '
        Me.UserIDName.Location = New System.Drawing.Point(274, 29)
        Me.UserIDName.Name = "UserIDName"
        Me.UserIDName.Size = New System.Drawing.Size(155, 20)
        Me.UserIDName.EvrovanDataBoundProzentBox = False
        Me.UserIDName.EvrovanFormatEnabled = False
        Me.UserIDName.EvrovanFormatString = "#,##0.00"
        Me.UserIDName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.UserIDName.EvrovanOnFocusCursorOnTextEnd = False
        Me.UserIDName.EvrovanProzentAusgabeAktivieren = False
        Me.UserIDName.EvrovanProzentText = "0,00000"
        Me.UserIDName.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(242, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Benutzer ID:"
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(245, 29)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(23, 20)
        Me.txtUserID.EvrovanDataBoundProzentBox = False
        Me.txtUserID.EvrovanFormatEnabled = False
        Me.txtUserID.EvrovanFormatString = "#,##0.00"
        Me.txtUserID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserID.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUserID.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserID.EvrovanProzentText = "0,00000"
        Me.txtUserID.TabIndex = 11
        '
        'SFH_Signatur
        '
        Me.SFH_Signatur.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SFH_Signatur.Location = New System.Drawing.Point(12, 75)
        Me.SFH_Signatur.Name = "SFH_Signatur"
        Me.SFH_Signatur.Size = New System.Drawing.Size(435, 403)
        Me.SFH_Signatur.SubForm = Nothing
        Me.SFH_Signatur.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFH_Signatur.SubFormOhneClose = Nothing
        Me.SFH_Signatur.TabIndex = 10
        '
        'txtText
        '
        Me.txtText.AutoSize = True
        Me.txtText.Location = New System.Drawing.Point(9, 57)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(76, 13)
        Me.txtText.TabIndex = 9
        Me.txtText.Text = "Vorlagen Text:"
        '
        'txtBezeichnung
        '
        Me.txtBezeichnung.AutoSize = True
        Me.txtBezeichnung.Location = New System.Drawing.Point(9, 11)
        Me.txtBezeichnung.Name = "txtBezeichnung"
        Me.txtBezeichnung.Size = New System.Drawing.Size(72, 13)
        Me.txtBezeichnung.TabIndex = 8
        Me.txtBezeichnung.Text = "Bezeichnung:"
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSpeichern.Location = New System.Drawing.Point(372, 483)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(75, 23)
        Me.cmdSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdSpeichern.EvrovanClickOnEnter = False
        Me.cmdSpeichern.EvrovanImageKey = Nothing
        Me.cmdSpeichern.TabIndex = 7
        Me.cmdSpeichern.Text = "Speichern"
        Me.cmdSpeichern.UseVisualStyleBackColor = True
        '
        'SignaturBezeichnung
        '
        Me.SignaturBezeichnung.Location = New System.Drawing.Point(12, 29)
        Me.SignaturBezeichnung.MaxLength = 30
        Me.SignaturBezeichnung.Name = "SignaturBezeichnung"
        Me.SignaturBezeichnung.Size = New System.Drawing.Size(214, 20)
        Me.SignaturBezeichnung.EvrovanDataBoundProzentBox = False
        Me.SignaturBezeichnung.EvrovanFormatEnabled = False
        Me.SignaturBezeichnung.EvrovanFormatString = "#,##0.00"
        Me.SignaturBezeichnung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.SignaturBezeichnung.EvrovanOnFocusCursorOnTextEnd = False
        Me.SignaturBezeichnung.EvrovanProzentAusgabeAktivieren = False
        Me.SignaturBezeichnung.EvrovanProzentText = "0,00000"
        Me.SignaturBezeichnung.TabIndex = 6
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Nothing
        Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BS_Signatur
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Nothing
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.cmdAddSignatur})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(3, 482)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(187, 25)
        Me.EvrovanBindingNavigator1.TabIndex = 2
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdAddSignatur
        '
        Me.cmdAddSignatur.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddSignatur.Image = CType(resources.GetObject("cmdAddSignatur.Image"), System.Drawing.Image)
        Me.cmdAddSignatur.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddSignatur.Name = "cmdAddSignatur"
        Me.cmdAddSignatur.Size = New System.Drawing.Size(23, 22)
        Me.cmdAddSignatur.EvrovanImageKey = "Plus"
        Me.cmdAddSignatur.Text = "EvrovanSmallToolStripButton1"
        '
        'frmKurzBriefSignatur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(655, 511)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Name = "frmKurzBriefSignatur"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.PerformLayout()
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        CType(Me.EvrovanDGVSignatur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Signatur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents EvrovanDGVSignatur As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents cmdNeu As Quatero.Controls.EvrovanButton
    Friend WithEvents SFH_Signatur As Quatero.Controls.SubFormHolder
    Friend WithEvents txtText As System.Windows.Forms.Label
    Friend WithEvents txtBezeichnung As System.Windows.Forms.Label
    Friend WithEvents cmdSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents SignaturBezeichnung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents BS_Signatur As System.Windows.Forms.BindingSource
    Friend WithEvents txtUserID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UserIDName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdAddSignatur As Quatero.Controls.EvrovanSmallToolStripButton
End Class
