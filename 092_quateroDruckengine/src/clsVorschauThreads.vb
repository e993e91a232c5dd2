Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports System.Threading
Imports quatero.Basis.Forms


''' <summary>
''' In dieser Klasse werden die parallel laufenden Preview-File-Erstellungen verwaltet.
''' Die Druckengine hat eine Queue, in dieser Queue liegen alle Druckjobs, die verarbeitet werden müssen.
''' Nun kann es vorkommen, daß eine Vorschaudatei (Vorschauanforderung) oder ein Druck auf einen Drucker geplant ist.
''' Das Erstellen einer Vorschauanforderung benötigt einige Zeit, so daß ein Printjob, welcher auf einen Drucker soll,
''' oft hinter der Vorschau in der Verarbeitungsqueue hängen bleibt. Um diesem Umstand zu entgegnen, ist für jeden Druckjob der
''' gestartet werden soll vorher die Erstellung einer Vorschaudatei verpflichtend. Es wird kein Druckjob gestartet, bevor nicht eine
''' Vorschaudatei erstellt wurde. Dabei kann es vorkommen, daß z.B. 5 Vorschauerstellungen gleichzeitig in die Queue geschubst werden.
''' Die Vorschauverarbeitung soll aber noch im Hintergrund laufen, da wird für jede geplante Vorschau in der Druckengine ein eigener Thread ins Leben
''' gerufen. Das ganze mit einer maximalen Anzahl von Threads. frühere Versionen der Druckengine haben jeden Hintergrundthread beim Erstellen einer
''' Vorschaudatei sofort ins Leben gerufen. Da man aber nicht beliebig viele Threads erzeugen kann, wird mit dieser Klasse die Anzahl der Threads
''' kontrolliert. Läuft ein Thread, dann wird die Objektreferenz auf ihn in einer internen Collection referenziert, damit wir immer wissen, in welchem
''' Status sich die momentan laufenden Threads befinden.
''' </summary>
Public Class clsVorschauThreads
    ''' <summary>
    ''' Receivers waiting for or running a preview, keyed "K1", "K2" and so on; Remove takes them
    ''' out again.
    ''' </summary>
    Private objCol As New Collection
    ''' <summary>
    ''' Running threads are stored under the same key as their receiver in objCol, so Remove can
    ''' drop both with one key.
    ''' </summary>
    Private objColAktiveThreads As New Collection
    Private intCount As Integer
    Private intAktiv As Integer = 0
    Private intAbgeschlossen As Integer = 0
    Private intMaxThreads As Integer = 1
    Public Function AbgeschlosseneThreads() As Integer
        Return intAbgeschlossen
    End Function
    Public Function AktiveThreads() As Integer
        Return intAktiv
    End Function
    Public Property MaxThreads As Integer
        Get
            Return 1
        End Get
        Set(ByVal value As Integer)
            Me.intMaxThreads = value
            ' Wenn die neue Maximale Anzahl von Threads hochgesetzt wird, werden weitere Threads gestartet.
            StartNextThread()
        End Set
    End Property
    ''' <summary>
    ''' Ein neuer Vorschauthread wird erstellt und der Collection der bekannten Threads hinzugefügt
    ''' </summary>
    ''' <param name="D">Datenempfänger als Basis für dieAusgabeaufbereitung der Vorschaudatei</param>
    Public Sub Add(ByVal D As clsLLDruckDatenEmpfänger)
        ' intCount only grows, so every key is new and the Collection never rejects a duplicate.
        intCount += 1
        D.ThreadKey = "K" & intCount.ToString
        ' Add starts no thread; the receiver waits until StartNextThread or StartThreadFürNode
        ' picks it up.
        D.ThreadGestartet = False
        objCol.Add(D, D.ThreadKey)
    End Sub
    ''' <summary>
    ''' Dieser Thread erstellt einen Vorschauthread
    ''' </summary>
    ''' <param name="D">Datenempfänger als Basis für dieAusgabeaufbereitung der Vorschaudatei</param>
    Public Sub ThreadVorschau(ByVal D As clsLLDruckDatenEmpfänger)
        ProgVars().AddDebug(DebugOutput.TypDebugMeldungsArt.DetailInfo, ">>ThreadVorschau")
        Dim objThread As Threading.Thread
        objThread = New Thread(AddressOf D.ErstelleVorschauDateiFürPreview)
        intAktiv += 1
        ' The apartment state only takes effect when set before Start.
        objThread.TrySetApartmentState(ApartmentState.STA)
        ' The number counts active plus finished threads, e.g. 2 active and 3 finished gives
        ' "quatero Druckaufbereitung 5".
        objThread.Name = "quatero Druckaufbereitung " & (intAktiv + intAbgeschlossen).ToString
        If intAktiv = 1 AndAlso intAbgeschlossen = 0 Then
            objThread.Priority = ThreadPriority.Highest
        Else
            ' Mit 'Low' funktionieren die Threads nicht!!!!
            ' zwar sind dann alle druckereinstellungen richtig gemacht, aber die Thread-Prozessorzeit wird kleiner und somit 
            ' steigern sich die zeiten zur Vorschauerstellung im dreistelligen bereich. nicht gut :-(
            objThread.Priority = ThreadPriority.Highest
        End If
        objThread.Start()
        objColAktiveThreads.Add(objThread, D.ThreadKey)
        ProgVars().AddDebug(DebugOutput.TypDebugMeldungsArt.DetailInfo, "ThreadVorschau>>")
    End Sub
    ''' <summary>
    ''' Geht die Collection der vorgeschriebenen Threads durch, 
    ''' </summary>
    Public Sub StartNextThread()
        ' Does nothing when no receiver is queued or the limit is already reached.
        If objCol.Count > 0 AndAlso intAktiv < intMaxThreads Then
            Dim obj As clsLLDruckDatenEmpfänger
            ' Goes in insertion order, so the oldest waiting receiver starts first.
            For Each obj In objCol
                If obj.ThreadGestartet = False Then
                    ' Marked before starting so a later pass does not start the same receiver
                    ' twice.
                    obj.ThreadGestartet = True
                    ThreadVorschau(obj)
                    If intAktiv >= MaxThreads Then
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Startet den Thread für eine Node im Vorschaucontrol
    ''' </summary>
    ''' <param name="TreeViewNode">Vorschaunode, für welche eine Vorschaudatei erstellt werden soll</param>
    Public Sub StartThreadFürNode(ByVal TreeViewNode As clsVorschauTreeViewNode)
        ' This start does not check intMaxThreads, so it can run beyond the limit.
        If Not TreeViewNode.VorschauWirdErstellt() Then
            ' Setting the flag keeps StartNextThread from starting this receiver again.
            TreeViewNode.DruckDatenEmpfänger.ThreadGestartet = True
            ThreadVorschau(TreeViewNode.DruckDatenEmpfänger)
        Else
            EvrovanMsgBox.Show("Bitte ein wenig geduld. Die Vorschaudatei wird erstellt!", EvrovanMsgBoxStyle.PictureInformation, "quatero - Druckvorschau")
        End If
    End Sub
    ''' <summary>
    ''' Der übergebene Thread hat sein Job erledigt: Remove.
    ''' Diese Funktion ist von objekten in der Collection aufzurufen, zu welchen nicht wieder gehandhabt 
    ''' werden soll. Ist also synycrone tätigkeiten in threads ausgelagert wurden. Erstellung von PDF-Vorschaudateien
    ''' </summary>
    ''' <param name="ThreadKey">der zu entfernende Threadkey</param>
    Public Sub Remove(ByVal ThreadKey As String)
        Dim objDruckEmpfänger As clsLLDruckDatenEmpfänger
        ' The key must still be in objCol, or the Collection lookup throws.
        objDruckEmpfänger = CType(objCol(ThreadKey), clsLLDruckDatenEmpfänger)
        ' Once reset, VorschauWirdErstellt on the node returns False again.
        objDruckEmpfänger.ThreadGestartet = False
        objCol.Remove(ThreadKey)
        objColAktiveThreads.Remove(ThreadKey)
        ' Remove starts no waiting receiver itself; call StartNextThread afterwards to fill the
        ' free slot.
        intAktiv -= 1
        intAbgeschlossen += 1
    End Sub
    ''' <summary>
    ''' Bricht alle aktiven Threads ab und wartet, bis sie beendet sind.
    ''' </summary>
    Public Sub EndThreads()
        Dim obj As Threading.Thread
        For Each obj In objColAktiveThreads
            obj.Abort()
            ' DoEvents keeps the UI message loop running while waiting for each aborted thread to
            ' end.
            Do While obj.IsAlive
                Application.DoEvents()
            Loop
        Next
        ' Only the thread list is reset; receivers in objCol and the counters stay as they are.
        objColAktiveThreads = New Collection
    End Sub
End Class
