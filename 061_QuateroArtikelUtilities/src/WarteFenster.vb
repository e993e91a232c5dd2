' Waiting window of Quatero.Artikel.Utilities (used by 087's Artikel_WebService), taken over from
' 004_QuateroArtikel, whose copy nothing there uses.
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen

''' <summary>
''' Shown starts the worker, which polls the size of the file being written and marshals the display
''' update onto the UI thread, until StopSetzen sets AnzStop and the worker closes the window
''' through Invoke.
''' </summary>
Public Class WarteFenster
    Private m_PollingInterval As Integer = 1000
    Public Sub New()
        InitializeComponent()
        ' CancelAsync in DoWork throws InvalidOperationException unless the worker supports
        ' cancellation.
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
    End Sub

    '------------------------------------------------------------------------------
    Public Property AnzStop As Boolean = False

    ''' <summary>Ends the waiting; called through Invoke by the download when it is done.</summary>
    Public Sub StopSetzen()
        ' Only a flag, read by the DoWork loop on each pass, so the window closes within about one
        ' 100 ms pause after this call.
        AnzStop = True
    End Sub

    '------------------------------------------------------------------------------
    Public Property DateiName As String

    '------------------------------------------------------------------------------
    Public Property DateiGrösse As Long
        Get
            Return m_DateiGrösse
        End Get
        Set(value As Long)
            ' Stored in thousands of bytes, rounded to a whole number: 1,234,567 gives 1235. The
            ' getter returns this divided value, the same unit in which LängeAnzeigen measures the
            ' file.
            m_DateiGrösse = value / 1000
        End Set
    End Property
    Private m_DateiGrösse As Long

    '------------------------------------------------------------------------------
    Private Delegate Sub del_FormClose()
    ''' <summary>
    ''' Runs on the UI thread through Invoke, because the form is closed from the worker thread.
    ''' </summary>
    Private Sub FormClose()
        Me.Close()
        Me.Dispose()
    End Sub

    '------------------------------------------------------------------------------
    Private Delegate Sub del_lblGroesseSetzen(ByVal ByteGeladen As Long, ByVal OrgDateiGroesse As Long)
    Private Sub lblGroesseSetzen(ByVal ByteGeladen As Long, ByVal OrgDateiGroesse As Long)
        lblGroesse.Text = ByteGeladen.ToString & " kb von " & OrgDateiGroesse.ToString & " kb"
        If Not UtilInt.NumLeer(ByteGeladen) AndAlso Not UtilInt.NumLeer(DateiGrösse) Then
            ' Both values are in kb, so 500 of 2000 gives 25. Only results above 0 and up to 100
            ' are written, so a file growing past the given size never sets a value outside the
            ' bar's range of 0 to 100.
            If (ByteGeladen * 100 / DateiGrösse) > 0 AndAlso (ByteGeladen * 100 / DateiGrösse) <= 100 Then
                ProgressBar1.Value = (ByteGeladen * 100 / DateiGrösse)
            End If
        End If
    End Sub

    '------------------------------------------------------------------------------
    Private Sub LängeAnzeigen()
        Dim aktuelleLängeKB As Long = 0
        ' A file that does not exist yet shows as 0 kb.
        If IO.File.Exists(DateiName) Then
            aktuelleLängeKB = FileLen(DateiName) / 1000
        End If
        ' Called from the worker thread, so the label and the bar are updated on the UI thread
        ' through Invoke.
        lblGroesse.Invoke(New del_lblGroesseSetzen(AddressOf lblGroesseSetzen), aktuelleLängeKB, Me.DateiGrösse)
    End Sub

    '------------------------------------------------------------------------------
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object,
                                         ByVal e As System.ComponentModel.DoWorkEventArgs) _
                                         Handles BackgroundWorker1.DoWork
        Try
            Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)

            While (AnzStop = False)
                Me.LängeAnzeigen()
                'warum klappt das Erhöhen der Progressbar nicht? 
                ' habe mal den Aufruf von DoEvents integriert. Dann klappt es . vielleicht CPU-Überlastung?? 
                Application.DoEvents()
                Threading.Thread.Sleep(100) 'sonst kann man den Form nicht schließen
            End While
            worker.CancelAsync()
            worker.Dispose()
            ' The form is closed on the UI thread; the worker cannot close it directly.
            Me.Invoke(New del_FormClose(AddressOf FormClose))

        Catch ex As Exception
            MsgBox(ex.ToString)
            If IsDebug() Then Stop
        End Try
    End Sub

    '------------------------------------------------------------------------------
    Private Sub Init()
        ' Starting a worker that is already running throws, so a second Init does not start a
        ' second one.
        If Not BackgroundWorker1.IsBusy Then
            BackgroundWorker1.RunWorkerAsync()
        End If
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ' Starts above zero, so the bar shows progress before the first poll.
        ProgressBar1.Value = 1
    End Sub

    '------------------------------------------------------------------------------
    Private Sub WarteFenster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While the worker is running, a request to close the window is refused, so it stays open
        ' until the download calls StopSetzen.
        If Not (BackgroundWorker1 Is Nothing) AndAlso BackgroundWorker1.IsBusy Then
            e.Cancel = True
        Else
        End If
    End Sub

    '------------------------------------------------------------------------------
    Private Sub WarteFenster_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Started on Shown rather than Load, so the window handle exists before the worker's first
        ' Invoke needs it.
        Init()
    End Sub
End Class
