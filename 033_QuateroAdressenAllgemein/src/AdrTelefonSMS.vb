''' <summary>
''' A modal dialog for writing and sending an SMS to a phone number. The constructors store the
''' number and the optional starting text, and the Load handler copies them into the text boxes. The
''' send button passes the stored number and the typed text to AdrSMS and shows its result message.
''' On success the dialog closes with OK, and any other way of closing gives Cancel. A character and
''' SMS count updates as the text is typed.
''' </summary>
Public Class AdrTelefonSMS

#Region "Properties"
    Public Property TelefonNr() As String
    Public Property SMSText() As String
#End Region

#Region "Construktor"
    Public Sub New()
        ' The shorter constructors chain down to the full one, using empty strings for missing
        ' values.
        Me.New("")
    End Sub
    Public Sub New(ByVal nTelefonNr As String)
        Me.New(nTelefonNr, "")
    End Sub
    Public Sub New(ByVal nTelefonNr As String, ByVal nSMSText As String)

        ' This call is required by the designer.
        InitializeComponent()

        EvrovanFormAutoBackColorEnabled = False

        TelefonNr = nTelefonNr
        SMSText = nSMSText


    End Sub
#End Region

    Private Sub AdrTelefon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        txtNummer.Text = TelefonNr
        txtSMSText.Text = SMSText

        ZeicheInfoSetzen()
    End Sub

    Private Sub AdrTelefon_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Callers only ever see OK or Cancel, so closing by a button or the window frame counts as
        ' Cancel.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#Region "Public shared Funktionen"
    ''' <summary>
    ''' Formular für SMS senden öffnen
    ''' </summary>
    Public Shared Function OpenTelefonSMSForm(ByVal nTelefonNr As String) As DialogResult

        Dim DlgTypen As New AdrTelefonSMS(nTelefonNr)
        OpenTelefonSMSForm = DlgTypen.ShowDialog

    End Function

    ''' <summary>
    ''' Formular für SMS senden öffnen
    ''' </summary>
    Public Shared Function OpenTelefonSMSForm(ByVal nTelefonNr As String, ByVal nSMSText As String) As DialogResult

        Dim DlgTypen As New AdrTelefonSMS(nTelefonNr, nSMSText)
        OpenTelefonSMSForm = DlgTypen.ShowDialog

    End Function

#End Region

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub btnSenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSenden.Click


        Me.Cursor = Cursors.WaitCursor

        ' The number sent is the TelefonNr property set at construction, not the contents of
        ' txtNummer, so edits to that box are not used.
        Dim mAdrSMS As New AdrSMS(TelefonNr, Basis.Datentypen.UtilString.NZ(txtSMSText.Text))
        Dim result As AdrSMS.SMSSendResult = mAdrSMS.SendSMS

        ' On failure the form stays open so the text can be changed and sent again.
        If result.SendenOK Then
            MsgBox(result.MsgText, MsgBoxStyle.Information, "SMS Senden")
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox(result.MsgText, MsgBoxStyle.Exclamation, "SMS Senden")
        End If

        Me.Cursor = Cursors.Default


    End Sub

    Private Sub txtSMSText_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSMSText.KeyUp

        ZeicheInfoSetzen()
    End Sub

#Region "Zeichen Info"

    Private Function GetSMScount(ByVal TextLength As Integer) As Integer

        ' Fix truncates, so 0 to 160 characters give 1, 161 gives 2 and 322 gives 3.
        Return Fix(TextLength / 161) + 1
    End Function

    Private Sub ZeicheInfoSetzen()
        ' For example, 170 characters are shown as "170  (2 SMS)".
        txtZeichen.Text = Me.txtSMSText.TextLength & "  (" & Me.GetSMScount(Me.txtSMSText.TextLength) & " SMS)"
    End Sub
#End Region

    Private Sub btnSchließen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchließen.Click
        Me.Close()
    End Sub
End Class
