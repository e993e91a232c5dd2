' STAND-IN: the signature pad (a device) on which the customer signs an online order in the print
' preview, not to be had here. A plain window takes its place: the mouse writes in the white field,
' the signer's name and the e-mail address for the confirmation are typed in. It answers the print
' engine's interface (quatero.Druckengine.Interfaces.IUnterschriftErfassung): the signature as a PNG
' file, the name and the e-mail wish; it asks for no second print after signing.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Quatero.ABA_Online.Unterschrift

    Public Class Unterschriftenpad
        Inherits Form
        Implements quatero.Druckengine.Interfaces.IUnterschriftErfassung

        Private ReadOnly Feld As New PictureBox With {.Name = "Feld", .Dock = DockStyle.Top, .Height = 150, .BackColor = Color.White}
        Private ReadOnly txtName As New TextBox With {.Name = "txtName", .Dock = DockStyle.Top}
        Private ReadOnly txtEmail As New TextBox With {.Name = "txtEmail", .Dock = DockStyle.Top}
        Private ReadOnly chkEmail As New CheckBox With {.Name = "chkEmail", .Dock = DockStyle.Top, .Text = "Bestätigung per E-Mail an:"}
        Private ReadOnly btnOK As New Button With {.Name = "btnOK", .Dock = DockStyle.Bottom, .Text = "OK", .DialogResult = DialogResult.OK}
        Private ReadOnly Bild As New Bitmap(400, 150)
        Private Letzter As Point?
        Private Dateiname As String = ""

        Public Sub New()
            Text = "Unterschrift"
            ClientSize = New Size(400, 260)
            Using g = Graphics.FromImage(Bild)
                g.Clear(Color.White)
            End Using
            Feld.Image = Bild
            ' Docked in reverse: the field on top, then the name, the mail choice and its address.
            Controls.AddRange(New Control() {btnOK, txtEmail, chkEmail, txtName, New Label With {.Dock = DockStyle.Top, .Text = "Name:"}, Feld})
            AcceptButton = btnOK
            AddHandler Feld.MouseMove, AddressOf Schreiben
            AddHandler Feld.MouseUp, Sub() Letzter = Nothing
        End Sub

        Private Sub Schreiben(sender As Object, e As MouseEventArgs)
            If e.Button <> MouseButtons.Left Then Return
            If Letzter.HasValue Then
                Using g = Graphics.FromImage(Bild)
                    g.DrawLine(Pens.Black, Letzter.Value, e.Location)
                End Using
                Feld.Invalidate()
            End If
            Letzter = e.Location
        End Sub

        ''' <summary>Writes the pad's picture to the file, which then holds the signature.</summary>
        Public Sub SaveAs(Dateiname As String) Implements quatero.Druckengine.Interfaces.IUnterschriftErfassung.SaveAs
            Me.Dateiname = Dateiname
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath(Dateiname)))
            Bild.Save(Dateiname, Imaging.ImageFormat.Png)
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            If DialogResult = DialogResult.OK AndAlso Dateiname <> "" Then SaveAs(Dateiname)
        End Sub

        Public Function GetBilddatei() As String Implements quatero.Druckengine.Interfaces.IUnterschriftErfassung.GetBilddatei
            Return If(DialogResult = DialogResult.OK, Dateiname, "")
        End Function

        Public Function GetNameUnterschrift() As String Implements quatero.Druckengine.Interfaces.IUnterschriftErfassung.GetNameUnterschrift
            Return If(DialogResult = DialogResult.OK, txtName.Text, "")
        End Function

        Public Function GetEmailEmpfänger() As String Implements quatero.Druckengine.Interfaces.IUnterschriftErfassung.GetEmailEmpfänger
            Return txtEmail.Text
        End Function

        Public Function EmailSenden() As Boolean Implements quatero.Druckengine.Interfaces.IUnterschriftErfassung.EmailSenden
            Return DialogResult = DialogResult.OK AndAlso chkEmail.Checked
        End Function

        Public Function AusdruckNachUnterschriftErfassung() As Boolean Implements quatero.Druckengine.Interfaces.IUnterschriftErfassung.AusdruckNachUnterschriftErfassung
            Return False
        End Function

        Public Function AusdruckNachUnterschriftErfassung_Kopien() As Integer Implements quatero.Druckengine.Interfaces.IUnterschriftErfassung.AusdruckNachUnterschriftErfassung_Kopien
            Return 1
        End Function

    End Class

End Namespace
