' Starts the external eTel program for a customer number. The program path comes from the registry
' setting AdreTelPfad, or from eTel's default folder under Program Files when the setting is
' unset. The path is read once into eTelProgrammPfad when the provider is built. CheckeTelPfad
' gates each launch and, if the file is missing, offers the AdreTelPfadEingabe dialog to store a
' new path.
Imports Quatero.Basis.Datentypen
Public Class AdreTelProvider

    Public Const ETEL_ICON_KEY As String = "eTel"
    Private Const PROGRAM_PATH_ETEL As String = "pikari software\eTeL4\eTeLv2.exe"
    Private Const PARAMETER_EVROVAN_FLAG As String = "evrovan"

    ''' <summary>
    ''' This is a snapshot: a path saved later through the dialog does not reach this instance.
    ''' </summary>
    Public Sub New()
        eTelProgrammPfad = Vorgabe_eTelPfad
    End Sub

    ''' <summary>
    ''' Even when the user chooses to configure, this returns False, so the current call is dropped
    ''' and has to be repeated.
    ''' </summary>
    Private Function CheckeTelPfad() As Boolean
        If Not IO.File.Exists(eTelProgrammPfad) Then
            If Basis.Forms.EvrovanMsgBox.Show("eTel Software Pfad nicht konfiguriert." & vbNewLine _
                                & "Aufruf wurde abgebrochen.", Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNoCustum, "Konfigurieren", "Abbrechen", "eTel Notiz anlegen") = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then

                eTelPfadKonfigurieren()
            End If

            Return False
        End If

        Return True
    End Function

    Public Function eTelAufrufen(ByVal EvrovanKdNr As Integer) As Boolean
        If CheckeTelPfad() Then
            ' The arguments are the flag and the customer number, e.g. 4711 gives "evrovan 4711".
            Dim Parameter As String = PARAMETER_EVROVAN_FLAG + " " & EvrovanKdNr

            ' A start failure is shown to the user with the path, the arguments and the message
            ' instead of being thrown.
            Try
                Process.Start(eTelProgrammPfad, Parameter)
            Catch ex As Exception
                MsgBox("Fehler beim eTel Aufruf." & vbNewLine _
                       & "eTel Programm Pfad: " & eTelProgrammPfad & vbNewLine _
                       & "Parameter: " & Parameter & vbNewLine _
                       & "Meldung: " & ex.Message, MsgBoxStyle.Exclamation, "eTel Notiz anlegen")
            End Try
        Else
            Return False
        End If
    End Function

    Public Sub eTelPfadKonfigurieren()
        Dim AdreTelPfadEingabeForm As New AdreTelPfadEingabe
        AdreTelPfadEingabeForm.ShowDialog()
    End Sub

    Private Property eTelProgrammPfad() As String

    Public Shared Property Vorgabe_eTelPfad() As String
        Get
            ' The Program Files folder joined with the relative eTel path is only the fallback
            ' that GetSetting returns when AdreTelPfad is not stored.
            Dim nPfad As String = UtilString.MakeDirNameWithBackSlash(System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)) & PROGRAM_PATH_ETEL

            nPfad = Basis.Registry.RegistryStr.GetSetting(Basis.Registry.RegistrySection.AdresseAllgemein, "AdreTelPfad", nPfad)

            Return nPfad
        End Get
        Set(value As String)
            Basis.Registry.RegistryStr.SaveSetting(Basis.Registry.RegistrySection.AdresseAllgemein, "AdreTelPfad", value)
        End Set
    End Property
End Class
