' Modal dialog for calling an address's phone number. The number passed to the constructor appears
' in the text box on load, and the user can edit it before dialing, sending an SMS or opening the
' phone defaults. Dialing and SMS read the current text box, not the stored property. The dialog
' returns OK only after a successful dial request or an SMS dialog that returned OK, and every
' other close is turned into Cancel.
Imports Quatero.Basis.Forms
Imports System.Windows.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls

Public Class AdrTelefon
    Inherits EvrovanForm

    ''' <summary>
    ''' Asks the Windows telephony service to place the call; the result counts as an error only
    ''' when it is negative.
    ''' </summary>
    Public Declare Function tapiRequestMakeCall Lib "tapi32.dll" (ByVal stNumber As String, ByVal stDummy1 As String, ByVal stDummy2 As String, ByVal stDummy3 As String) As Long

#Region "Properties"
    Property TelefonNr As String
#End Region

#Region "Constructors"
    Public Sub New()
        Me.New("")
    End Sub

    Public Sub New(nTelefonNr As String)
        InitializeComponent()

        Me.TelefonNr = nTelefonNr
    End Sub
#End Region

#Region "Form-Funktionen und Events"
    Private Sub AdrTelefon_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtNummer.Text = Me.TelefonNr
    End Sub

    Private Sub AdrTelefon_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Public Shared Function OpenTelefonForm(ByVal nTelNummer As String) As DialogResult
        Dim frmTelefon As AdrTelefon
        frmTelefon = New AdrTelefon(nTelNummer)
        ' ShowDialog blocks until the form closes, so the caller gets the final result set by the
        ' buttons or by FormClosed.
        OpenTelefonForm = frmTelefon.ShowDialog
    End Function
#End Region

#Region "Button-Click-Events"

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub btnTelefon_Click(sender As Object, e As EventArgs) Handles btnTelefon.Click
        Dim stTelNummer As String
        Dim stDummy1 As String = ""
        Dim stDummy2 As String = ""
        Dim stDummy3 As String = ""
        Dim myResult As Long
        Dim stVorwahl As String

        TelefonNr = txtNummer.Text

        'Telefon wählen
        stVorwahl = VorgabeStr.GetVorgabewert("TAPI_Vorwahl", "")
        ' The configured prefix, which defaults to an empty value when unset, is put in front of
        ' the number as normalized by AdrSMS.
        stTelNummer = stVorwahl & AdrSMS.PrepareTelefonNr(TelefonNr)
        myResult = tapiRequestMakeCall(stTelNummer, stDummy1, stDummy2, stDummy3)

        'Auswerten
        If myResult < 0 Then
            Dim stMsg As String
            stMsg = "Fehler beim wählen der Nummer " & stTelNummer
            MsgBox(stMsg, MsgBoxStyle.Exclamation, "Telefon-Nummer wählen")
            ' On failure the dialog stays open so the user can correct the number and try again.
            Exit Sub
        End If

        ' Setting DialogResult on a modally shown form closes it.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click
        Dim myResult As DialogResult

        myResult = AdrTelefonSMS.OpenTelefonSMSForm(txtNummer.Text)
        If myResult = DialogResult.OK Then
            Me.DialogResult = myResult
            Me.Close()
        End If
    End Sub

    Private Sub btnOptionen_Click(sender As Object, e As EventArgs) Handles btnOptionen.Click
        VorgabeApp.IgnoreZugriffRecht = True
        VorgabeApp.OpenVorgabewerte("Adressen", "Telefon", True, Nothing, Nothing)
    End Sub
#End Region

End Class
