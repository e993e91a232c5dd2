' Registers and removes SQL Server objects by building CREATE and DROP statements and running them
' on a connection: CLR functions and procedures bound to an assembly, plus plain views.
' evrovanRegisterAssembly collects elements through AddElement, which stamps each with the
' assembly's external name, and then calls Register or Unregister on each in the order they were
' added. Each element holds its object kind, target name, parameter list and return type, and the
' view type overrides Register to use its own SELECT text. The parameterless overloads open the
' in-process context connection, which exists only when the code runs inside SQL Server.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen

Public Class evrovanRegisterAssembly
    '=========================================================================================================
    '  Registriert eine Assembly mit allen Prozeduren in SQLSERVER
    '===========================================================================================================
    Protected Property ExternalName As String
    Protected Property NameRegister As String
    Protected Property NameUnregister As String
    ''' <summary>
    ''' Elements added through AddElement, visited in the order added.
    ''' </summary>
    Private objCol As New Collection

    Sub New(ByVal AssemblyExternalName As String, ByVal NameStoredFürRegister As String, ByVal NameStoredFürUnregister As String)
        ExternalName = AssemblyExternalName
        NameRegister = NameStoredFürRegister
        NameUnregister = NameStoredFürUnregister
    End Sub

    Public Sub RegisterAssembly()
        Dim Con As New SqlConnection
        Con.ConnectionString = "context connection=true"
        Con.Open()
        RegisterAssembly(Con)
    End Sub

    Public Sub RegisterAssembly(ByVal Con As SqlConnection)
        ' Before the listed elements are registered, a procedure named after NameUnregister is
        ' created from the assembly. A failure here or in any element stops registration and
        ' leaves earlier objects in place.
        Dim objBase As evrovanBASERegisterAssemblyElement = New evrovanRegisterSubAssembly(NameUnregister, NameUnregister, "")
        objBase.Register(Con, ExternalName)
        For Each objBase In objCol
            objBase.Register(Con, ExternalName)
        Next
    End Sub

    Public Sub UnregisterAssembly()
        Dim Con As New SqlConnection
        Con.ConnectionString = "context connection=true"
        Con.Open()
        UnregisterAssembly(Con)
    End Sub

    Public Sub UnregisterAssembly(ByVal Con As SqlConnection)
        ' Unregistering drops the procedure named after NameRegister first. Unlike the elements
        ' below, a failure there is not caught and stops the whole run.
        Dim objBase As New evrovanRegisterSubAssembly(NameRegister, NameRegister, "")
        objBase.Unregister(Con)
        For Each obj As evrovanBASERegisterAssemblyElement In objCol
            ' Errors are swallowed per element, so one missing object does not keep the rest from
            ' being dropped.
            Try
                obj.Unregister(Con)
            Catch ex As Exception
            End Try
        Next
    End Sub

    Public Sub AddElement(ByVal E As evrovanBASERegisterAssemblyElement)
        ' Overwrites any ExternalName the element's constructor set.
        E.ExternalName = ExternalName
        objCol.Add(E)
    End Sub

End Class

Public Class evrovanBASERegisterAssemblyElement
    '=====================================================================================================================
    '                           Register Assembly
    '=====================================================================================================================
    Protected Property ProcType As String
    Protected Property ParameterList As String
    Protected Property ReturnTyp As String

    Public Property ExternalName As String 'Assembly-Name
    Public Property NameZiel As String

    Public Sub Unregister(ByVal Con As SqlConnection)
        Dim Cmd As New SqlCommand

        Cmd.CommandType = System.Data.CommandType.Text
        ' For example, kind FUNCTION and name f give DROP FUNCTION [f].
        Cmd.CommandText = "DROP " & ProcType & " " & "[" & NameZiel & "]"
        Cmd.Connection = Con
        Cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The ExternalName parameter hides the property of the same name inside this method, so the
    ''' value passed by the caller is what goes into the statement.
    ''' </summary>
    Public Overridable Sub Register(ByVal Con As SqlConnection, ByVal ExternalName As String)
        Dim strVorspann As String
        Dim Cmd As New SqlCommand
        Dim strSQL As String

        strVorspann = "CREATE " & ProcType & " [" & NameZiel & "] "
        If ProcType = "FUNCTION" Then
            strSQL = strVorspann & " (" & ParameterList & ") "
            strSQL = strSQL & " RETURNS " & ReturnTyp
        Else
            strSQL = strVorspann & ParameterList
        End If
        ' For example, FUNCTION f with parameters "@a int", return type int and external name Asm
        ' gives CREATE FUNCTION [f]  (@a int)  RETURNS int AS EXTERNAL NAME Asm.[f]. The method in
        ' the assembly therefore has to carry the same name as the SQL object.
        strSQL = strSQL & " AS EXTERNAL NAME " & ExternalName & ".[" & NameZiel & "]"

        Cmd.CommandType = System.Data.CommandType.Text
        Cmd.CommandText = strSQL
        Cmd.Connection = Con
        Cmd.ExecuteNonQuery()
    End Sub

End Class

Public Class evrovanRegisterFunctionAssembly
    Inherits evrovanBASERegisterAssemblyElement

    Public Sub New(ByVal FunctionNameInAssembly As String, ByVal NameZiel As String, ByVal ParameterList As String, ByVal ReturnTyp As String)
        Me.ProcType = "FUNCTION"
        ' AddElement later replaces this with the assembly's name.
        Me.ExternalName = FunctionNameInAssembly
        Me.NameZiel = NameZiel
        Me.ParameterList = ParameterList
        Me.ReturnTyp = ReturnTyp
    End Sub

End Class

Public Class evrovanRegisterSubAssembly
    Inherits evrovanBASERegisterAssemblyElement

    Public Property AssemblyName As String

    Public Sub New(ByVal SubNameInAssembly As String, ByVal NameZiel As String, ByVal ParameterList As String)
        Me.ProcType = "PROCEDURE"
        Me.NameZiel = NameZiel
        Me.ParameterList = ParameterList
    End Sub

End Class

Public Class evrovanRegisterView
    Inherits evrovanBASERegisterAssemblyElement
    Private strSelect As String

    Public Sub New(ByVal ViewName As String, ByVal ViewSQLSelectCommand As String)
        Me.ProcType = "VIEW"
        Me.NameZiel = ViewName
        strSelect = ViewSQLSelectCommand
    End Sub

    ''' <summary>
    ''' The second argument is not used. The view is defined by its SELECT text; for example, name v
    ''' and SELECT 1 AS x give CREATE VIEW [v] AS SELECT 1 AS x.
    ''' </summary>
    Public Overrides Sub Register(ByVal Con As SqlConnection, ByVal dummy As String)
        Dim Cmd As New SqlCommand
        Dim strSQL As String

        strSQL = "CREATE " & ProcType & " [" & NameZiel & "] AS " & strSelect

        Cmd.CommandType = System.Data.CommandType.Text
        Cmd.CommandText = strSQL
        Cmd.Connection = Con
        Cmd.ExecuteNonQuery()
    End Sub

End Class
