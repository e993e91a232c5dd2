' A form lists debug messages as grid rows of level, text and milliseconds since the previous
' message; both Init and the menu item empty the grid.
Imports Quatero.Controls

Public Class frmDebugOutput
    Implements quatero.DebugOutput.IDebugOutput

    Dim datLast As Date = Now

    Public Sub Init() Implements IDebugOutput.Init
        DebugOutput.Rows.Clear()
    End Sub

    Public Sub AddDebug(ByVal Level As TypDebugMeldungsArt, ByVal Text As String) Implements IDebugOutput.AddDebug
        ' Abs keeps the elapsed value non-negative if the system clock is set backward.
        DebugOutput.Rows.Add(Level, Text, Math.Abs(CLng((Now - datLast).TotalMilliseconds)))
        datLast = Now
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.Text = "quatero " & Application.ProductName & " Meldungen"
    End Sub

    Private Sub ListeLeerenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListeLeerenToolStripMenuItem.Click
        DebugOutput.Rows.Clear()
    End Sub

End Class
