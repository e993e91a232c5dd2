' STAND-IN: the delegate types of the Visual Studio Fakes framework (not served by NuGet).
' 078's UnitTestProvider hands out Form.ShowDialog replacements typed as FakesDelegates.Func; the
' one delegate shape it uses is all that stands here.
Namespace Global.Microsoft.QualityTools.Testing.Fakes

    Public NotInheritable Class FakesDelegates
        Private Sub New()
        End Sub

        Public Delegate Function Func(Of T1, TResult)(arg1 As T1) As TResult
    End Class

End Namespace
