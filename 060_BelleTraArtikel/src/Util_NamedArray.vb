' Hands a name and value to the routine "AddValue", run in Access when active, otherwise through a
' WPF caller.
Imports Microsoft.Office.Interop.Access
Imports System.Windows.Forms

Public Class Util_NamedArray
    Public Shared Sub AddValue(VarName As String, ByVal value As String)


        If Belletra.Artikel.Allgemein.ArtikelConnect.isAccessAktiv Then
            Quatero.Basis.App.AccessApplication.Run("AddValue", VarName, value)
        Else
            ' The fallback runs the same routine by name through a new caller object.
            With New Quatero.Basis.WPF.EvrovanWpfAccessAufruf
                .RunFunctionWithArgs("AddValue", VarName, value)
            End With
        End If


    End Sub

End Class
