' Keeps groups of unit text boxes in step for volume, pressure, mass, temperature and energy. When
' focus leaves a box, its Leave handler reads that box, turns an empty entry into 0 and converts
' the number to one pivot value for its group: cbmT shown in volumen1, bar in druck1, grams in
' masse1, Celsius in temp1, joulen in energie1. From that pivot it overwrites the other boxes of
' the group with "N4" text ("N7" for masse7), and the edited box keeps what was typed. The text
' boxes are the only shared state, and assigning Text does not raise Leave, so one edit never sets
' off the other handlers.
Imports Quatero.Basis.Forms
Partial Public Class frmEinheitenumrechner
    Inherits EvrovanForm


    ''' <summary>
    ''' Converts volumen6 into the pivot cbmT by dividing by 0.0000353144, then fills the other
    ''' volume boxes by multiplying cbmT. Example: 1 gives cbmT of about 28,316.85, so volumen2
    ''' shows 28.3168, volumen4 0.2832, volumen5 about 1,728.0, volumen7 0.0370 and volumen8 0.0100.
    ''' </summary>
    Private Sub volumen6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles volumen6.Leave


        ' Assigning the integer 0 to Text relies on implicit conversion and stores "0", so the
        ' Double conversion below reads zero and every other box of the group is set to 0.0000.
        If (volumen6.Text = "") Then volumen6.Text = 0

        Dim cbmT As Double = 0 'Cubikmeter
        Dim cm3T As Double = 0 'Cubikzentimeter
        Dim mm3T As Double = 0 'Cubikmillimeter
        Dim lT As Double = 0 'Liter
        Dim inch3T As Double = 0 'Cubikinches
        ' The implicit String-to-Double conversion uses the current culture. Text that is not a
        ' number throws InvalidCastException here, before any other box has been written, so the
        ' group keeps its previous values.
        Dim dl As Double = volumen6.Text
        Dim tonneT As Double = 0 'US Tonnen
        Dim warenT As Double = 0 'US Warentonnen

        ' volumen1 receives the pivot itself, and each later line scales that same cbmT. The order
        ' of these blocks therefore only affects which box is written first, not the values.
        cbmT = dl / 0.0000353144
        volumen1.Text = cbmT.ToString("N4")

        inch3T = cbmT * 0.061023982
        volumen5.Text = inch3T.ToString("N4")

        lT = cbmT * 0.00001
        volumen4.Text = lT.ToString("N4")

        mm3T = cbmT * 0.000001
        volumen3.Text = mm3T.ToString("N4")

        cm3T = cbmT * 0.001
        volumen2.Text = cm3T.ToString("N4")

        ' Uses the same factor that volumen7_Leave divides by, so entering a volumen7 value
        ' converts back to the same cbmT, apart from the N4 rounding of the displayed text.
        tonneT = cbmT * 0.0000013079018318670898
        volumen7.Text = tonneT.ToString("N4")

        ' Small results are rounded away by N4: any cbmT below 141.6 gives under 0.00005 here and
        ' shows 0.0000. Leaving volumen8 after that would then set the whole group to zero.
        warenT = cbmT * 0.0000003531
        volumen8.Text = warenT.ToString("N4")

    End Sub


    ''' <summary>
    ''' Inverse of the volumen7 line in volumen6_Leave. The input is divided by the same factor to
    ''' get cbmT, and the other boxes are rebuilt from cbmT exactly as in volumen6_Leave.
    ''' </summary>
    Private Sub volumen7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles volumen7.Leave

        If (volumen7.Text = "") Then volumen7.Text = 0
        Dim cbmT As Double = 0 'Cubikmeter
        Dim cm3T As Double = 0 'Cubikzentimeter
        Dim mm3T As Double = 0 'Cubikmillimeter
        Dim lT As Double = 0 'Liter
        Dim inch3T As Double = 0 'Cubikinches
        Dim dl As Double = 0
        Dim tonneT As Double = volumen7.Text 'US Tonnen
        Dim warenT As Double = 0 'US Warentonnen


        ' Divides by the same factor that volumen6_Leave multiplies by, so cbmT is recovered apart
        ' from display rounding. An input of 1 gives a cbmT of roughly 764,583.
        cbmT = tonneT / 0.0000013079018318670898
        volumen1.Text = cbmT.ToString("N4")

        ' Gives volumen6 the reverse of the division in volumen6_Leave, so a value typed into
        ' volumen6 and this derived one describe the same cbmT.
        dl = cbmT * 0.0000353144
        volumen6.Text = dl.ToString("N4")

        inch3T = cbmT * 0.061023982
        volumen5.Text = inch3T.ToString("N4")

        lT = cbmT * 0.00001
        volumen4.Text = lT.ToString("N4")

        mm3T = cbmT * 0.000001
        volumen3.Text = mm3T.ToString("N4")

        cm3T = cbmT * 0.001
        volumen2.Text = cm3T.ToString("N4")

        warenT = cbmT * 0.0000003531
        volumen8.Text = warenT.ToString("N4")

    End Sub

    ''' <summary>
    ''' Same pattern with volumen8 as the source. The input is divided by 0.0000003531 to get cbmT,
    ''' and cbmT is then spread to the other seven volume boxes.
    ''' </summary>
    Private Sub volumen8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles volumen8.Leave

        If (volumen8.Text = "") Then volumen8.Text = 0
        Dim cbmT As Double = 0 'Cubikmeter
        Dim cm3T As Double = 0 'Cubikzentimeter
        Dim mm3T As Double = 0 'Cubikmillimeter
        Dim lT As Double = 0 'Liter
        Dim inch3T As Double = 0 'Cubikinches
        Dim dl As Double = 0
        Dim tonneT As Double = 0 'US Tonnen
        Dim warenT As Double = volumen8.Text 'US Warentonnen

        ' Example: 1 gives cbmT of about 2,832,058.9, which is written to volumen1 before the
        ' other boxes are derived from it.
        cbmT = warenT / 0.0000003531
        volumen1.Text = cbmT.ToString("N4")


        tonneT = cbmT * 0.0000013079018318670898
        volumen7.Text = tonneT.ToString("N4")

        ' Reuses tonneT for the volumen6 value. volumen7 has already been written from the earlier
        ' tonneT, so this reassignment changes only what volumen6 shows.
        tonneT = cbmT * 0.0000353144
        volumen6.Text = tonneT.ToString("N4")

        inch3T = cbmT * 0.061023982
        volumen5.Text = inch3T.ToString("N4")

        lT = cbmT * 0.00001
        volumen4.Text = lT.ToString("N4")

        mm3T = cbmT * 0.000001
        volumen3.Text = mm3T.ToString("N4")

        cm3T = cbmT * 0.001
        volumen2.Text = cm3T.ToString("N4")

    End Sub

    ''' <summary>
    ''' Takes druck1 as the pivot bar and multiplies it by one fixed factor per box. Because druck2
    ''' and druck6 share the factor 100, those two boxes always show the same number.
    ''' </summary>
    Private Sub druck1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles druck1.Leave

        ' 1 bar ist gleich (auf 3 Stellen gerundet)
        ' 10 ^ 2 Pascal
        ' 0,1 Megapascal
        ' 10,197 Meter Wassersäule
        ' 0,0102 Millimeter Wasssersäule
        ' 100,000 Kilopascal
        ' ~ 15 psi
        ' ~ 0,0010 at
        ' 0,00100 Atmosphäre (physikalisch)

        If (druck1.Text = "") Then druck1.Text = 0

        Dim bar As Double = druck1.Text


        'in
        Dim psi As Double = 0
        Dim pascal As Double = 0
        Dim mH2O As Double = 0
        Dim at As Double = 0
        Dim mmH2O As Double = 0

        Dim atm As Double = 0
        Dim ata As Double = 0

        ' Example: 1 in druck1 gives 100.0000 in druck2 and druck6, 0.1000 in druck3, 10.1972 in
        ' druck4, 0.0102 in druck5 and 0.0145 in druck7. druck8 through druck11 each round to
        ' 0.0010.
        pascal = bar * 100
        druck2.Text = pascal.ToString("N4")


        psi = bar * 0.1 '(PE)
        druck3.Text = psi.ToString("N4")

        mH2O = bar * 10.1972 '(PE)
        druck4.Text = mH2O.ToString("N4")

        mmH2O = bar * 0.0102 '(PE)
        druck5.Text = mmH2O.ToString("N4")

        at = bar * 100
        druck6.Text = at.ToString("N4")

        atm = bar * 0.0145
        druck7.Text = atm.ToString("N4")

        ata = bar * 0.00101972041 '(PE)
        druck8.Text = ata.ToString("N4")

        ' Copies the druck8 value, so druck8 and druck9 stay equal. Every pressure handler keeps
        ' this pairing.
        pascal = ata '(PE)
        druck9.Text = pascal.ToString("N4")

        atm = bar * 0.000999999781 '(PE)
        druck10.Text = atm.ToString("N4")

        ' Copies the druck10 value into druck11, so those two boxes also always match.
        ata = atm '(PE)
        druck11.Text = ata.ToString("N4")

    End Sub

    ''' <summary>
    ''' Recovers bar by dividing by 100, the same factor druck1_Leave multiplies by, then rebuilds
    ''' the other boxes from bar. druck6 therefore ends up equal to the entered druck2 value.
    ''' </summary>
    Private Sub druck2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles druck2.Leave

        If (druck2.Text = "") Then druck2.Text = 0
        Dim bar As Double = 0
        Dim pascal As Double = druck2.Text


        'in
        Dim psi As Double = 0
        Dim mH2O As Double = 0
        Dim at As Double = 0
        Dim mmH2O As Double = 0

        Dim atm As Double = 0
        Dim ata As Double = 0

        ' Example: 250 in druck2 gives bar 2.5000, psi 0.2500 and mH2O 25.4930.
        bar = pascal / 100
        druck1.Text = bar.ToString("N4")

        psi = bar * 0.1
        druck3.Text = psi.ToString("N4")

        mH2O = bar * 10.1972
        druck4.Text = mH2O.ToString("N4")

        mmH2O = bar * 0.0102 '(PE)
        druck5.Text = mmH2O.ToString("N4")

        at = bar * 100
        druck6.Text = at.ToString("N4")

        atm = bar * 0.0145
        druck7.Text = atm.ToString("N4")

        ata = bar * 0.00101972041
        druck8.Text = ata.ToString("N4")

        pascal = ata '(PE)
        druck9.Text = pascal.ToString("N4")

        atm = bar * 0.000999999781 '(PE)
        druck10.Text = atm.ToString("N4")

        ata = atm '(PE)
        druck11.Text = ata.ToString("N4")

    End Sub

    ''' <summary>
    ''' Divides by 0.1, the factor druck1_Leave uses for druck3, so 0.1 in druck3 gives bar 1.0000
    ''' and the same outputs as entering 1 in druck1.
    ''' </summary>
    Private Sub druck3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles druck3.Leave

        If (druck3.Text = "") Then druck3.Text = 0
        Dim bar As Double = 0
        Dim psi As Double = druck3.Text

        Dim pascal As Double = 0
        Dim mH2O As Double = 0
        Dim at As Double = 0
        Dim mmH2O As Double = 0

        Dim atm As Double = 0
        Dim ata As Double = 0

        bar = psi / 0.1
        druck1.Text = bar.ToString("N4")

        pascal = bar * 100
        druck2.Text = pascal.ToString("N4")

        mH2O = bar * 10.1972
        druck4.Text = mH2O.ToString("N4")

        mmH2O = bar * 0.0102 '(PE)
        druck5.Text = mmH2O.ToString("N4")

        at = bar * 100
        druck6.Text = at.ToString("N4")

        atm = bar * 0.0145
        druck7.Text = atm.ToString("N4")

        ata = bar * 0.00101972041
        druck8.Text = ata.ToString("N4")

        pascal = ata '(PE)
        druck9.Text = pascal.ToString("N4")

        atm = bar * 0.000999999781 '(PE)
        druck10.Text = atm.ToString("N4")

        ata = atm '(PE)
        druck11.Text = ata.ToString("N4")

    End Sub

    ''' <summary>
    ''' Recovers bar by dividing by 10.1972, the druck4 factor, so 10.1972 here reproduces bar
    ''' 1.0000.
    ''' </summary>
    Private Sub druck4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles druck4.Leave

        If (druck4.Text = "") Then druck4.Text = 0
        Dim bar As Double = 0
        Dim mH2O As Double = druck4.Text

        Dim pascal As Double = 0
        Dim psi As Double = 0

        Dim at As Double = 0
        Dim mmH2O As Double = 0

        Dim atm As Double = 0
        Dim ata As Double = 0

        bar = mH2O / 10.1972
        druck1.Text = bar.ToString("N4")

        psi = bar * 0.1
        druck3.Text = psi.ToString("N4")

        pascal = bar * 100
        druck2.Text = pascal.ToString("N4")

        mmH2O = bar * 0.0102 '(PE)
        druck5.Text = mmH2O.ToString("N4")

        at = bar * 100
        druck6.Text = at.ToString("N4")

        atm = bar * 0.0145
        druck7.Text = atm.ToString("N4")

        ata = bar * 0.00101972041
        druck8.Text = ata.ToString("N4")

        pascal = ata '(PE)
        druck9.Text = pascal.ToString("N4")

        atm = bar * 0.000999999781 '(PE)
        druck10.Text = atm.ToString("N4")

        ata = atm '(PE)
        druck11.Text = ata.ToString("N4")

    End Sub

    ''' <summary>
    ''' Recovers bar by dividing by 0.0102. A druck5 entry of 0.0102 gives bar 1.0000, and the rest
    ''' of the group follows from bar.
    ''' </summary>
    Private Sub druck5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles druck5.Leave

        If (druck5.Text = "") Then druck5.Text = 0
        Dim bar As Double = 0
        Dim mmH2O As Double = druck5.Text

        Dim pascal As Double = 0
        Dim psi As Double = 0
        Dim mH2O As Double = 0

        Dim at As Double = 0
        Dim atm As Double = 0
        Dim ata As Double = 0


        ' Dividing by the small factor magnifies entries: 1 in druck5 becomes about 98.0392 bar
        ' and 9,803.9216 in druck2.
        bar = mmH2O / 0.0102
        druck1.Text = bar.ToString("N4")

        mH2O = bar * 10.1972
        druck4.Text = mH2O.ToString("N4")

        psi = bar * 0.1
        druck3.Text = psi.ToString("N4")

        pascal = bar * 100
        druck2.Text = pascal.ToString("N4")

        at = bar * 100
        druck6.Text = at.ToString("N4")

        atm = bar * 0.0145
        druck7.Text = atm.ToString("N4")

        ata = bar * 0.00101972041
        druck8.Text = ata.ToString("N4")

        pascal = ata '(PE)
        druck9.Text = pascal.ToString("N4")

        atm = bar * 0.000999999781 '(PE)
        druck10.Text = atm.ToString("N4")

        ata = atm '(PE)
        druck11.Text = ata.ToString("N4")

    End Sub

    ''' <summary>
    ''' druck6 uses the same factor as druck2, so this handler computes exactly what druck2_Leave
    ''' would for the same number, and druck2 is set equal to the entry.
    ''' </summary>
    Private Sub druck6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles druck6.Leave

        If (druck6.Text = "") Then druck6.Text = 0
        Dim bar As Double = 0
        Dim at As Double = druck6.Text

        Dim pascal As Double = 0
        Dim psi As Double = 0
        Dim mmH2O As Double = 0
        Dim mH2O As Double = 0

        Dim atm As Double = 0
        Dim ata As Double = 0

        bar = at / 100
        druck1.Text = bar.ToString("N4")

        mmH2O = bar * 0.0102 '(PE)
        druck5.Text = mmH2O.ToString("N4")

        mH2O = bar * 10.1972 '(PE)
        druck4.Text = mH2O.ToString("N4")


        psi = bar * 0.1 '(PE)
        druck3.Text = psi.ToString("N4")

        pascal = bar * 100
        druck2.Text = pascal.ToString("N4")

        atm = bar * 0.0145
        druck7.Text = atm.ToString("N4")

        ata = bar * 0.00101972041 '(PE)
        druck8.Text = ata.ToString("N4")

        pascal = ata '(PE)
        druck9.Text = pascal.ToString("N4")

        atm = bar * 0.000999999781 '(PE)
        druck10.Text = atm.ToString("N4")

        ata = atm '(PE)
        druck11.Text = ata.ToString("N4")

    End Sub


    ''' <summary>
    ''' Recovers bar by dividing by 0.0145, so 0.0145 gives bar 1.0000 and 1 gives about 68.9655
    ''' bar.
    ''' </summary>
    Private Sub druck7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles druck7.Leave

        If (druck7.Text = "") Then druck7.Text = 0

        Dim bar As Double = 0
        Dim atm As Double = druck7.Text

        Dim pascal As Double = 0
        Dim psi As Double = 0
        Dim at As Double = 0
        Dim mmH2O As Double = 0
        Dim mH2O As Double = 0


        Dim ata As Double = 0


        bar = atm / 0.0145
        druck1.Text = bar.ToString("N4")

        at = bar * 100
        druck6.Text = at.ToString("N4")

        mmH2O = bar * 0.0102 '(PE)
        druck5.Text = mmH2O.ToString("N4")

        mH2O = bar * 10.1972 '(PE)
        druck4.Text = mH2O.ToString("N4")


        psi = bar * 0.1 '(PE)
        druck3.Text = psi.ToString("N4")

        pascal = bar * 100
        druck2.Text = pascal.ToString("N4")


        ata = bar * 0.00101972041 '(PE)
        druck8.Text = ata.ToString("N4")

        pascal = ata '(PE)
        druck9.Text = pascal.ToString("N4")

        ' Overwrites atm, which held the input. bar has already been derived from it, so the
        ' druck7 source value is no longer needed.
        atm = bar * 0.000999999781 '(PE)
        druck10.Text = atm.ToString("N4")

        ata = atm '(PE)
        druck11.Text = ata.ToString("N4")

    End Sub

    ''' <summary>
    ''' Divides by 0.00101972041 to get bar, then copies the entry straight into druck9 to keep the
    ''' druck8/druck9 pair equal.
    ''' </summary>
    Private Sub druck8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles druck8.Leave

        If (druck8.Text = "") Then druck8.Text = 0
        Dim bar As Double = 0
        Dim ata As Double = druck8.Text

        Dim pascal As Double = 0
        Dim psi As Double = 0
        Dim at As Double = 0
        Dim atm As Double = 0
        Dim mmH2O As Double = 0
        Dim mH2O As Double = 0

        bar = ata / 0.00101972041
        druck1.Text = bar.ToString("N4")

        atm = bar * 0.0145
        druck7.Text = atm.ToString("N4")

        at = bar * 100
        druck6.Text = at.ToString("N4")

        mmH2O = bar * 0.0102 '(PE)
        druck5.Text = mmH2O.ToString("N4")

        mH2O = bar * 10.1972 '(PE)
        druck4.Text = mH2O.ToString("N4")


        psi = bar * 0.1 '(PE)
        druck3.Text = psi.ToString("N4")

        pascal = bar * 100
        druck2.Text = pascal.ToString("N4")


        ' Assigns the raw input instead of a recomputed value, so druck9 shows the full-precision
        ' entry, not a product of rounded bar.
        pascal = ata '(PE)
        druck9.Text = pascal.ToString("N4")

        atm = bar * 0.000999999781 '(PE)
        druck10.Text = atm.ToString("N4")

        ata = atm '(PE)
        druck11.Text = ata.ToString("N4")

    End Sub

    ''' <summary>
    ''' druck9 mirrors druck8, so it uses the same divisor and copies its entry into druck8.
    ''' </summary>
    Private Sub druck9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles druck9.Leave

        If (druck9.Text = "") Then druck9.Text = 0
        Dim bar As Double = 0
        Dim pascal As Double = druck9.Text

        Dim ata As Double = 0
        Dim psi As Double = 0
        Dim at As Double = 0
        Dim atm As Double = 0
        Dim mmH2O As Double = 0
        Dim mH2O As Double = 0

        bar = pascal / 0.00101972041
        druck1.Text = bar.ToString("N4")

        ata = pascal
        druck8.Text = ata.ToString("N4")

        atm = bar * 0.0145
        druck7.Text = atm.ToString("N4")

        at = bar * 100
        druck6.Text = at.ToString("N4")

        mmH2O = bar * 0.0102 '(PE)
        druck5.Text = mmH2O.ToString("N4")

        mH2O = bar * 10.1972 '(PE)
        druck4.Text = mH2O.ToString("N4")


        psi = bar * 0.1 '(PE)
        druck3.Text = psi.ToString("N4")

        pascal = bar * 100
        druck2.Text = pascal.ToString("N4")


        atm = bar * 0.000999999781 '(PE)
        druck10.Text = atm.ToString("N4")

        ata = atm '(PE)
        druck11.Text = ata.ToString("N4")

    End Sub

    ''' <summary>
    ''' Recovers bar by dividing by 0.000999999781, then fills the druck8/druck9 pair from bar and
    ''' copies the entry into druck11.
    ''' </summary>
    Private Sub druck10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles druck10.Leave


        If (druck10.Text = "") Then druck10.Text = 0
        Dim bar As Double = 0
        Dim atm As Double = druck10.Text
        Dim pascal As Double = 0

        Dim ata As Double = 0
        Dim psi As Double = 0
        Dim at As Double = 0
        Dim mmH2O As Double = 0
        Dim mH2O As Double = 0
        ' atmT holds the druck7 result because atm must keep the raw input for the druck11 copy at
        ' the end.
        Dim atmT As Double = 0

        bar = atm / 0.000999999781
        druck1.Text = bar.ToString("N4")

        ' pascal holds the druck8/druck9 value here. It is reused a few lines later for the druck2
        ' result, after druck9 has already been written.
        pascal = bar * 0.00101972041
        druck9.Text = pascal.ToString("N4")

        ata = pascal
        druck8.Text = ata.ToString("N4")

        atmT = bar * 0.0145
        druck7.Text = atmT.ToString("N4")

        at = bar * 100
        druck6.Text = at.ToString("N4")

        mmH2O = bar * 0.0102 '(PE)
        druck5.Text = mmH2O.ToString("N4")

        mH2O = bar * 10.1972 '(PE)
        druck4.Text = mH2O.ToString("N4")


        psi = bar * 0.1 '(PE)
        druck3.Text = psi.ToString("N4")

        pascal = bar * 100
        druck2.Text = pascal.ToString("N4")


        ata = atm '(PE)
        druck11.Text = ata.ToString("N4")

    End Sub

    ''' <summary>
    ''' druck11 mirrors druck10, so the entry is first copied to druck10 and then divided by the
    ''' druck10 factor to get bar.
    ''' </summary>
    Private Sub druck11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles druck11.Leave

        If (druck11.Text = "") Then druck11.Text = 0
        Dim bar As Double = 0

        Dim pascal As Double = 0
        Dim ata As Double = druck11.Text

        Dim psi As Double = 0
        Dim at As Double = 0
        Dim atm As Double = 0
        Dim mmH2O As Double = 0
        Dim mH2O As Double = 0

        pascal = ata
        druck10.Text = pascal.ToString("N4")

        bar = pascal / 0.000999999781
        druck1.Text = bar.ToString("N4")


        ' ata is reused for the shared druck8/druck9 value, and both boxes receive the same text.
        ata = bar * 0.00101972041
        druck9.Text = ata.ToString("N4")

        druck8.Text = ata.ToString("N4")

        atm = bar * 0.0145
        druck7.Text = atm.ToString("N4")

        at = bar * 100
        druck6.Text = at.ToString("N4")

        mmH2O = bar * 0.0102 '(PE)
        druck5.Text = mmH2O.ToString("N4")

        mH2O = bar * 10.1972 '(PE)
        druck4.Text = mH2O.ToString("N4")


        psi = bar * 0.1 '(PE)
        druck3.Text = psi.ToString("N4")

        pascal = bar * 100
        druck2.Text = pascal.ToString("N4")


    End Sub

    ''' <summary>
    ''' Uses grams as the pivot and divides by one factor per unit, so every mass box comes from the
    ''' same gram value.
    ''' </summary>
    Private Sub masse1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles masse1.Leave

        If (masse1.Text = "") Then masse1.Text = 0
        Dim Gramm As Double = masse1.Text

        Dim kg As Double = 0
        Dim t As Double = 0
        Dim graintons As Double = 0
        Dim ounces As Double = 0
        Dim pounds As Double = 0
        Dim shorttons As Double = 0

        ' Gramm is the base of the mass group. Example: 1000 gives 1.0000 in masse2, 0.0010 in
        ' masse3, 15,432.0988 in masse4, 35.2734 in masse5, 2.2046 in masse6 and 0.0011023 in masse7.
        kg = Gramm / 1000
        masse2.Text = kg.ToString("N4")

        t = Gramm / 1000000
        masse3.Text = t.ToString("N4")

        graintons = Gramm / 0.0648
        masse4.Text = graintons.ToString("N4")

        ounces = Gramm / 28.35
        masse5.Text = ounces.ToString("N4")

        pounds = Gramm / 453.59
        masse6.Text = pounds.ToString("N4")

        ' Uses N7 rather than N4 because short tons are so large relative to grams. With N4, any
        ' mass below about 45 grams would show 0.0000.
        shorttons = Gramm / 907184.74
        masse7.Text = shorttons.ToString("N7")

    End Sub

    ''' <summary>
    ''' Multiplies by 1000 to get grams, then repeats the gram-based divisions of masse1_Leave. 1 in
    ''' masse2 gives 1,000.0000 in masse1.
    ''' </summary>
    Private Sub masse2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles masse2.Leave

        If (masse2.Text = "") Then masse2.Text = 0
        Dim g As Double = 0
        Dim kg As Double = masse2.Text
        Dim t As Double = 0
        Dim graintons As Double = 0
        Dim ounces As Double = 0
        Dim pounds As Double = 0
        Dim shorttons As Double = 0

        g = kg * 1000
        masse1.Text = g.ToString("N4")

        t = g / 1000000
        masse3.Text = t.ToString("N4")

        graintons = g / 0.0648
        masse4.Text = graintons.ToString("N4")

        ounces = g / 28.35
        masse5.Text = ounces.ToString("N4")

        pounds = g / 453.59
        masse6.Text = pounds.ToString("N4")

        shorttons = g / 907184.74
        masse7.Text = shorttons.ToString("N7")

    End Sub

    ''' <summary>
    ''' Multiplies tonnes by 1,000,000 to get grams. Because N4 shows masse3 with only four
    ''' decimals, a masse3 value computed for a few grams reads 0.0000, and leaving it clears the
    ''' group.
    ''' </summary>
    Private Sub masse3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles masse3.Leave


        If (masse3.Text = "") Then masse3.Text = 0
        Dim g As Double = 0
        Dim t As Double = masse3.Text
        Dim kg As Double = 0
        Dim graintons As Double = 0
        Dim ounces As Double = 0
        Dim pounds As Double = 0
        Dim shorttons As Double = 0

        g = t * 1000000
        masse1.Text = g.ToString("N4")

        kg = g / 1000
        masse2.Text = kg.ToString("N4")

        graintons = g / 0.0648
        masse4.Text = graintons.ToString("N4")

        ounces = g / 28.35
        masse5.Text = ounces.ToString("N4")

        pounds = g / 453.59
        masse6.Text = pounds.ToString("N4")

        shorttons = g / 907184.74
        masse7.Text = shorttons.ToString("N7")

    End Sub

    ''' <summary>
    ''' Multiplies by 0.0648, the inverse of the masse4 division, so 15,432.0988 gives back about
    ''' 1,000 grams.
    ''' </summary>
    Private Sub masse4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles masse4.Leave

        If (masse4.Text = "") Then masse4.Text = 0
        Dim g As Double = 0
        Dim kg As Double = 0
        Dim t As Double = 0
        Dim graintons As Double = masse4.Text
        Dim ounces As Double = 0
        Dim pounds As Double = 0
        Dim shorttons As Double = 0

        g = graintons * 0.0648
        masse1.Text = g.ToString("N4")

        t = g / 1000000
        masse3.Text = t.ToString("N4")

        kg = g / 1000
        masse2.Text = kg.ToString("N4")

        ounces = g / 28.35
        masse5.Text = ounces.ToString("N4")

        pounds = g / 453.59
        masse6.Text = pounds.ToString("N4")

        shorttons = g / 907184.74
        masse7.Text = shorttons.ToString("N7")

    End Sub

    ''' <summary>
    ''' Multiplies by 28.35 to get grams. 1 gives 28.3500 in masse1 and 0.0284 in masse2.
    ''' </summary>
    Private Sub masse5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles masse5.Leave

        If (masse5.Text = "") Then masse5.Text = 0
        Dim g As Double = 0
        Dim kg As Double = 0
        Dim t As Double = 0
        Dim graintons As Double = 0
        Dim ounces As Double = masse5.Text
        Dim pounds As Double = 0
        Dim shorttons As Double = 0

        g = ounces * 28.35
        masse1.Text = g.ToString("N4")

        graintons = g / 0.0648
        masse4.Text = graintons.ToString("N4")

        t = g / 1000000
        masse3.Text = t.ToString("N4")

        kg = g / 1000
        masse2.Text = kg.ToString("N4")

        pounds = g / 453.59
        masse6.Text = pounds.ToString("N4")

        shorttons = g / 907184.74
        masse7.Text = shorttons.ToString("N7")

    End Sub

    ''' <summary>
    ''' Example: 1 gives 453.5900 in masse1, 15.9996 in masse5, 6,999.8457 in masse4, 0.4536 in
    ''' masse2 and 0.0005000 in masse7.
    ''' </summary>
    Private Sub masse6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles masse6.Leave

        If (masse6.Text = "") Then masse6.Text = 0
        Dim g As Double = 0
        Dim kg As Double = 0
        Dim t As Double = 0
        Dim graintons As Double = 0
        Dim ounces As Double = 0
        Dim pounds As Double = masse6.Text
        Dim shorttons As Double = 0

        g = pounds * 453.59
        masse1.Text = g.ToString("N4")

        ounces = g / 28.35
        masse5.Text = ounces.ToString("N4")

        graintons = g / 0.0648
        masse4.Text = graintons.ToString("N4")

        t = g / 1000000
        masse3.Text = t.ToString("N4")

        kg = g / 1000
        masse2.Text = kg.ToString("N4")

        shorttons = g / 907184.74
        masse7.Text = shorttons.ToString("N7")

    End Sub

    ''' <summary>
    ''' Converts short tons back with the same 907184.74 factor used for masse7 in the other mass
    ''' handlers, then derives the rest from grams.
    ''' </summary>
    Private Sub masse7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles masse7.Leave

        If (masse7.Text = "") Then masse7.Text = 0
        Dim g As Double = 0
        Dim kg As Double = 0
        Dim t As Double = 0
        Dim graintons As Double = 0
        Dim ounces As Double = 0
        Dim pounds As Double = 0
        Dim shorttons As Double = masse7.Text

        ' Example: 1 in masse7 gives 907,184.7400 in masse1 and about 2,000 in masse6.
        g = shorttons * 907184.74
        masse1.Text = g.ToString("N4")

        pounds = g / 453.59
        masse6.Text = pounds.ToString("N4")

        ounces = g / 28.35
        masse5.Text = ounces.ToString("N4")

        graintons = g / 0.0648
        masse4.Text = graintons.ToString("N4")

        t = g / 1000000
        masse3.Text = t.ToString("N4")

        kg = g / 1000
        masse2.Text = kg.ToString("N4")

    End Sub

    ''' <summary>
    ''' Takes Celsius as the pivot. 100 gives 373.1500 in temp2 and 212.0000 in temp3, and any
    ''' number that converts is accepted, including negatives.
    ''' </summary>
    Private Sub temp1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles temp1.Leave

        If (temp1.Text = "") Then temp1.Text = 0
        Dim c As Double = temp1.Text
        Dim c_tok As Double = 0
        Dim c_f As Double = 0

        c_tok = c + 273.15
        temp2.Text = c_tok.ToString("N4")

        c_f = 1.8 * c + 32
        temp3.Text = c_f.ToString("N4")

    End Sub

    ''' <summary>
    ''' Subtracts 273.15 to get Celsius into k, then applies the same Fahrenheit formula as
    ''' temp1_Leave. 0 gives -273.1500 and -459.6700.
    ''' </summary>
    Private Sub temp2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles temp2.Leave

        If (temp2.Text = "") Then temp2.Text = 0
        Dim k As Double = 0
        Dim k_toc As Double = temp2.Text
        Dim k_f As Double = 0

        k = k_toc - 273.15
        temp1.Text = k.ToString("N4")

        k_f = 1.8 * k + 32
        temp3.Text = k_f.ToString("N4")

    End Sub

    ''' <summary>
    ''' VB's / operator always divides as floating point, so 5 / 9 is about 0.5556 and not an
    ''' integer 0. Example: 212 gives 100.0000 in temp1 and 373.1500 in temp2.
    ''' </summary>
    Private Sub temp3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles temp3.Leave

        If (temp3.Text = "") Then temp3.Text = 0
        Dim f As Double = temp3.Text
        Dim k As Double = 0
        Dim k_tof As Double = 0

        k = 5 / 9 * (f - 32)
        temp1.Text = k.ToString("N4")


        k_tof = k + 273.15
        temp2.Text = k_tof.ToString("N4")

    End Sub

    ''' <summary>
    ''' Uses joulen as the pivot, and energie1, energie3 and energie5 all show that same number. The
    ''' other boxes apply one factor each.
    ''' </summary>
    Private Sub energie1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles energie1.Leave

        If (energie1.Text = "") Then energie1.Text = 0

        Dim joulen As Double = energie1.Text
        Dim kiloWS As Double = 0
        Dim kilopond As Double = 0
        Dim ProElektrik1 As Double = 0
        Dim kWh As Double = 0 'KWh
        Dim ProElektrik2 As Double = 0
        Dim kcal As Double = 0
        Dim Ktoc As Double = 0
        Dim tonneco As Double = 0

        ' Example: 3,600,000 gives 36.0000 in energie2, about 367,097.84 in energie4, 1.0000 in
        ' energie6, 859,680.0000 in energie7, 859.6800 in energie8, 0.8597 in energie9 and about
        ' 1.3410 in energie10.
        kiloWS = joulen / 100000
        energie2.Text = kiloWS.ToString("N4")

        ProElektrik1 = joulen
        energie3.Text = ProElektrik1.ToString("N4")

        kilopond = joulen / 9.80665
        energie4.Text = kilopond.ToString("N4")

        ProElektrik1 = joulen '1 Ws = 1 J
        energie5.Text = ProElektrik1.ToString("N4")

        ' / evaluates left to right, so this is joulen divided by 3,600,000.
        kWh = joulen / 3.6 / 1000000 '1 kWh = 3600000 Nm
        energie6.Text = kWh.ToString("N4")

        ProElektrik2 = joulen * 0.238800000006817 '1 J = 2.38800000006817E-01 cal
        energie7.Text = ProElektrik2.ToString("N4")

        kcal = joulen * 0.000238800000006817 '1 J = 2.38800000006817E-04 kCal
        energie8.Text = kcal.ToString("N4")

        Ktoc = joulen * 2.38800000006817E-07 '1 J = 2.38800000006817E-07 tce (1tce = 7000000kcal)
        energie9.Text = Ktoc.ToString("N4")

        ' The divisor is a nonzero constant, so zero input gives 0.0000 and no division error can
        ' occur.
        tonneco = joulen / 2.6845991999999997E+06
        energie10.Text = tonneco.ToString("N4")

    End Sub

    ''' <summary>
    ''' Multiplies by 100000, the inverse of the energie2 division, then fills the remaining boxes
    ''' from joulen exactly as energie1_Leave does.
    ''' </summary>
    Private Sub energie2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles energie2.Leave

        If (energie2.Text = "") Then energie2.Text = 0

        Dim joulen As Double = 0
        Dim kiloWS As Double = energie2.Text
        Dim kilopond As Double = 0
        Dim ProElektrik1 As Double = 0
        Dim kWh As Double = 0 'KWh
        Dim ProElektrik2 As Double = 0
        Dim kcal As Double = 0
        Dim Ktoc As Double = 0
        Dim tonneco As Double = 0

        joulen = kiloWS * 100000
        energie1.Text = joulen.ToString("N4")

        ProElektrik1 = joulen
        energie3.Text = ProElektrik1.ToString("N4")

        kilopond = joulen / 9.80665
        energie4.Text = kilopond.ToString("N4")

        ProElektrik1 = joulen '1 Ws = 1 J
        energie5.Text = ProElektrik1.ToString("N4")

        kWh = joulen / 3.6 / 1000000 '1 kWh = 3600000 Nm
        energie6.Text = kWh.ToString("N4")

        ProElektrik2 = joulen * 0.238800000006817 '1 J = 2.38800000006817E-01 cal
        energie7.Text = ProElektrik2.ToString("N4")

        kcal = joulen * 0.000238800000006817 '1 J = 2.38800000006817E-04 kCal
        energie8.Text = kcal.ToString("N4")

        Ktoc = joulen * 2.38800000006817E-07 '1 J = 2.38800000006817E-07 tce (1tce = 7000000kcal)
        energie9.Text = Ktoc.ToString("N4")

        tonneco = joulen / 2.6845991999999997E+06
        energie10.Text = tonneco.ToString("N4")

    End Sub

    ''' <summary>
    ''' energie3 holds the same number as joulen, so the entry is copied unchanged to energie1 and
    ''' energie5 before the other factors are applied.
    ''' </summary>
    Private Sub energie3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles energie3.Leave

        If (energie3.Text = "") Then energie3.Text = 0

        Dim joulen As Double = 0
        Dim kiloWS As Double = 0
        Dim kilopond As Double = 0
        Dim ProElektrik1 As Double = energie3.Text
        Dim kWh As Double = 0
        Dim ProElektrik2 As Double = 0
        Dim kcal As Double = 0
        Dim Ktoc As Double = 0
        Dim tonneco As Double = 0

        joulen = ProElektrik1
        energie1.Text = joulen.ToString("N4")

        kiloWS = joulen / 100000
        energie2.Text = kiloWS.ToString("N4")

        kilopond = joulen / 9.80665
        energie4.Text = kilopond.ToString("N4")

        ProElektrik1 = joulen
        energie5.Text = ProElektrik1.ToString("N4")

        kWh = joulen / 3.6 / 1000000 '1 kWh = 3600000 Nm
        energie6.Text = kWh.ToString("N4")

        ProElektrik2 = joulen * 0.238800000006817 '1 J = 2.38800000006817E-01 cal
        energie7.Text = ProElektrik2.ToString("N4")

        kcal = joulen * 0.000238800000006817 '1 J = 2.38800000006817E-04 kCal
        energie8.Text = kcal.ToString("N4")

        Ktoc = joulen * 2.38800000006817E-07 '1 J = 2.38800000006817E-07 tce (1tce = 7000000kcal)
        energie9.Text = Ktoc.ToString("N4")

        tonneco = joulen / 2.6845991999999997E+06
        energie10.Text = tonneco.ToString("N4")

    End Sub

    ''' <summary>
    ''' Multiplies by 9.80665 to get joulen. 1 gives 9.8066 in energie1, energie3 and energie5, and
    ''' about 0.0027 in energie6.
    ''' </summary>
    Private Sub energie4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles energie4.Leave

        If (energie4.Text = "") Then energie4.Text = 0
        Dim joulen As Double = 0

        Dim kiloWS As Double = 0
        Dim kilopond As Double = energie4.Text
        Dim ProElektrik1 As Double = 0
        Dim kWh As Double = 0
        Dim ProElektrik2 As Double = 0
        Dim kcal As Double = 0
        Dim Ktoc As Double = 0
        Dim tonneco As Double = 0

        joulen = kilopond * 9.80665
        energie1.Text = joulen.ToString("N4")

        ProElektrik1 = joulen
        energie3.Text = ProElektrik1.ToString("N4")

        kiloWS = joulen / 100000
        energie2.Text = kiloWS.ToString("N4")

        ProElektrik1 = joulen
        energie5.Text = ProElektrik1.ToString("N4")

        kWh = joulen / 3.6 / 1000000 '1 kWh = 3600000 Nm
        energie6.Text = kWh.ToString("N4")

        ProElektrik2 = joulen * 0.238800000006817 '1 J = 2.38800000006817E-01 cal
        energie7.Text = ProElektrik2.ToString("N4")

        kcal = joulen * 0.000238800000006817 '1 J = 2.38800000006817E-04 kCal
        energie8.Text = kcal.ToString("N4")

        Ktoc = joulen * 2.38800000006817E-07 '1 J = 2.38800000006817E-07 tce (1tce = 7000000kcal)
        energie9.Text = Ktoc.ToString("N4")

        tonneco = joulen / 2.6845991999999997E+06
        energie10.Text = tonneco.ToString("N4")

    End Sub

End Class
