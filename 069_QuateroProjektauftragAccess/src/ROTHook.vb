Imports System
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes

''' <summary>
''' Wraps the Windows running object table from ole32 so objects can be registered, found by
''' display name and removed again.
''' </summary>
Public Class ROTHook
    Public Sub New()
    End Sub

    ' Deklarationen für API, die wir benötigen
    <DllImport("ole32.dll", EntryPoint:="GetRunningObjectTable", ExactSpelling:=True, PreserveSig:=False)> _
    Private Shared Function GetRunningObjectTable(ByVal reserved As Int32) As IRunningObjectTable
    End Function

    <DllImport("ole32.dll", EntryPoint:="CreateItemMoniker", ExactSpelling:=True, CharSet:=CharSet.Unicode, PreserveSig:=False)> _
    Private Shared Function CreateItemMoniker(ByVal lpszDelim As String, ByVal lpszItem As String) As IMoniker
    End Function

    <DllImport("ole32.dll", EntryPoint:="CreateBindCtx", ExactSpelling:=True, PreserveSig:=False)> _
    Private Shared Function CreateBindCtx(ByVal reserved As Int32) As IBindCtx
    End Function

    ' Weitere ROT-Flags
    Private Const ROTFLAGS_REGISTRATIONKEEPSALIVE As Integer = 1
    Private Const ROTFLAGS_ALLOWANYCLIENT As Integer = 2


    ' Registrieren eines Objektes in die Running Object Table. 
    ' Übernimmt als Parameter das zu registrierende Objekt und dessen Namen. 
    ' Gibt den Cookie der Registrierung zurück.
    Public Shared Function AddToROT(ByVal obj As Object, ByVal classID As String) As Integer
        Dim runningObjectTable As IRunningObjectTable = Nothing
        Dim moniker As IMoniker = Nothing
        Dim myCookie As Integer

        Try
            ' Zugriff auf ROT-Basisdienste mit Microsoft API funktion
            runningObjectTable = GetRunningObjectTable(0)

            ' Erzeugen eines Monikers und Übergabe der Klassen-ID
            Dim str As String = "{" & classID & "}"
            ' The "!" delimiter plus braces gives the display name "!{classID}", which is the
            ' exact prefix GetObjectByClassID searches for.
            moniker = CreateItemMoniker("!", str)

            ' Registrieren des Objektes in der Running Object Table 
            ' Rückgabewert beim Registrieren ist der Cookie
            ' Hiermit kann dann das Objekt wieder abgemeldet werden
            myCookie = runningObjectTable.Register(ROTFLAGS_REGISTRATIONKEEPSALIVE, obj, moniker)

            Return myCookie

        Catch ex As Exception
            ' Überprüfung der Funktionsparameter (classID bzw.
            ' obj leer) bzw. Prüfen auf Zugriffsrechte.
            Throw ex
        Finally
            ' Com-Objekt aus Arbeitsspeicher entfernen
            If Not moniker Is Nothing Then
                Try
                    ' Releasing until the count reaches zero drops every reference this
                    ' process holds on the wrapper; errors are ignored so cleanup cannot
                    ' replace the result or the original exception.
                    While (System.Runtime.InteropServices.Marshal.ReleaseComObject(moniker) > 0)

                    End While

                Catch ex As Exception

                End Try
            End If
            If Not runningObjectTable Is Nothing Then
                Try
                    While (System.Runtime.InteropServices.Marshal.ReleaseComObject(runningObjectTable) > 0)

                    End While

                Catch ex As Exception

                End Try
            End If
        End Try
    End Function


    ' Holen des Objektes mit dem Namen (Klasse oder ID) aus der ROT. 
    ' Übernimmt als Parameter den gesuchten Namen (Klasse) des Objektes und 
    ' gibt das in der ROT enthaltene Objekt zurück.
    Public Shared Function GetObjectByClassName(ByVal objClassName As String) As Object

        ' Matching is by prefix, so a name can also match a longer entry; the first one
        ' enumerated wins.
        Return GetActiveObject("!" & objClassName)

    End Function

    ' Holen des Objektes mit dem Namen (ClassID) aus der ROT. 
    ' Übernimmt als Parameter den gesuchten Namen (ID) des Objektes und 
    ' gibt das in der ROT enthaltene Objekt zurück.
    Public Shared Function GetObjectByClassID(ByVal objClassID As String) As Object

        Return GetActiveObject("!{" & objClassID & "}")

    End Function


    ''' <summary>
    ''' Compares display names case-insensitively by prefix and returns the first matching
    ''' object, or Nothing when no entry matches.
    ''' </summary>
    Public Shared Function GetActiveObject(ByVal objName As String) As Object

        Try
            Dim returnObject As Object = Nothing

            Dim runningObjectTable As IRunningObjectTable
            Dim monikerEnumerator As IEnumMoniker = Nothing

            ' Only element 0 is ever filled, because Next is asked for one moniker at a time.
            Dim monikers As IMoniker() = New IMoniker(1) {}

            runningObjectTable = GetRunningObjectTable(0)
            runningObjectTable.EnumRunning(monikerEnumerator)
            monikerEnumerator.Reset()

            Dim fetchedNumbers As IntPtr = IntPtr.Zero

            ' Next returns 0 (S_OK) only while a moniker was fetched; any other result ends
            ' the loop.
            While (monikerEnumerator.Next(1, monikers, fetchedNumbers) = 0)
                Dim contextMonikerObj As IBindCtx = CreateBindCtx(0)
                Dim pInfo As String = ""
                monikers(0).GetDisplayName(contextMonikerObj, Nothing, pInfo)
                pInfo = pInfo.ToUpper()
                If (pInfo.StartsWith(objName.ToUpper())) Then
                    Dim objApp As Object = Nothing
                    runningObjectTable.GetObject(monikers(0), objApp)
                    returnObject = objApp
                    Return returnObject
                End If
            End While
            Return (returnObject)
        Catch ex As Exception
            ' Überprüfung der Funktionsparameter und Zugriffsrechte.
            Throw ex
        End Try

    End Function

    ' Remove a previously registered object from the ROT. 
    ' Übernimmt das Cookie des Objekts, welches wieder entfernt 
    ' werden soll, als Parameter.

    Public Shared Sub RemoveFromROT(ByVal myCookie As Integer)

        ' A cookie of 0 is treated as never registered and ignored.
        If myCookie = 0 Then
            Return
        End If

        Dim runningObjectTable As IRunningObjectTable = Nothing
        Try
            ' Get access to running object table.
            runningObjectTable = GetRunningObjectTable(0)
            ' Remove the object from the ROT.
            runningObjectTable.Revoke(myCookie)
            myCookie = 0

        Catch ex As Exception
            ' Check the function argument and access rights.
            Throw ex
        Finally
            If Not runningObjectTable Is Nothing Then
                While (System.Runtime.InteropServices.Marshal.ReleaseComObject(runningObjectTable) > 0)

                End While
            End If
        End Try
    End Sub

End Class
