<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tagesdetails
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
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.lblRestStd = New Quatero.Controls.evrovanLabel()
        Me.lblIstAz = New Quatero.Controls.evrovanLabel()
        Me.lblUestd = New Quatero.Controls.evrovanLabel()
        Me.lblMonteur = New Quatero.Controls.evrovanLabel()
        Me.lblDatum = New Quatero.Controls.evrovanLabel()
        Me.lblSollAZ = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.ShapeContainer = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblRestStd)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblIstAz)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblUestd)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblMonteur)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblSollAZ)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel6)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.ShapeContainer)
        Me.EvrovanGroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(251, 222)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        '
        'lblRestStd
        '
        Me.lblRestStd.AutoSize = True
        Me.lblRestStd.Location = New System.Drawing.Point(133, 160)
        Me.lblRestStd.Name = "lblRestStd"
        Me.lblRestStd.Size = New System.Drawing.Size(69, 13)
        Me.lblRestStd.EvrovanWährungAnzeigen = False
        Me.lblRestStd.TabIndex = 10
        Me.lblRestStd.Text = "EvrovanLabel12"
        '
        'lblIstAz
        '
        Me.lblIstAz.AutoSize = True
        Me.lblIstAz.Location = New System.Drawing.Point(133, 116)
        Me.lblIstAz.Name = "lblIstAz"
        Me.lblIstAz.Size = New System.Drawing.Size(69, 13)
        Me.lblIstAz.EvrovanWährungAnzeigen = False
        Me.lblIstAz.TabIndex = 9
        Me.lblIstAz.Text = "EvrovanLabel10"
        '
        'lblUestd
        '
        Me.lblUestd.AutoSize = True
        Me.lblUestd.Location = New System.Drawing.Point(133, 184)
        Me.lblUestd.Name = "lblUestd"
        Me.lblUestd.Size = New System.Drawing.Size(69, 13)
        Me.lblUestd.EvrovanWährungAnzeigen = False
        Me.lblUestd.TabIndex = 9
        Me.lblUestd.Text = "EvrovanLabel10"
        '
        'lblMonteur
        '
        Me.lblMonteur.AutoSize = True
        Me.lblMonteur.Location = New System.Drawing.Point(133, 48)
        Me.lblMonteur.Name = "lblMonteur"
        Me.lblMonteur.Size = New System.Drawing.Size(63, 13)
        Me.lblMonteur.EvrovanWährungAnzeigen = False
        Me.lblMonteur.TabIndex = 8
        Me.lblMonteur.Text = "EvrovanLabel9"
        '
        'lblDatum
        '
        Me.lblDatum.AutoSize = True
        Me.lblDatum.Location = New System.Drawing.Point(133, 24)
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.Size = New System.Drawing.Size(63, 13)
        Me.lblDatum.EvrovanWährungAnzeigen = False
        Me.lblDatum.TabIndex = 7
        Me.lblDatum.Text = "EvrovanLabel8"
        '
        'lblSollAZ
        '
        Me.lblSollAZ.AutoSize = True
        Me.lblSollAZ.Location = New System.Drawing.Point(133, 92)
        Me.lblSollAZ.Name = "lblSollAZ"
        Me.lblSollAZ.Size = New System.Drawing.Size(63, 13)
        Me.lblSollAZ.EvrovanWährungAnzeigen = False
        Me.lblSollAZ.TabIndex = 6
        Me.lblSollAZ.Text = "EvrovanLabel7"
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel5.Location = New System.Drawing.Point(6, 184)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(83, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 5
        Me.EvrovanLabel5.Text = "Überstunden:"
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel6.Location = New System.Drawing.Point(6, 160)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(82, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 4
        Me.EvrovanLabel6.Text = "Reststunden:"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel3.Location = New System.Drawing.Point(6, 116)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(83, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 3
        Me.EvrovanLabel3.Text = "Istarbeitszeit:"
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel4.Location = New System.Drawing.Point(6, 92)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(90, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 2
        Me.EvrovanLabel4.Text = "Sollarbeitszeit:"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel2.Location = New System.Drawing.Point(6, 48)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(57, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 1
        Me.EvrovanLabel2.Text = "Monteur:"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel1.Location = New System.Drawing.Point(6, 24)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(47, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "Datum:"
        '
        'ShapeContainer
        '
        Me.ShapeContainer.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer.Name = "ShapeContainer"
        Me.ShapeContainer.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer.Size = New System.Drawing.Size(245, 203)
        Me.ShapeContainer.TabIndex = 11
        Me.ShapeContainer.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 5
        Me.LineShape1.X2 = 210
        Me.LineShape1.Y1 = 128
        Me.LineShape1.Y2 = 128
        '
        'Tagesdetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(275, 246)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Tagesdetails"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfBuchungen
        Me.Text = "Tagesdetails"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblRestStd As Quatero.Controls.evrovanLabel
    Friend WithEvents lblIstAz As Quatero.Controls.evrovanLabel
    Friend WithEvents lblUestd As Quatero.Controls.evrovanLabel
    Friend WithEvents lblMonteur As Quatero.Controls.evrovanLabel
    Friend WithEvents lblDatum As Quatero.Controls.evrovanLabel
    Friend WithEvents lblSollAZ As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Private WithEvents ShapeContainer As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
