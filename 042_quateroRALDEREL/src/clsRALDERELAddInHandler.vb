Imports System.IO
Imports System.Reflection

''' <summary>
''' Finds the import add-ins: every public class in the DLLs of the add-in folder that implements
''' ImportInterface.IInterface, one instance each.
''' </summary>
Public Class clsRALDERELAddInHandler

    Public Function GetAddIns(ByVal Pfad As String) As Collection
        Dim objAddIns As New Collection
        If Not Directory.Exists(Pfad) Then Return objAddIns

        For Each strDatei As String In Directory.GetFiles(Pfad, "*.dll")
            Try
                For Each t As Type In Assembly.LoadFrom(strDatei).GetExportedTypes()
                    If GetType(ImportInterface.IInterface).IsAssignableFrom(t) AndAlso t.IsClass AndAlso Not t.IsAbstract Then
                        objAddIns.Add(Activator.CreateInstance(t))
                    End If
                Next
            Catch ex As Exception
                ' A DLL that is no .NET assembly or can't be loaded offers no add-in.
            End Try
        Next
        Return objAddIns
    End Function

End Class
