' Exposes a SQL CLR procedure that sets the CheckOnly and Truncate flags on a Datanorm instance
' and then calls Einlesen with the given file name.
Option Explicit On 
Option Strict On

Imports Microsoft.SqlServer.Server


Partial Public Class BrinoTec

    <SqlProcedure()> _
Public Shared Sub NETDatanormEinlesen(ByVal DateiName As String, ByVal Truncate As Boolean, ByVal CheckOnly As Boolean)
        Dim dn As New Datanorm
        dn.CheckOnly = CheckOnly
        dn.Truncate = Truncate
        dn.Einlesen(DateiName)
    End Sub

End Class
