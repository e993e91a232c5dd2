' STAND-IN: the MS Access front end's Application object (Access can't be had here).
' It is no Access: it records each Run call (the macro name and its arguments) and returns
' Nothing, as a macro without a result does, unless the host program gave the macro (Makros). CreateObject("Access.Application") finds it by
' its ProgId under Mono.
Namespace Global.Microsoft.Office.Interop.Access

    <System.Runtime.InteropServices.ProgId("Access.Application")>
    Partial Public Class Application

        ''' <summary>The macro calls received so far: name and arguments.</summary>
        Public ReadOnly Property RunCalls As New List(Of Object())

        ''' <summary>The macros of the host's database, by name: what Run calls in their place.</summary>
        Public ReadOnly Property Makros As New Dictionary(Of String, Func(Of Object(), Object))(StringComparer.OrdinalIgnoreCase)

        Public Property Visible As Boolean

        Public Function Run(ByVal Procedure As String, ByVal ParamArray Args() As Object) As Object
            RunCalls.Add((New Object() {Procedure}).Concat(Args).ToArray())
            Dim makro As Func(Of Object(), Object) = Nothing
            Return If(Makros.TryGetValue(Procedure, makro), makro(Args), Nothing)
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
