<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddGesuch
    Inherits LightForm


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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddGesuch))
        Me.cmd_GesuchAbsenden = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Beschreibung = New System.Windows.Forms.TextBox()
        Me.txt_Titel = New System.Windows.Forms.TextBox()
        Me.txt_ISBN = New System.Windows.Forms.TextBox()
        Me.txt_MaxPreis = New System.Windows.Forms.TextBox()
        Me.cmb_Anzeigedauer = New System.Windows.Forms.ComboBox()
        Me.lblAnzeigedauer = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_SuchMenge = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_Autor = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_Verlag = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'cmd_GesuchAbsenden
        '
        Me.cmd_GesuchAbsenden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_GesuchAbsenden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_GesuchAbsenden.Image = My.Resources.Resources.Search
        Me.cmd_GesuchAbsenden.Location = New System.Drawing.Point(235, 341)
        Me.cmd_GesuchAbsenden.Name = "cmd_GesuchAbsenden"
        Me.cmd_GesuchAbsenden.Size = New System.Drawing.Size(205, 33)
        Me.cmd_GesuchAbsenden.TabIndex = 8
        Me.cmd_GesuchAbsenden.Text = "Gesuch einstellen"
        Me.cmd_GesuchAbsenden.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_GesuchAbsenden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_GesuchAbsenden.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 16)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Max. Preis"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "ISBN"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 16)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Titel"
        '
        'txt_Beschreibung
        '
        Me.txt_Beschreibung.BackColor = System.Drawing.Color.White
        Me.txt_Beschreibung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Beschreibung.Location = New System.Drawing.Point(12, 212)
        Me.txt_Beschreibung.Multiline = True
        Me.txt_Beschreibung.Name = "txt_Beschreibung"
        Me.txt_Beschreibung.Size = New System.Drawing.Size(428, 123)
        Me.txt_Beschreibung.TabIndex = 6
        '
        'txt_Titel
        '
        Me.txt_Titel.Location = New System.Drawing.Point(108, 28)
        Me.txt_Titel.Name = "txt_Titel"
        Me.txt_Titel.Size = New System.Drawing.Size(332, 20)
        Me.txt_Titel.TabIndex = 0
        '
        'txt_ISBN
        '
        Me.txt_ISBN.Location = New System.Drawing.Point(108, 106)
        Me.txt_ISBN.Name = "txt_ISBN"
        Me.txt_ISBN.Size = New System.Drawing.Size(227, 20)
        Me.txt_ISBN.TabIndex = 3
        '
        'txt_MaxPreis
        '
        Me.txt_MaxPreis.Location = New System.Drawing.Point(108, 132)
        Me.txt_MaxPreis.Name = "txt_MaxPreis"
        Me.txt_MaxPreis.Size = New System.Drawing.Size(76, 20)
        Me.txt_MaxPreis.TabIndex = 4
        '
        'cmb_Anzeigedauer
        '
        Me.cmb_Anzeigedauer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Anzeigedauer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmb_Anzeigedauer.FormattingEnabled = True
        Me.cmb_Anzeigedauer.Items.AddRange(New Object() {"3 Tage", "7 Tage", "14 Tage"})
        Me.cmb_Anzeigedauer.Location = New System.Drawing.Point(108, 341)
        Me.cmb_Anzeigedauer.Name = "cmb_Anzeigedauer"
        Me.cmb_Anzeigedauer.Size = New System.Drawing.Size(121, 21)
        Me.cmb_Anzeigedauer.TabIndex = 7
        '
        'lblAnzeigedauer
        '
        Me.lblAnzeigedauer.AutoSize = True
        Me.lblAnzeigedauer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzeigedauer.Location = New System.Drawing.Point(12, 342)
        Me.lblAnzeigedauer.Name = "lblAnzeigedauer"
        Me.lblAnzeigedauer.Size = New System.Drawing.Size(92, 16)
        Me.lblAnzeigedauer.TabIndex = 33
        Me.lblAnzeigedauer.Text = "Anzeigedauer"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Menge"
        '
        'txt_SuchMenge
        '
        Me.txt_SuchMenge.Location = New System.Drawing.Point(108, 158)
        Me.txt_SuchMenge.Name = "txt_SuchMenge"
        Me.txt_SuchMenge.Size = New System.Drawing.Size(76, 20)
        Me.txt_SuchMenge.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(251, 16)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "Grundinformationen des gesuchten Titels"
        '
        'txt_Autor
        '
        Me.txt_Autor.Location = New System.Drawing.Point(108, 54)
        Me.txt_Autor.Name = "txt_Autor"
        Me.txt_Autor.Size = New System.Drawing.Size(227, 20)
        Me.txt_Autor.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 16)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Autor/Künstler"
        '
        'txt_Verlag
        '
        Me.txt_Verlag.Location = New System.Drawing.Point(108, 80)
        Me.txt_Verlag.Name = "txt_Verlag"
        Me.txt_Verlag.Size = New System.Drawing.Size(227, 20)
        Me.txt_Verlag.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 81)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 16)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Verlag"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 16)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Artikelbeschreibung"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmAddGesuch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(453, 388)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_Verlag)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt_Autor)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmb_Anzeigedauer)
        Me.Controls.Add(Me.txt_SuchMenge)
        Me.Controls.Add(Me.txt_MaxPreis)
        Me.Controls.Add(Me.txt_ISBN)
        Me.Controls.Add(Me.txt_Titel)
        Me.Controls.Add(Me.cmd_GesuchAbsenden)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblAnzeigedauer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Beschreibung)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddGesuch"
        Me.Text = "Gesuch eintragen"
        Me.BELLETRA_MiniMaxiVisible = False
        Me.Controls.SetChildIndex(Me.txt_Beschreibung, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.lblAnzeigedauer, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.cmd_GesuchAbsenden, 0)
        Me.Controls.SetChildIndex(Me.txt_Titel, 0)
        Me.Controls.SetChildIndex(Me.txt_ISBN, 0)
        Me.Controls.SetChildIndex(Me.txt_MaxPreis, 0)
        Me.Controls.SetChildIndex(Me.txt_SuchMenge, 0)
        Me.Controls.SetChildIndex(Me.cmb_Anzeigedauer, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.txt_Autor, 0)
        Me.Controls.SetChildIndex(Me.Label11, 0)
        Me.Controls.SetChildIndex(Me.txt_Verlag, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmd_GesuchAbsenden As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_Beschreibung As System.Windows.Forms.TextBox
    Friend WithEvents txt_Titel As System.Windows.Forms.TextBox
    Friend WithEvents txt_ISBN As System.Windows.Forms.TextBox
    Friend WithEvents txt_MaxPreis As System.Windows.Forms.TextBox
    Friend WithEvents cmb_Anzeigedauer As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnzeigedauer As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_SuchMenge As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_Autor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_Verlag As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
