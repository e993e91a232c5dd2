' Shows a phone number in an editable modal dialog and either dials it or hands it to an SMS
' dialog. Dialing prepends the stored TAPI_Vorwahl prefix to the number normalized by
' AdrSMS.PrepareTelefonNr. The TelefonWählFunktion setting picks a command line, a Shell call or
' TAPI. Closing without OK always reports Cancel to the caller.
Imports System.Web
Imports Quatero.Basis.Vorgaben

Public Class AdrTelefon

    ''' <summary>
    ''' btnTelefon_Click passes the number as the first argument and empty strings for the other
    ''' three.
    ''' </summary>
    Public Declare Function tapiRequestMakeCall Lib "tapi32.dll" (
            ByVal stNumber As String,
            ByVal stDummy1 As String,
            ByVal stDummy2 As String,
            ByVal stDummy3 As String) As Long

    Public Property TelefonNr As String

    Public Sub New()
        Me.New("")
    End Sub

    Public Sub New(ByVal nTelefonNr As String)
        InitializeComponent()
        TelefonNr = nTelefonNr
    End Sub


    Private Sub AdrTelefon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The text box is the editable copy; both buttons read it back rather than the property.
        txtNummer.Text = TelefonNr
    End Sub

    Private Sub AdrTelefon_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Normalizes every non-OK close, such as the window button or Abbrechen, so
        ' OpenTelefonForm returns only OK or Cancel.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Public Shared Function OpenTelefonForm(ByVal nTelNummer As String) As Windows.Forms.DialogResult
        Dim form As New AdrTelefon(nTelNummer)
        Return form.ShowDialog()
    End Function

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub btnTelefon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelefon.Click
        TelefonNr = txtNummer.Text
        Dim defVorwahl As String = VorgabeStr.GetVorgabewert("TAPI_Vorwahl", "")
        ' Example: prefix "0" plus a prepared "301234" gives "0301234".
        Dim nummer = defVorwahl + AdrSMS.PrepareTelefonNr(TelefonNr)
        ' 1 runs a command line through Process.Start and 2 runs a Shell command minimized. Any
        ' other value, including unset, falls back to TAPI.
        Dim function1 = VorgabeInt.GetVorgabewert("TelefonWählFunktion")
        If function1 = 1 OrElse function1 = 2 Then
            Try
                If function1 = 1 Then
                    Dim tapiCmd = VorgabeStr.GetVorgabewert("TelefonCommandLineBefehl", "")
                    ' The template must contain [Tel-Nummer], or the number is never inserted.
                    tapiCmd = tapiCmd.Replace("[Tel-Nummer]", nummer)
                    System.Diagnostics.Process.Start(tapiCmd)
                Else
                    Dim tapiCmd = VorgabeStr.GetVorgabewert("TelefonShellBefehl", "")
                    tapiCmd = tapiCmd.Replace("[Tel-Nummer]", nummer)
                    Shell(tapiCmd, AppWinStyle.MinimizedFocus)
                End If
            Catch ex As Exception
                MsgBox("Beim Aufruf der Telefon-Wählfunktion ist ein Fehler aufgetreten." + vbNewLine +
                       "Überprüfen Sie die Telefon Einstellungen 'Adressen>Telefon>Telefon Wählfunktion'." + vbNewLine + vbNewLine +
                       "Details: " + ex.Message, MsgBoxStyle.Exclamation, "Telefon-Nummer wählen")
            End Try
            ' This is set after the Try, so it applies whether or not the call threw. Setting it
            ' closes the modal dialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Dim stDummy1 As String = ""
            Dim stDummy2 As String = ""
            Dim stDummy3 As String = ""
            Dim lngRC As Long
            lngRC = tapiRequestMakeCall(nummer, stDummy1, stDummy2, stDummy3)
            ' A negative return keeps the dialog open for another attempt.
            If lngRC < 0 Then
                Dim fehler = "Fehler " & lngRC & " beim wählen der Nummer " & nummer
                MsgBox(fehler, MsgBoxStyle.Exclamation, "Telefon-Nummer wählen")
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    Private Sub btnSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMS.Click
        Dim uebergabe = AdrTelefonSMS.OpenTelefonSMSForm(txtNummer.Text)
        ' Only an OK from the SMS dialog closes this one.
        If uebergabe = Windows.Forms.DialogResult.OK Then
            Me.DialogResult = uebergabe
            Me.Close()
        End If
    End Sub

    Private Sub btnOptionen_Click(sender As System.Object, e As System.EventArgs) Handles btnOptionen.Click
        VorgabeApp.OpenVorgabewerte("Adressen", "Telefon", True, Nothing, Nothing)
    End Sub

End Class
