<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SchachteinstellungRow
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SchachteinstellungRow))
        Me.VonExemplar = New Quatero.Controls.EvrovanTextBox()
        Me.BisExemplar = New Quatero.Controls.EvrovanTextBox()
        Me.DruckerErsteSeite = New Quatero.Controls.EvrovanComboBox()
        Me.SchachtErsteSeite = New Quatero.Controls.EvrovanComboBox()
        Me.DruckerFolgeseiten = New Quatero.Controls.EvrovanComboBox()
        Me.SchachtFolgeseiten = New Quatero.Controls.EvrovanComboBox()
        Me.blnLetzteSeiteZuerst = New System.Windows.Forms.CheckBox()
        Me.cmdDelete = New Quatero.Controls.EvrovanButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'VonExemplar
        '
        Me.VonExemplar.Location = New System.Drawing.Point(0, 1)
        Me.VonExemplar.Name = "VonExemplar"
        Me.VonExemplar.Size = New System.Drawing.Size(36, 20)
        Me.VonExemplar.EvrovanDataBoundProzentBox = False
        Me.VonExemplar.EvrovanFormatEnabled = False
        Me.VonExemplar.EvrovanFormatString = "#,##0.00"
        Me.VonExemplar.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.VonExemplar.EvrovanOnFocusCursorOnTextEnd = False
        Me.VonExemplar.EvrovanOnFocusTextSelected = False
        Me.VonExemplar.EvrovanProzentAusgabeAktivieren = False
        Me.VonExemplar.EvrovanProzentText = "0,00000"
        Me.VonExemplar.EvrovanSetDefaultValue = True
        Me.VonExemplar.EvrovanWinContextMenuEnabled = True
        Me.VonExemplar.TabIndex = 0
        '
        'BisExemplar
        '
        Me.BisExemplar.Location = New System.Drawing.Point(40, 1)
        Me.BisExemplar.Name = "BisExemplar"
        Me.BisExemplar.Size = New System.Drawing.Size(36, 20)
        Me.BisExemplar.EvrovanDataBoundProzentBox = False
        Me.BisExemplar.EvrovanFormatEnabled = False
        Me.BisExemplar.EvrovanFormatString = "#,##0.00"
        Me.BisExemplar.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.BisExemplar.EvrovanOnFocusCursorOnTextEnd = False
        Me.BisExemplar.EvrovanOnFocusTextSelected = False
        Me.BisExemplar.EvrovanProzentAusgabeAktivieren = False
        Me.BisExemplar.EvrovanProzentText = "0,00000"
        Me.BisExemplar.EvrovanSetDefaultValue = True
        Me.BisExemplar.EvrovanWinContextMenuEnabled = True
        Me.BisExemplar.TabIndex = 1
        '
        'DruckerErsteSeite
        '
        Me.DruckerErsteSeite.FormattingEnabled = True
        Me.DruckerErsteSeite.Location = New System.Drawing.Point(79, 1)
        Me.DruckerErsteSeite.Name = "DruckerErsteSeite"
        Me.DruckerErsteSeite.Size = New System.Drawing.Size(224, 21)
        Me.DruckerErsteSeite.TabIndex = 2
        '
        'SchachtErsteSeite
        '
        Me.SchachtErsteSeite.DisplayMember = "Schachtname"
        Me.SchachtErsteSeite.FormattingEnabled = True
        Me.SchachtErsteSeite.Location = New System.Drawing.Point(79, 24)
        Me.SchachtErsteSeite.Name = "SchachtErsteSeite"
        Me.SchachtErsteSeite.Size = New System.Drawing.Size(224, 21)
        Me.SchachtErsteSeite.TabIndex = 3
        Me.SchachtErsteSeite.ValueMember = "SchachtNummer"
        '
        'DruckerFolgeseiten
        '
        Me.DruckerFolgeseiten.FormattingEnabled = True
        Me.DruckerFolgeseiten.Location = New System.Drawing.Point(314, 1)
        Me.DruckerFolgeseiten.Name = "DruckerFolgeseiten"
        Me.DruckerFolgeseiten.Size = New System.Drawing.Size(224, 21)
        Me.DruckerFolgeseiten.TabIndex = 4
        '
        'SchachtFolgeseiten
        '
        Me.SchachtFolgeseiten.DisplayMember = "SchachtName"
        Me.SchachtFolgeseiten.FormattingEnabled = True
        Me.SchachtFolgeseiten.Location = New System.Drawing.Point(314, 24)
        Me.SchachtFolgeseiten.Name = "SchachtFolgeseiten"
        Me.SchachtFolgeseiten.Size = New System.Drawing.Size(224, 21)
        Me.SchachtFolgeseiten.TabIndex = 5
        Me.SchachtFolgeseiten.ValueMember = "SchachtNummer"
        '
        'blnLetzteSeiteZuerst
        '
        Me.blnLetzteSeiteZuerst.AutoSize = True
        Me.blnLetzteSeiteZuerst.Location = New System.Drawing.Point(543, 4)
        Me.blnLetzteSeiteZuerst.Name = "blnLetzteSeiteZuerst"
        Me.blnLetzteSeiteZuerst.Size = New System.Drawing.Size(15, 14)
        Me.blnLetzteSeiteZuerst.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.blnLetzteSeiteZuerst, "Markieren um den Druck mit der Ausgabe der letzten Seite zu starten")
        Me.blnLetzteSeiteZuerst.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(564, -1)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(26, 24)
        Me.cmdDelete.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdDelete.EvrovanClickOnEnter = False
        Me.cmdDelete.EvrovanImageKey = "Loeschen"
        Me.cmdDelete.TabIndex = 7
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'SchachteinstellungRow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SchachtErsteSeite)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.DruckerErsteSeite)
        Me.Controls.Add(Me.VonExemplar)
        Me.Controls.Add(Me.DruckerFolgeseiten)
        Me.Controls.Add(Me.blnLetzteSeiteZuerst)
        Me.Controls.Add(Me.SchachtFolgeseiten)
        Me.Controls.Add(Me.BisExemplar)
        Me.Name = "SchachteinstellungRow"
        Me.Size = New System.Drawing.Size(593, 45)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VonExemplar As Quatero.Controls.EvrovanTextBox
    Friend WithEvents BisExemplar As Quatero.Controls.EvrovanTextBox
    Friend WithEvents DruckerErsteSeite As Quatero.Controls.EvrovanComboBox
    Friend WithEvents SchachtErsteSeite As Quatero.Controls.EvrovanComboBox
    Friend WithEvents DruckerFolgeseiten As Quatero.Controls.EvrovanComboBox
    Friend WithEvents SchachtFolgeseiten As Quatero.Controls.EvrovanComboBox
    Friend WithEvents blnLetzteSeiteZuerst As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDelete As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
