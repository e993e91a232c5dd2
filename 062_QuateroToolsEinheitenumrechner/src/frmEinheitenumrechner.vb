' Keeps five groups of text boxes on a unit-conversion form in step: leistung, fläche, geschwind,
' zeit and volumen. Each handler here runs when one box loses focus. It turns an empty entry into
' 0 and parses the text with CDbl. It then converts the entry by one fixed factor into the value
' of the group's reference box (leistung1, fläche1, geschwind1, zeit1 or volumen1), and from that
' reference value writes every other box of the group with its own factor. Setting Text does not
' move focus, so these writes raise no further Leave events and no handler calls another; the only
' state the boxes share is their displayed text.
Imports Quatero.Basis.Forms

Partial Public Class frmEinheitenumrechner
    Inherits EvrovanForm

    ''' <summary>
    ''' Treats leistung2 as the reference value divided by 1000, so the entry is multiplied by 1000
    ''' to get wert1, which then feeds every other leistung box. Example: 2 in leistung2 gives wert1
    ''' = 2000, so leistung1, leistung3 and leistung5 show 2,000.0000, leistung4 shows 203.9432,
    ''' leistung6 shows 7.2000 and leistung11 shows 2.6820. The box being left is never rewritten,
    ''' so it keeps the text exactly as typed.
    ''' </summary>
    Private Sub leistung2_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles leistung2.Leave
        ' An empty box is set to 0 first so CDbl below has a number to parse; assigning the
        ' Integer 0 to Text leaves "0" in the box. Text that is not a number, such as "abc", is
        ' not caught here and makes CDbl throw.
        If (leistung2.Text = "") Then
            leistung2.Text = 0
        End If

        Dim wert1, wert2 As Double

        ' Assigning Nothing to a Double sets it to 0.0; every value that is read below is assigned
        ' again first.
        wert1 = Nothing
        wert2 = CDbl(leistung2.Text)
        Dim lwert1, lwert3, lwert4, lwert5, lwert6, lwert7, lwert8, lwert9, lwert11 As Double
        lwert1 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        lwert8 = Nothing
        lwert9 = Nothing
        lwert11 = Nothing
        ' wert1 is the group's reference value; each output below is computed from it alone and
        ' not from another output, so the order of the writes has no effect.
        wert1 = wert2 * 1000
        ' N4 gives four decimals with the current culture's group and decimal separators; the
        ' examples in these comments use comma grouping and a period.
        leistung1.Text = wert1.ToString("N4")
        ' leistung3 and leistung5 use factor 1, so in every leistung handler they show the same
        ' text as leistung1.
        lwert3 = wert1
        leistung3.Text = lwert3.ToString("N4")
        ' The output factors are repeated in every leistung handler, and each handler's first step
        ' uses the inverse of its own box's factor; changing one factor means changing it in each
        ' copy and its inverse in the matching handler. Dividing by 9.80665 here and multiplying
        ' by it in leistung4_Leave make that pair undo each other.
        lwert4 = wert1 / (9.80665)
        leistung4.Text = lwert4.ToString("N4")
        lwert5 = wert1
        leistung5.Text = lwert5.ToString("N4")
        lwert6 = wert1 * (0.0036)
        leistung6.Text = lwert6.ToString("N4")
        ' The leistung7 and leistung9 factors are small, so a reference value of 1000 shows only
        ' 0.2388 and 0.8597.
        lwert7 = wert1 * (0.000238799944467583)
        leistung7.Text = lwert7.ToString("N4")
        lwert8 = wert1 * (0.85968)
        leistung8.Text = lwert8.ToString("N4")
        lwert9 = wert1 * (0.000859680133277801)
        leistung9.Text = lwert9.ToString("N4")
        ' Dividing by 745.72218 means a reference value of 745.72218 shows exactly 1.0000 in
        ' leistung11.
        lwert11 = wert1 / (745.72218)
        leistung11.Text = lwert11.ToString("N4")
    End Sub

    ''' <summary>
    ''' leistung3 has factor 1, so its entry is the reference value unchanged and leistung2 receives
    ''' a thousandth of it. Example: 500 gives leistung1 500.0000, leistung2 0.5000, leistung6
    ''' 1.8000 and leistung8 429.8400.
    ''' </summary>
    Private Sub leistung3_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles leistung3.Leave
        If (leistung3.Text = "") Then
            leistung3.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(leistung3.Text)
        Dim lwert1, lwert2, lwert4, lwert5, lwert6, lwert7, lwert8, lwert9, lwert11 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        lwert8 = Nothing
        lwert9 = Nothing
        lwert11 = Nothing
        wert1 = wert2
        leistung1.Text = wert1.ToString("N4")
        lwert2 = wert1 / (1000)
        leistung2.Text = lwert2.ToString("N4")
        lwert4 = wert1 / (9.80665)
        leistung4.Text = lwert4.ToString("N4")
        lwert5 = wert1
        leistung5.Text = lwert5.ToString("N4")
        lwert6 = wert1 * (0.0036)
        leistung6.Text = lwert6.ToString("N4")
        lwert7 = wert1 * (0.000238799944467583)
        leistung7.Text = lwert7.ToString("N4")
        lwert8 = wert1 * (0.85968)
        leistung8.Text = lwert8.ToString("N4")
        lwert9 = wert1 * (0.000859680133277801)
        leistung9.Text = lwert9.ToString("N4")
        lwert11 = wert1 / (745.72218)
        leistung11.Text = lwert11.ToString("N4")

    End Sub

    ''' <summary>
    ''' Multiplying by 9.80665 undoes the division that fills leistung4. Example: 10 gives wert1 =
    ''' 98.0665, so leistung2 shows 0.0981 (0.0980665 rounded to four decimals) and leistung11 shows
    ''' 0.1315.
    ''' </summary>
    Private Sub leistung4_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles leistung4.Leave
        If (leistung4.Text = "") Then
            leistung4.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(leistung4.Text)
        Dim lwert1, lwert2, lwert3, lwert5, lwert6, lwert7, lwert8, lwert9, lwert11 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert3 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        lwert8 = Nothing
        lwert9 = Nothing
        lwert11 = Nothing
        wert1 = wert2 * (9.80665)
        leistung1.Text = wert1.ToString("N4")
        lwert3 = wert1
        leistung3.Text = lwert3.ToString("N4")
        lwert2 = wert1 / (1000)
        leistung2.Text = lwert2.ToString("N4")
        lwert5 = wert1
        leistung5.Text = lwert5.ToString("N4")
        lwert6 = wert1 * (0.0036)
        leistung6.Text = lwert6.ToString("N4")
        lwert7 = wert1 * (0.000238799944467583)
        leistung7.Text = lwert7.ToString("N4")
        lwert8 = wert1 * (0.85968)
        leistung8.Text = lwert8.ToString("N4")
        lwert9 = wert1 * (0.000859680133277801)
        leistung9.Text = lwert9.ToString("N4")
        lwert11 = wert1 / (745.72218)
        leistung11.Text = lwert11.ToString("N4")

    End Sub

    ''' <summary>
    ''' leistung5 also has factor 1, so this handler gives the same results as leistung3_Leave; only
    ''' the order of the writes differs. Example: 1000 gives leistung4 101.9716 and leistung2
    ''' 1.0000.
    ''' </summary>
    Private Sub leistung5_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles leistung5.Leave
        If (leistung5.Text = "") Then
            leistung5.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(leistung5.Text)
        Dim lwert1, lwert2, lwert3, lwert4, lwert6, lwert7, lwert8, lwert9, lwert11 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        lwert8 = Nothing
        lwert9 = Nothing
        lwert11 = Nothing
        wert1 = wert2
        leistung1.Text = wert1.ToString("N4")
        lwert4 = wert1 / (9.80665)
        leistung4.Text = lwert4.ToString("N4")
        lwert3 = wert1
        leistung3.Text = lwert3.ToString("N4")
        lwert2 = wert1 / (1000)
        leistung2.Text = lwert2.ToString("N4")
        lwert6 = wert1 * (0.0036)
        leistung6.Text = lwert6.ToString("N4")
        lwert7 = wert1 * (0.000238799944467583)
        leistung7.Text = lwert7.ToString("N4")
        lwert8 = wert1 * (0.85968)
        leistung8.Text = lwert8.ToString("N4")
        lwert9 = wert1 * (0.000859680133277801)
        leistung9.Text = lwert9.ToString("N4")
        lwert11 = wert1 / (745.72218)
        leistung11.Text = lwert11.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by the fixed 0.0036 returns to the reference value. Example: 7.2 gives wert1 = 2000
    ''' and leistung2 2.0000. The divisor is a constant, so an entry of 0 just yields zeros in every
    ''' box.
    ''' </summary>
    Private Sub leistung6_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles leistung6.Leave
        If (leistung6.Text = "") Then
            leistung6.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(leistung6.Text)
        Dim lwert1, lwert2, lwert3, lwert4, lwert5, lwert7, lwert8, lwert9, lwert11 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert7 = Nothing
        lwert8 = Nothing
        lwert9 = Nothing
        lwert11 = Nothing
        wert1 = wert2 / (0.0036)
        leistung1.Text = wert1.ToString("N4")
        lwert5 = wert1
        leistung5.Text = lwert5.ToString("N4")
        lwert4 = wert1 / (9.80665)
        leistung4.Text = lwert4.ToString("N4")
        lwert3 = wert1
        leistung3.Text = lwert3.ToString("N4")
        lwert2 = wert1 / (1000)
        leistung2.Text = lwert2.ToString("N4")
        lwert7 = wert1 * (0.000238799944467583)
        leistung7.Text = lwert7.ToString("N4")
        lwert8 = wert1 * (0.85968)
        leistung8.Text = lwert8.ToString("N4")
        lwert9 = wert1 * (0.000859680133277801)
        leistung9.Text = lwert9.ToString("N4")
        lwert11 = wert1 / (745.72218)
        leistung11.Text = lwert11.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by the small factor 0.000238799944467583 magnifies the entry: 1 gives a reference
    ''' value of about 4187.6. Because leistung7 shows a rounded value, typing back the 0.2388 it
    ''' showed for a reference of 1000 gives 1,000.0002, not 1,000.0000.
    ''' </summary>
    Private Sub leistung7_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles leistung7.Leave
        If (leistung7.Text = "") Then
            leistung7.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(leistung7.Text)
        Dim lwert1, lwert2, lwert3, lwert4, lwert5, lwert6, lwert8, lwert9, lwert11 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert8 = Nothing
        lwert9 = Nothing
        lwert11 = Nothing
        wert1 = wert2 / (0.000238799944467583)
        leistung1.Text = wert1.ToString("N4")
        lwert6 = wert1 * (0.0036)
        leistung6.Text = lwert6.ToString("N4")
        lwert5 = wert1
        leistung5.Text = lwert5.ToString("N4")
        lwert4 = wert1 / (9.80665)
        leistung4.Text = lwert4.ToString("N4")
        lwert3 = wert1
        leistung3.Text = lwert3.ToString("N4")
        lwert2 = wert1 / (1000)
        leistung2.Text = lwert2.ToString("N4")
        lwert8 = wert1 * (0.85968)
        leistung8.Text = lwert8.ToString("N4")
        lwert9 = wert1 * (0.000859680133277801)
        leistung9.Text = lwert9.ToString("N4")
        lwert11 = wert1 / (745.72218)
        leistung11.Text = lwert11.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 0.85968 returns to the reference value. Example: 0.85968 gives wert1 = 1,
    ''' leistung2 0.0010 and leistung9 0.0009.
    ''' </summary>
    Private Sub leistung8_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles leistung8.Leave
        If (leistung8.Text = "") Then
            leistung8.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(leistung8.Text)
        Dim lwert1, lwert2, lwert3, lwert4, lwert5, lwert6, lwert7, lwert9, lwert11 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        lwert9 = Nothing
        lwert11 = Nothing
        wert1 = wert2 / (0.85968)
        leistung1.Text = wert1.ToString("N4")
        lwert7 = wert1 * (0.000238799944467583)
        leistung7.Text = lwert7.ToString("N4")
        lwert6 = wert1 * (0.0036)
        leistung6.Text = lwert6.ToString("N4")
        lwert5 = wert1
        leistung5.Text = lwert5.ToString("N4")
        lwert4 = wert1 / (9.80665)
        leistung4.Text = lwert4.ToString("N4")
        lwert3 = wert1
        leistung3.Text = lwert3.ToString("N4")
        lwert2 = wert1 / (1000)
        leistung2.Text = lwert2.ToString("N4")
        lwert9 = wert1 * (0.000859680133277801)
        leistung9.Text = lwert9.ToString("N4")
        lwert11 = wert1 / (745.72218)
        leistung11.Text = lwert11.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 0.000859680133277801 gives a reference of about 1163.2 for an entry of 1.
    ''' leistung8 then shows 999.9998 rather than 1,000.0000, because 0.85968 and this divisor are
    ''' not exactly a thousandfold apart.
    ''' </summary>
    Private Sub leistung9_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles leistung9.Leave
        If (leistung9.Text = "") Then
            leistung9.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(leistung9.Text)
        Dim lwert1, lwert2, lwert3, lwert4, lwert5, lwert6, lwert7, lwert8, lwert11 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        lwert8 = Nothing
        lwert11 = Nothing
        wert1 = wert2 / (0.000859680133277801)
        leistung1.Text = wert1.ToString("N4")
        lwert8 = wert1 * (0.85968)
        leistung8.Text = lwert8.ToString("N4")
        lwert7 = wert1 * (0.000238799944467583)
        leistung7.Text = lwert7.ToString("N4")
        lwert6 = wert1 * (0.0036)
        leistung6.Text = lwert6.ToString("N4")
        lwert5 = wert1
        leistung5.Text = lwert5.ToString("N4")
        lwert4 = wert1 / (9.80665)
        leistung4.Text = lwert4.ToString("N4")
        lwert3 = wert1
        leistung3.Text = lwert3.ToString("N4")
        lwert2 = wert1 / (1000)
        leistung2.Text = lwert2.ToString("N4")
        lwert11 = wert1 / (745.72218)
        leistung11.Text = lwert11.ToString("N4")

    End Sub

    ''' <summary>
    ''' Multiplying by 745.72218 undoes the division that fills leistung11. Example: 1 gives
    ''' leistung1 745.7222 and leistung2 0.7457; 2 gives leistung1 1,491.4444.
    ''' </summary>
    Private Sub leistung11_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles leistung11.Leave
        If (leistung11.Text = "") Then
            leistung11.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(leistung11.Text)
        Dim lwert1, lwert2, lwert3, lwert4, lwert5, lwert6, lwert7, lwert8, lwert9 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        lwert8 = Nothing
        lwert9 = Nothing
        wert1 = wert2 * (745.72218)
        leistung1.Text = wert1.ToString("N4")
        lwert9 = wert1 * (0.000859680133277801)
        leistung9.Text = lwert9.ToString("N4")
        lwert8 = wert1 * (0.85968)
        leistung8.Text = lwert8.ToString("N4")
        lwert7 = wert1 * (0.000238799944467583)
        leistung7.Text = lwert7.ToString("N4")
        lwert6 = wert1 * (0.0036)
        leistung6.Text = lwert6.ToString("N4")
        lwert5 = wert1
        leistung5.Text = lwert5.ToString("N4")
        lwert4 = wert1 / (9.80665)
        leistung4.Text = lwert4.ToString("N4")
        lwert3 = wert1
        leistung3.Text = lwert3.ToString("N4")
        lwert2 = wert1 / (1000)
        leistung2.Text = lwert2.ToString("N4")

    End Sub

    ''' <summary>
    ''' fläche1 holds the reference value itself, so its entry is used as parsed and each other box
    ''' divides it by a power of ten: 10^4, 10^10, 10^8 and 10^6. Example: 50000 gives fläche2
    ''' 5.0000, fläche4 0.0005 and fläche5 0.0500, while fläche3 gets 0.000005 and shows 0.0000.
    ''' </summary>
    Private Sub fläche1_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles fläche1.Leave
        If (fläche1.Text = "") Then
            fläche1.Text = 0
        End If

        Dim wert1 As Double

        wert1 = CDbl(fläche1.Text)
        Dim lwert1, lwert2, lwert3, lwert4 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        ' lwert1 to lwert4 feed fläche2 to fläche5, one number higher, so match each line by its
        ' target box when editing.
        lwert1 = wert1 / (10000)
        fläche2.Text = lwert1.ToString("N4")
        ' fläche3 shows 0.0000 for any reference value below about 500,000, since anything smaller
        ' than 0.00005 rounds away at four decimals.
        lwert2 = wert1 / (1.0E+10)
        fläche3.Text = lwert2.ToString("N4")
        lwert3 = wert1 / (1.0E+08)
        fläche4.Text = lwert3.ToString("N4")
        lwert4 = wert1 / (1000000)
        fläche5.Text = lwert4.ToString("N4")

    End Sub

    ''' <summary>
    ''' Multiplying by 10000 reverses the fläche2 division. Example: 3 gives fläche1 30,000.0000,
    ''' fläche4 0.0003 and fläche5 0.0300.
    ''' </summary>
    Private Sub fläche2_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles fläche2.Leave
        If (fläche2.Text = "") Then
            fläche2.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(fläche2.Text)
        Dim lwert3, lwert4, lwert5 As Double
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        wert1 = wert2 * (10000)
        fläche1.Text = wert1.ToString("N4")
        lwert3 = wert1 / (1.0E+10)
        fläche3.Text = lwert3.ToString("N4")
        lwert4 = wert1 / (1.0E+08)
        fläche4.Text = lwert4.ToString("N4")
        lwert5 = wert1 / (1000000)
        fläche5.Text = lwert5.ToString("N4")

    End Sub

    ''' <summary>
    ''' fläche3 has the largest factor in the group. Example: 2 gives fläche1 20,000,000,000.0000,
    ''' fläche2 2,000,000.0000, fläche4 200.0000 and fläche5 20,000.0000. Leaving fläche3 while it
    ''' shows the rounded 0.0000 parses as 0 and sets every fläche box to zero.
    ''' </summary>
    Private Sub fläche3_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles fläche3.Leave
        If (fläche3.Text = "") Then
            fläche3.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(fläche3.Text)
        Dim lwert1, lwert4, lwert5 As Double
        lwert1 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        wert1 = wert2 * (1.0E+10)
        fläche1.Text = wert1.ToString("N4")
        lwert1 = wert1 / (10000)
        fläche2.Text = lwert1.ToString("N4")
        lwert4 = wert1 / (1.0E+08)
        fläche4.Text = lwert4.ToString("N4")
        lwert5 = wert1 / (1000000)
        fläche5.Text = lwert5.ToString("N4")

    End Sub

    ''' <summary>
    ''' Multiplying by 10^8 reverses the fläche4 division. Example: 1 gives fläche1
    ''' 100,000,000.0000, fläche3 0.0100, fläche2 10,000.0000 and fläche5 100.0000.
    ''' </summary>
    Private Sub fläche4_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles fläche4.Leave
        If (fläche4.Text = "") Then
            fläche4.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(fläche4.Text)
        Dim lwert1, lwert2, lwert5 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert5 = Nothing
        wert1 = wert2 * (1.0E+08)
        fläche1.Text = wert1.ToString("N4")
        lwert2 = wert1 / (1.0E+10)
        fläche3.Text = lwert2.ToString("N4")
        lwert1 = wert1 / (10000)
        fläche2.Text = lwert1.ToString("N4")
        lwert5 = wert1 / (1000000)
        fläche5.Text = lwert5.ToString("N4")

    End Sub

    ''' <summary>
    ''' Multiplying by 10^6 reverses the fläche5 division. Example: 1 gives fläche1 1,000,000.0000,
    ''' fläche4 0.0100, fläche3 0.0001 and fläche2 100.0000.
    ''' </summary>
    Private Sub fläche5_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles fläche5.Leave
        If (fläche5.Text = "") Then
            fläche5.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(fläche5.Text)
        Dim lwert1, lwert3, lwert4 As Double
        lwert1 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        wert1 = wert2 * (1000000)
        fläche1.Text = wert1.ToString("N4")
        lwert4 = wert1 / (1.0E+08)
        fläche4.Text = lwert4.ToString("N4")
        lwert3 = wert1 / (1.0E+10)
        fläche3.Text = lwert3.ToString("N4")
        lwert1 = wert1 / (10000)
        fläche2.Text = lwert1.ToString("N4")

    End Sub

    ''' <summary>
    ''' geschwind1 is the reference value and is used as parsed; each other box is it times a fixed
    ''' factor. Example: 10 gives geschwind2 600.0000, geschwind3 36.0000, geschwind4 32.8084,
    ''' geschwind5 1,968.5039, geschwind6 22.3699 and geschwind7 19.4385.
    ''' </summary>
    Private Sub geschwind1_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles geschwind1.Leave
        If (geschwind1.Text = "") Then
            geschwind1.Text = 0
        End If

        Dim wert1 As Double

        wert1 = CDbl(geschwind1.Text)
        Dim lwert1, lwert2, lwert3, lwert4, lwert5, lwert6 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert1 = wert1 * (60)
        geschwind2.Text = lwert1.ToString("N4")
        lwert2 = wert1 * (3.6)
        geschwind3.Text = lwert2.ToString("N4")
        lwert3 = wert1 * (3.280839895013123)
        geschwind4.Text = lwert3.ToString("N4")
        ' 196.85039370078738 is exactly 60 times 3.280839895013123, so before rounding geschwind5
        ' is always 60 times geschwind4, just as geschwind2 is 60 times geschwind1.
        lwert4 = wert1 * (196.85039370078738)
        geschwind5.Text = lwert4.ToString("N4")
        lwert5 = wert1 * (2.23699372526456)
        geschwind6.Text = lwert5.ToString("N4")
        lwert6 = wert1 * (1.94384617178935)
        geschwind7.Text = lwert6.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 60 returns to geschwind1. Example: 120 gives geschwind1 2.0000, geschwind3
    ''' 7.2000 and geschwind5 393.7008.
    ''' </summary>
    Private Sub geschwind2_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles geschwind2.Leave
        If (geschwind2.Text = "") Then
            geschwind2.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(geschwind2.Text)
        ' lwert2 to lwert6 here fill geschwind3 to geschwind7, one number higher; in the handlers
        ' that follow, the locals carry the target box's own number.
        Dim lwert2, lwert3, lwert4, lwert5, lwert6 As Double
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        wert1 = wert2 / (60)
        geschwind1.Text = wert1.ToString("N4")
        lwert2 = wert1 * (3.6)
        geschwind3.Text = lwert2.ToString("N4")
        lwert3 = wert1 * (3.280839895013123)
        geschwind4.Text = lwert3.ToString("N4")
        lwert4 = wert1 * (196.85039370078738)
        geschwind5.Text = lwert4.ToString("N4")
        lwert5 = wert1 * (2.23699372526456)
        geschwind6.Text = lwert5.ToString("N4")
        lwert6 = wert1 * (1.94384617178935)
        geschwind7.Text = lwert6.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 3.6 returns to geschwind1. Example: 36 gives geschwind1 10.0000, geschwind2
    ''' 600.0000 and geschwind4 32.8084.
    ''' </summary>
    Private Sub geschwind3_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles geschwind3.Leave
        If (geschwind3.Text = "") Then
            geschwind3.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(geschwind3.Text)
        Dim lwert2, lwert4, lwert5, lwert6, lwert7 As Double
        lwert2 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        wert1 = wert2 / (3.6)
        geschwind1.Text = wert1.ToString("N4")
        lwert2 = wert1 * (60)
        geschwind2.Text = lwert2.ToString("N4")
        lwert4 = wert1 * (3.280839895013123)
        geschwind4.Text = lwert4.ToString("N4")
        lwert5 = wert1 * (196.85039370078738)
        geschwind5.Text = lwert5.ToString("N4")
        lwert6 = wert1 * (2.23699372526456)
        geschwind6.Text = lwert6.ToString("N4")
        lwert7 = wert1 * (1.94384617178935)
        geschwind7.Text = lwert7.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 3.280839895013123 returns to geschwind1. Example: 100 gives geschwind1 30.4800,
    ''' geschwind3 109.7280 and geschwind2 1,828.8000.
    ''' </summary>
    Private Sub geschwind4_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles geschwind4.Leave
        If (geschwind4.Text = "") Then
            geschwind4.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(geschwind4.Text)
        Dim lwert2, lwert3, lwert5, lwert6, lwert7 As Double
        lwert2 = Nothing
        lwert3 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        wert1 = wert2 / (3.280839895013123)
        geschwind1.Text = wert1.ToString("N4")
        lwert3 = wert1 * (3.6)
        geschwind3.Text = lwert3.ToString("N4")
        lwert2 = wert1 * (60)
        geschwind2.Text = lwert2.ToString("N4")
        lwert5 = wert1 * (196.85039370078738)
        geschwind5.Text = lwert5.ToString("N4")
        lwert6 = wert1 * (2.23699372526456)
        geschwind6.Text = lwert6.ToString("N4")
        lwert7 = wert1 * (1.94384617178935)
        geschwind7.Text = lwert7.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 196.85039370078738 returns to geschwind1. Example: 1000 gives geschwind1 5.0800,
    ''' geschwind4 16.6667, geschwind3 18.2880 and geschwind2 304.8000.
    ''' </summary>
    Private Sub geschwind5_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles geschwind5.Leave
        If (geschwind5.Text = "") Then
            geschwind5.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(geschwind5.Text)
        Dim lwert2, lwert3, lwert4, lwert6, lwert7 As Double
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        wert1 = wert2 / (196.85039370078738)
        geschwind1.Text = wert1.ToString("N4")
        lwert4 = wert1 * (3.280839895013123)
        geschwind4.Text = lwert4.ToString("N4")
        lwert3 = wert1 * (3.6)
        geschwind3.Text = lwert3.ToString("N4")
        lwert2 = wert1 * (60)
        geschwind2.Text = lwert2.ToString("N4")
        lwert6 = wert1 * (2.23699372526456)
        geschwind6.Text = lwert6.ToString("N4")
        lwert7 = wert1 * (1.94384617178935)
        geschwind7.Text = lwert7.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 2.23699372526456 returns to geschwind1. Example: an entry of 22.3699372526456
    ''' gives geschwind1 10.0000 and geschwind7 19.4385.
    ''' </summary>
    Private Sub geschwind6_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles geschwind6.Leave
        If (geschwind6.Text = "") Then
            geschwind6.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(geschwind6.Text)
        Dim lwert2, lwert3, lwert4, lwert5, lwert7 As Double
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert7 = Nothing
        wert1 = wert2 / (2.23699372526456)
        geschwind1.Text = wert1.ToString("N4")
        lwert5 = wert1 * (196.85039370078738)
        geschwind5.Text = lwert5.ToString("N4")
        lwert4 = wert1 * (3.280839895013123)
        geschwind4.Text = lwert4.ToString("N4")
        lwert3 = wert1 * (3.6)
        geschwind3.Text = lwert3.ToString("N4")
        lwert2 = wert1 * (60)
        geschwind2.Text = lwert2.ToString("N4")
        lwert7 = wert1 * (1.94384617178935)
        geschwind7.Text = lwert7.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 1.94384617178935 returns to geschwind1. Example: an entry equal to that factor
    ''' gives geschwind1 1.0000, geschwind3 3.6000 and geschwind2 60.0000.
    ''' </summary>
    Private Sub geschwind7_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles geschwind7.Leave
        If (geschwind7.Text = "") Then
            geschwind7.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(geschwind7.Text)
        Dim lwert2, lwert3, lwert4, lwert5, lwert6 As Double
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        wert1 = wert2 / (1.94384617178935)
        geschwind1.Text = wert1.ToString("N4")
        lwert6 = wert1 * (2.23699372526456)
        geschwind6.Text = lwert6.ToString("N4")
        lwert5 = wert1 * (196.85039370078738)
        geschwind5.Text = lwert5.ToString("N4")
        lwert4 = wert1 * (3.280839895013123)
        geschwind4.Text = lwert4.ToString("N4")
        lwert3 = wert1 * (3.6)
        geschwind3.Text = lwert3.ToString("N4")
        lwert2 = wert1 * (60)
        geschwind2.Text = lwert2.ToString("N4")

    End Sub

    ''' <summary>
    ''' zeit1 is the reference value. The divisors 60, 3600, 86400 and 604800 grow by the whole
    ''' factors 60, 24 and 7, so suitable multiples give exact results. Example: 7200 gives zeit2
    ''' 120.0000, zeit3 2.0000, zeit4 0.0833 and zeit5 0.0119.
    ''' </summary>
    Private Sub zeit1_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles zeit1.Leave
        If (zeit1.Text = "") Then
            zeit1.Text = 0
        End If

        Dim wert1 As Double

        wert1 = CDbl(zeit1.Text)
        Dim lwert1, lwert2, lwert3, lwert4 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert1 = wert1 / (60)
        zeit2.Text = lwert1.ToString("N4")
        lwert2 = wert1 / (3600)
        zeit3.Text = lwert2.ToString("N4")
        lwert3 = wert1 / (86400)
        zeit4.Text = lwert3.ToString("N4")
        lwert4 = wert1 / (604800)
        zeit5.Text = lwert4.ToString("N4")

    End Sub

    ''' <summary>
    ''' Multiplying by 60 returns to zeit1. Example: 90 gives zeit1 5,400.0000, zeit3 1.5000, zeit4
    ''' 0.0625 and zeit5 0.0089.
    ''' </summary>
    Private Sub zeit2_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles zeit2.Leave
        If (zeit2.Text = "") Then
            zeit2.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(zeit2.Text)
        Dim lwert2, lwert3, lwert4 As Double
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        wert1 = wert2 * (60)
        zeit1.Text = wert1.ToString("N4")
        lwert2 = wert1 / (3600)
        zeit3.Text = lwert2.ToString("N4")
        lwert3 = wert1 / (86400)
        zeit4.Text = lwert3.ToString("N4")
        lwert4 = wert1 / (604800)
        zeit5.Text = lwert4.ToString("N4")

    End Sub

    ''' <summary>
    ''' Multiplying by 3600 returns to zeit1. Example: 48 gives zeit1 172,800.0000, zeit2
    ''' 2,880.0000, zeit4 2.0000 and zeit5 0.2857. Here lwert1 fills zeit2, while lwert4 and lwert5
    ''' carry their target's number.
    ''' </summary>
    Private Sub zeit3_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles zeit3.Leave
        If (zeit3.Text = "") Then
            zeit3.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(zeit3.Text)
        Dim lwert1, lwert4, lwert5 As Double
        lwert1 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        wert1 = wert2 * (3600)
        zeit1.Text = wert1.ToString("N4")
        lwert1 = wert1 / (60)
        zeit2.Text = lwert1.ToString("N4")
        lwert4 = wert1 / (86400)
        zeit4.Text = lwert4.ToString("N4")
        lwert5 = wert1 / (604800)
        zeit5.Text = lwert5.ToString("N4")

    End Sub

    ''' <summary>
    ''' Multiplying by 86400 returns to zeit1. Example: 14 gives zeit1 1,209,600.0000, zeit3
    ''' 336.0000, zeit2 20,160.0000 and zeit5 2.0000.
    ''' </summary>
    Private Sub zeit4_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles zeit4.Leave
        If (zeit4.Text = "") Then
            zeit4.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(zeit4.Text)
        Dim lwert2, lwert3, lwert5 As Double
        lwert2 = Nothing
        lwert3 = Nothing
        lwert5 = Nothing
        wert1 = wert2 * (86400)
        zeit1.Text = wert1.ToString("N4")
        lwert3 = wert1 / (3600)
        zeit3.Text = lwert3.ToString("N4")
        lwert2 = wert1 / (60)
        zeit2.Text = lwert2.ToString("N4")
        lwert5 = wert1 / (604800)
        zeit5.Text = lwert5.ToString("N4")

    End Sub

    ''' <summary>
    ''' Multiplying by 604800 returns to zeit1. Example: 1 gives zeit1 604,800.0000, zeit4 7.0000,
    ''' zeit3 168.0000 and zeit2 10,080.0000.
    ''' </summary>
    Private Sub zeit5_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles zeit5.Leave
        If (zeit5.Text = "") Then
            zeit5.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(zeit5.Text)
        Dim lwert2, lwert3, lwert4 As Double
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        wert1 = wert2 * (604800)
        zeit1.Text = wert1.ToString("N4")
        lwert4 = wert1 / (86400)
        zeit4.Text = lwert4.ToString("N4")
        lwert3 = wert1 / (3600)
        zeit3.Text = lwert3.ToString("N4")
        lwert2 = wert1 / (60)
        zeit2.Text = lwert2.ToString("N4")

    End Sub

    ''' <summary>
    ''' volumen1 is the reference value; the first three factors are powers of ten and the last four
    ''' are fixed decimals. Example: 1000 gives volumen2 1.0000, volumen3 0.0010, volumen4 0.0100,
    ''' volumen5 61.0240, volumen6 0.0353, volumen7 0.0013 and volumen8 0.0004.
    ''' </summary>
    Private Sub volumen1_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles volumen1.Leave
        If (volumen1.Text = "") Then
            volumen1.Text = 0
        End If

        Dim wert1 As Double

        wert1 = CDbl(volumen1.Text)
        Dim lwert1, lwert2, lwert3, lwert4, lwert5, lwert6, lwert7 As Double
        lwert1 = Nothing
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        lwert1 = wert1 * (0.001)
        volumen2.Text = lwert1.ToString("N4")
        lwert2 = wert1 * (1.0E-06)
        volumen3.Text = lwert2.ToString("N4")
        lwert3 = wert1 * (1.0E-05)
        volumen4.Text = lwert3.ToString("N4")
        lwert4 = wert1 * (0.061023982)
        volumen5.Text = lwert4.ToString("N4")
        lwert5 = wert1 * (3.53144E-05)
        volumen6.Text = lwert5.ToString("N4")
        lwert6 = wert1 * (1.3079018318670898E-06)
        volumen7.Text = lwert6.ToString("N4")
        ' With a factor this small, volumen8 shows 0.0000 until the reference value reaches about
        ' 142 (0.00005 / 3.531E-07 ≈ 141.6).
        lwert7 = wert1 * (3.531E-07)
        volumen8.Text = lwert7.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 0.001 returns to volumen1. Example: 2 gives volumen1 2,000.0000, volumen4 0.0200
    ''' and volumen5 122.0480.
    ''' </summary>
    Private Sub volumen2_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles volumen2.Leave
        If (volumen2.Text = "") Then
            volumen2.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(volumen2.Text)
        ' lwert2 to lwert7 fill volumen3 to volumen8, one number higher, so match each line by its
        ' target box.
        Dim lwert2, lwert3, lwert4, lwert5, lwert6, lwert7 As Double
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        wert1 = wert2 / (0.001)
        volumen1.Text = wert1.ToString("N4")
        lwert2 = wert1 * (1.0E-06)
        volumen3.Text = lwert2.ToString("N4")
        lwert3 = wert1 * (1.0E-05)
        volumen4.Text = lwert3.ToString("N4")
        lwert4 = wert1 * (0.061023982)
        volumen5.Text = lwert4.ToString("N4")
        lwert5 = wert1 * (3.53144E-05)
        volumen6.Text = lwert5.ToString("N4")
        lwert6 = wert1 * (1.3079018318670898E-06)
        volumen7.Text = lwert6.ToString("N4")
        lwert7 = wert1 * (3.531E-07)
        volumen8.Text = lwert7.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 1.0E-06 returns to volumen1. Example: 1 gives volumen1 1,000,000.0000, volumen2
    ''' 1,000.0000, volumen4 10.0000, volumen5 61,023.9820 and volumen8 0.3531.
    ''' </summary>
    Private Sub volumen3_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles volumen3.Leave
        If (volumen3.Text = "") Then
            volumen3.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(volumen3.Text)
        Dim lwert2, lwert4, lwert5, lwert6, lwert7, lwert8 As Double
        lwert2 = Nothing
        lwert4 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        lwert8 = Nothing
        wert1 = wert2 / (1.0E-06)
        volumen1.Text = wert1.ToString("N4")
        lwert2 = wert1 * (0.001)
        volumen2.Text = lwert2.ToString("N4")
        lwert4 = wert1 * (1.0E-05)
        volumen4.Text = lwert4.ToString("N4")
        lwert5 = wert1 * (0.061023982)
        volumen5.Text = lwert5.ToString("N4")
        lwert6 = wert1 * (3.53144E-05)
        volumen6.Text = lwert6.ToString("N4")
        lwert7 = wert1 * (1.3079018318670898E-06)
        volumen7.Text = lwert7.ToString("N4")
        lwert8 = wert1 * (3.531E-07)
        volumen8.Text = lwert8.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 1.0E-05 returns to volumen1. Example: 1 gives volumen1 100,000.0000, volumen3
    ''' 0.1000, volumen2 100.0000, volumen5 6,102.3982 and volumen6 3.5314.
    ''' </summary>
    Private Sub volumen4_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles volumen4.Leave
        If (volumen4.Text = "") Then
            volumen4.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(volumen4.Text)
        Dim lwert2, lwert3, lwert5, lwert6, lwert7, lwert8 As Double
        lwert2 = Nothing
        lwert3 = Nothing
        lwert5 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        lwert8 = Nothing
        wert1 = wert2 / (1.0E-05)
        volumen1.Text = wert1.ToString("N4")
        lwert3 = wert1 * (1.0E-06)
        volumen3.Text = lwert3.ToString("N4")
        lwert2 = wert1 * (0.001)
        volumen2.Text = lwert2.ToString("N4")
        lwert5 = wert1 * (0.061023982)
        volumen5.Text = lwert5.ToString("N4")
        lwert6 = wert1 * (3.53144E-05)
        volumen6.Text = lwert6.ToString("N4")
        lwert7 = wert1 * (1.3079018318670898E-06)
        volumen7.Text = lwert7.ToString("N4")
        lwert8 = wert1 * (3.531E-07)
        volumen8.Text = lwert8.ToString("N4")

    End Sub

    ''' <summary>
    ''' Dividing by 0.061023982 returns to volumen1: 61.023982 gives exactly 1,000.0000. Typing back
    ''' the rounded 61.0240 that volumen1_Leave showed for 1000 gives 1,000.0003 instead.
    ''' </summary>
    Private Sub volumen5_Leave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles volumen5.Leave
        If (volumen5.Text = "") Then
            volumen5.Text = 0
        End If

        Dim wert1, wert2 As Double

        wert1 = Nothing
        wert2 = CDbl(volumen5.Text)
        Dim lwert2, lwert3, lwert4, lwert6, lwert7, lwert8 As Double
        lwert2 = Nothing
        lwert3 = Nothing
        lwert4 = Nothing
        lwert6 = Nothing
        lwert7 = Nothing
        lwert8 = Nothing
        wert1 = wert2 / (0.061023982)
        volumen1.Text = wert1.ToString("N4")
        lwert4 = wert1 * (1.0E-05)
        volumen4.Text = lwert4.ToString("N4")
        lwert3 = wert1 * (1.0E-06)
        volumen3.Text = lwert3.ToString("N4")
        lwert2 = wert1 * (0.001)
        volumen2.Text = lwert2.ToString("N4")
        lwert6 = wert1 * (3.53144E-05)
        volumen6.Text = lwert6.ToString("N4")
        lwert7 = wert1 * (1.3079018318670898E-06)
        volumen7.Text = lwert7.ToString("N4")
        lwert8 = wert1 * (3.531E-07)
        volumen8.Text = lwert8.ToString("N4")

    End Sub
End Class
