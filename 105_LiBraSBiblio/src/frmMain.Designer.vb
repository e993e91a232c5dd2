<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmdÖffnen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.intAnteilVLB = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.intAnteilKNV = New System.Windows.Forms.TextBox()
        Me.intTrefferKNV = New System.Windows.Forms.TextBox()
        Me.intTrefferVLB = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.intTrefferBratavan = New System.Windows.Forms.TextBox()
        Me.intTrefferKOE = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.intAnteilBratavan = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.intAnteilKOE = New System.Windows.Forms.TextBox()
        Me.txtVersion = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.intAnteilUmbreit = New System.Windows.Forms.TextBox()
        Me.intTrefferUmbreit = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdÖffnen, Me.cmdExit})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(128, 48)
        '
        'cmdÖffnen
        '
        Me.cmdÖffnen.Name = "cmdÖffnen"
        Me.cmdÖffnen.Size = New System.Drawing.Size(127, 22)
        Me.cmdÖffnen.Text = "Öffnen"
        '
        'cmdExit
        '
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(127, 22)
        Me.cmdExit.Text = "Beenden"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "LiBraS-Katalog Suche"
        Me.NotifyIcon1.Visible = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "VLB"
        '
        'intAnteilVLB
        '
        Me.intAnteilVLB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.intAnteilVLB.CausesValidation = False
        Me.intAnteilVLB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intAnteilVLB.Location = New System.Drawing.Point(89, 35)
        Me.intAnteilVLB.Name = "intAnteilVLB"
        Me.intAnteilVLB.Size = New System.Drawing.Size(81, 15)
        Me.intAnteilVLB.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "KNV"
        '
        'intAnteilKNV
        '
        Me.intAnteilKNV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.intAnteilKNV.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intAnteilKNV.Location = New System.Drawing.Point(89, 56)
        Me.intAnteilKNV.Name = "intAnteilKNV"
        Me.intAnteilKNV.Size = New System.Drawing.Size(81, 15)
        Me.intAnteilKNV.TabIndex = 5
        '
        'intTrefferKNV
        '
        Me.intTrefferKNV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.intTrefferKNV.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intTrefferKNV.Location = New System.Drawing.Point(176, 56)
        Me.intTrefferKNV.Name = "intTrefferKNV"
        Me.intTrefferKNV.Size = New System.Drawing.Size(81, 15)
        Me.intTrefferKNV.TabIndex = 8
        '
        'intTrefferVLB
        '
        Me.intTrefferVLB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.intTrefferVLB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intTrefferVLB.Location = New System.Drawing.Point(176, 35)
        Me.intTrefferVLB.Name = "intTrefferVLB"
        Me.intTrefferVLB.Size = New System.Drawing.Size(81, 15)
        Me.intTrefferVLB.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(88, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "angefragt"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(175, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "gefunden"
        '
        'intTrefferBratavan
        '
        Me.intTrefferBratavan.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.intTrefferBratavan.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intTrefferBratavan.Location = New System.Drawing.Point(176, 96)
        Me.intTrefferBratavan.Name = "intTrefferBratavan"
        Me.intTrefferBratavan.Size = New System.Drawing.Size(81, 15)
        Me.intTrefferBratavan.TabIndex = 15
        '
        'intTrefferKOE
        '
        Me.intTrefferKOE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.intTrefferKOE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intTrefferKOE.Location = New System.Drawing.Point(176, 76)
        Me.intTrefferKOE.Name = "intTrefferKOE"
        Me.intTrefferKOE.Size = New System.Drawing.Size(81, 15)
        Me.intTrefferKOE.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Bratavan"
        '
        'intAnteilBratavan
        '
        Me.intAnteilBratavan.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.intAnteilBratavan.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intAnteilBratavan.Location = New System.Drawing.Point(89, 96)
        Me.intAnteilBratavan.Name = "intAnteilBratavan"
        Me.intAnteilBratavan.Size = New System.Drawing.Size(81, 15)
        Me.intAnteilBratavan.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Könemann"
        '
        'intAnteilKOE
        '
        Me.intAnteilKOE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.intAnteilKOE.CausesValidation = False
        Me.intAnteilKOE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intAnteilKOE.Location = New System.Drawing.Point(89, 76)
        Me.intAnteilKOE.Name = "intAnteilKOE"
        Me.intAnteilKOE.Size = New System.Drawing.Size(81, 15)
        Me.intAnteilKOE.TabIndex = 10
        '
        'txtVersion
        '
        Me.txtVersion.AutoSize = True
        Me.txtVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVersion.Location = New System.Drawing.Point(204, 146)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(53, 9)
        Me.txtVersion.TabIndex = 16
        Me.txtVersion.Text = "Version 1.0.37"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Umbreit"
        '
        'intAnteilUmbreit
        '
        Me.intAnteilUmbreit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.intAnteilUmbreit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intAnteilUmbreit.Location = New System.Drawing.Point(89, 117)
        Me.intAnteilUmbreit.Name = "intAnteilUmbreit"
        Me.intAnteilUmbreit.Size = New System.Drawing.Size(81, 15)
        Me.intAnteilUmbreit.TabIndex = 12
        '
        'intTrefferUmbreit
        '
        Me.intTrefferUmbreit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.intTrefferUmbreit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intTrefferUmbreit.Location = New System.Drawing.Point(176, 117)
        Me.intTrefferUmbreit.Name = "intTrefferUmbreit"
        Me.intTrefferUmbreit.Size = New System.Drawing.Size(81, 15)
        Me.intTrefferUmbreit.TabIndex = 15
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 164)
        Me.Controls.Add(Me.intTrefferBratavan)
        Me.Controls.Add(Me.intTrefferUmbreit)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.intTrefferKOE)
        Me.Controls.Add(Me.intAnteilBratavan)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.intAnteilUmbreit)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.intAnteilKOE)
        Me.Controls.Add(Me.intTrefferKNV)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.intTrefferVLB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.intAnteilKNV)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.intAnteilVLB)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "LiBraS-Bibliographie"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmdÖffnen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents intAnteilVLB As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents intAnteilKNV As System.Windows.Forms.TextBox
    Friend WithEvents intTrefferKNV As System.Windows.Forms.TextBox
    Friend WithEvents intTrefferVLB As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents intTrefferBratavan As System.Windows.Forms.TextBox
    Friend WithEvents intTrefferKOE As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents intAnteilBratavan As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents intAnteilKOE As System.Windows.Forms.TextBox
    Friend WithEvents txtVersion As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents intAnteilUmbreit As System.Windows.Forms.TextBox
    Friend WithEvents intTrefferUmbreit As System.Windows.Forms.TextBox

End Class
