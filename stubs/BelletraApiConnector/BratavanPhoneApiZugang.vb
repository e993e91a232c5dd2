' STAND-IN (see BratavanPhoneApi.vb): the credential test of Bratavan's phone order interface that the
' settings program (010) calls. No such service is reachable from here, so the test fails.
Namespace BratavanPhoneApi
    Partial Public Class BratavanPhoneCall
        Public Function TestZugangsdaten() As Boolean
            Return GetBratavanBestandSimple(Nothing).ok
        End Function
    End Class
End Namespace
