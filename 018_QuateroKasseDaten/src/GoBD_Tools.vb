Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.Quatero.Basis.Datenbank
    ''' <summary>
    ''' The GoBD check sum of a register row (receipt, line, payment): the key values and a SHA-256
    ''' sum over them go into the row's DSGVO_Daten field; CheckData compares the row as it stands
    ''' with the stored values and names every value that changed.
    ''' </summary>
    Public Class GoBD_Tools

        ''' <summary>The values of a row that the check sum covers.</summary>
        Public Class GoBD_Strukt
            Public Property BelegID As Integer
            Public Property Menge As Double
            Public Property Preis As Double
            Public Property MWSTKZ As Double
            Public Property Gesamt As Double
            Public Property Rabatt As Double
            Public Property Skonto As Double

            Friend Function Werte() As String()
                Return {BelegID.ToString(CultureInfo.InvariantCulture), Menge.ToString("R", CultureInfo.InvariantCulture),
                        Preis.ToString("R", CultureInfo.InvariantCulture), MWSTKZ.ToString("R", CultureInfo.InvariantCulture),
                        Gesamt.ToString("R", CultureInfo.InvariantCulture), Rabatt.ToString("R", CultureInfo.InvariantCulture),
                        Skonto.ToString("R", CultureInfo.InvariantCulture)}
            End Function
        End Class

        Private Shared ReadOnly Namen As String() = {"BelegID", "Menge", "Preis", "MWSTKZ", "Gesamt", "Rabatt", "Skonto"}

        Private Shared Function Summe(Text As String) As String
            Using sha As SHA256 = SHA256.Create()
                Return System.Convert.ToBase64String(sha.ComputeHash(Encoding.UTF8.GetBytes(Text)))
            End Using
        End Function

        ''' <summary>The text stored with the row: its values and their check sum.</summary>
        Public Function GetCryptKey(Daten As GoBD_Strukt) As String
            Dim Text As String = String.Join(";", Daten.Werte())
            Return Text & "|" & Summe(Text)
        End Function

        ''' <summary>The values stored with a row; Nothing when there are none or their check sum does not fit.</summary>
        Public Function Get_UncryptKey(Key As String) As GoBD_Strukt
            If String.IsNullOrEmpty(Key) OrElse Not Key.Contains("|") Then Return Nothing
            Dim Text As String = Key.Substring(0, Key.LastIndexOf("|"c))
            If Summe(Text) <> Key.Substring(Key.LastIndexOf("|"c) + 1) Then Return Nothing
            Dim w As String() = Text.Split(";"c)
            If w.Length <> Namen.Length Then Return Nothing
            Dim d As Func(Of Integer, Double) = Function(i) Double.Parse(w(i), CultureInfo.InvariantCulture)
            Return New GoBD_Strukt With {.BelegID = CInt(d(0)), .Menge = d(1), .Preis = d(2), .MWSTKZ = d(3), .Gesamt = d(4), .Rabatt = d(5), .Skonto = d(6)}
        End Function

        ''' <summary>Empty when the row matches its stored values; else the values that differ (or that no valid check sum is stored).</summary>
        Public Function CheckData(Aktuell As GoBD_Strukt, Gespeichert As GoBD_Strukt) As String
            If Gespeichert Is Nothing Then Return "keine gültige Prüfsumme"
            Dim a As String() = Aktuell.Werte(), g As String() = Gespeichert.Werte()
            Dim Ret As New List(Of String)
            For i As Integer = 0 To Namen.Length - 1
                If a(i) <> g(i) Then Ret.Add(Namen(i) & ": " & g(i) & " -> " & a(i))
            Next
            Return String.Join("; ", Ret)
        End Function
    End Class
End Namespace
