<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfBuchungen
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
        Me.SplitMain = New Quatero.Controls.EvrovanSplitContainer
        Me.SplitLinks = New Quatero.Controls.EvrovanSplitContainer
        Me.HolderSollIst = New Quatero.Controls.SubFormHolder
        Me.HolderProjektInfo = New Quatero.Controls.SubFormHolder
        Me.HolderDaten = New Quatero.Controls.SubFormHolder
        Me.HolderZeitErfBuchungenEingabe = New Quatero.Controls.SubFormHolder
        Me.ZeitErfKalender = New DevExpress.XtraEditors.Controls.CalendarControl
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.SplitLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitLinks.Panel1.SuspendLayout()
        Me.SplitLinks.Panel2.SuspendLayout()
        Me.SplitLinks.SuspendLayout()
        CType(Me.ZeitErfKalender.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Name = "SplitMain"
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.SplitLinks)
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.HolderDaten)
        Me.SplitMain.Panel2.Controls.Add(Me.HolderZeitErfBuchungenEingabe)
        Me.SplitMain.Size = New System.Drawing.Size(1095, 539)
        Me.SplitMain.SplitterDistance = 252
        Me.SplitMain.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitMain.EvrovanSCPanel2MinSize = 25
        Me.SplitMain.EvrovanSCSplitterRegistryKey = "ZeitErfDatSplitter"
        Me.SplitMain.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.SplitMain.EvrovanSplitterLineEnabled = True
        Me.SplitMain.TabIndex = 0
        '
        'SplitLinks
        '
        Me.SplitLinks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitLinks.Location = New System.Drawing.Point(0, 0)
        Me.SplitLinks.Name = "SplitLinks"
        Me.SplitLinks.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitLinks.Panel1
        '
        Me.SplitLinks.Panel1.Controls.Add(Me.HolderSollIst)
        '
        'SplitLinks.Panel2
        '
        Me.SplitLinks.Panel2.Controls.Add(Me.HolderProjektInfo)
        Me.SplitLinks.Panel2Collapsed = True
        Me.SplitLinks.Size = New System.Drawing.Size(252, 539)
        Me.SplitLinks.SplitterDistance = 486
        Me.SplitLinks.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitLinks.EvrovanSCPanel2MinSize = 25
        Me.SplitLinks.EvrovanSCSplitterRegistryKey = Nothing
        Me.SplitLinks.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.SplitLinks.TabIndex = 0
        '
        'HolderSollIst
        '
        Me.HolderSollIst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HolderSollIst.Location = New System.Drawing.Point(0, 0)
        Me.HolderSollIst.Name = "HolderSollIst"
        Me.HolderSollIst.Size = New System.Drawing.Size(252, 539)
        Me.HolderSollIst.SubForm = Nothing
        Me.HolderSollIst.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.HolderSollIst.SubFormOhneClose = Nothing
        Me.HolderSollIst.TabIndex = 0
        '
        'HolderProjektInfo
        '
        Me.HolderProjektInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HolderProjektInfo.Location = New System.Drawing.Point(0, 0)
        Me.HolderProjektInfo.Name = "HolderProjektInfo"
        Me.HolderProjektInfo.Size = New System.Drawing.Size(150, 46)
        Me.HolderProjektInfo.SubForm = Nothing
        Me.HolderProjektInfo.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.HolderProjektInfo.SubFormOhneClose = Nothing
        Me.HolderProjektInfo.TabIndex = 0
        '
        'HolderDaten
        '
        Me.HolderDaten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HolderDaten.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HolderDaten.Location = New System.Drawing.Point(3, 208)
        Me.HolderDaten.Name = "HolderDaten"
        Me.HolderDaten.Size = New System.Drawing.Size(833, 328)
        Me.HolderDaten.SubForm = Nothing
        Me.HolderDaten.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.HolderDaten.SubFormOhneClose = Nothing
        Me.HolderDaten.TabIndex = 0
        '
        'HolderZeitErfBuchungenEingabe
        '
        Me.HolderZeitErfBuchungenEingabe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HolderZeitErfBuchungenEingabe.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HolderZeitErfBuchungenEingabe.BackColor = System.Drawing.Color.Transparent
        Me.HolderZeitErfBuchungenEingabe.Location = New System.Drawing.Point(3, 3)
        Me.HolderZeitErfBuchungenEingabe.Name = "HolderZeitErfBuchungenEingabe"
        Me.HolderZeitErfBuchungenEingabe.Size = New System.Drawing.Size(833, 199)
        Me.HolderZeitErfBuchungenEingabe.SubForm = Nothing
        Me.HolderZeitErfBuchungenEingabe.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.HolderZeitErfBuchungenEingabe.SubFormOhneClose = Nothing
        Me.HolderZeitErfBuchungenEingabe.TabIndex = 0
        '
        'ZeitErfKalender
        '
        Me.ZeitErfKalender.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ZeitErfKalender.Location = New System.Drawing.Point(317, 149)
        Me.ZeitErfKalender.Name = "ZeitErfKalender"
        Me.ZeitErfKalender.Size = New System.Drawing.Size(268, 227)
        Me.ZeitErfKalender.TabIndex = 0
        Me.ZeitErfKalender.Visible = False
        '
        'ZeitErfBuchungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1095, 539)
        Me.Controls.Add(Me.ZeitErfKalender)
        Me.Controls.Add(Me.SplitMain)
        Me.KeyPreview = True
        Me.Name = "ZeitErfBuchungen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfBuchungen
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Tag = "ZeitErfBuchungen"
        Me.Text = "Zeiterfassung - Version vom 27.04.2012"
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        Me.SplitLinks.Panel1.ResumeLayout(False)
        Me.SplitLinks.Panel2.ResumeLayout(False)
        CType(Me.SplitLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitLinks.ResumeLayout(False)
        CType(Me.ZeitErfKalender.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitMain As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents SplitLinks As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents HolderSollIst As Quatero.Controls.SubFormHolder
    Friend WithEvents HolderProjektInfo As Quatero.Controls.SubFormHolder
    Friend WithEvents HolderZeitErfBuchungenEingabe As Quatero.Controls.SubFormHolder
    Friend WithEvents HolderDaten As Quatero.Controls.SubFormHolder
    Friend WithEvents ZeitErfKalender As DevExpress.XtraEditors.Controls.CalendarControl
End Class
