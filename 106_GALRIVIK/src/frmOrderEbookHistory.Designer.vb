<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderEbookHistory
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
        Me.listEbookOrders = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Filter = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmd_SuchenFilter = New System.Windows.Forms.Button
        Me.cmd_FilterLoeschen = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'listEbookOrders
        '
        Me.listEbookOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listEbookOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listEbookOrders.FormattingEnabled = True
        Me.listEbookOrders.ItemHeight = 16
        Me.listEbookOrders.Location = New System.Drawing.Point(12, 83)
        Me.listEbookOrders.Name = "listEbookOrders"
        Me.listEbookOrders.ScrollAlwaysVisible = True
        Me.listEbookOrders.Size = New System.Drawing.Size(667, 340)
        Me.listEbookOrders.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(263, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Ihre Verkaufshistorie für Ebook-Titel"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 446)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(343, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "*Doppelklick auf einen Eintrag um den Inhalt zu kopieren."
        '
        'txt_Filter
        '
        Me.txt_Filter.Location = New System.Drawing.Point(67, 45)
        Me.txt_Filter.Name = "txt_Filter"
        Me.txt_Filter.Size = New System.Drawing.Size(204, 20)
        Me.txt_Filter.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Filter. . . . "
        '
        'cmd_SuchenFilter
        '
        Me.cmd_SuchenFilter.Image = My.Resources.Resources.Search
        Me.cmd_SuchenFilter.Location = New System.Drawing.Point(271, 43)
        Me.cmd_SuchenFilter.Name = "cmd_SuchenFilter"
        Me.cmd_SuchenFilter.Size = New System.Drawing.Size(28, 23)
        Me.cmd_SuchenFilter.TabIndex = 8
        Me.cmd_SuchenFilter.UseVisualStyleBackColor = True
        '
        'cmd_FilterLoeschen
        '
        Me.cmd_FilterLoeschen.Image = My.Resources.Resources.Loeschen
        Me.cmd_FilterLoeschen.Location = New System.Drawing.Point(299, 43)
        Me.cmd_FilterLoeschen.Name = "cmd_FilterLoeschen"
        Me.cmd_FilterLoeschen.Size = New System.Drawing.Size(28, 23)
        Me.cmd_FilterLoeschen.TabIndex = 8
        Me.cmd_FilterLoeschen.UseVisualStyleBackColor = True
        '
        'frmOrderEbookHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 469)
        Me.Controls.Add(Me.cmd_FilterLoeschen)
        Me.Controls.Add(Me.cmd_SuchenFilter)
        Me.Controls.Add(Me.txt_Filter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.listEbookOrders)
        Me.Controls.Add(Me.Label3)
        Me.Name = "frmOrderEbookHistory"
        Me.Text = "frmOrderEbookHistory"
        Me.BELLETRA_ExitVisible = True
        Me.BELLETRA_MiniMaxiVisible = True
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.listEbookOrders, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.txt_Filter, 0)
        Me.Controls.SetChildIndex(Me.cmd_SuchenFilter, 0)
        Me.Controls.SetChildIndex(Me.cmd_FilterLoeschen, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents listEbookOrders As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Filter As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmd_SuchenFilter As System.Windows.Forms.Button
    Friend WithEvents cmd_FilterLoeschen As System.Windows.Forms.Button
End Class
