<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AdrDetailsKopf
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
        Me.lblNummer = New System.Windows.Forms.Label()
        Me.txtNummer = New Quatero.Controls.EvrovanTextBox()
        Me.lblSuchName = New System.Windows.Forms.Label()
        Me.txtSuchName = New Quatero.Controls.EvrovanTextBox()
        Me.lblUnterGruppe = New System.Windows.Forms.Label()
        Me.cmbUnterGruppe = New System.Windows.Forms.ComboBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.lblNummer.Location = New System.Drawing.Point(8, 10)
        Me.lblNummer.Size = New System.Drawing.Size(80, 20)
        Me.lblNummer.Text = "Nummer"
        Me.txtNummer.Location = New System.Drawing.Point(90, 8)
        Me.txtNummer.Name = "txtNummer"
        Me.txtNummer.ReadOnly = True
        Me.txtNummer.Size = New System.Drawing.Size(90, 20)
        Me.lblSuchName.Location = New System.Drawing.Point(8, 36)
        Me.lblSuchName.Size = New System.Drawing.Size(80, 20)
        Me.lblSuchName.Text = "Suchname"
        Me.txtSuchName.Location = New System.Drawing.Point(90, 34)
        Me.txtSuchName.MaxLength = 40
        Me.txtSuchName.Name = "txtSuchName"
        Me.txtSuchName.Size = New System.Drawing.Size(260, 20)
        Me.lblUnterGruppe.Location = New System.Drawing.Point(8, 62)
        Me.lblUnterGruppe.Size = New System.Drawing.Size(80, 20)
        Me.lblUnterGruppe.Text = "Gruppe"
        Me.cmbUnterGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnterGruppe.Location = New System.Drawing.Point(90, 60)
        Me.cmbUnterGruppe.Name = "cmbUnterGruppe"
        Me.cmbUnterGruppe.Size = New System.Drawing.Size(160, 21)
        Me.lblInfo.Location = New System.Drawing.Point(370, 10)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(330, 72)
        Me.ClientSize = New System.Drawing.Size(716, 100)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNummer, Me.txtNummer, Me.lblSuchName, Me.txtSuchName, Me.lblUnterGruppe, Me.cmbUnterGruppe, Me.lblInfo})
        Me.Name = "AdrDetailsKopf"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblNummer As System.Windows.Forms.Label
    Friend WithEvents txtNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblSuchName As System.Windows.Forms.Label
    Friend WithEvents txtSuchName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblUnterGruppe As System.Windows.Forms.Label
    Friend WithEvents cmbUnterGruppe As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
End Class
