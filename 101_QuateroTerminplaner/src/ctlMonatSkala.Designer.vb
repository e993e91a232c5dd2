<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlMonatSkala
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
        Me.btnKW1 = New System.Windows.Forms.Button
        Me.btnKW2 = New System.Windows.Forms.Button
        Me.btnKW3 = New System.Windows.Forms.Button
        Me.btnKW4 = New System.Windows.Forms.Button
        Me.btnKW5 = New System.Windows.Forms.Button
        Me.btnKW6 = New System.Windows.Forms.Button
        Me.btnMo1 = New System.Windows.Forms.Button
        Me.btnDi1 = New System.Windows.Forms.Button
        Me.btnMi1 = New System.Windows.Forms.Button
        Me.btnDo1 = New System.Windows.Forms.Button
        Me.btnFr1 = New System.Windows.Forms.Button
        Me.btnSa1 = New System.Windows.Forms.Button
        Me.btnSo1 = New System.Windows.Forms.Button
        Me.btnSo2 = New System.Windows.Forms.Button
        Me.btnSa2 = New System.Windows.Forms.Button
        Me.btnFr2 = New System.Windows.Forms.Button
        Me.btnDo2 = New System.Windows.Forms.Button
        Me.btnMi2 = New System.Windows.Forms.Button
        Me.btnDi2 = New System.Windows.Forms.Button
        Me.btnMo2 = New System.Windows.Forms.Button
        Me.btnSo3 = New System.Windows.Forms.Button
        Me.btnSa3 = New System.Windows.Forms.Button
        Me.btnFr3 = New System.Windows.Forms.Button
        Me.btnDo3 = New System.Windows.Forms.Button
        Me.btnMi3 = New System.Windows.Forms.Button
        Me.btnDi3 = New System.Windows.Forms.Button
        Me.btnMo3 = New System.Windows.Forms.Button
        Me.btnSo4 = New System.Windows.Forms.Button
        Me.btnSa4 = New System.Windows.Forms.Button
        Me.btnFr4 = New System.Windows.Forms.Button
        Me.btnDo4 = New System.Windows.Forms.Button
        Me.btnMi4 = New System.Windows.Forms.Button
        Me.btnDi4 = New System.Windows.Forms.Button
        Me.btnMo4 = New System.Windows.Forms.Button
        Me.btnSo5 = New System.Windows.Forms.Button
        Me.btnSa5 = New System.Windows.Forms.Button
        Me.btnFr5 = New System.Windows.Forms.Button
        Me.btnDo5 = New System.Windows.Forms.Button
        Me.btnMi5 = New System.Windows.Forms.Button
        Me.btnDi5 = New System.Windows.Forms.Button
        Me.btnMo5 = New System.Windows.Forms.Button
        Me.btnSo6 = New System.Windows.Forms.Button
        Me.btnSa6 = New System.Windows.Forms.Button
        Me.btnFr6 = New System.Windows.Forms.Button
        Me.btnDo6 = New System.Windows.Forms.Button
        Me.btnMi6 = New System.Windows.Forms.Button
        Me.btnDi6 = New System.Windows.Forms.Button
        Me.btnMo6 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnKW1
        '
        Me.btnKW1.Location = New System.Drawing.Point(0, 0)
        Me.btnKW1.Name = "btnKW1"
        Me.btnKW1.Size = New System.Drawing.Size(189, 23)
        Me.btnKW1.TabIndex = 0
        Me.btnKW1.Text = "KW 1"
        Me.btnKW1.UseVisualStyleBackColor = True
        '
        'btnKW2
        '
        Me.btnKW2.Location = New System.Drawing.Point(187, 0)
        Me.btnKW2.Name = "btnKW2"
        Me.btnKW2.Size = New System.Drawing.Size(189, 23)
        Me.btnKW2.TabIndex = 1
        Me.btnKW2.Text = "KW 2"
        Me.btnKW2.UseVisualStyleBackColor = True
        '
        'btnKW3
        '
        Me.btnKW3.Location = New System.Drawing.Point(374, 0)
        Me.btnKW3.Name = "btnKW3"
        Me.btnKW3.Size = New System.Drawing.Size(189, 23)
        Me.btnKW3.TabIndex = 2
        Me.btnKW3.Text = "KW 3"
        Me.btnKW3.UseVisualStyleBackColor = True
        '
        'btnKW4
        '
        Me.btnKW4.Location = New System.Drawing.Point(561, 0)
        Me.btnKW4.Name = "btnKW4"
        Me.btnKW4.Size = New System.Drawing.Size(189, 23)
        Me.btnKW4.TabIndex = 3
        Me.btnKW4.Text = "KW 4"
        Me.btnKW4.UseVisualStyleBackColor = True
        '
        'btnKW5
        '
        Me.btnKW5.Location = New System.Drawing.Point(748, 0)
        Me.btnKW5.Name = "btnKW5"
        Me.btnKW5.Size = New System.Drawing.Size(189, 23)
        Me.btnKW5.TabIndex = 4
        Me.btnKW5.Text = "KW 5"
        Me.btnKW5.UseVisualStyleBackColor = True
        '
        'btnKW6
        '
        Me.btnKW6.Location = New System.Drawing.Point(934, 0)
        Me.btnKW6.Name = "btnKW6"
        Me.btnKW6.Size = New System.Drawing.Size(189, 23)
        Me.btnKW6.TabIndex = 5
        Me.btnKW6.Text = "KW 6"
        Me.btnKW6.UseVisualStyleBackColor = True
        '
        'btnMo1
        '
        Me.btnMo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnMo1.Location = New System.Drawing.Point(0, 22)
        Me.btnMo1.Name = "btnMo1"
        Me.btnMo1.Size = New System.Drawing.Size(30, 23)
        Me.btnMo1.TabIndex = 6
        Me.btnMo1.Text = "Mo"
        Me.btnMo1.UseVisualStyleBackColor = True
        '
        'btnDi1
        '
        Me.btnDi1.Location = New System.Drawing.Point(27, 22)
        Me.btnDi1.Name = "btnDi1"
        Me.btnDi1.Size = New System.Drawing.Size(30, 23)
        Me.btnDi1.TabIndex = 7
        Me.btnDi1.Text = "Di"
        Me.btnDi1.UseVisualStyleBackColor = True
        '
        'btnMi1
        '
        Me.btnMi1.Location = New System.Drawing.Point(53, 22)
        Me.btnMi1.Name = "btnMi1"
        Me.btnMi1.Size = New System.Drawing.Size(30, 23)
        Me.btnMi1.TabIndex = 8
        Me.btnMi1.Text = "Mi"
        Me.btnMi1.UseVisualStyleBackColor = True
        '
        'btnDo1
        '
        Me.btnDo1.Location = New System.Drawing.Point(79, 22)
        Me.btnDo1.Name = "btnDo1"
        Me.btnDo1.Size = New System.Drawing.Size(30, 23)
        Me.btnDo1.TabIndex = 9
        Me.btnDo1.Text = "Do"
        Me.btnDo1.UseVisualStyleBackColor = True
        '
        'btnFr1
        '
        Me.btnFr1.Location = New System.Drawing.Point(105, 22)
        Me.btnFr1.Name = "btnFr1"
        Me.btnFr1.Size = New System.Drawing.Size(30, 23)
        Me.btnFr1.TabIndex = 10
        Me.btnFr1.Text = "Fr"
        Me.btnFr1.UseVisualStyleBackColor = True
        '
        'btnSa1
        '
        Me.btnSa1.Location = New System.Drawing.Point(132, 22)
        Me.btnSa1.Name = "btnSa1"
        Me.btnSa1.Size = New System.Drawing.Size(30, 23)
        Me.btnSa1.TabIndex = 11
        Me.btnSa1.Text = "Sa"
        Me.btnSa1.UseVisualStyleBackColor = True
        '
        'btnSo1
        '
        Me.btnSo1.Location = New System.Drawing.Point(159, 22)
        Me.btnSo1.Name = "btnSo1"
        Me.btnSo1.Size = New System.Drawing.Size(30, 23)
        Me.btnSo1.TabIndex = 12
        Me.btnSo1.Text = "So"
        Me.btnSo1.UseVisualStyleBackColor = True
        '
        'btnSo2
        '
        Me.btnSo2.Location = New System.Drawing.Point(346, 22)
        Me.btnSo2.Name = "btnSo2"
        Me.btnSo2.Size = New System.Drawing.Size(30, 23)
        Me.btnSo2.TabIndex = 19
        Me.btnSo2.Text = "So"
        Me.btnSo2.UseVisualStyleBackColor = True
        '
        'btnSa2
        '
        Me.btnSa2.Location = New System.Drawing.Point(319, 22)
        Me.btnSa2.Name = "btnSa2"
        Me.btnSa2.Size = New System.Drawing.Size(30, 23)
        Me.btnSa2.TabIndex = 18
        Me.btnSa2.Text = "Sa"
        Me.btnSa2.UseVisualStyleBackColor = True
        '
        'btnFr2
        '
        Me.btnFr2.Location = New System.Drawing.Point(292, 22)
        Me.btnFr2.Name = "btnFr2"
        Me.btnFr2.Size = New System.Drawing.Size(30, 23)
        Me.btnFr2.TabIndex = 17
        Me.btnFr2.Text = "Fr"
        Me.btnFr2.UseVisualStyleBackColor = True
        '
        'btnDo2
        '
        Me.btnDo2.Location = New System.Drawing.Point(266, 22)
        Me.btnDo2.Name = "btnDo2"
        Me.btnDo2.Size = New System.Drawing.Size(30, 23)
        Me.btnDo2.TabIndex = 16
        Me.btnDo2.Text = "Do"
        Me.btnDo2.UseVisualStyleBackColor = True
        '
        'btnMi2
        '
        Me.btnMi2.Location = New System.Drawing.Point(240, 22)
        Me.btnMi2.Name = "btnMi2"
        Me.btnMi2.Size = New System.Drawing.Size(30, 23)
        Me.btnMi2.TabIndex = 15
        Me.btnMi2.Text = "Mi"
        Me.btnMi2.UseVisualStyleBackColor = True
        '
        'btnDi2
        '
        Me.btnDi2.Location = New System.Drawing.Point(214, 22)
        Me.btnDi2.Name = "btnDi2"
        Me.btnDi2.Size = New System.Drawing.Size(30, 23)
        Me.btnDi2.TabIndex = 14
        Me.btnDi2.Text = "Di"
        Me.btnDi2.UseVisualStyleBackColor = True
        '
        'btnMo2
        '
        Me.btnMo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnMo2.Location = New System.Drawing.Point(187, 22)
        Me.btnMo2.Name = "btnMo2"
        Me.btnMo2.Size = New System.Drawing.Size(30, 23)
        Me.btnMo2.TabIndex = 13
        Me.btnMo2.Text = "Mo"
        Me.btnMo2.UseVisualStyleBackColor = True
        '
        'btnSo3
        '
        Me.btnSo3.Location = New System.Drawing.Point(534, 22)
        Me.btnSo3.Name = "btnSo3"
        Me.btnSo3.Size = New System.Drawing.Size(30, 23)
        Me.btnSo3.TabIndex = 26
        Me.btnSo3.Text = "So"
        Me.btnSo3.UseVisualStyleBackColor = True
        '
        'btnSa3
        '
        Me.btnSa3.Location = New System.Drawing.Point(507, 22)
        Me.btnSa3.Name = "btnSa3"
        Me.btnSa3.Size = New System.Drawing.Size(30, 23)
        Me.btnSa3.TabIndex = 25
        Me.btnSa3.Text = "Sa"
        Me.btnSa3.UseVisualStyleBackColor = True
        '
        'btnFr3
        '
        Me.btnFr3.Location = New System.Drawing.Point(480, 22)
        Me.btnFr3.Name = "btnFr3"
        Me.btnFr3.Size = New System.Drawing.Size(30, 23)
        Me.btnFr3.TabIndex = 24
        Me.btnFr3.Text = "Fr"
        Me.btnFr3.UseVisualStyleBackColor = True
        '
        'btnDo3
        '
        Me.btnDo3.Location = New System.Drawing.Point(454, 22)
        Me.btnDo3.Name = "btnDo3"
        Me.btnDo3.Size = New System.Drawing.Size(30, 23)
        Me.btnDo3.TabIndex = 23
        Me.btnDo3.Text = "Do"
        Me.btnDo3.UseVisualStyleBackColor = True
        '
        'btnMi3
        '
        Me.btnMi3.Location = New System.Drawing.Point(428, 22)
        Me.btnMi3.Name = "btnMi3"
        Me.btnMi3.Size = New System.Drawing.Size(30, 23)
        Me.btnMi3.TabIndex = 22
        Me.btnMi3.Text = "Mi"
        Me.btnMi3.UseVisualStyleBackColor = True
        '
        'btnDi3
        '
        Me.btnDi3.Location = New System.Drawing.Point(402, 22)
        Me.btnDi3.Name = "btnDi3"
        Me.btnDi3.Size = New System.Drawing.Size(30, 23)
        Me.btnDi3.TabIndex = 21
        Me.btnDi3.Text = "Di"
        Me.btnDi3.UseVisualStyleBackColor = True
        '
        'btnMo3
        '
        Me.btnMo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnMo3.Location = New System.Drawing.Point(375, 22)
        Me.btnMo3.Name = "btnMo3"
        Me.btnMo3.Size = New System.Drawing.Size(30, 23)
        Me.btnMo3.TabIndex = 20
        Me.btnMo3.Text = "Mo"
        Me.btnMo3.UseVisualStyleBackColor = True
        '
        'btnSo4
        '
        Me.btnSo4.Location = New System.Drawing.Point(721, 22)
        Me.btnSo4.Name = "btnSo4"
        Me.btnSo4.Size = New System.Drawing.Size(30, 23)
        Me.btnSo4.TabIndex = 33
        Me.btnSo4.Text = "So"
        Me.btnSo4.UseVisualStyleBackColor = True
        '
        'btnSa4
        '
        Me.btnSa4.Location = New System.Drawing.Point(694, 22)
        Me.btnSa4.Name = "btnSa4"
        Me.btnSa4.Size = New System.Drawing.Size(30, 23)
        Me.btnSa4.TabIndex = 32
        Me.btnSa4.Text = "Sa"
        Me.btnSa4.UseVisualStyleBackColor = True
        '
        'btnFr4
        '
        Me.btnFr4.Location = New System.Drawing.Point(667, 22)
        Me.btnFr4.Name = "btnFr4"
        Me.btnFr4.Size = New System.Drawing.Size(30, 23)
        Me.btnFr4.TabIndex = 31
        Me.btnFr4.Text = "Fr"
        Me.btnFr4.UseVisualStyleBackColor = True
        '
        'btnDo4
        '
        Me.btnDo4.Location = New System.Drawing.Point(641, 22)
        Me.btnDo4.Name = "btnDo4"
        Me.btnDo4.Size = New System.Drawing.Size(30, 23)
        Me.btnDo4.TabIndex = 30
        Me.btnDo4.Text = "Do"
        Me.btnDo4.UseVisualStyleBackColor = True
        '
        'btnMi4
        '
        Me.btnMi4.Location = New System.Drawing.Point(615, 22)
        Me.btnMi4.Name = "btnMi4"
        Me.btnMi4.Size = New System.Drawing.Size(30, 23)
        Me.btnMi4.TabIndex = 29
        Me.btnMi4.Text = "Mi"
        Me.btnMi4.UseVisualStyleBackColor = True
        '
        'btnDi4
        '
        Me.btnDi4.Location = New System.Drawing.Point(589, 22)
        Me.btnDi4.Name = "btnDi4"
        Me.btnDi4.Size = New System.Drawing.Size(30, 23)
        Me.btnDi4.TabIndex = 28
        Me.btnDi4.Text = "Di"
        Me.btnDi4.UseVisualStyleBackColor = True
        '
        'btnMo4
        '
        Me.btnMo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnMo4.Location = New System.Drawing.Point(562, 22)
        Me.btnMo4.Name = "btnMo4"
        Me.btnMo4.Size = New System.Drawing.Size(30, 23)
        Me.btnMo4.TabIndex = 27
        Me.btnMo4.Text = "Mo"
        Me.btnMo4.UseVisualStyleBackColor = True
        '
        'btnSo5
        '
        Me.btnSo5.Location = New System.Drawing.Point(907, 22)
        Me.btnSo5.Name = "btnSo5"
        Me.btnSo5.Size = New System.Drawing.Size(30, 23)
        Me.btnSo5.TabIndex = 40
        Me.btnSo5.Text = "So"
        Me.btnSo5.UseVisualStyleBackColor = True
        '
        'btnSa5
        '
        Me.btnSa5.Location = New System.Drawing.Point(880, 22)
        Me.btnSa5.Name = "btnSa5"
        Me.btnSa5.Size = New System.Drawing.Size(30, 23)
        Me.btnSa5.TabIndex = 39
        Me.btnSa5.Text = "Sa"
        Me.btnSa5.UseVisualStyleBackColor = True
        '
        'btnFr5
        '
        Me.btnFr5.Location = New System.Drawing.Point(853, 22)
        Me.btnFr5.Name = "btnFr5"
        Me.btnFr5.Size = New System.Drawing.Size(30, 23)
        Me.btnFr5.TabIndex = 38
        Me.btnFr5.Text = "Fr"
        Me.btnFr5.UseVisualStyleBackColor = True
        '
        'btnDo5
        '
        Me.btnDo5.Location = New System.Drawing.Point(827, 22)
        Me.btnDo5.Name = "btnDo5"
        Me.btnDo5.Size = New System.Drawing.Size(30, 23)
        Me.btnDo5.TabIndex = 37
        Me.btnDo5.Text = "Do"
        Me.btnDo5.UseVisualStyleBackColor = True
        '
        'btnMi5
        '
        Me.btnMi5.Location = New System.Drawing.Point(801, 22)
        Me.btnMi5.Name = "btnMi5"
        Me.btnMi5.Size = New System.Drawing.Size(30, 23)
        Me.btnMi5.TabIndex = 36
        Me.btnMi5.Text = "Mi"
        Me.btnMi5.UseVisualStyleBackColor = True
        '
        'btnDi5
        '
        Me.btnDi5.Location = New System.Drawing.Point(775, 22)
        Me.btnDi5.Name = "btnDi5"
        Me.btnDi5.Size = New System.Drawing.Size(30, 23)
        Me.btnDi5.TabIndex = 35
        Me.btnDi5.Text = "Di"
        Me.btnDi5.UseVisualStyleBackColor = True
        '
        'btnMo5
        '
        Me.btnMo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnMo5.Location = New System.Drawing.Point(748, 22)
        Me.btnMo5.Name = "btnMo5"
        Me.btnMo5.Size = New System.Drawing.Size(30, 23)
        Me.btnMo5.TabIndex = 34
        Me.btnMo5.Text = "Mo"
        Me.btnMo5.UseVisualStyleBackColor = True
        '
        'btnSo6
        '
        Me.btnSo6.Location = New System.Drawing.Point(1093, 22)
        Me.btnSo6.Name = "btnSo6"
        Me.btnSo6.Size = New System.Drawing.Size(30, 23)
        Me.btnSo6.TabIndex = 47
        Me.btnSo6.Text = "So"
        Me.btnSo6.UseVisualStyleBackColor = True
        '
        'btnSa6
        '
        Me.btnSa6.Location = New System.Drawing.Point(1066, 22)
        Me.btnSa6.Name = "btnSa6"
        Me.btnSa6.Size = New System.Drawing.Size(30, 23)
        Me.btnSa6.TabIndex = 46
        Me.btnSa6.Text = "Sa"
        Me.btnSa6.UseVisualStyleBackColor = True
        '
        'btnFr6
        '
        Me.btnFr6.Location = New System.Drawing.Point(1039, 22)
        Me.btnFr6.Name = "btnFr6"
        Me.btnFr6.Size = New System.Drawing.Size(30, 23)
        Me.btnFr6.TabIndex = 45
        Me.btnFr6.Text = "Fr"
        Me.btnFr6.UseVisualStyleBackColor = True
        '
        'btnDo6
        '
        Me.btnDo6.Location = New System.Drawing.Point(1013, 22)
        Me.btnDo6.Name = "btnDo6"
        Me.btnDo6.Size = New System.Drawing.Size(30, 23)
        Me.btnDo6.TabIndex = 44
        Me.btnDo6.Text = "Do"
        Me.btnDo6.UseVisualStyleBackColor = True
        '
        'btnMi6
        '
        Me.btnMi6.Location = New System.Drawing.Point(987, 22)
        Me.btnMi6.Name = "btnMi6"
        Me.btnMi6.Size = New System.Drawing.Size(30, 23)
        Me.btnMi6.TabIndex = 43
        Me.btnMi6.Text = "Mi"
        Me.btnMi6.UseVisualStyleBackColor = True
        '
        'btnDi6
        '
        Me.btnDi6.Location = New System.Drawing.Point(961, 22)
        Me.btnDi6.Name = "btnDi6"
        Me.btnDi6.Size = New System.Drawing.Size(30, 23)
        Me.btnDi6.TabIndex = 42
        Me.btnDi6.Text = "Di"
        Me.btnDi6.UseVisualStyleBackColor = True
        '
        'btnMo6
        '
        Me.btnMo6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnMo6.Location = New System.Drawing.Point(934, 22)
        Me.btnMo6.Name = "btnMo6"
        Me.btnMo6.Size = New System.Drawing.Size(30, 23)
        Me.btnMo6.TabIndex = 41
        Me.btnMo6.Text = "Mo"
        Me.btnMo6.UseVisualStyleBackColor = True
        '
        'ctlMonatSkala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnSo6)
        Me.Controls.Add(Me.btnSa6)
        Me.Controls.Add(Me.btnFr6)
        Me.Controls.Add(Me.btnDo6)
        Me.Controls.Add(Me.btnMi6)
        Me.Controls.Add(Me.btnDi6)
        Me.Controls.Add(Me.btnMo6)
        Me.Controls.Add(Me.btnSo5)
        Me.Controls.Add(Me.btnSa5)
        Me.Controls.Add(Me.btnFr5)
        Me.Controls.Add(Me.btnDo5)
        Me.Controls.Add(Me.btnMi5)
        Me.Controls.Add(Me.btnDi5)
        Me.Controls.Add(Me.btnMo5)
        Me.Controls.Add(Me.btnSo4)
        Me.Controls.Add(Me.btnSa4)
        Me.Controls.Add(Me.btnFr4)
        Me.Controls.Add(Me.btnDo4)
        Me.Controls.Add(Me.btnMi4)
        Me.Controls.Add(Me.btnDi4)
        Me.Controls.Add(Me.btnMo4)
        Me.Controls.Add(Me.btnSo3)
        Me.Controls.Add(Me.btnSa3)
        Me.Controls.Add(Me.btnFr3)
        Me.Controls.Add(Me.btnDo3)
        Me.Controls.Add(Me.btnMi3)
        Me.Controls.Add(Me.btnDi3)
        Me.Controls.Add(Me.btnMo3)
        Me.Controls.Add(Me.btnSo2)
        Me.Controls.Add(Me.btnSa2)
        Me.Controls.Add(Me.btnFr2)
        Me.Controls.Add(Me.btnDo2)
        Me.Controls.Add(Me.btnMi2)
        Me.Controls.Add(Me.btnDi2)
        Me.Controls.Add(Me.btnMo2)
        Me.Controls.Add(Me.btnSo1)
        Me.Controls.Add(Me.btnSa1)
        Me.Controls.Add(Me.btnFr1)
        Me.Controls.Add(Me.btnDo1)
        Me.Controls.Add(Me.btnMi1)
        Me.Controls.Add(Me.btnDi1)
        Me.Controls.Add(Me.btnMo1)
        Me.Controls.Add(Me.btnKW6)
        Me.Controls.Add(Me.btnKW5)
        Me.Controls.Add(Me.btnKW4)
        Me.Controls.Add(Me.btnKW3)
        Me.Controls.Add(Me.btnKW2)
        Me.Controls.Add(Me.btnKW1)
        Me.Name = "ctlMonatSkala"
        Me.Size = New System.Drawing.Size(1124, 46)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnKW1 As System.Windows.Forms.Button
    Friend WithEvents btnKW2 As System.Windows.Forms.Button
    Friend WithEvents btnKW3 As System.Windows.Forms.Button
    Friend WithEvents btnKW4 As System.Windows.Forms.Button
    Friend WithEvents btnKW5 As System.Windows.Forms.Button
    Friend WithEvents btnKW6 As System.Windows.Forms.Button
    Friend WithEvents btnMo1 As System.Windows.Forms.Button
    Friend WithEvents btnDi1 As System.Windows.Forms.Button
    Friend WithEvents btnMi1 As System.Windows.Forms.Button
    Friend WithEvents btnDo1 As System.Windows.Forms.Button
    Friend WithEvents btnFr1 As System.Windows.Forms.Button
    Friend WithEvents btnSa1 As System.Windows.Forms.Button
    Friend WithEvents btnSo1 As System.Windows.Forms.Button
    Friend WithEvents btnSo2 As System.Windows.Forms.Button
    Friend WithEvents btnSa2 As System.Windows.Forms.Button
    Friend WithEvents btnFr2 As System.Windows.Forms.Button
    Friend WithEvents btnDo2 As System.Windows.Forms.Button
    Friend WithEvents btnMi2 As System.Windows.Forms.Button
    Friend WithEvents btnDi2 As System.Windows.Forms.Button
    Friend WithEvents btnMo2 As System.Windows.Forms.Button
    Friend WithEvents btnSo3 As System.Windows.Forms.Button
    Friend WithEvents btnSa3 As System.Windows.Forms.Button
    Friend WithEvents btnFr3 As System.Windows.Forms.Button
    Friend WithEvents btnDo3 As System.Windows.Forms.Button
    Friend WithEvents btnMi3 As System.Windows.Forms.Button
    Friend WithEvents btnDi3 As System.Windows.Forms.Button
    Friend WithEvents btnMo3 As System.Windows.Forms.Button
    Friend WithEvents btnSo4 As System.Windows.Forms.Button
    Friend WithEvents btnSa4 As System.Windows.Forms.Button
    Friend WithEvents btnFr4 As System.Windows.Forms.Button
    Friend WithEvents btnDo4 As System.Windows.Forms.Button
    Friend WithEvents btnMi4 As System.Windows.Forms.Button
    Friend WithEvents btnDi4 As System.Windows.Forms.Button
    Friend WithEvents btnMo4 As System.Windows.Forms.Button
    Friend WithEvents btnSo5 As System.Windows.Forms.Button
    Friend WithEvents btnSa5 As System.Windows.Forms.Button
    Friend WithEvents btnFr5 As System.Windows.Forms.Button
    Friend WithEvents btnDo5 As System.Windows.Forms.Button
    Friend WithEvents btnMi5 As System.Windows.Forms.Button
    Friend WithEvents btnDi5 As System.Windows.Forms.Button
    Friend WithEvents btnMo5 As System.Windows.Forms.Button
    Friend WithEvents btnSo6 As System.Windows.Forms.Button
    Friend WithEvents btnSa6 As System.Windows.Forms.Button
    Friend WithEvents btnFr6 As System.Windows.Forms.Button
    Friend WithEvents btnDo6 As System.Windows.Forms.Button
    Friend WithEvents btnMi6 As System.Windows.Forms.Button
    Friend WithEvents btnDi6 As System.Windows.Forms.Button
    Friend WithEvents btnMo6 As System.Windows.Forms.Button

End Class
