<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlVonBisEingrenzung
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.LabelWert = New System.Windows.Forms.Label()
        Me.VonWert = New Quatero.Controls.EvrovanComboBox()
        Me.BisWert = New Quatero.Controls.EvrovanComboBox()
        Me.ArtEingrenzung = New Quatero.Controls.EvrovanComboBox()
        Me.SuspendLayout()
        '
        'LabelWert
        '
        Me.LabelWert.AutoSize = True
        Me.LabelWert.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWert.Location = New System.Drawing.Point(3, 3)
        Me.LabelWert.Name = "LabelWert"
        Me.LabelWert.Size = New System.Drawing.Size(67, 16)
        Me.LabelWert.TabIndex = 0
        Me.LabelWert.Text = "LabelWert"
        '
        'VonWert
        '
        Me.VonWert.DisplayMember = "Text"
        Me.VonWert.DropDownWidth = 141
        Me.VonWert.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VonWert.FormattingEnabled = True
        Me.VonWert.Location = New System.Drawing.Point(319, 1)
        Me.VonWert.Name = "VonWert"
        Me.VonWert.Size = New System.Drawing.Size(209, 24)
        Me.VonWert.TabIndex = 1
        '
        'BisWert
        '
        Me.BisWert.DisplayMember = "Text"
        Me.BisWert.DropDownWidth = 141
        Me.BisWert.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BisWert.FormattingEnabled = True
        Me.BisWert.Location = New System.Drawing.Point(534, 1)
        Me.BisWert.Name = "BisWert"
        Me.BisWert.Size = New System.Drawing.Size(209, 24)
        Me.BisWert.TabIndex = 2
        '
        'ArtEingrenzung
        '
        Me.ArtEingrenzung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArtEingrenzung.FormattingEnabled = True
        Me.ArtEingrenzung.Location = New System.Drawing.Point(156, 1)
        Me.ArtEingrenzung.Name = "ArtEingrenzung"
        Me.ArtEingrenzung.Size = New System.Drawing.Size(157, 24)
        Me.ArtEingrenzung.TabIndex = 3
        '
        'ctlVonBisEingrenzung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ArtEingrenzung)
        Me.Controls.Add(Me.BisWert)
        Me.Controls.Add(Me.VonWert)
        Me.Controls.Add(Me.LabelWert)
        Me.Name = "ctlVonBisEingrenzung"
        Me.Size = New System.Drawing.Size(744, 27)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelWert As System.Windows.Forms.Label
    Friend WithEvents VonWert As Quatero.Controls.EvrovanComboBox
    Friend WithEvents BisWert As Quatero.Controls.EvrovanComboBox
    Friend WithEvents ArtEingrenzung As Quatero.Controls.EvrovanComboBox

End Class
