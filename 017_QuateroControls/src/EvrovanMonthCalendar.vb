Imports System.Windows.Forms

' declare delegate
Public Delegate Sub EvrovanMonthCalendar_DateChanged(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DateRangeEventArgs)

' declare delegate
Public Delegate Sub EvrovanMonthCalendar_DateSelected(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DateRangeEventArgs)

''' <summary>
''' MonthCalendar-Erweiterung - Übergabe weitere Eigenschaften
''' </summary>
Public Class EvrovanMonthCalendar
    Inherits MonthCalendar
    ''' <summary>
    ''' True only while the handler is queueing the call, and reset in Finally.
    ''' </summary>
    Private DateChangedCalled As Boolean
    Private MethodeCalled As Boolean

    Public Sub New()
        MyBase.New()
    End Sub

    Private Sub EvrovanMonthCalendar_DateChanged(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.DateRangeEventArgs) _
                                       Handles MyBase.DateChanged
        If DateChangedCalled = False And Me.m_DateChangedCallback IsNot Nothing Then
            ' this prevends crashing, when the callback is beeing invoked before the previous callback finished.  
            ' its not thread-safe though (flag may be changed between 'if' and callback.
            ' worst case scenario (depends on userland), the callback doesn't get called (only "fires" once).
            ' for threadsafety, use a lock.  
            ' note that the threading model seems to be STA and this seems to be called in the main thread, so the flag is not a actually needed

            ' prereq
            DateChangedCalled = True
            ' Cleared on every event so that the next queued Methode runs the callback.
            MethodeCalled = False

            ' BeginInvoke queues Methode on the control's thread and returns at once. If it throws
            ' InvalidOperationException, this event's callback is silently dropped.
            Try
                ' this is the asyncronous way.
                Me.BeginInvoke(New EvrovanMonthCalendar_DateChanged(AddressOf Methode), _
                                       New Object() {sender, e})

            Catch ex As InvalidOperationException
                ' parent control is destroyed
                ' do graceful shutdown.
            Finally
                ' cleanup
                DateChangedCalled = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' While this is Nothing, DateChanged events are ignored.
    ''' </summary>
    Dim m_DateChangedCallback As EvrovanMonthCalendar_DateChanged
    Public Property DateChangedCallback() As EvrovanMonthCalendar_DateChanged
        Get
            Return m_DateChangedCallback
        End Get
        Set(ByVal value As EvrovanMonthCalendar_DateChanged)
            m_DateChangedCallback = value
        End Set
    End Property

    ''' <summary>
    ''' Selects the days from date1 to date2. As on Windows, an unchanged selection raises no
    ''' DateChanged: Mono's calendar raises it on every call, so a callback that sets the selection
    ''' again would reload without end.
    ''' </summary>
    Public Shadows Sub SetSelectionRange(ByVal date1 As Date, ByVal date2 As Date)
        If date1.Date = SelectionStart.Date AndAlso date2.Date = SelectionEnd.Date Then Return
        MyBase.SetSelectionRange(date1, date2)
    End Sub

    Private Sub Methode(ByVal sender As System.Object, _
  ByVal e As System.Windows.Forms.DateRangeEventArgs)
        ' Runs the callback at most once per reset. If several events queue before the first runs,
        ' only the first event's arguments reach the callback.
        If MethodeCalled = False Then
            MethodeCalled = True

            ' Uses the callback assigned when this runs, not when it was queued.
            m_DateChangedCallback(sender, e)
        End If
    End Sub

    Private DateSelectedCalled As Boolean
    Private DateSelectedMethodeCalled As Boolean

    Private Sub EvrovanMonthCalendar_DateSelected(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.DateRangeEventArgs) _
                                       Handles MyBase.DateSelected
        If DateSelectedCalled = False And Me.m_DateSelectedCallback IsNot Nothing Then
            ' this prevends crashing, when the callback is beeing invoked before the previous callback finished.  
            ' its not thread-safe though (flag may be changed between 'if' and callback.
            ' worst case scenario (depends on userland), the callback doesn't get called (only "fires" once).
            ' for threadsafety, use a lock.  
            ' note that the threading model seems to be STA and this seems to be called in the main thread, so the flag is not a actually needed

            ' prereq
            DateSelectedCalled = True
            ' Mirrors MethodeCalled for DateSelected, with the same once-per-burst rule.
            DateSelectedMethodeCalled = False

            Try
                ' this is the asyncronous way.
                Me.BeginInvoke(New EvrovanMonthCalendar_DateSelected(AddressOf DateSelectedMethode), _
                                       New Object() {sender, e})

            Catch ex As InvalidOperationException
                ' parent control is destroyed
                ' do graceful shutdown.
            Finally
                ' cleanup
                DateSelectedCalled = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' While this is Nothing, DateSelected events are ignored.
    ''' </summary>
    Dim m_DateSelectedCallback As EvrovanMonthCalendar_DateSelected
    Public Property DateSelectedCallback() As EvrovanMonthCalendar_DateSelected
        Get
            Return m_DateSelectedCallback
        End Get
        Set(ByVal value As EvrovanMonthCalendar_DateSelected)
            m_DateSelectedCallback = value
        End Set
    End Property

    Private Sub DateSelectedMethode(ByVal sender As System.Object, _
  ByVal e As System.Windows.Forms.DateRangeEventArgs)
        If DateSelectedMethodeCalled = False Then
            DateSelectedMethodeCalled = True

            m_DateSelectedCallback(sender, e)
        End If
    End Sub


End Class
