' STAND-IN: the Belletra API connector's client of Bratavan's phone order interface (an outside
' server), a library of the program's maker that can't be had here. Only the members the code
' calls; no such service is reachable from here, so every stock question is answered "not ok" and
' the callers keep the values they have.

''' <summary>Answer of a stock question: ok, the stock and Bratavan's message number and text.</summary>
Public Class BaseBratavanOlaResponse
    Public Property ok As Boolean
    Public Property Bestand As Double
    Public Property Meldenummer As String = ""
    Public Property MeldeText As String = ""
End Class

Namespace BratavanPhoneApi
    Public Class BratavanPhoneCall
        ''' <summary>The stock of the article (an article of the online catalogue) at Bratavan.</summary>
        Public Function GetBratavanBestandSimple(Artikel As Object) As BaseBratavanOlaResponse
            Return New BaseBratavanOlaResponse With {.ok = False, .MeldeText = "Bratavan: Dienst nicht erreichbar"}
        End Function
    End Class
End Namespace
