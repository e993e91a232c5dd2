<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDUmstellung
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDUmstellung))
        Me.btnKDNeuUmstellen = New Quatero.Controls.EvrovanButton()
        Me.grpFunktionen = New System.Windows.Forms.GroupBox()
        Me.lblAdressenAchtung = New System.Windows.Forms.Label()
        Me.lblFibuAchtung = New System.Windows.Forms.Label()
        Me.lblAchtung = New System.Windows.Forms.Label()
        Me.btnKDAltZurück = New Quatero.Controls.EvrovanButton()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsSqlErg = New System.Windows.Forms.BindingSource(Me.components)
        Me.miniToolStrip = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.TabEreignisse = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnExportEditor = New Quatero.Controls.EvrovanButton()
        Me.liAusgabe = New System.Windows.Forms.ListBox()
        Me.TabCtl = New System.Windows.Forms.TabControl()
        Me.grpFunktionen.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsSqlErg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.miniToolStrip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEreignisse.SuspendLayout()
        Me.TabCtl.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnKDNeuUmstellen
        '
        Me.btnKDNeuUmstellen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKDNeuUmstellen.Location = New System.Drawing.Point(11, 19)
        Me.btnKDNeuUmstellen.Name = "btnKDNeuUmstellen"
        Me.btnKDNeuUmstellen.Size = New System.Drawing.Size(241, 32)
        Me.btnKDNeuUmstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKDNeuUmstellen.EvrovanClickOnEnter = False
        Me.btnKDNeuUmstellen.EvrovanImageKey = Nothing
        Me.btnKDNeuUmstellen.TabIndex = 1
        Me.btnKDNeuUmstellen.TabStop = False
        Me.btnKDNeuUmstellen.Tag = "FunktionButtons2"
        Me.btnKDNeuUmstellen.Text = "Kundendienst neu umstellen"
        Me.btnKDNeuUmstellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKDNeuUmstellen.UseVisualStyleBackColor = True
        Me.btnKDNeuUmstellen.Visible = False
        '
        'grpFunktionen
        '
        Me.grpFunktionen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFunktionen.Controls.Add(Me.lblAdressenAchtung)
        Me.grpFunktionen.Controls.Add(Me.lblFibuAchtung)
        Me.grpFunktionen.Controls.Add(Me.lblAchtung)
        Me.grpFunktionen.Controls.Add(Me.btnKDAltZurück)
        Me.grpFunktionen.Controls.Add(Me.btnKDNeuUmstellen)
        Me.grpFunktionen.Location = New System.Drawing.Point(12, 46)
        Me.grpFunktionen.Name = "grpFunktionen"
        Me.grpFunktionen.Size = New System.Drawing.Size(581, 112)
        Me.grpFunktionen.TabIndex = 2
        Me.grpFunktionen.TabStop = False
        Me.grpFunktionen.Text = "Funktionalitäten"
        '
        'lblAdressenAchtung
        '
        Me.lblAdressenAchtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAdressenAchtung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressenAchtung.ForeColor = System.Drawing.Color.Red
        Me.lblAdressenAchtung.Location = New System.Drawing.Point(11, 16)
        Me.lblAdressenAchtung.Name = "lblAdressenAchtung"
        Me.lblAdressenAchtung.Size = New System.Drawing.Size(560, 84)
        Me.lblAdressenAchtung.TabIndex = 9
        Me.lblAdressenAchtung.Text = "Achtung: Sie müssen zuerst auf neue Adressverwaltung umstellen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Gehen Sie hierzu in den" & _
            " Vorgabewerten auf den Menüpunkt Adressen>Modulumstellung." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblAdressenAchtung.Visible = False
        '
        'lblFibuAchtung
        '
        Me.lblFibuAchtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFibuAchtung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFibuAchtung.ForeColor = System.Drawing.Color.Red
        Me.lblFibuAchtung.Location = New System.Drawing.Point(11, 16)
        Me.lblFibuAchtung.Name = "lblFibuAchtung"
        Me.lblFibuAchtung.Size = New System.Drawing.Size(560, 84)
        Me.lblFibuAchtung.TabIndex = 8
        Me.lblFibuAchtung.Text = resources.GetString("lblFibuAchtung.Text")
        Me.lblFibuAchtung.Visible = False
        '
        'lblAchtung
        '
        Me.lblAchtung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAchtung.ForeColor = System.Drawing.Color.Blue
        Me.lblAchtung.Location = New System.Drawing.Point(11, 73)
        Me.lblAchtung.Name = "lblAchtung"
        Me.lblAchtung.Size = New System.Drawing.Size(494, 27)
        Me.lblAchtung.TabIndex = 7
        Me.lblAchtung.Text = "Ihr Programm ist aktuell auf die alte Adressverwaltung eingestellt!"
        '
        'btnKDAltZurück
        '
        Me.btnKDAltZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKDAltZurück.Location = New System.Drawing.Point(11, 19)
        Me.btnKDAltZurück.Name = "btnKDAltZurück"
        Me.btnKDAltZurück.Size = New System.Drawing.Size(225, 32)
        Me.btnKDAltZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKDAltZurück.EvrovanClickOnEnter = False
        Me.btnKDAltZurück.EvrovanImageKey = Nothing
        Me.btnKDAltZurück.TabIndex = 5
        Me.btnKDAltZurück.TabStop = False
        Me.btnKDAltZurück.Tag = "FunktionButtons2"
        Me.btnKDAltZurück.Text = "Kundendienst alt zurücksetzen"
        Me.btnKDAltZurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKDAltZurück.UseVisualStyleBackColor = True
        Me.btnKDAltZurück.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(13, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(573, 34)
        Me.lblInfo.TabIndex = 3
        Me.lblInfo.Text = "Dieser Wizard verändert die Aufrufe zwischen dem alten und neuem Kundendienst und " & _
            "führt jeweils die entsprechende Datenbank Reorganisation durch."
        '
        'miniToolStrip
        '
        Me.miniToolStrip.AddNewItem = Nothing
        Me.miniToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.miniToolStrip.AutoSize = False
        Me.miniToolStrip.CanOverflow = False
        Me.miniToolStrip.CountItem = Nothing
        Me.miniToolStrip.CountItemFormat = "{0} Sätze"
        Me.miniToolStrip.DeleteItem = Nothing
        Me.miniToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.miniToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.miniToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.miniToolStrip.Location = New System.Drawing.Point(80, 3)
        Me.miniToolStrip.MoveFirstItem = Nothing
        Me.miniToolStrip.MoveLastItem = Nothing
        Me.miniToolStrip.MoveNextItem = Nothing
        Me.miniToolStrip.MovePreviousItem = Nothing
        Me.miniToolStrip.Name = "miniToolStrip"
        Me.miniToolStrip.PositionItem = Nothing
        Me.miniToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.miniToolStrip.Size = New System.Drawing.Size(559, 25)
        Me.miniToolStrip.TabIndex = 16
        '
        'TabEreignisse
        '
        Me.TabEreignisse.Controls.Add(Me.Label1)
        Me.TabEreignisse.Controls.Add(Me.btnExportEditor)
        Me.TabEreignisse.Controls.Add(Me.liAusgabe)
        Me.TabEreignisse.Location = New System.Drawing.Point(4, 22)
        Me.TabEreignisse.Name = "TabEreignisse"
        Me.TabEreignisse.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEreignisse.Size = New System.Drawing.Size(573, 291)
        Me.TabEreignisse.TabIndex = 0
        Me.TabEreignisse.Text = "Ereignisse"
        Me.TabEreignisse.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(361, 269)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Ereignisse in Editor kopieren =>"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnExportEditor
        '
        Me.btnExportEditor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportEditor.Image = CType(resources.GetObject("btnExportEditor.Image"), System.Drawing.Image)
        Me.btnExportEditor.Location = New System.Drawing.Point(541, 264)
        Me.btnExportEditor.Name = "btnExportEditor"
        Me.btnExportEditor.Size = New System.Drawing.Size(26, 24)
        Me.btnExportEditor.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnExportEditor.EvrovanClickOnEnter = False
        Me.btnExportEditor.EvrovanImageKey = "Zuweisen"
        Me.btnExportEditor.TabIndex = 3
        Me.btnExportEditor.UseVisualStyleBackColor = True
        '
        'liAusgabe
        '
        Me.liAusgabe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.liAusgabe.FormattingEnabled = True
        Me.liAusgabe.HorizontalScrollbar = True
        Me.liAusgabe.Location = New System.Drawing.Point(7, 5)
        Me.liAusgabe.Name = "liAusgabe"
        Me.liAusgabe.Size = New System.Drawing.Size(560, 238)
        Me.liAusgabe.TabIndex = 2
        '
        'TabCtl
        '
        Me.TabCtl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabCtl.Controls.Add(Me.TabEreignisse)
        Me.TabCtl.Location = New System.Drawing.Point(12, 164)
        Me.TabCtl.Name = "TabCtl"
        Me.TabCtl.SelectedIndex = 0
        Me.TabCtl.Size = New System.Drawing.Size(581, 317)
        Me.TabCtl.TabIndex = 4
        '
        'KDUmstellung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(607, 493)
        Me.Controls.Add(Me.TabCtl)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.grpFunktionen)
        Me.Name = "KDUmstellung"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.grpFunktionen.ResumeLayout(False)
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsSqlErg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.miniToolStrip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEreignisse.ResumeLayout(False)
        Me.TabCtl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnKDNeuUmstellen As Quatero.Controls.EvrovanButton
    Friend WithEvents grpFunktionen As System.Windows.Forms.GroupBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnKDAltZurück As Quatero.Controls.EvrovanButton
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents bsSqlErg As System.Windows.Forms.BindingSource
    Friend WithEvents lblAchtung As System.Windows.Forms.Label
    Friend WithEvents miniToolStrip As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents TabEreignisse As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnExportEditor As Quatero.Controls.EvrovanButton
    Friend WithEvents liAusgabe As System.Windows.Forms.ListBox
    Friend WithEvents TabCtl As System.Windows.Forms.TabControl
    Friend WithEvents lblFibuAchtung As System.Windows.Forms.Label
    Friend WithEvents lblAdressenAchtung As System.Windows.Forms.Label
End Class
