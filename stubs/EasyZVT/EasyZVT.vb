' STAND-IN for the EC card terminal the register drives through the EasyZVT terminal program
' (Quatero.Kasse.Daten.EasyZVT). No terminal and no EasyZVT program can be had here: every call
' answers as a terminal that does not reply (Ergebnis "-1", ErgebnisText says why), so the register
' takes its "no answer" path. Compiled into 018_QuateroKasseDaten; only the members the callers use.
Namespace Global.Quatero.Kasse.Daten
    Public Class EasyZVT
        Public Enum eFunktion
            Zahlung
            Storno
        End Enum

        Public Property Funktion As eFunktion
        Public Property KassenNr As Integer
        Public Property BelegNr As Integer
        Public Property ZahlungsBetrag As Double
        ''' <summary>The terminal's answer: empty or 0 paid, "-1" no answer, else an error code.</summary>
        Public Property Ergebnis As String = ""
        Public Property ErgebnisText As String = ""
        Public Property EasyzvtBelegNr As String = ""
        Public Property KartenTyp As String = ""
        Public Property KartenTypText As String = ""
        Public Property DruckText As String = ""
        Public Property DruckText2 As String = ""
        Public Property HaendlerBeleg As String = ""

        Private Function KeinTerminal() As Boolean
            Ergebnis = "-1"
            ErgebnisText = "Kein EC-Terminal angeschlossen"
            Return False
        End Function

        Public Function StarteTerminal() As Boolean
            Return KeinTerminal()
        End Function
        Public Function StarteStorno() As Boolean
            Return KeinTerminal()
        End Function
        Public Function StarteDiagnose() As Boolean
            Return KeinTerminal()
        End Function
        Public Function StarteTagesAbschluss() As Boolean
            Return KeinTerminal()
        End Function
        Public Function StarteTagesAbschlussNachdrucken() As Boolean
            Return KeinTerminal()
        End Function
    End Class
End Namespace
