' Shows a message in a modal dialog and makes the window taller when the text needs more lines
' than the default layout holds. On load, the extra line count is estimated from line feeds and
' from runs of characters longer than the assumed line width, then turned into pixels. The result
' is OK only when the OK button was used; every other way of closing yields Cancel.
Imports Quatero.Basis.Forms
Public Class frmRegistrierungMeldung
    Inherits EvrovanForm

    ''' <summary>
    ''' Assumed number of characters per label line, the number of lines the default window already
    ''' fits, and the height added for each extra line.
    ''' </summary>
    Private Const ZEILENZEICHEN As Integer = 50
    Private Const STARTZEILEN As Integer = 2
    Private Const PIXEL_PRO_ZEILE As Integer = 15

    Public Sub New()
        Me.New("")
    End Sub
    Public Sub New(ByVal nMeldungstext As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        lblMeldungstext.Text = nMeldungstext
    End Sub

    ''' <summary>
    ''' Blocks until the dialog closes and returns OK or Cancel, as set by the FormClosed handler.
    ''' </summary>
    Public Shared Function ShowMeldung(ByVal nMeldungsText As String) As DialogResult
        Dim frm As New frmRegistrierungMeldung(nMeldungsText)
        Return frm.ShowDialog
    End Function

    Private Sub frmRegistrierungMeldung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFensterhöhe()
    End Sub

    ''' <summary>
    ''' Turns every close result other than OK, such as the window's close box, into Cancel.
    ''' </summary>
    Private Sub frmRegistrierungMeldung_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.DialogResult <> DialogResult.OK Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Counts a line for each line-feed character (a CR LF pair counts once, through its LF) and a
    ''' wrapped line each time more than 50 characters follow the last break, then subtracts the 2
    ''' start lines and clamps at 0. Example: three line feeds plus one 60-character run give 3 + 1
    ''' - 2 = 2 extra lines.
    ''' </summary>
    Private Function GetAnzahlZusatzZeilen() As Integer
        Dim s As String = Me.lblMeldungstext.Text
        Dim lstReturnZ As Integer
        Dim lstChars() As Char = s.ToCharArray
        Dim lnganzText As Integer
        Dim lintZeilenCount As Integer
        Dim lintCharCount As Integer
        Dim Zeichen As Char
        For Each Zeichen In lstChars
            lintCharCount += 1
            If Zeichen = vbCrLf OrElse Zeichen = vbLf Then
                lstReturnZ += 1
                lintCharCount = 0
            End If
            If lintCharCount > ZEILENZEICHEN Then
                lintZeilenCount += 1
                lintCharCount = 0
            End If
        Next
        lnganzText = lintZeilenCount + lstReturnZ - STARTZEILEN
        If lnganzText < 0 Then lnganzText = 0
        Return lnganzText

    End Function

    ''' <summary>
    ''' Grows the window by 15 pixels per extra line; for 2 extra lines that is 30 pixels.
    ''' </summary>
    Private Sub SetFensterhöhe()
        Me.Height += GetAnzahlZusatzZeilen() * PIXEL_PRO_ZEILE
    End Sub

End Class
