' A modal dialog for composing and sending an SMS to one phone number. The constructors store the
' number and text in properties, the Load handler copies them into the text boxes, and the send
' button passes the number and edited text to AdrSMS. The character counter is refreshed on load
' and after each key release. The shared OpenTelefonSMSForm functions return OK only after a
' successful send; every other way of closing yields Cancel.
Option Strict On

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Forms

Public Class AdrTelefonSMS
    Inherits EvrovanForm

#Region " Properties "

    Public Property TelefonNr As String

    Public Property SMSText As String

#End Region

#Region " Basis "

    ''' <summary>
    ''' Both shorter constructors chain to the three-argument one with empty strings, so
    ''' InitializeComponent runs exactly once.
    ''' </summary>
    Public Sub New()
        Me.New("")
    End Sub

    Public Sub New(
        ByVal nTelefonNr As String
    )
        Me.New(nTelefonNr, "")
    End Sub

    Public Sub New(
        ByVal nTelefonNr As String,
        ByVal nSMSText As String
    )
        Me.InitializeComponent()

        Me.EvrovanFormAutoBackColorEnabled = False

        Me.TelefonNr = nTelefonNr
        Me.SMSText = nSMSText
    End Sub

#End Region

#Region " Form Events "

    Private Sub AdrTelefon_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.txtNummer.Text = Me.TelefonNr
        Me.txtSMSText.Text = Me.SMSText

        Me.ZeicheInfoSetzen()
    End Sub

    ''' <summary>
    ''' Turns every result other than OK into Cancel, so callers only need to check for OK.
    ''' </summary>
    Private Sub AdrTelefon_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Public Shared Function OpenTelefonSMSForm(
        ByVal nTelefonNr As String
    ) As DialogResult
        Dim tmpForm As New AdrTelefonSMS(nTelefonNr)
        Return tmpForm.ShowDialog()
    End Function

    Public Shared Function OpenTelefonSMSForm(
        ByVal nTelefonNr As String,
        ByVal nSMSText As String
    ) As DialogResult
        Dim tmpForm As New AdrTelefonSMS(nTelefonNr, nSMSText)
        Return tmpForm.ShowDialog()
    End Function

#End Region

#Region " Button Events "

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub btnSenden_Click(sender As Object, e As EventArgs) Handles btnSenden.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Objekt As New AdrSMS(
            Me.TelefonNr, NZ(Me.txtSMSText.Text)
        )

        ' SendenOK decides the branch, and MsgText is shown in either case.
        Dim Result As AdrSMS.SMSSendResult = Objekt.SendSMS()

        If Result.SendenOK = True Then
            MsgBox(Result.MsgText, MsgBoxStyle.Information, "SMS Senden")
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' The dialog stays open on failure so the user can edit the text and retry.
            MsgBox(Result.MsgText, MsgBoxStyle.Exclamation, "SMS Senden")
        End If

        ' This runs on both branches; on success the form has already been closed.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

#End Region

#Region " Sonstige Events "

    Private Sub txtSMSText_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSMSText.KeyUp
        Me.ZeicheInfoSetzen()
    End Sub

    Private Function GetSMScount(
        ByVal TextLength As Integer
    ) As Integer
        ' Whole 161-character blocks plus one: 0 or 160 gives 1, 161 gives 2, and 322 gives 3.
        Return CInt(Fix(TextLength / 161)) + 1
    End Function

    Private Sub ZeicheInfoSetzen()
        Me.txtZeichen.Text = CStr(Me.txtSMSText.TextLength) + "  (" + CStr(Me.GetSMScount(CInt(Me.txtSMSText.TextLength))) + " SMS)"
    End Sub

    Private Sub btnSchließen_Click(sender As Object, e As EventArgs) Handles btnSchließen.Click
        Me.Close()
    End Sub

#End Region

End Class
