' STAND-IN: the CFG export engine's service (Quatero.CFG.Service), an outside program that runs a
' CFG script or a compiled CFG DLL over a DataTable and answers with the text it produces. The
' engine itself is not rebuilt: the scripts are not run, and each export answers with the table's
' rows as plain text (one line a row, the column values tab-separated). Called members only.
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

    ''' <summary>Export of dt through the module DLL; answers with the rows as text (the DLL is not
    ''' run). ErrorMsg stays empty.</summary>
    Public Function DoExport(ByVal DLLFile As String, ByVal Arg2 As Object, ByVal dt As DataTable,
                             ByVal Arg4 As Object, ByRef ErrorMsg As String) As String
        ErrorMsg = ""
        Return TableText(dt)
    End Function

End Class
