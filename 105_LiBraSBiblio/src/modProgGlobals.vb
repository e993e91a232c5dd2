' Holds the program-wide GlobalVar object, built from a SQL connection by InitProgram and dropped
' by ReleaseGlobals; GlobalVar is Nothing until InitProgram runs.
Imports System.Data.Sql
Imports System.Data.SqlClient


Public Module modProgGlobals

    Public Const InitDatum As String = "01.01.1900"
    Public GlobalVar As System_GlobaleVariablen
    Public Const MarkerFilialbestellung As String = "$Filialbestellung$"

    Public Sub InitProgram(ByVal MyConn As SqlConnection)
        GlobalVar = New System_GlobaleVariablen(MyConn)
    End Sub


    Public Sub ReleaseGlobals()
        GlobalVar = Nothing
    End Sub

End Module
