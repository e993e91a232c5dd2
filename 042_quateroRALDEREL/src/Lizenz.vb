' Decides whether the program may start, but only when the executable path contains
' QUATEROVDMA.EXE; any other executable skips the check, stores the encrypted empty string and
' returns True. Stored code and first-use date live in the registry, encrypted with
' StringVerschlüsseln and read back with StringEntschlüsseln, both with the value 100. Without a
' stored code, a trial window counted from first use applies. A code is accepted by format and
' checksum, then saved, so later starts pass without asking.
Option Compare Text
Option Explicit On 


Imports System.Random
Imports quatero.Basis.Registry
Module Lizenz
    Public Function fktCheckLizenz() As Boolean
        ' Any runtime error, such as an unparsable date or a non-digit character in a code, skips
        ' only the failing statement and carries on.
        On Error Resume Next

        Dim intPos As Byte
        Dim intPosSplit As Byte
        Dim arrSplit() As String
        Dim strLizenz As String = ""
        Dim dblSumme As Double
        Dim datErstBenutzung As Date
        Dim resMessage As Byte = 0
        Dim blnTestzeitraum As Boolean = False

        Dim intTestTage As Byte = 30

        If InStr(Application.ExecutablePath.ToUpper, "QUATEROVDMA.EXE") > 0 Then
            strLizenz = StringEntschlüsseln(Reg.GetRootKey(Reg.RegKey.Softwarefreischaltung, ""), 100)

            'Lizenz ist nicht vorhanden
            If Len(strLizenz) = 0 Then
                ' "DEMO" marks a missing first-use entry, so the current time is stored only on
                ' the first unlicensed start.
                If Reg.GetRootKey(Reg.RegKey.DatumErsteBenutzung, "DEMO") = "DEMO" Then
                    Reg.SetRootKey(Reg.RegKey.DatumErsteBenutzung, StringVerschlüsseln(CStr(Now), 100))
                End If

                datErstBenutzung = CDate(StringEntschlüsseln(Reg.GetRootKey(Reg.RegKey.DatumErsteBenutzung, "01.01.2000"), 100))

                ' A negative difference counts as expired, so moving the clock back before the
                ' stored date does not extend the trial.
                If DateDiff(DateInterval.Day, datErstBenutzung, Now) >= intTestTage Or DateDiff(DateInterval.Day, datErstBenutzung, Now) < 0 Then
                    resMessage = MsgBox("Der Testzeitraum ist abgelaufen." & vbNewLine & "Möchten Sie das Produkt registrieren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "!!! FRAGE !!!")
                    If resMessage = MsgBoxResult.Yes Then
                        strLizenz = InputBox("Das Programm ist nicht registriert." & vbNewLine & _
                                             "Bitte geben Sie Ihren Freischaltcode ein.", "Programm freischalten")
                    Else
                        GoTo Registrierung
                    End If
                Else
                    blnTestzeitraum = True
                    ' Remaining days are 30 minus the days elapsed, for example 30 - 12 = 18.
                    resMessage = MsgBox("Die Software darf noch " & intTestTage - (DateDiff(DateInterval.Day, datErstBenutzung, Now)) & " Tage benutzt werden." & vbNewLine & "Möchten Sie das Produkt registrieren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "!!! FRAGE !!!")
                    If resMessage = MsgBoxResult.Yes Then
                        strLizenz = InputBox("Das Programm ist nicht registriert." & vbNewLine & _
                                             "Bitte geben Sie Ihren Freischaltcode ein.", "Programm freischalten")
                    Else
                        ' Declining during the trial still returns True.
                        GoTo Checken
                    End If
                End If
            End If

            'Überprüfung auf Gültigkeit
            If Len(strLizenz) <> 23 Then
                ' Four groups of five characters joined by three dashes give exactly 23
                ' characters.
                GoTo Registrierung
            End If

            arrSplit = Split(strLizenz, "-")
            If UBound(arrSplit) <> 3 Then
                GoTo Registrierung
            End If


            For intPosSplit = 0 To UBound(arrSplit)
                ' The reset matters because a failing Int call is skipped under Resume Next,
                ' leaving 0 instead of the previous group's sum.
                dblSumme = 0
                ' Each group's five digits must add up to 20, for example 5+5+5+5+0; 1+2+3+4+5 =
                ' 15 is rejected.
                dblSumme = Int(Mid(arrSplit(intPosSplit), 1, 1)) + Int(Mid(arrSplit(intPosSplit), 2, 1)) + Int(Mid(arrSplit(intPosSplit), 3, 1)) + Int(Mid(arrSplit(intPosSplit), 4, 1)) + Int(Mid(arrSplit(intPosSplit), 5, 1))
                If Not dblSumme = 20 Then
                    ' During the trial, a checksum mismatch still lets the program run.
                    If blnTestzeitraum Then
                        GoTo Checken
                    End If
                    GoTo Registrierung
                End If
            Next intPosSplit

        End If
        ' damit immer saubere Kunden getrennt sind
        Reg.SetRootKey(Reg.RegKey.Softwarefreischaltung, StringVerschlüsseln(strLizenz, 100))

' Reached after a valid code has been saved, or directly when the trial user declines to register.
Checken:
            fktCheckLizenz = True
            Exit Function
' Reached when an expired user declines, or when the length or group count is wrong.
Registrierung:
            fktCheckLizenz = False
            Exit Function
    End Function
End Module
