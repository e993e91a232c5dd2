<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Suchen_SlideShow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Suchen_SlideShow))
        Me.Flow_SlideShow = New System.Windows.Forms.FlowLayoutPanel
        Me.SuspendLayout()
        '
        'Flow_SlideShow
        '
        Me.Flow_SlideShow.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flow_SlideShow.AutoScroll = True
        Me.Flow_SlideShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Flow_SlideShow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Flow_SlideShow.Location = New System.Drawing.Point(0, 0)
        Me.Flow_SlideShow.Name = "Flow_SlideShow"
        Me.Flow_SlideShow.Size = New System.Drawing.Size(1026, 519)
        Me.Flow_SlideShow.TabIndex = 0
        '
        'Artikel_Suchen_SlideShow
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1026, 519)
        Me.Controls.Add(Me.Flow_SlideShow)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Artikel_Suchen_SlideShow"
        Me.Text = "Artikel_Suchen_SlideShow"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Flow_SlideShow As System.Windows.Forms.FlowLayoutPanel
End Class
