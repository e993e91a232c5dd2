' Starts or reaches a separate order-intake process through a service client and forwards requests
' to it. OpenAuftragsannahmeMain checks whether the server answers and, if not, launches the
' executable with company, user, client, module and database arguments, but only under the Access
' host or interop test mode. It then opens a connection, passes the current process id and shows
' the main window. AdrNummerEinfuegen and SetGeparktinAuswahlByID call it first, then open a fresh
' connection to send their value. Each call builds its own client, so no connection is shared
' between calls.
Imports System.ComponentModel
Imports Quatero.Basis.WPF.EvrovanWCFCommunication
Imports Quatero.Adressen.Allgemein

Public Class InteropStart
    Inherits System.ComponentModel.Component

    Private components As System.ComponentModel.IContainer

    Public objAuftragsannahme As MainWindow

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New runs the parameterless constructor first, so the designer container exists
        ' before this component registers with the supplied container.
        MyClass.New()

        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes sure the base Dispose runs even when disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub


    Private _Aufrufe As Action

    ''' <summary>
    ''' This constructor skips InitializeComponent, so components stays Nothing and Dispose simply
    ''' passes over it.
    ''' </summary>
    Public Sub New(ByVal cB As Action)
        _Aufrufe = cB


    End Sub


    Private Function GetAuftragsannahmeClient() As Client(Of IAuftragsannahmeService)
        ' Every call creates a new client on the same endpoint name, and each caller closes its
        ' own connection.
        Dim AuftragsannahmeCLient = New Client(Of IAuftragsannahmeService)("AuftragsannahmeMainService")
        Return AuftragsannahmeCLient
    End Function

    Public Sub OpenAuftragsannahmeMain()
        Try


            Dim AuftragsannahmeCLient = GetAuftragsannahmeClient()

            Dim AuftragsannahmeService As IAuftragsannahmeService


            ' The executable is started only when no running server answers.
            If Not AuftragsannahmeCLient.CheckServerAvailable Then


                If Basis.App.AccessApplication IsNot Nothing OrElse Basis.App.ProgrammModus.ProgrammModulModus = Basis.ProgrammModulModusTyp.wIpcInteropTest Then
                    Dim pi As New ProcessStartInfo

                    pi.FileName = Basis.Datentypen.UtilString.BackslashAnhängen(Basis.App.ProgPfad.AnwendungsPfad) & "DLLs\Quatero.Auftragsannahme.exe"

                    If IO.File.Exists(pi.FileName) = False Then
                        ' When the executable is not under the application path, the fixed install
                        ' folder is tried instead.
                        pi.FileName = "C:\quatero.net\DLLs\Quatero.Auftragsannahme.exe"
                    End If

                    pi.Arguments = "/firma=" & Basis.Registry.RegistryStr.RegistryFirma & " /CurrentUserID=" & Basis.ZugriffRecht.GetCurrentUserID & _
                            " /CurrentMandant=" & Basis.ZugriffRecht.GetCurrentMandant & _
                            " /Modul=" & CStr(Basis.App.ProgrammModus.ProgrammModulModus) &
                            " /DBName=""" & Basis.App.ProgPfad.AnwendungsPfad_MitDateiName & """"

                    Process.Start(pi)
                Else
                    MsgBox("Diese Funktion der Auftragsannahme können Sie nur in Verbindung mit der Quatero Access oder Einsatzplaner " _
                           & "Version verwenden!")
                    Return
                End If
            End If
            ' The connection is opened right after Process.Start, with no wait in this method.
            AuftragsannahmeService = AuftragsannahmeCLient.OpenConnection

            ' If no service comes back, nothing is shown and no error is raised.
            If AuftragsannahmeService IsNot Nothing Then
                AuftragsannahmeService.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)
                AuftragsannahmeService.OpenAuftragsannahmeMain()
                AuftragsannahmeCLient.CloseConnection()
            End If
        Catch ex As Exception
            ' Every exception ends in a message box with its stack trace and is not rethrown, so
            ' the caller carries on.
            MsgBox(ex.Message & "; " & ex.StackTrace)
        End Try
    End Sub

    'Adresse aufrufen
    Public Sub AdrNummerEinfuegen(ByVal AdrNr As Integer)

        OpenAuftragsannahmeMain()
        ' A second client is needed because OpenAuftragsannahmeMain already closed its own
        ' connection.
        Dim AuftragsannahmeClient = GetAuftragsannahmeClient()

        Dim AuftragService = AuftragsannahmeClient.OpenConnection
        AuftragService.AdrNummerEinfuegen(AdrNr)
        AuftragsannahmeClient.CloseConnection()


    End Sub

    'Diese Funktion sorgt für das Auswählen eines geparkten Auftrags
    Public Sub SetGeparktinAuswahlByID(ID As Integer)

        OpenAuftragsannahmeMain()
        Dim AuftragsannahmeClient = GetAuftragsannahmeClient()

        Dim AuftragService = AuftragsannahmeClient.OpenConnection
        AuftragService.SetGeparktinAuswahlByID(ID)
        AuftragsannahmeClient.CloseConnection()


    End Sub


    Private Sub AdresseAufrufen()
        ' Does nothing when the object was built without a callback.
        If _Aufrufe IsNot Nothing Then
            _Aufrufe.Invoke()
        End If
    End Sub


    ''' <summary>
    ''' CreateFormulartyp für Auftragsannahme, so dass die Access Anwendung weiß, was die Auftragsannahme bei OLE anzunehmen hat
    ''' </summary>
    Public Function Auftragsannahme_CreateFormulartyp() As Boolean
        Dim aaprovider = New aaDruckenProvider
        ' The result is returned to the caller unchanged.
        Dim Rueckgabe1 As Boolean = aaprovider.CreateFormulartyp_Auftragsannahme(Nothing)

        Return Rueckgabe1

    End Function


End Class
