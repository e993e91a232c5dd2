<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AdrMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.btnAnlegen = New System.Windows.Forms.ToolStripButton()
        Me.btnFunktion = New System.Windows.Forms.ToolStripButton()
        Me.btnFunktion2 = New System.Windows.Forms.ToolStripButton()
        Me.btnStapel = New System.Windows.Forms.ToolStripButton()
        Me.btnEinstellungen = New System.Windows.Forms.ToolStripButton()
        Me.btnKundendienst = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.trvNavigation = New System.Windows.Forms.TreeView()
        Me.bsAdr = New System.Windows.Forms.BindingSource(Me.components)
        Me.bNavAdressen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.lblAnzahl = New System.Windows.Forms.ToolStripLabel()
        Me.btnSucheAbbrechen = New System.Windows.Forms.ToolStripButton()
        Me.pnlSuche = New System.Windows.Forms.Panel()
        Me.txtSucheBegriff = New Quatero.Controls.EvrovanTextBox()
        Me.btnSuche = New System.Windows.Forms.Button()
        Me.SubFormHolderMain = New Quatero.Controls.SubFormHolder()
        Me.SubFormHolderKopf = New Quatero.Controls.SubFormHolder()
        Me.tsMain.SuspendLayout()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        CType(Me.bsAdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAdressen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAdressen.SuspendLayout()
        Me.pnlSuche.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAnlegen, Me.btnFunktion, Me.btnFunktion2, Me.btnStapel, Me.btnKundendienst, Me.btnEinstellungen})
        Me.tsMain.Name = "tsMain"
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Text = "Anlegen"
        Me.btnFunktion.Name = "btnFunktion"
        Me.btnFunktion.Text = "Bearbeiten"
        Me.btnFunktion2.Name = "btnFunktion2"
        Me.btnFunktion2.Text = "Abbrechen"
        Me.btnStapel.Name = "btnStapel"
        Me.btnStapel.Text = "Stapelverarbeitung"
        Me.btnKundendienst.Name = "btnKundendienst"
        Me.btnKundendienst.Text = "Kundendienst"
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Text = "Einstellungen"
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Panel1.Controls.Add(Me.trvNavigation)
        Me.SplitContainer.Panel1.Controls.Add(Me.bNavAdressen)
        Me.SplitContainer.Panel1.Controls.Add(Me.pnlSuche)
        Me.SplitContainer.Panel2.Controls.Add(Me.SubFormHolderMain)
        Me.SplitContainer.Panel2.Controls.Add(Me.SubFormHolderKopf)
        Me.SplitContainer.Size = New System.Drawing.Size(1000, 640)
        Me.SplitContainer.SplitterDistance = 280
        '
        'trvNavigation
        '
        Me.trvNavigation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvNavigation.HideSelection = False
        Me.trvNavigation.Name = "trvNavigation"
        '
        'bNavAdressen
        '
        Me.bNavAdressen.AddNewItem = Nothing
        Me.bNavAdressen.CountItem = Nothing
        Me.bNavAdressen.DeleteItem = Nothing
        Me.bNavAdressen.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavAdressen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblAnzahl, Me.btnSucheAbbrechen})
        Me.bNavAdressen.MoveFirstItem = Nothing
        Me.bNavAdressen.MoveLastItem = Nothing
        Me.bNavAdressen.MoveNextItem = Nothing
        Me.bNavAdressen.MovePreviousItem = Nothing
        Me.bNavAdressen.Name = "bNavAdressen"
        Me.bNavAdressen.PositionItem = Nothing
        Me.lblAnzahl.Name = "lblAnzahl"
        Me.lblAnzahl.Text = "0 Sätze"
        Me.btnSucheAbbrechen.Name = "btnSucheAbbrechen"
        Me.btnSucheAbbrechen.Text = "Suche abbrechen"
        '
        'pnlSuche
        '
        Me.pnlSuche.Controls.Add(Me.txtSucheBegriff)
        Me.pnlSuche.Controls.Add(Me.btnSuche)
        Me.pnlSuche.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSuche.Name = "pnlSuche"
        Me.pnlSuche.Size = New System.Drawing.Size(280, 26)
        Me.txtSucheBegriff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSucheBegriff.Name = "txtSucheBegriff"
        Me.btnSuche.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSuche.Name = "btnSuche"
        Me.btnSuche.Size = New System.Drawing.Size(60, 26)
        Me.btnSuche.Text = "Suchen"
        '
        'SubFormHolderKopf / SubFormHolderMain
        '
        Me.SubFormHolderKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.SubFormHolderKopf.Name = "SubFormHolderKopf"
        Me.SubFormHolderKopf.Size = New System.Drawing.Size(716, 110)
        Me.SubFormHolderKopf.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolderMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolderMain.Name = "SubFormHolderMain"
        Me.SubFormHolderMain.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        '
        'AdrMain
        '
        Me.ClientSize = New System.Drawing.Size(1000, 665)
        Me.Controls.Add(Me.SplitContainer)
        Me.Controls.Add(Me.tsMain)
        Me.Name = "AdrMain"
        Me.Text = "Adressen"
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel1.PerformLayout()
        Me.SplitContainer.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        CType(Me.bsAdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAdressen.ResumeLayout(False)
        Me.bNavAdressen.PerformLayout()
        Me.pnlSuche.ResumeLayout(False)
        Me.pnlSuche.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAnlegen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFunktion As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFunktion2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnStapel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEinstellungen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnKundendienst As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents trvNavigation As System.Windows.Forms.TreeView
    Friend WithEvents bsAdr As System.Windows.Forms.BindingSource
    Friend WithEvents bNavAdressen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents lblAnzahl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnSucheAbbrechen As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlSuche As System.Windows.Forms.Panel
    Friend WithEvents txtSucheBegriff As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnSuche As System.Windows.Forms.Button
    Friend WithEvents SubFormHolderMain As Quatero.Controls.SubFormHolder
    Friend WithEvents SubFormHolderKopf As Quatero.Controls.SubFormHolder
End Class
