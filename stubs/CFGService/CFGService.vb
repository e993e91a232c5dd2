' STAND-IN: the CFG export engine's service (Quatero.CFG.Service), an outside program that runs a
' CFG script or a compiled CFG DLL over a DataTable and answers with the text it produces. The
' engine itself is not rebuilt: the scripts are not run; an export through a compiled CFG DLL
' (CFGVerarbeitungsService.DoExport) loads the DLL from its file and calls its class's setData with
' the head, detail and foot tables handed in, as the engine does; every other export answers with
' the table's rows as plain text (one line a row, the column values tab-separated). Called members
' only.
Imports System.Text

''' <summary>Stand-in: a DataTable's rows as plain text, in place of the engine's script output.</summary>
Friend Module RowText

    Friend Function TableText(ByVal dt As DataTable) As String
        Dim sb As New StringBuilder()
        If dt Is Nothing Then Return ""
        For Each row As DataRow In dt.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim values As New List(Of String)
            For Each col As DataColumn In dt.Columns
                values.Add(If(row.IsNull(col), "", Convert.ToString(row(col))))
            Next
            sb.Append(String.Join(vbTab, values)).Append(vbCrLf)
        Next
        Return sb.ToString()
    End Function

End Module

''' <summary>Stand-in: the connection to the engine's server; there is no server process to close.</summary>
Public Class CFGServiceClient

    Public Property Closed As Boolean

    Public Sub CloseServer()
        Closed = True
    End Sub

End Class

''' <summary>Stand-in: export of a DataTable through the CFG file named at construction.</summary>
Public Class DataSetExport

    Private ReadOnly mCFGFile As String
    Private ReadOnly mClient As New CFGServiceClient()

    Public Sub New(ByVal CFGFile As String, ByVal ShowErrors As Boolean)
        mCFGFile = CFGFile
    End Sub

    Public ReadOnly Property CFGFile As String
        Get
            Return mCFGFile
        End Get
    End Property

    Public Function DoExport(ByVal dt As DataTable) As String
        Return TableText(dt)
    End Function

    Public Function GetCFGServiceClient() As CFGServiceClient
        Return mClient
    End Function

End Class

''' <summary>Stand-in: the engine's processing service (script compile and export through a DLL).</summary>
Public Class CFGVerarbeitungsService

    ''' <summary>The engine compiles the script into its DLL; the stand-in runs no scripts, so it
    ''' only checks that the script is there.</summary>
    Public Sub CompileDLL(ByVal ScriptFile As String)
        If Not IO.File.Exists(ScriptFile) Then Throw New IO.FileNotFoundException("CFG script not found", ScriptFile)
    End Sub

    ''' <summary>
    ''' Export of dt through the module DLL: the DLL is loaded from its file and its class
    ''' Quatero.CFGDLL.&lt;name&gt;.&lt;name&gt; (name: the file's) answers setData(Kopf, dt, Fuss, values).
    ''' A DLL that is missing or has no such class answers with the rows as text; an error of the
    ''' DLL comes back in ErrorMsg, with "".
    ''' </summary>
    Public Function DoExport(ByVal DLLFile As String, ByVal Kopf As Object, ByVal dt As DataTable,
                             ByVal Fuss As Object, ByRef ErrorMsg As String) As String
        ErrorMsg = ""
        Dim Datei As String = If(DLLFile, "").Replace("\"c, IO.Path.DirectorySeparatorChar)
        If Not IO.File.Exists(Datei) Then Return TableText(dt)
        Dim Name As String = IO.Path.GetFileNameWithoutExtension(Datei)
        Dim Typ As Type = Reflection.Assembly.LoadFrom(Datei).GetTypes().FirstOrDefault(
            Function(t) String.Equals(t.FullName, "Quatero.CFGDLL." & Name & "." & Name, StringComparison.OrdinalIgnoreCase))
        Dim setData As Reflection.MethodInfo = If(Typ Is Nothing, Nothing, Typ.GetMethod("setData"))
        If setData Is Nothing Then Return TableText(dt)
        Try
            Return CStr(setData.Invoke(If(setData.IsStatic, Nothing, Activator.CreateInstance(Typ)), {Kopf, dt, Fuss, New List(Of KeyValuePair(Of String, Object))}))
        Catch ex As Reflection.TargetInvocationException
            ErrorMsg = ex.InnerException.Message
            Return ""
        End Try
    End Function

End Class
