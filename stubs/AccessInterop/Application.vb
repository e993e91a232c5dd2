' STAND-IN: the MS Access front end's Application object (Access can't be had here).
' It is no Access: it records each Run call (the macro name and its arguments) and returns
' Nothing, as a macro without a result does. CreateObject("Access.Application") finds it by
' its ProgId under Mono.
Namespace Global.Microsoft.Office.Interop.Access

    <System.Runtime.InteropServices.ProgId("Access.Application")>
    Public Class Application

        ''' <summary>The macro calls received so far: name and arguments.</summary>
        Public ReadOnly Property RunCalls As New List(Of Object())

        Public Property Visible As Boolean

        Public Function Run(ByVal Procedure As String, ByVal ParamArray Args() As Object) As Object
            RunCalls.Add((New Object() {Procedure}).Concat(Args).ToArray())
            Return Nothing
        End Function

        ''' <summary>The handle of the Access main window: there is none.</summary>
        Public Function hWndAccessApp() As Integer
            Return 0
        End Function

        Public Sub Quit()
            Visible = False
        End Sub

    End Class

End Namespace
