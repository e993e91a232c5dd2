' Shows a progress window for a long batch: Show copies title, text and record count from the
' caller's data object, then UpdateProgress adds processed records or SetProgress sets the current
' record number. Both pass through UpdateBar, which refreshes the counter, the estimated finish
' time and the bar only when the value is a multiple of the update factor. A stopwatch is paused
' while the window updates itself, so the estimate reflects the caller's work time.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Threading

Public Class VerarbeitungLaeuftFenster

    Private intProgressUpdateFaktor As Integer = 20
    Private intTotalRecords As Integer
    Private Delegate Sub UpdateProgressBarDelegate(dp As System.Windows.DependencyProperty, value As Object)
    Private updatePbDelegate As UpdateProgressBarDelegate
    Private datLastUpdate As DateTime = DateAdd(DateInterval.Second, -2, Now)
    Private dblValue As Double = 0.0
    Dim datStartZeit As New Stopwatch()


    Public Property TotalRecords() As Integer
        Get
            Return intTotalRecords
        End Get
        Set(ByVal value As Integer)
            intTotalRecords = value
            Me.Bar.Maximum = value
            If intTotalRecords > 0 Then
                ' Aims at about forty refreshes per run but never more often than every second
                ' record; for example 1000 records give a factor of 25. A total of zero or less
                ' keeps the previous factor.
                intProgressUpdateFaktor = Math.Max(2, intTotalRecords / 40)
            End If
        End Set
    End Property

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Alle Initialisierungen werden nach dem InitializeComponent()-Aufruf hinzugefügt.
    End Sub

    Public Sub UpdateProgress(ByVal AddAnzahlVerarbeitet As Integer)
        If dblValue = 0 Then
            datStartZeit.Restart()
        Else
            datStartZeit.Stop()
        End If
        dblValue = dblValue + AddAnzahlVerarbeitet
        UpdateBar()
    End Sub
    Public Sub SetProgress(ByVal RecordNr As Integer)
        If dblValue = 0 Then
            datStartZeit.Restart()
        Else
            datStartZeit.Stop()
        End If
        dblValue = RecordNr
        UpdateBar()
    End Sub

    Public Sub SetInfoText(ByVal AInfotext As String)
        Me.InfoText.Text = AInfotext
    End Sub

    Private Sub UpdateBar()
        If CInt(dblValue) Mod intProgressUpdateFaktor = 0 Then
            If updatePbDelegate Is Nothing Then updatePbDelegate = AddressOf Me.Bar.SetValue

            Me.AktDatensatzNr.Text = Format(dblValue, "0")
            If dblValue > 30 Then
                'Solange wie möglich ein noch stabilerer Wert
                Dim dblNochZuTun As Double = (datStartZeit.ElapsedMilliseconds / dblValue * (TotalRecords - dblValue)) / 1000
                ' Example: 60 records done in 30000 ms with 300 in total leave 240 records at 500
                ' ms each, so the finish time shown is 120 seconds from now.
                Me.EndeUhrzeit.Text = Format(DateAdd(DateInterval.Second, dblNochZuTun, Now), "HH:mm:ss")
            End If
            ' Invoking at Background priority, below Render, waits until pending layout and
            ' rendering have run, so the window repaints even while the caller keeps the UI thread
            ' busy.
            Me.Dispatcher.Invoke(updatePbDelegate, DispatcherPriority.Background, ProgressBar.ValueProperty, dblValue)
            datLastUpdate = Now
        End If
        datStartZeit.Start()
    End Sub

    Shared Function Show(DataClass As Datentypen.IEvrovanProgressBar) As VerarbeitungLaeuftFenster
        Dim objSelf As New VerarbeitungLaeuftFenster()
        objSelf.Title = DataClass.Title
        objSelf.InfoText.Text = DataClass.Infotext
        objSelf.TotalRecords = DataClass.TotalRecords
        objSelf.Bar.Maximum = DataClass.TotalRecords
        objSelf.Bar.Minimum = 0
        objSelf.AnzahlDatensaetze.Text = DataClass.TotalRecords
        objSelf.Visibility = Visibility.Visible

        Return objSelf
    End Function

End Class
