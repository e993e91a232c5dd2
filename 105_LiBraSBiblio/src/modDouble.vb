' Numeric helpers that pull the Nth number out of free text, pick the larger or smaller of two
' values, and round to a given number of decimals or tens, either by cutting a formatted string or
' by scaling.
Imports System.Math

Public Module modDouble


    ' Gibt die Xte Zahl in einen String zurück
    Public Function GetXth_Number(ByVal St As String, ByVal xNumber As Integer) As Double
        'xNumber = Number with next Function called (=1 for 1st Number)
        'Returns End of String if no more Numbers found

        Dim T As String
        Dim ipos1 As Integer
        Dim ipos2 As Integer
        Dim i As Integer
        Dim result As Double = 0

        T = St
        ipos2 = 0
        For i = 1 To xNumber
            ipos1 = ipos2 + 1
            Do While ipos1 < Len(T)
                ' Every character below "0" or above "9" is skipped, including a minus sign or a
                ' leading dot, so the returned value is never negative.
                If Mid(T, ipos1, 1) > "9" Then
                    ipos1 = ipos1 + 1
                ElseIf Mid(T, ipos1, 1) < "0" Then
                    ipos1 = ipos1 + 1
                Else
                    Exit Do
                End If


            Loop
            If ipos1 < Len(T) Then
                ipos2 = ipos1
                Do While ipos2 < Len(T)
                    If InStr("1234567890,.", Mid(T, ipos2, 1)) > 0 Then
                        ipos2 = ipos2 + 1
                    Else
                        Exit Do
                    End If
                Loop
            End If
        Next i

        ' Example: "ab 12,5 cm" with xNumber 1 spans positions 4 to 8, giving "12,5 ", which Val
        ' reads as 12.5 after the comma swap; with no further number ipos1 passes ipos2 and 0 is
        ' returned.
        If ipos1 < ipos2 Then
            ' we have found a number
            result = Val(Replace(Mid(T, ipos1, ipos2 - ipos1 + 1), ",", "."))
        End If
        GetXth_Number = result
    End Function

    ' der grössere von beiden
    Public Function Maximum(ByVal W1 As Microsoft.VisualBasic.VariantType, ByVal W2 As Microsoft.VisualBasic.VariantType) As Microsoft.VisualBasic.VariantType
        If W1 >= W2 Then
            Maximum = W1
        Else
            Maximum = W2
        End If
    End Function

    ' der kleinere von beiden
    Public Function Minimum(ByVal W1 As Microsoft.VisualBasic.VariantType, ByVal W2 As Microsoft.VisualBasic.VariantType) As Microsoft.VisualBasic.VariantType
        If W1 <= W2 Then
            Minimum = W1
        Else
            Minimum = W2
        End If
    End Function

    ' rundet auf N Stellen nach dem Komma
    Public Function SetNachkomma(ByVal d As Double, ByVal N As Integer) As Double
        Dim ff As Double
        Dim z As Integer
        Dim newval As Double
        Dim s As String
        ff = d
        Select Case N
            Case Is > 0
                If ff < 0 Then
                    ' Adding half a unit of the (N+1)th decimal away from zero turns the later
                    ' truncation into rounding: 1.236 with N 2 becomes 1.241, is cut to "1,24" and
                    ' returns 1.24.
                    ff = ff - CDbl((5) * 10 ^ (-(N + 1))) ' Rundungsfehler beseitigen
                Else
                    ff = ff + CDbl((5) * 10 ^ (-(N + 1))) ' Rundungsfehler beseitigen
                End If
                s = Format(ff, "0.0##############")
                ' Relies on the current culture writing a comma as decimal separator, and keeps
                ' exactly N digits after it.
                s = Left$(s, InStr(s, ",") + N)
                ff = CDbl(s)
                SetNachkomma = ff
            Case Else
                Dim fs As Double
                Dim fr As Double
                ff = d
                ' For N of 0 or below, scaling by 10^N rounds to units, tens and so on: 1234 with
                ' N -1 gives Int(123.4 + 0.5) = 123, divided by 0.1 is 1230.
                fs = 10 ^ CDbl(N)
                fr = CDbl(0.5)
                If ff < 0 Then
                    z = Fix(CDbl(ff * fs) - fr) / fs
                Else
                    z = Int(CDbl(ff * fs) + fr) / fs
                End If
                SetNachkomma = z
        End Select
    End Function


End Module
