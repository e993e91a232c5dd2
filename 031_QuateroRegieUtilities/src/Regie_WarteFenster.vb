' Shows a wait window with a count label and a progress bar while other code does work. Callers
' set AnzahlVorgänge and AktuellerVorgang, and may call AnzeigeSetzen to refresh the display. When
' the window is shown, it starts a BackgroundWorker that refreshes the display about every 50 ms
' until AnzStop becomes True, then closes the window. Every UI update goes through Invoke, so it
' runs on the form's thread.
Imports System.ComponentModel
Imports System.Threading
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen

Public Class Regie_WarteFenster

    Dim m_PollingInterval As Integer = 1000

    ''' <summary>
    ''' Polled by the worker loop. StopSetzen sets it True, which ends the loop.
    ''' </summary>
    Public Property AnzStop As Boolean = False
    Public Property AnzahlVorgänge As Int32

    Public Property AktuellerVorgang As Int32


    Public Sub StopSetzen()
        AnzStop = True
    End Sub
    Private Delegate Sub del_FormClose()

    Public Sub FormClose()
        Me.Close()
        Me.Dispose()
    End Sub
    Private Delegate Sub del_lblAnzahlSetzen(AktuellerVogang As Int32, GesamtVorgänge As Int32)

    ''' <summary>
    ''' Runs on the UI thread. With 3 of 12, the label reads "3  von 12 Aufträge" and the bar gets 3
    ''' * 100 / 12 = 25.
    ''' </summary>
    Private Sub lblAnzahlSetzen(AktuellerVogang As Int32, GesamtVorgänge As Int32)

        Me.lblWarten.Refresh()
        Me.lblAnzahl.Text = AktuellerVogang.ToString + "  von " + GesamtVorgänge.ToString + " Aufträge"
        Me.lblAnzahl.Refresh()
        Debug.Print("Anzahl:" + lblAnzahl.Text)

        If Not UtilInt.NumLeer(AktuellerVogang) AndAlso Not UtilInt.NumLeer(GesamtVorgänge) Then
            ' Only a percentage in the range (0, 100] is written, so the bar never gets a value
            ' outside its 0 to 100 range.
            If (AktuellerVogang * 100 / GesamtVorgänge) > 0 AndAlso (AktuellerVogang * 100 / GesamtVorgänge) <= 100 Then
                Me.ProgressBar1.Value = CInt(AktuellerVogang * 100 / GesamtVorgänge)
            End If
        End If
    End Sub

    Private Sub LängeAnzeigen()
        Me.lblAnzahl.Invoke(New del_lblAnzahlSetzen(AddressOf lblAnzahlSetzen), AktuellerVorgang, AnzahlVorgänge)

    End Sub


    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Try

            'Zugriff auf den BackgroundWorker des aufrufenden Threads
            Dim Worker As BackgroundWorker = CType(sender, BackgroundWorker)


            ' Each pass redraws the current counts, then sleeps 50 ms.
            Do Until AnzStop

                LängeAnzeigen()
                Application.DoEvents()
                Thread.Sleep(50)
            Loop
            Worker.CancelAsync()
            Worker.Dispose()
            ' DoWork runs off the UI thread, so the form is closed through Invoke.
            Me.Invoke(New del_FormClose(AddressOf Me.FormClose))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Init()

        ' The IsBusy guard prevents a second RunWorkerAsync call, which would throw while the
        ' worker is running.
        If Not BackgroundWorker1.IsBusy Then
            BackgroundWorker1.RunWorkerAsync()
        End If

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ProgressBar1.Value = 1
        lblAnzahl.Visible = True
        lblWarten.Visible = True
    End Sub

    Public Sub New()

        ' Der Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        BackgroundWorker1.WorkerSupportsCancellation = True

    End Sub


    Private Sub WarteFenster_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled while the worker still runs.
        If Not BackgroundWorker1 Is Nothing AndAlso BackgroundWorker1.IsBusy Then
            e.Cancel = True
        Else
        End If
    End Sub

    Private Sub WarteFenster_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.lblAnzahl.Invoke(New del_lblAnzahlSetzen(AddressOf lblAnzahlSetzen), AktuellerVorgang, AnzahlVorgänge)
        Me.Init()
    End Sub

    Public Sub AnzeigeSetzen()
        Me.lblAnzahl.Invoke(New del_lblAnzahlSetzen(AddressOf lblAnzahlSetzen), AktuellerVorgang, AnzahlVorgänge)

    End Sub

End Class
