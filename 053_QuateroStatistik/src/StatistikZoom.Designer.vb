<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StatistikZoom
    Inherits Quatero.Basis.Forms.EvrovanForm

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Zed = New ZedGraph.ZedGraphControl()
        Me.grdAuswertung = New Quatero.Controls.EvrovanDataGridView()
        Me.grdAuswertungFooter = New Quatero.Controls.DataGridViewFooter()
        Me.SpaltenListe = New System.Windows.Forms.CheckedListBox()
        Me.ZahlenAnzeigen = New System.Windows.Forms.CheckBox()
        Me.Drucken = New Quatero.Controls.EvrovanButton()
        CType(Me.grdAuswertung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdAuswertung
        '
        Me.grdAuswertung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertung.AllowUserToAddRows = False
        Me.grdAuswertung.ReadOnly = True
        Me.grdAuswertung.RowHeadersVisible = False
        Me.grdAuswertung.Location = New System.Drawing.Point(12, 12)
        Me.grdAuswertung.Name = "grdAuswertung"
        Me.grdAuswertung.Size = New System.Drawing.Size(760, 200)
        '
        'grdAuswertungFooter
        '
        Me.grdAuswertungFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswertungFooter.Location = New System.Drawing.Point(12, 212)
        Me.grdAuswertungFooter.Name = "grdAuswertungFooter"
        Me.grdAuswertungFooter.ReferedDataGridView = Me.grdAuswertung
        Me.grdAuswertungFooter.Size = New System.Drawing.Size(760, 25)
        Me.grdAuswertungFooter.SummenLabelText = "Summe"
        '
        'Zed
        '
        Me.Zed.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zed.Location = New System.Drawing.Point(12, 245)
        Me.Zed.Name = "Zed"
        Me.Zed.Size = New System.Drawing.Size(600, 300)
        '
        'SpaltenListe
        '
        Me.SpaltenListe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SpaltenListe.CheckOnClick = True
        Me.SpaltenListe.Location = New System.Drawing.Point(622, 245)
        Me.SpaltenListe.Name = "SpaltenListe"
        Me.SpaltenListe.Size = New System.Drawing.Size(150, 220)
        '
        'ZahlenAnzeigen
        '
        Me.ZahlenAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZahlenAnzeigen.Location = New System.Drawing.Point(622, 475)
        Me.ZahlenAnzeigen.Name = "ZahlenAnzeigen"
        Me.ZahlenAnzeigen.Size = New System.Drawing.Size(150, 24)
        Me.ZahlenAnzeigen.Text = "Zahlen anzeigen"
        '
        'Drucken
        '
        Me.Drucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Drucken.Location = New System.Drawing.Point(622, 510)
        Me.Drucken.Name = "Drucken"
        Me.Drucken.Size = New System.Drawing.Size(150, 35)
        Me.Drucken.Text = "Drucken"
        '
        'StatistikZoom
        '
        Me.ClientSize = New System.Drawing.Size(784, 557)
        Me.Controls.Add(Me.grdAuswertung)
        Me.Controls.Add(Me.grdAuswertungFooter)
        Me.Controls.Add(Me.Zed)
        Me.Controls.Add(Me.SpaltenListe)
        Me.Controls.Add(Me.ZahlenAnzeigen)
        Me.Controls.Add(Me.Drucken)
        Me.Name = "StatistikZoom"
        Me.Text = "Statistik"
        CType(Me.grdAuswertung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Zed As ZedGraph.ZedGraphControl
    Friend WithEvents grdAuswertung As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents grdAuswertungFooter As Quatero.Controls.DataGridViewFooter
    Friend WithEvents SpaltenListe As System.Windows.Forms.CheckedListBox
    Friend WithEvents ZahlenAnzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents Drucken As Quatero.Controls.EvrovanButton
End Class
