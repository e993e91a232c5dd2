' Keeps one shared slot per background search, each a Thread exposed through a shared property
' whose setter applies ObjectHandler.CultureInfo to the thread before storing it. Callers assign a
' new Thread to a slot and pass it to startThread, which lowers its priority and starts it.
' killThread and killAllThreads abort threads and clear their slots. checkAllThreadsStopped polls
' the slots, treating an empty slot as finished. Once every polled slot is stopped, it sets
' flgAllThreadsStopped, may log off the VLB web service and calls the main form's sucheAnhalten.
' All state is shared, so every caller sees and replaces the same threads.
Imports System.Threading

Public Class ThreadHandler

    ''' <summary>
    ''' Set to True by checkAllThreadsStopped once every polled slot is empty or stopped; nothing in
    ''' this class sets it back to False.
    ''' </summary>
    Public Shared flgAllThreadsStopped As Boolean

#Region "Threads"
    ''' <summary>
    ''' Each slot pairs a private shared field with a property, and writes go through the property
    ''' so the culture step is applied. A slot holds Nothing until a thread is assigned or after
    ''' killThread clears it.
    ''' </summary>
    Private Shared m_aThread As Thread
    Public Shared Property aThread As Thread
        Get
            Return m_aThread
        End Get
        Set(value As Thread)
            ' Gives the thread the application culture so formatting and parsing inside it follow
            ' ObjectHandler.CultureInfo; a Nothing value skips this and simply empties the slot.
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_aThread = value
        End Set
    End Property

    Private Shared m_BratavanThread As Thread
    Public Shared Property BratavanThread As Thread
        Get
            Return m_BratavanThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_BratavanThread = value
        End Set
    End Property

    Private Shared m_BratavanBestsellerThread As Thread
    Public Shared Property BratavanBestsellerThread As Thread
        Get
            Return m_BratavanBestsellerThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_BratavanBestsellerThread = value
        End Set
    End Property

    Private Shared m_UmbreitThread As Thread
    Public Shared Property UmbreitThread As Thread
        Get
            Return m_UmbreitThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_UmbreitThread = value
        End Set
    End Property

    Private Shared m_KNVThread As Thread
    Public Shared Property KNVThread As Thread
        Get
            Return m_KNVThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_KNVThread = value
        End Set
    End Property

    Private Shared m_KNVBG As Thread
    Public Shared Property KNVBGTHREAD As Thread
        Get
            Return m_KNVBG
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_KNVBG = value
        End Set
    End Property

    Private Shared m_KOEThread As Thread
    Public Shared Property KOEThread As Thread
        Get
            Return m_KOEThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_KOEThread = value
        End Set
    End Property

    Private Shared m_VLBThread As Thread
    Public Shared Property VLBThread As Thread
        Get
            Return m_VLBThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_VLBThread = value
        End Set
    End Property

    Private Shared m_VLBSchulbuchThread As Thread
    Public Shared Property VLBSchulbuchThread As Thread
        Get
            Return m_VLBSchulbuchThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_VLBSchulbuchThread = value
        End Set
    End Property

    Private Shared m_VLBPetersenThread As Thread
    Public Shared Property VLBPetersenThread As Thread
        Get
            Return m_VLBPetersenThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_VLBPetersenThread = value
        End Set
    End Property

    Private Shared m_VLBArchivierteThread As Thread
    Public Shared Property VLBArchivierteThread As Thread
        Get
            Return m_VLBArchivierteThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_VLBArchivierteThread = value
        End Set
    End Property

    Private Shared m_getSeriesThread As Thread
    Public Shared Property getSeriesThread As Thread
        Get
            Return m_getSeriesThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_getSeriesThread = value
        End Set
    End Property

    Private Shared m_getHierarchyThread As Thread
    Public Shared Property getHierarchyThread As Thread
        Get
            Return m_getHierarchyThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_getHierarchyThread = value
        End Set
    End Property

    Private Shared m_VerlagsreihenThread As Thread
    Public Shared Property getVerlagsreihenThread As Thread
        Get
            Return m_VerlagsreihenThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_VerlagsreihenThread = value
        End Set
    End Property

    Private Shared m_LibrasThread As Thread
    Public Shared Property LibrasThread As Thread
        Get
            Return m_LibrasThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_LibrasThread = value
        End Set
    End Property

    Private Shared m_AbeBooksThread As Thread
    Public Shared Property AbeBooksThread As Thread
        Get
            Return m_AbeBooksThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_AbeBooksThread = value
        End Set
    End Property

    Private Shared m_AmazonThread As Thread
    Public Shared Property AmazonThread As Thread
        Get
            Return m_AmazonThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_AmazonThread = value
        End Set
    End Property

    Private Shared m_BooklookerThread As Thread
    Public Shared Property BooklookerThread As Thread
        Get
            Return m_BooklookerThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_BooklookerThread = value
        End Set
    End Property

    Private Shared m_BuchfreundThread As Thread
    Public Shared Property BuchfreundThread As Thread
        Get
            Return m_BuchfreundThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_BuchfreundThread = value
        End Set
    End Property

    Private Shared m_BelletraAngeboteThread As Thread
    Public Shared Property BelletraAngeboteThread As Thread
        Get
            Return m_BelletraAngeboteThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_BelletraAngeboteThread = value
        End Set
    End Property

    Private Shared m_BelletraLibrasAngeboteThread As Thread
    Public Shared Property BelletraLibrasAngeboteThread As Thread
        Get
            Return m_BelletraLibrasAngeboteThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_BelletraLibrasAngeboteThread = value
        End Set
    End Property

    Private Shared m_BelletraGesucheThread As Thread
    Public Shared Property BelletraGesucheThread As Thread
        Get
            Return m_BelletraGesucheThread
        End Get
        Set(value As Thread)
            If Not value Is Nothing Then value.CurrentCulture = ObjectHandler.CultureInfo
            m_BelletraGesucheThread = value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Aborts each listed slot in turn. Each property is passed ByRef, so VB writes the Nothing
    ''' assigned in killThread back through the property setter, leaving the slot empty.
    ''' </summary>
    Public Shared Sub killAllThreads()
        killThread(aThread)
        killThread(KOEThread)
        killThread(BratavanThread)
        killThread(BratavanBestsellerThread)
        killThread(VLBThread)
        killThread(VLBArchivierteThread)
        killThread(VLBPetersenThread)
        killThread(VLBSchulbuchThread)
        killThread(getSeriesThread)
        killThread(KNVThread)
        killThread(KNVBGTHREAD)
        killThread(UmbreitThread)
        killThread(LibrasThread)
        killThread(AbeBooksThread)
        killThread(AmazonThread)
        killThread(BooklookerThread)
        killThread(BuchfreundThread)
        killThread(getVerlagsreihenThread)
        killThread(BelletraAngeboteThread)
        killThread(BelletraGesucheThread)
        killThread(BelletraLibrasAngeboteThread)
    End Sub

    ''' <summary>
    ''' Creates a fresh clsVLBAPI instance and calls its CloseDatabase; no thread slot is touched.
    ''' </summary>
    Public Shared Sub killVLBSession()
        Dim VLB As New clsVLBAPI
        VLB.CloseDatabase()
    End Sub

    ''' <summary>
    ''' Takes the thread ByRef so clearing it at the end empties the caller's variable or property.
    ''' Errors are logged to LogDB under BIBLIO instead of being raised, so one failing slot does
    ''' not stop killAllThreads from reaching the rest.
    ''' </summary>
    Public Shared Sub killThread(ByRef thr As Thread)
        Try
            If Not thr Is Nothing Then
                If thr.IsAlive Then
                    ' Only a live thread is marked as background; a thread that never started or
                    ' has already ended skips this but is still passed to Abort.
                    thr.IsBackground = True
                End If
                thr.Abort()
                Try
                    ' Pumps pending window messages once after the abort request; any exception
                    ' from this is swallowed so the slot still gets cleared.
                    Application.DoEvents()
                Catch ex As Exception
                End Try
                ' Reached only if Abort did not throw; otherwise the slot keeps its old thread and
                ' a catch below logs the error.
                thr = Nothing
            End If
        Catch e As ThreadAbortException
            ' A ThreadAbortException gets its own log text, under the same BIBLIO module as other
            ' errors.
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "killThread -> ThreadAbortException: " & e.Message)
        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "killThread -> Exception: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reports whether a slot is finished: Nothing counts as finished and a thread whose state
    ''' equals Stopped is finished, while anything else is not. For a stopped thread it also clears
    ''' the found-count highlight on the main form and, when StopSuche is True, calls
    ''' sucheAnhalten(False). Any exception yields False, so the slot is treated as still running.
    ''' </summary>
    Public Shared Function checkThreadStopped(ByRef thr As Thread, Optional ByVal StopSuche As Boolean = True) As Boolean
        Try

            If thr Is Nothing Then Return True
            ' Compares with = rather than testing a flag bit, so only a state of exactly Stopped
            ' matches.
            If thr.ThreadState = System.Threading.ThreadState.Stopped Then
                ObjectHandler.MainForm.highlightAnzahlGefunden(False, False)
                If StopSuche Then ObjectHandler.MainForm.sucheAnhalten(False)
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses And, not AndAlso, so every slot is checked even after one returns False, and each
    ''' stopped thread therefore triggers its highlight reset. StopSuche is False here so the search
    ''' is not halted per thread.
    ''' </summary>
    Public Shared Function checkAllThreadsStoppedBool() As Boolean
        If checkThreadStopped(BratavanThread, False) _
            And checkThreadStopped(BratavanBestsellerThread, False) _
            And checkThreadStopped(KNVThread, False) _
            And checkThreadStopped(KNVBGTHREAD, False) _
            And checkThreadStopped(KOEThread, False) _
            And checkThreadStopped(VLBThread, False) _
            And checkThreadStopped(VLBArchivierteThread, False) _
            And checkThreadStopped(VLBPetersenThread, False) _
            And checkThreadStopped(VLBSchulbuchThread, False) _
            And checkThreadStopped(UmbreitThread, False) _
            And checkThreadStopped(LibrasThread, False) _
            And checkThreadStopped(getSeriesThread, False) _
            And checkThreadStopped(AbeBooksThread, False) _
            And checkThreadStopped(AmazonThread, False) _
            And checkThreadStopped(BooklookerThread, False) _
            And checkThreadStopped(BuchfreundThread, False) _
            And checkThreadStopped(getVerlagsreihenThread, False) _
            And checkThreadStopped(BelletraAngeboteThread, False) _
            And checkThreadStopped(BelletraGesucheThread, False) _
            And checkThreadStopped(BelletraLibrasAngeboteThread, False) Then

            Try
                ' Runs only when every polled slot is done. If the stored VLB access is set to log
                ' off automatically, the web service session is ended. Any failure here is ignored
                ' so the method still returns True.
                If ObjectHandler.Grunddaten.VLBZugang.AutoLogOff Then
                    ObjectHandler.Searchhandler.VLB.VLB_WebService_logout(True)
                End If
            Catch ex As Exception
            End Try
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The search button is re-enabled on every call, whether or not threads are still running; the
    ''' flag and sucheAnhalten follow only when all polled slots are finished.
    ''' </summary>
    Public Shared Sub checkAllThreadsStopped()
        ObjectHandler.MainForm.btnSuchen.Enabled = True
        If checkAllThreadsStoppedBool() Then
            flgAllThreadsStopped = True
            ObjectHandler.MainForm.sucheAnhalten(False)
        End If
    End Sub

    ''' <summary>
    ''' Priority is set to Lowest before Start, so the search work runs at the lowest scheduling
    ''' priority. Errors, such as a Nothing argument or starting a thread twice, are swallowed, so
    ''' the caller gets no signal that the start failed.
    ''' </summary>
    Public Shared Sub startThread(ByRef thr As Thread)
        Try
            thr.Priority = ThreadPriority.Lowest
            thr.Start()
        Catch ex As Exception
        End Try
    End Sub

End Class
