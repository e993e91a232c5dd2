<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfBlockzeitSollAlsIstOderStunden
    Inherits Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfBlockzeitSollAlsIstOderStunden))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbAuswahl = New Quatero.Controls.EvrovanGroupBox()
        Me.rbAngegebenZeit = New Quatero.Controls.EvrovanRadioButton()
        Me.rbSollIst = New Quatero.Controls.EvrovanRadioButton()
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.gbAuswahl.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(261, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sollen die Zeiten mit der Soll-Zeit gebucht werden oder mit den angegebenen Zeiten" & _
            "?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'gbAuswahl
        '
        Me.gbAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAuswahl.Controls.Add(Me.rbAngegebenZeit)
        Me.gbAuswahl.Controls.Add(Me.rbSollIst)
        Me.gbAuswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAuswahl.Location = New System.Drawing.Point(15, 52)
        Me.gbAuswahl.Name = "gbAuswahl"
        Me.gbAuswahl.Size = New System.Drawing.Size(258, 78)
        Me.gbAuswahl.EvrovanScalingEnabled = True
        Me.gbAuswahl.TabIndex = 5
        Me.gbAuswahl.TabStop = False
        '
        'rbAngegebenZeit
        '
        Me.rbAngegebenZeit.AutoSize = True
        Me.rbAngegebenZeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAngegebenZeit.Location = New System.Drawing.Point(15, 42)
        Me.rbAngegebenZeit.Name = "rbAngegebenZeit"
        Me.rbAngegebenZeit.Size = New System.Drawing.Size(120, 17)
        Me.rbAngegebenZeit.EvrovanRadionButtonValue = 0
        Me.rbAngegebenZeit.TabIndex = 1
        Me.rbAngegebenZeit.Tag = "1"
        Me.rbAngegebenZeit.Text = "eingegebene Zeiten"
        Me.rbAngegebenZeit.UseVisualStyleBackColor = True
        '
        'rbSollIst
        '
        Me.rbSollIst.AutoSize = True
        Me.rbSollIst.Checked = True
        Me.rbSollIst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSollIst.Location = New System.Drawing.Point(15, 19)
        Me.rbSollIst.Name = "rbSollIst"
        Me.rbSollIst.Size = New System.Drawing.Size(96, 17)
        Me.rbSollIst.EvrovanRadionButtonValue = 0
        Me.rbSollIst.TabIndex = 0
        Me.rbSollIst.TabStop = True
        Me.rbSollIst.Tag = "0"
        Me.rbSollIst.Text = "Soll- als Ist-Zeit"
        Me.rbSollIst.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(15, 136)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(105, 32)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = "OK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ZeitErfBlockzeitSollAlsIstOderStunden
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(285, 180)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbAuswahl)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ZeitErfBlockzeitSollAlsIstOderStunden"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Soll - Ist oder Stunden"
        Me.gbAuswahl.ResumeLayout(False)
        Me.gbAuswahl.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents gbAuswahl As Controls.EvrovanGroupBox
    Friend WithEvents rbAngegebenZeit As Controls.EvrovanRadioButton
    Friend WithEvents rbSollIst As Controls.EvrovanRadioButton
End Class
