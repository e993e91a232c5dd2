' Wait window that shows "Datei x von y" while a caller processes a batch of files. Showing the
' form starts a BackgroundWorker that, about every 100 ms, reads AnzahlDateien and
' AnzahlDateienGesamt and writes them to the label on the UI thread through Invoke. The caller
' updates those two counters as it works and sets AnzStop to True when done. The worker then
' closes and disposes the form, and closing is refused while the worker is busy.
Imports Quatero.Basis.App

Public Class WarteFensterEinSpielen
    Private m_PollingInterval As Integer = 1000
    Public Sub New()
        InitializeComponent()
        ' Required by the CancelAsync call after the loop, which throws without it.
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
    End Sub

    '------------------------------------------------------------------------------
    Public Property AnzStop As Boolean = False

    '------------------------------------------------------------------------------
    Public Property AnzahlDateien As Integer

    '------------------------------------------------------------------------------
    Public Property AnzahlDateienGesamt As Integer

    '------------------------------------------------------------------------------
    Private Delegate Sub del_FormClose()
    Private Sub FormClose()
        Me.Close()
        Me.Dispose()
    End Sub

    '------------------------------------------------------------------------------
    Private Delegate Sub del_lblAnzahlSetzen(ByVal AnzDateien As Integer,
                                                ByVal AnzDateienGesamt As Integer)
    ''' <summary>
    ''' Runs on the UI thread only; with 3 and 10 the label reads "Datei 3 von 10".
    ''' </summary>
    Private Sub lblAnzahlSetzen(ByVal AnzahlDateien As Integer, ByVal AnzDateienGesamt As Integer)
        lblAnzahl.Text = "Datei " & AnzahlDateien.ToString & " von " & AnzDateienGesamt.ToString
    End Sub

    '------------------------------------------------------------------------------
    Private Sub AnzahlAnzeigen()
        ' Reads both counters on the worker thread and passes their current values to the UI
        ' thread; Invoke blocks until the label is set.
        lblAnzahl.Invoke(New del_lblAnzahlSetzen(AddressOf lblAnzahlSetzen),
                       Me.AnzahlDateien, Me.AnzahlDateienGesamt)
    End Sub

    '------------------------------------------------------------------------------
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object,
                                         ByVal e As System.ComponentModel.DoWorkEventArgs) _
                                         Handles BackgroundWorker1.DoWork
        Try
            Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)

            ' Loops until the caller sets AnzStop to True, so a caller that never sets it keeps
            ' the window open.
            While (AnzStop = False)
                Me.AnzahlAnzeigen()
                'warum klappt das Erhöhen der Progressbar nicht? 
                ' habe mal den Aufruf von DoEvents integriert. Dann klappt es . vielleicht CPU-Überlastung?? 
                Application.DoEvents()
                ' Sets the refresh rate at roughly ten updates per second.
                Threading.Thread.Sleep(100) 'sonst kann man den Form nicht schließen
            End While
            worker.CancelAsync()
            worker.Dispose()
            ' Closing has to go through Invoke because the form belongs to the UI thread.
            Me.Invoke(New del_FormClose(AddressOf FormClose))

        Catch ex As Exception
            ' Any error stops polling without closing the window.
            MsgBox(ex.ToString)
            If IsDebug() Then Stop
        End Try
    End Sub

    '------------------------------------------------------------------------------
    Private Sub Init()
        ' Prevents a second start, which would throw while the worker is already running.
        If Not BackgroundWorker1.IsBusy Then
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    '------------------------------------------------------------------------------
    Private Sub WarteFenster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Refuses to close while the worker is busy.
        If Not (BackgroundWorker1 Is Nothing) AndAlso BackgroundWorker1.IsBusy Then
            e.Cancel = True
        Else
        End If
    End Sub

    '------------------------------------------------------------------------------
    Private Sub WarteFenster_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Starts the worker only after the handle exists, which Invoke needs.
        Init()
    End Sub
End Class
