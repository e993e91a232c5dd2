<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmeRechnung
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmeRechnung))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_eRechnung = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmd_ChoseAttachment1 = New Quatero.Controls.EvrovanButton()
        Me.txt_Attachment1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmd_eRechnungSenden = New Quatero.Controls.EvrovanButton()
        Me.lblVorgangsNr = New System.Windows.Forms.Label()
        Me.lblRechnungsNr = New System.Windows.Forms.Label()
        Me.lblLieferscheinNr = New System.Windows.Forms.Label()
        Me.lblGesamtbetrag = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblAnzahlPositionen = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmd_ChoseAttachment2 = New Quatero.Controls.EvrovanButton()
        Me.txt_Attachment2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "VorgangsNr"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(253, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "RechnungsNr"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(512, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "LieferscheinNr"
        '
        'txt_eRechnung
        '
        Me.txt_eRechnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_eRechnung.Location = New System.Drawing.Point(116, 162)
        Me.txt_eRechnung.Name = "txt_eRechnung"
        Me.txt_eRechnung.ReadOnly = True
        Me.txt_eRechnung.Size = New System.Drawing.Size(693, 26)
        Me.txt_eRechnung.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "eRechnung................."
        '
        'cmd_ChoseAttachment1
        '
        Me.cmd_ChoseAttachment1.BackColor = System.Drawing.Color.White
        Me.cmd_ChoseAttachment1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmd_ChoseAttachment1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmd_ChoseAttachment1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_ChoseAttachment1.ForeColor = System.Drawing.Color.Black
        Me.cmd_ChoseAttachment1.Image = CType(resources.GetObject("cmd_ChoseAttachment1.Image"), System.Drawing.Image)
        Me.cmd_ChoseAttachment1.Location = New System.Drawing.Point(810, 194)
        Me.cmd_ChoseAttachment1.Name = "cmd_ChoseAttachment1"
        Me.cmd_ChoseAttachment1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.cmd_ChoseAttachment1.Size = New System.Drawing.Size(28, 26)
        Me.cmd_ChoseAttachment1.TabIndex = 11
        Me.cmd_ChoseAttachment1.TextColor = System.Drawing.Color.Black
        Me.cmd_ChoseAttachment1.UseVisualStyleBackColor = False
        Me.cmd_ChoseAttachment1.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmd_ChoseAttachment1.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmd_ChoseAttachment1.Belletra_BorderRadius = 0
        Me.cmd_ChoseAttachment1.Belletra_BorderSize = 1
        Me.cmd_ChoseAttachment1.Belletra_UseCustomFlatDesign = False
        Me.cmd_ChoseAttachment1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmd_ChoseAttachment1.EvrovanClickOnEnter = False
        Me.cmd_ChoseAttachment1.EvrovanImageKey = "Speichern"
        '
        'txt_Attachment1
        '
        Me.txt_Attachment1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Attachment1.Location = New System.Drawing.Point(116, 194)
        Me.txt_Attachment1.Name = "txt_Attachment1"
        Me.txt_Attachment1.ReadOnly = True
        Me.txt_Attachment1.Size = New System.Drawing.Size(693, 26)
        Me.txt_Attachment1.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(146, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Anhang 1................."
        '
        'cmd_eRechnungSenden
        '
        Me.cmd_eRechnungSenden.BackColor = System.Drawing.Color.White
        Me.cmd_eRechnungSenden.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmd_eRechnungSenden.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmd_eRechnungSenden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_eRechnungSenden.ForeColor = System.Drawing.Color.Black
        Me.cmd_eRechnungSenden.Image = CType(resources.GetObject("cmd_eRechnungSenden.Image"), System.Drawing.Image)
        Me.cmd_eRechnungSenden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_eRechnungSenden.ImageKey = "(Keine)"
        Me.cmd_eRechnungSenden.Location = New System.Drawing.Point(683, 258)
        Me.cmd_eRechnungSenden.Name = "cmd_eRechnungSenden"
        Me.cmd_eRechnungSenden.Size = New System.Drawing.Size(155, 32)
        Me.cmd_eRechnungSenden.TabIndex = 12
        Me.cmd_eRechnungSenden.Text = "eRechnung übermitteln"
        Me.cmd_eRechnungSenden.TextColor = System.Drawing.Color.Black
        Me.cmd_eRechnungSenden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_eRechnungSenden.UseVisualStyleBackColor = False
        Me.cmd_eRechnungSenden.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmd_eRechnungSenden.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmd_eRechnungSenden.Belletra_BorderRadius = 0
        Me.cmd_eRechnungSenden.Belletra_BorderSize = 1
        Me.cmd_eRechnungSenden.Belletra_UseCustomFlatDesign = False
        Me.cmd_eRechnungSenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmd_eRechnungSenden.EvrovanClickOnEnter = False
        Me.cmd_eRechnungSenden.EvrovanImageKey = "Speichern"
        '
        'lblVorgangsNr
        '
        Me.lblVorgangsNr.AutoSize = True
        Me.lblVorgangsNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorgangsNr.Location = New System.Drawing.Point(107, 21)
        Me.lblVorgangsNr.Name = "lblVorgangsNr"
        Me.lblVorgangsNr.Size = New System.Drawing.Size(105, 18)
        Me.lblVorgangsNr.TabIndex = 13
        Me.lblVorgangsNr.Text = "<VorgangsNr>"
        '
        'lblRechnungsNr
        '
        Me.lblRechnungsNr.AutoSize = True
        Me.lblRechnungsNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRechnungsNr.Location = New System.Drawing.Point(366, 21)
        Me.lblRechnungsNr.Name = "lblRechnungsNr"
        Me.lblRechnungsNr.Size = New System.Drawing.Size(117, 18)
        Me.lblRechnungsNr.TabIndex = 14
        Me.lblRechnungsNr.Text = "<RechnungsNr>"
        '
        'lblLieferscheinNr
        '
        Me.lblLieferscheinNr.AutoSize = True
        Me.lblLieferscheinNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLieferscheinNr.Location = New System.Drawing.Point(629, 21)
        Me.lblLieferscheinNr.Name = "lblLieferscheinNr"
        Me.lblLieferscheinNr.Size = New System.Drawing.Size(121, 18)
        Me.lblLieferscheinNr.TabIndex = 15
        Me.lblLieferscheinNr.Text = "<LieferscheinNr>"
        '
        'lblGesamtbetrag
        '
        Me.lblGesamtbetrag.AutoSize = True
        Me.lblGesamtbetrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGesamtbetrag.Location = New System.Drawing.Point(149, 67)
        Me.lblGesamtbetrag.Name = "lblGesamtbetrag"
        Me.lblGesamtbetrag.Size = New System.Drawing.Size(120, 18)
        Me.lblGesamtbetrag.TabIndex = 17
        Me.lblGesamtbetrag.Text = "<Gesamtbetrag>"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 18)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Gesamtbetrag"
        '
        'lblAnzahlPositionen
        '
        Me.lblAnzahlPositionen.AutoSize = True
        Me.lblAnzahlPositionen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzahlPositionen.Location = New System.Drawing.Point(149, 96)
        Me.lblAnzahlPositionen.Name = "lblAnzahlPositionen"
        Me.lblAnzahlPositionen.Size = New System.Drawing.Size(140, 18)
        Me.lblAnzahlPositionen.TabIndex = 19
        Me.lblAnzahlPositionen.Text = "<AnzahlPositionen>"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(126, 18)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Anzahl Positionen"
        '
        'cmd_ChoseAttachment2
        '
        Me.cmd_ChoseAttachment2.BackColor = System.Drawing.Color.White
        Me.cmd_ChoseAttachment2.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmd_ChoseAttachment2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmd_ChoseAttachment2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_ChoseAttachment2.ForeColor = System.Drawing.Color.Black
        Me.cmd_ChoseAttachment2.Image = CType(resources.GetObject("cmd_ChoseAttachment2.Image"), System.Drawing.Image)
        Me.cmd_ChoseAttachment2.Location = New System.Drawing.Point(810, 226)
        Me.cmd_ChoseAttachment2.Name = "cmd_ChoseAttachment2"
        Me.cmd_ChoseAttachment2.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.cmd_ChoseAttachment2.Size = New System.Drawing.Size(28, 26)
        Me.cmd_ChoseAttachment2.TabIndex = 22
        Me.cmd_ChoseAttachment2.TextColor = System.Drawing.Color.Black
        Me.cmd_ChoseAttachment2.UseVisualStyleBackColor = False
        Me.cmd_ChoseAttachment2.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmd_ChoseAttachment2.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmd_ChoseAttachment2.Belletra_BorderRadius = 0
        Me.cmd_ChoseAttachment2.Belletra_BorderSize = 1
        Me.cmd_ChoseAttachment2.Belletra_UseCustomFlatDesign = False
        Me.cmd_ChoseAttachment2.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmd_ChoseAttachment2.EvrovanClickOnEnter = False
        Me.cmd_ChoseAttachment2.EvrovanImageKey = "Speichern"
        '
        'txt_Attachment2
        '
        Me.txt_Attachment2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Attachment2.Location = New System.Drawing.Point(116, 226)
        Me.txt_Attachment2.Name = "txt_Attachment2"
        Me.txt_Attachment2.ReadOnly = True
        Me.txt_Attachment2.Size = New System.Drawing.Size(693, 26)
        Me.txt_Attachment2.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 232)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(146, 20)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Anhang 2................."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblGesamtbetrag)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblAnzahlPositionen)
        Me.GroupBox1.Controls.Add(Me.lblLieferscheinNr)
        Me.GroupBox1.Controls.Add(Me.lblVorgangsNr)
        Me.GroupBox1.Controls.Add(Me.lblRechnungsNr)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(824, 132)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Grunddaten"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmeRechnung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 301)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmd_ChoseAttachment2)
        Me.Controls.Add(Me.txt_Attachment2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmd_eRechnungSenden)
        Me.Controls.Add(Me.cmd_ChoseAttachment1)
        Me.Controls.Add(Me.txt_Attachment1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_eRechnung)
        Me.Controls.Add(Me.Label4)
        Me.Name = "frmeRechnung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "eRechnung senden"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_eRechnung As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmd_ChoseAttachment1 As Quatero.Controls.EvrovanButton
    Friend WithEvents txt_Attachment1 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cmd_eRechnungSenden As Quatero.Controls.EvrovanButton
    Friend WithEvents lblVorgangsNr As Label
    Friend WithEvents lblRechnungsNr As Label
    Friend WithEvents lblLieferscheinNr As Label
    Friend WithEvents lblGesamtbetrag As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents lblAnzahlPositionen As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents cmd_ChoseAttachment2 As Quatero.Controls.EvrovanButton
    Friend WithEvents txt_Attachment2 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
End Class
