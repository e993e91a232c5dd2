' Converts between units of length, force and power on a form. Each text box holds one unit.
' Leaving a box reads its number, converts it through intermediate units of its group and writes
' the results, with four decimals, into the other boxes of that group. One shared KeyPress handler
' limits typing in the numeric boxes, and every Leave handler first puts 0 into an empty box so
' that CDbl has a number to parse. The handlers keep no state of their own: the text of the boxes
' is the only shared data, so the box left last sets every value of its group.
Partial Public Class frmEinheitenumrechner
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' One handler serves the numeric boxes of all unit groups, so a box added to the form only
    ''' gets this typing filter if it is appended to this Handles list.
    ''' </summary>
    Private Sub TextBoxAllgemein_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, _
                                                   TextBox4.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress, _
                                                   temp1.KeyPress, zeit1.KeyPress, masse1.KeyPress, masse2.KeyPress, masse3.KeyPress, masse4.KeyPress, masse5.KeyPress, _
                                                   masse6.KeyPress, _
                                                   masse7.KeyPress, druck1.KeyPress, druck2.KeyPress, druck3.KeyPress, druck4.KeyPress, druck5.KeyPress, druck6.KeyPress, _
                                                   druck7.KeyPress, druck8.KeyPress, druck9.KeyPress, druck10.KeyPress, druck11.KeyPress, _
                                                   energie1.KeyPress, energie2.KeyPress, energie3.KeyPress, energie4.KeyPress, energie5.KeyPress, energie6.KeyPress, energie7.KeyPress, energie8.KeyPress, _
                                                   energie9.KeyPress, energie10.KeyPress, fläche1.KeyPress, fläche2.KeyPress, fläche3.KeyPress, fläche4.KeyPress, fläche5.KeyPress, temp2.KeyPress, temp3.KeyPress, volumen1.KeyPress, volumen2.KeyPress, volumen3.KeyPress, volumen4.KeyPress, volumen5.KeyPress, volumen6.KeyPress, volumen7.KeyPress, volumen8.KeyPress, zeit4.KeyPress, zeit3.KeyPress, zeit2.KeyPress, zeit5.KeyPress, kraft1.KeyPress, kraft2.KeyPress, kraft3.KeyPress, kraft4.KeyPress, kraft5.KeyPress, kraft6.KeyPress, leistung1.KeyPress, leistung2.KeyPress, leistung3.KeyPress, leistung4.KeyPress, leistung5.KeyPress, leistung6.KeyPress, leistung7.KeyPress, leistung8.KeyPress, leistung9.KeyPress, leistung11.KeyPress, _
                                                   geschwind1.KeyPress, geschwind2.KeyPress, geschwind3.KeyPress, geschwind4.KeyPress, geschwind5.KeyPress, geschwind6.KeyPress, geschwind7.KeyPress
        ' Asc turns the typed character into its character code, so the cases below are codes and
        ' not digit values.
        Select Case Asc(e.KeyChar)
            ' Codes 48 to 57 are the digits 0 to 9, 8 is backspace (so deleting still works), 32
            ' is space, 44 the comma and 46 the period. Both separators pass because CDbl reads
            ' the decimal separator of the current culture. Only single keys are checked, not how
            ' many separators appear or where.
            Case 48 To 57, 8, 32, 44, 46
                ' das sind alle Zahlen-Zeichen: erlaubte Eingabe
            Case Else
                ' alles andere (Buchstaben, Sonderzeichen): unterdrücken
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Millimetres are entered here, and every other length box is recomputed from this value. For
    ''' example, 25.4 gives 2.54 cm, 0.0254 m, 1 inch, 0.0833 ft and 0.0278 yd, while kilometres and
    ''' miles show 0.0000 at four decimals.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If TextBox1.Text = "" Then
            ' Assigning the number 0 to Text stores the string "0", so the CDbl below never
            ' receives an empty string.
            TextBox1.Text = 0
        End If

        Dim hl As Double
        ' CDbl interprets the text with the current culture's number format.
        hl = CDbl(TextBox1.Text)

        Dim a2, a3, a4, a5, a7, a8, a9 As Double

        a2 = hl / 10
        ' N4 writes four decimals plus culture group separators, so any result below 0.00005 shows
        ' as 0.0000 although the full value was computed.
        TextBox2.Text = a2.ToString("N4")
        ' Each unit divides the previous result, so the order mm, cm, m, km must be kept for a2 to
        ' be set before a3 and a3 before a4.
        a3 = a2 / 100
        TextBox3.Text = a3.ToString("N4")
        a4 = a3 / 1000
        TextBox4.Text = a4.ToString("N4")

        ' Inches come from centimetres at 2.54 cm per inch. Feet, yards and miles come from
        ' metres, with 1609.3 m taken as one land mile.
        a5 = a2 / 2.54     ' Zoll
        TextBox5.Text = a5.ToString("N4")
        a7 = a3 / 0.3048   ' feet
        TextBox6.Text = a7.ToString("N4")
        a8 = a3 / 0.9144   ' yards
        TextBox7.Text = a8.ToString("N4")
        a9 = a3 / 1609.3   ' Landmeilen
        TextBox8.Text = a9.ToString("N4")

    End Sub

    ''' <summary>
    ''' Centimetres are entered here. Millimetres are ten times the value, metres are the value
    ''' divided by 100, and the imperial units follow from these as in the other length handlers.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If TextBox2.Text = "" Then
            TextBox2.Text = 0
        End If

        Dim a1, a3, a4, a5, a7, a8, a9, hl As Double
        hl = CDbl(TextBox2.Text)
        a1 = hl * 10
        TextBox1.Text = a1.ToString("N4")
        a3 = hl / 100
        TextBox3.Text = a3.ToString("N4")
        a4 = a3 / 1000
        TextBox4.Text = a4.ToString("N4")

        ' Inches are computed directly from the entered centimetres: 30.48 cm gives 12 inches and,
        ' through 0.3048 m, exactly 1 foot.
        a5 = hl / 2.54      ' Zoll
        TextBox5.Text = a5.ToString("N4")
        a7 = a3 / 0.3048    ' feet
        TextBox6.Text = a7.ToString("N4")
        a8 = a3 / 0.9144    ' yards
        TextBox7.Text = a8.ToString("N4")
        a9 = a3 / 1609.3    ' Landmeilen
        TextBox8.Text = a9.ToString("N4")
    End Sub

    ''' <summary>
    ''' Metres are the unit the imperial factors are defined against, so feet, yards and miles
    ''' divide hl itself rather than a derived value.
    ''' </summary>
    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If TextBox3.Text = "" Then
            TextBox3.Text = 0
        End If

        Dim a1, a2, a4, a5, a7, a8, a9, hl As Double
        hl = CDbl(TextBox3.Text)
        a2 = hl * 100
        TextBox2.Text = a2.ToString("N4")
        ' Millimetres come from the centimetres just computed, so this line must stay after a2 is
        ' set.
        a1 = a2 * 10
        TextBox1.Text = a1.ToString("N4")
        a4 = hl / 1000
        TextBox4.Text = a4.ToString("N4")

        a5 = a2 / 2.54      ' Zoll
        TextBox5.Text = a5.ToString("N4")
        a7 = hl / 0.3048    ' feet
        TextBox6.Text = a7.ToString("N4")
        a8 = hl / 0.9144    ' yards
        TextBox7.Text = a8.ToString("N4")
        a9 = hl / 1609.3    ' Landmeilen
        TextBox8.Text = a9.ToString("N4")
    End Sub

    ''' <summary>
    ''' Kilometres are turned into metres first, then the usual chain follows: 1 km gives
    ''' 100,000.0000 cm and 0.6214 miles.
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If TextBox4.Text = "" Then
            TextBox4.Text = 0
        End If

        Dim a1, a2, a3, a5, a7, a8, a9, hl As Double
        hl = CDbl(TextBox4.Text)
        a3 = hl * 1000
        TextBox3.Text = a3.ToString("N4")
        a2 = a3 * 100
        TextBox2.Text = a2.ToString("N4")
        a1 = a2 * 10
        TextBox1.Text = a1.ToString("N4")

        a5 = a2 / 2.54      ' Zoll
        TextBox5.Text = a5.ToString("N4")
        a7 = a3 / 0.3048    ' feet
        TextBox6.Text = a7.ToString("N4")
        a8 = a3 / 0.9144    ' yards
        TextBox7.Text = a8.ToString("N4")
        a9 = a3 / 1609.3    ' Landmeilen
        TextBox8.Text = a9.ToString("N4")
    End Sub

    ''' <summary>
    ''' Inches are entered here: 1 inch gives 2.54 cm, 25.4 mm, 0.0254 m, 0.0833 ft and 0.0278 yd.
    ''' </summary>
    Private Sub TextBox5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If TextBox5.Text = "" Then
            TextBox5.Text = 0
        End If

        Dim a1, a2, a3, a4, a7, a8, a9, hl As Double
        hl = CDbl(TextBox5.Text)

        a2 = hl * 2.54        ' cm 
        TextBox2.Text = a2.ToString("N4")
        a1 = a2 * 10
        TextBox1.Text = a1.ToString("N4")
        a3 = a2 / 100
        TextBox3.Text = a3.ToString("N4")
        a4 = a3 / 1000
        TextBox4.Text = a4.ToString("N4")

        a7 = a3 / 0.3048    ' feet
        TextBox6.Text = a7.ToString("N4")
        a8 = a3 / 0.9144    ' yards
        TextBox7.Text = a8.ToString("N4")
        a9 = a3 / 1609.3    ' Landmeilen
        TextBox8.Text = a9.ToString("N4")

    End Sub

    Private Sub TextBox6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If TextBox6.Text = "" Then
            TextBox6.Text = 0
        End If

        Dim a1, a2, a3, a4, a5, hl, a8, a9 As Double
        ' hl first holds the entered feet and is reused below for the value written back.
        hl = CDbl(TextBox6.Text)     ' Feet

        ' Feet are converted to metres before anything else, because every other unit is derived
        ' from a3 or a2.
        a3 = hl * 0.3048    ' Meter
        TextBox3.Text = a3.ToString("N4")
        a2 = a3 * 100       ' cm
        TextBox2.Text = a2.ToString("N4")
        a1 = a2 * 10        ' mm
        TextBox1.Text = a1.ToString("N4")
        a4 = a3 / 1000      ' Kilometer
        TextBox4.Text = a4.ToString("N4")

        a5 = a2 / 2.54      ' Zoll
        TextBox5.Text = a5.ToString("N4")
        ' The feet box is rewritten from the metres value, so the user's entry is replaced by its
        ' four-decimal form. For example, 3 ft goes to 0.9144 m and comes back as 3.0000.
        hl = a3 / 0.3048    ' feet
        TextBox6.Text = hl.ToString("N4")
        a8 = a3 / 0.9144    ' yards
        TextBox7.Text = a8.ToString("N4")
        a9 = a3 / 1609.3    ' Landmeilen
        TextBox8.Text = a9.ToString("N4")
    End Sub

    ''' <summary>
    ''' Yards are entered here at 0.9144 m each, so 1 yd gives 36 inches and 3 feet. The yards box
    ''' itself keeps the text as typed.
    ''' </summary>
    Private Sub TextBox7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If TextBox7.Text = "" Then
            TextBox7.Text = 0
        End If

        Dim a1, a2, a3, a4, a5, a6, hl, a9 As Double
        hl = CDbl(TextBox7.Text)     '  Yards
        a3 = hl * 0.9144    ' Meter
        TextBox3.Text = a3.ToString("N4")
        a2 = a3 * 100
        TextBox2.Text = a2.ToString("N4")
        a1 = a2 * 10
        TextBox1.Text = a1.ToString("N4")
        a4 = a3 / 1000
        TextBox4.Text = a4.ToString("N4")

        a5 = a2 / 2.54      ' Zoll
        TextBox5.Text = a5.ToString("N4")
        a6 = a3 / 0.3048    ' feet
        TextBox6.Text = a6.ToString("N4")
        a9 = a3 / 1609.3    ' Landmeilen
        TextBox8.Text = a9.ToString("N4")
    End Sub

    ''' <summary>
    ''' Land miles go to metres at 1609.3 m each: 1 mile gives 1.6093 km, 5,279.8556 ft and
    ''' 63,358.2677 inches.
    ''' </summary>
    Private Sub TextBox8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If TextBox8.Text = "" Then
            TextBox8.Text = 0
        End If

        Dim a1, a2, a3, a4, a5, a6, a7, hl As Double
        hl = CDbl(TextBox8.Text)     ' Englische Meilen
        a3 = hl * 1609.3
        TextBox3.Text = a3.ToString("N4")
        a2 = a3 * 100
        TextBox2.Text = a2.ToString("N4")
        a1 = a2 * 10
        TextBox1.Text = a1.ToString("N4")
        a4 = a3 / 1000
        TextBox4.Text = a4.ToString("N4")

        a5 = a2 / 2.54      ' Zoll
        TextBox5.Text = a5.ToString("N4")
        a6 = a3 / 0.3048    ' feet
        TextBox6.Text = a6.ToString("N4")
        a7 = a3 / 0.9144    ' yards
        TextBox7.Text = a7.ToString("N4")
    End Sub


    ''' <summary>
    ''' Newtons are entered here, and kilopond (1 kp = 9.80665 N) is the hub. Grain-, pound- and
    ''' ounce-force are derived from kilopond with mass factors of 0.0648 g, 0.4536 kg and 0.0141
    ''' kg. For example, 9.80665 N gives 1 kp, 0.0098 kN, 15,432.0988 grain-force, 2.2046 lbf and
    ''' 70.9220 ozf.
    ''' </summary>
    Private Sub kraft1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles kraft1.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If kraft1.Text = "" Then
            kraft1.Text = 0
        End If

        Dim t1, t2, t3, t4, t5, t6, t7 As Double
        t1 = CDbl(kraft1.Text)          ' Newton

        t2 = t1 / 1000                  ' Kilonewton
        kraft2.Text = t2.ToString("N4")
        t3 = t1 / 9.80665               ' Kilopond
        kraft3.Text = t3.ToString("N4")
        ' Kilopond times 1000 gives grams-force, which is then divided by 0.0648 g per grain.
        t4 = t3 * 1000 / 0.0648         ' Grain-Force
        kraft4.Text = t4.ToString("N4")
        t5 = t3 / 0.4536                ' Pounds-Force
        kraft5.Text = t5.ToString("N4")
        t6 = t3 / 0.0141                ' Ounces-Force
        kraft6.Text = t6.ToString("N4")

    End Sub

    ''' <summary>
    ''' Kilonewtons are turned into newtons first, then the same kilopond chain as in kraft1_Leave
    ''' fills the remaining boxes.
    ''' </summary>
    Private Sub kraft2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles kraft2.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If kraft2.Text = "" Then
            kraft2.Text = 0
        End If

        Dim t1, t2, t3, t4, t5, t6, t7 As Double
        t2 = CDbl(kraft2.Text)

        t1 = t2 * 1000                  ' Newton
        kraft1.Text = t1.ToString("N4")
        t3 = t1 / 9.80665               ' Kilopond
        kraft3.Text = t3.ToString("N4")
        t4 = t3 * 1000 / 0.0648         ' Grain-Force
        kraft4.Text = t4.ToString("N4")
        t5 = t3 / 0.4536                ' Pounds-Force
        kraft5.Text = t5.ToString("N4")
        t6 = t3 / 0.0141                ' Ounces-Force
        kraft6.Text = t6.ToString("N4")

    End Sub

    ''' <summary>
    ''' The kilopond entered here already is the hub, so the imperial units come straight from it
    ''' and newtons follow by multiplying with 9.80665.
    ''' </summary>
    Private Sub kraft3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles kraft3.Leave
        If kraft3.Text = "" Then
            kraft3.Text = 0
        End If

        Dim t1, t2, t3, t4, t5, t6, t7 As Double
        t3 = CDbl(kraft3.Text)

        t4 = t3 * 1000 / 0.0648         ' Grain-Force
        kraft4.Text = t4.ToString("N4")
        t5 = t3 / 0.4536                ' Pounds-Force
        kraft5.Text = t5.ToString("N4")
        t6 = t3 / 0.0141                ' Ounces-Force
        kraft6.Text = t6.ToString("N4")

        t1 = t3 * 9.80665               ' Newton
        kraft1.Text = t1.ToString("N4")
        ' Kilonewtons are derived from newtons, so this line must come after t1 is computed.
        t2 = t1 / 1000                  ' Kilonewton
        kraft2.Text = t2.ToString("N4")

    End Sub

    ''' <summary>
    ''' Grain-force is turned back into kilopond by reversing the kraft1 formula: 15,432.0988 grains
    ''' give 1 kp, 9.8067 N and 2.2046 lbf.
    ''' </summary>
    Private Sub kraft4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles kraft4.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If kraft4.Text = "" Then
            kraft4.Text = 0
        End If

        Dim t1, t2, t3, t4, t5, t6, t7 As Double
        t4 = CDbl(kraft4.Text)

        t3 = t4 * 0.0648 / 1000         ' kilopond
        kraft3.Text = t3.ToString("N4")
        t5 = t3 / 0.4536                ' Pounds-Force
        kraft5.Text = t5.ToString("N4")
        t6 = t3 / 0.0141                ' Ounces-Force
        kraft6.Text = t6.ToString("N4")

        t1 = t3 * 9.80665               ' Newton
        kraft1.Text = t1.ToString("N4")
        t2 = t1 / 1000                  ' Kilonewton
        kraft2.Text = t2.ToString("N4")
    End Sub

    ''' <summary>
    ''' Pounds-force go to kilopond at 0.4536 per pound: 1 lbf gives 0.4536 kp, 4.4483 N, 32.1702
    ''' ozf and 7,000.0000 grain-force.
    ''' </summary>
    Private Sub kraft5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles kraft5.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If kraft5.Text = "" Then
            kraft5.Text = 0
        End If

        Dim t1, t2, t3, t4, t5, t6, t7 As Double
        t5 = CDbl(kraft5.Text)

        t3 = t5 * 0.4536                ' Kilopond
        kraft3.Text = t3.ToString("N4")
        ' Dividing by 0.0648 before multiplying by 1000 gives the same grains as the reverse order
        ' used in kraft1_Leave.
        t4 = t3 / 0.0648 * 1000         ' Grain-Force
        kraft4.Text = t4.ToString("N4")
        t6 = t3 / 0.0141                ' Ounces-Force
        kraft6.Text = t6.ToString("N4")

        t1 = t3 * 9.80665               ' Newton
        kraft1.Text = t1.ToString("N4")
        t2 = t1 / 1000                  ' Kilonewton
        kraft2.Text = t2.ToString("N4")
    End Sub

    ''' <summary>
    ''' Ounces-force go to kilopond at 0.0141 per ounce and then follow the same chain: 1 ozf gives
    ''' 0.0141 kp and 0.1383 N.
    ''' </summary>
    Private Sub kraft6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles kraft6.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If kraft6.Text = "" Then
            kraft6.Text = 0
        End If

        Dim t1, t2, t3, t4, t5, t6, t7 As Double
        t6 = CDbl(kraft6.Text)

        t3 = t6 * 0.0141                ' Kilopond
        kraft3.Text = t3.ToString("N4")
        t5 = t3 / 0.4536                ' Pounds-Force
        kraft5.Text = t5.ToString("N4")
        t4 = t3 / 0.0648 * 1000         ' Grain-Force
        kraft4.Text = t4.ToString("N4")

        t1 = t3 * 9.80665               ' Newton
        kraft1.Text = t1.ToString("N4")
        t2 = t1 / 1000                  ' Kilonewton
        kraft2.Text = t2.ToString("N4")
    End Sub

    ''' <summary>
    ''' Watts are entered here, and every other power box is filled from this value with a fixed
    ''' factor. For example, 1000 W gives 1.0000 kW, 101.9716 kp·m/s, 0.2388 kcal/s and 1.3410 hp.
    ''' </summary>
    Private Sub leistung1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles leistung1.Leave
        ' wenn das Feld leer ist, wird eine Null eingesetzt
        If leistung1.Text = "" Then
            leistung1.Text = 0
        End If

        Dim t1, t2, t3, t4, t5, t6, t7, t8, t9, t10 As Double
        t1 = CDbl(leistung1.Text)          ' Watt

        t2 = t1 / 1000                  ' Kilowatt
        leistung2.Text = t2.ToString("N4")
        ' One joule per second is one watt, so the value is copied unchanged.
        t3 = t1                         ' Joule / Sekunde
        leistung3.Text = t3.ToString("N4")
        ' Dividing by standard gravity turns watts (newton-metres per second) into kilopond-metres
        ' per second.
        t4 = t1 / 9.80665               ' Kilopondmeter / Sekunde
        leistung4.Text = t4.ToString("N4")
        t5 = t1                         ' PS (metrisch)
        leistung5.Text = t5.ToString("N4")
        t6 = t1 * 0.0036                ' Kilokalorie / Stunde
        leistung6.Text = t6.ToString("N4")
        t7 = t1 * 0.000238799944467583  ' Kilokalorie / Sekunde
        leistung7.Text = t7.ToString("N4")
        t8 = t1 * 0.85968               ' BTU / Stunde
        leistung8.Text = t8.ToString("N4")
        t9 = t1 * 0.000859680133277801  ' BTU / Minute
        leistung9.Text = t9.ToString("N4")
        ' Entering 745.72218 W gives exactly 1.0000 in this box.
        t10 = t1 / 745.72218            ' HP
        leistung11.Text = t10.ToString("N4")
    End Sub

End Class
