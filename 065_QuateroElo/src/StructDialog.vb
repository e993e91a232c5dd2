' Shows a growing log of the items being created and records a press of the cancel button in the
' public flag blnClosed, which is reset only when the form loads.
Imports Quatero.Basis.Forms
Imports Quatero.Controls

Public Class StructDialog

Public blnClosed As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Refresh repaints before the caret moves to the end, and ScrollToCaret keeps the newest line
    ''' in view.
    ''' </summary>
    Public Sub SetMessage(ByVal strValue)
        txtMeldung.Text &= vbCrLf & "angelegt wird: " & strValue
        Refresh()
        txtMeldung.SelectionStart = Len(txtMeldung.Text)
        txtMeldung.ScrollToCaret()
    End Sub

Private Sub btnAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbruch.Click
blnClosed = True
End Sub

Private Sub frmStructDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

blnClosed = False

End Sub
End Class
