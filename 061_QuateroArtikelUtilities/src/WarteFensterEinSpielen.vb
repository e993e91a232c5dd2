' Shows the progress of a long-running import in a wait window while other code does the work and
' reports through the public properties. A BackgroundWorker polls those properties and uses Invoke
' to push the file count into the label and new status messages into the log box on the UI thread.
' Once the caller sets AnzStop, the worker shows the last state, saves the log as a text file when
' logging is enabled and asks the form to close.
Imports System.Threading
Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO.FileSystem

Imports Quatero.Basis.App
Imports Quatero.Basis.IxmeTo.UtilSystem
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datenbank.DBTools
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Controls


Public Class WarteFensterEinSpielen
    Inherits EvrovanForm

#Region "Private Deklarationen"

    'Label kann nicht von anderem Thread angesprochen werden, also muss ein Delegate herhalten...
    Private Delegate Sub del_lblAnzahlSetzen(ByVal AnzDateien As Integer, ByVal AnzDateienGesamt As Integer)
    Private Delegate Sub del_ProtokollSpeichern()
    Private Delegate Sub del_FormClose()
    Private Delegate Sub del_ProtokollSchreiben(ByVal NeueMeldung As String)
    Private m_PollingInterval As Integer = 1000
    Private m_MerkeLetzterStatus As String

#End Region

#Region "Properties"

    ''' <summary>
    ''' Set from the caller's thread and read by the worker. Setting it to True ends the polling
    ''' loop.
    ''' </summary>
    Public Property AnzStop As Boolean = False
    Public Property AnzahlDateien As Integer
    Public Property AnzahlDateienGesamt As Integer
    Public Property StatusMeldung As String

#End Region

#Region "Routinen Protokoll"

    ''' <summary>
    ''' Writes the whole log text box to a new file under the data path's DNProtokolle folder,
    ''' creating the folder if needed. Any error appears in a message box instead of being thrown.
    ''' </summary>
    Private Sub ProtokollSpeichern()
        Try
            If globalVorgaben.Data_MitProtokoll Then
                Dim ProtFolder As String = ProgPfad.DatenPfad + "DNProtokolle\"
                If Not (DirectoryExists(ProtFolder)) Then
                    CreateDirectory(ProtFolder)
                End If

                ' The file name comes from the current time in general date format, with colons
                ' turned into underscores because Windows file names cannot contain them.
                ProtFolder += "Vorgang_" + UtilString.NZ(FormatDateTime(Now, DateFormat.GeneralDate)).Replace(":", "_") + ".txt"

                ' TextDatei erzeugen und öffnen:
                Dim fileNr As Integer = FreeFile()
                ' A file of the same name is deleted first, so the log is written fresh rather
                ' than appended.
                If FileExist(ProtFolder) Then
                    Kill(ProtFolder)
                End If
                FileOpen(fileNr, ProtFolder, OpenMode.Output)

                ' Daten in die Protokolldatei schreiben...
                Print(fileNr, tbxProtokoll.Text)
                ' Datei schließen...
                FileClose(fileNr)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub FormClose()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub lblAnzahlSetzen(ByVal AnzahlDateien As Integer, ByVal AnzDateienGesamt As Integer)
        ' With 3 of 10, for example, the label reads "Datei 3 von 10". When NumLeer reports the
        ' count as empty, the label shows the closing EK calculation text instead.
        If Not (NumLeer(AnzahlDateien)) Then
            lblAnzahl.Text = "Datei " + AnzahlDateien.ToString() + " von " + AnzDateienGesamt.ToString()
        Else
            lblAnzahl.Text = "Abschlussarbeiten: EK-Berechnung wird durchgeführt"
        End If
    End Sub

    Private Sub ProtokollSchreiben(ByVal NeueMeldung As String)
        ' A message is appended only when it is not empty and differs from the remembered one, so
        ' polling every 100 ms does not log the same status again. The remembered value is read
        ' from StatusMeldung, which every caller here passes.
        If m_MerkeLetzterStatus <> NeueMeldung Then
            If Not IsStringLeer(NeueMeldung) Then
                m_MerkeLetzterStatus = StatusMeldung
                tbxProtokoll.Text += NeueMeldung + ControlChars.NewLine
                Me.Refresh()
            End If
        End If
    End Sub

    Private Sub AnzahlAnzeigen()
        ' Invoke blocks the worker until the UI thread has applied the update.
        lblAnzahl.Invoke(New del_lblAnzahlSetzen(AddressOf lblAnzahlSetzen), _
                         AnzahlDateien, _
                         AnzahlDateienGesamt)

        ' Protokoll fortschreiben...
        tbxProtokoll.Invoke(New del_ProtokollSchreiben(AddressOf ProtokollSchreiben), _
                            StatusMeldung)

    End Sub

    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) _
        Handles BackgroundWorker1.DoWork

        Try
            Dim oBW As BackgroundWorker = CType(sender, BackgroundWorker)

            ' Refreshes about ten times a second until AnzStop becomes True.
            While AnzStop = False
                AnzahlAnzeigen()
                Application.DoEvents()
                Thread.Sleep(100)
            End While

            ' letzte Warteschleife, um die kleinen Reste noch anzuzeigen...
            AnzahlAnzeigen()

            oBW.CancelAsync()
            oBW.Dispose()

            ' Protokoll abspeichern
            tbxProtokoll.Invoke(New del_ProtokollSpeichern(AddressOf ProtokollSpeichern))

            ' Form schließen...
            Me.Invoke(New del_FormClose(AddressOf FormClose))

        Catch ex As Exception
            MsgBox(ex.ToString())
            If IsDebug() Then Stop
        End Try

    End Sub

#End Region

#Region "Initialisierungen für Threading"

    ''' <summary>
    ''' The IsBusy check keeps a worker that is already running from being started a second time.
    ''' </summary>
    Private Sub Init()
        If Not BackgroundWorker1.IsBusy Then
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

#End Region

#Region "Form-Routinen"

    Public Sub New()
        Me.InitializeComponent()
        StatusMeldung = "Einspielen gestartet - " + FormatDateTime(Now, DateFormat.GeneralDate)
        m_MerkeLetzterStatus = ""
        ' CancelAsync in DoWork raises an InvalidOperationException unless cancellation support is
        ' switched on here.
        BackgroundWorker1.WorkerSupportsCancellation = True
    End Sub

    ''' <summary>
    ''' Closing is refused while the worker is busy, so the window cannot be closed during the
    ''' import.
    ''' </summary>
    Private Sub WarteFenster_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not BackgroundWorker1 Is Nothing Then
            If BackgroundWorker1.IsBusy Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The start message is logged before the worker begins polling.
    ''' </summary>
    Private Sub WarteFenster_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        tbxProtokoll.Invoke(New del_ProtokollSchreiben(AddressOf ProtokollSchreiben), _
                    StatusMeldung)
        Init()
    End Sub

#End Region

    ''' <summary>
    ''' Lets the caller log the current StatusMeldung at once, from any thread, without waiting for
    ''' the next poll.
    ''' </summary>
    Public Sub ProtokollSetzen()
        tbxProtokoll.Invoke(New del_ProtokollSchreiben(AddressOf ProtokollSchreiben), _
                            StatusMeldung)
    End Sub

End Class
