' Keeps a set of energy text boxes in step. When the user leaves any of the boxes energie5 to
' energie10, that box's handler parses its text and converts the number to the value shown in
' energie1. From that shared base it derives every other box and rewrites it with the "N4" format.
' The handlers keep no state between calls: the text boxes are the only shared data, and no
' handler rewrites the box it was triggered by, so the user's entry stays as typed. Every handler
' repeats the same fixed factors relative to energie1, so a factor changed in one handler must be
' changed in all of them.
Partial Public Class frmEinheitenumrechner
    Inherits Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Runs when focus leaves energie5. energie5 carries the same value as energie1 (factor 1), so
    ''' the entered number is copied straight to the base.
    ''' </summary>
    Private Sub energie5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles energie5.Leave
        ' An empty box counts as zero. The Integer 0 is converted to the text "0", so CDbl below
        ' has something to parse and every other box is rewritten with zeros.
        If energie5.Text = "" Then energie5.Text = 0

        Dim einheit1 As Double = 0
        Dim einheit2 As Double = 0
        Dim einheit3 As Double = 0
        Dim einheit4 As Double = 0
        ' CDbl parses with the current culture, so text written earlier by this form with "N4",
        ' group separators included, reads back as a number when the user leaves the box again.
        Dim einheit6 As Double = CDbl(energie5.Text)
        Dim einheit7 As Double = 0
        Dim einheit8 As Double = 0
        Dim einheit9 As Double = 0
        Dim einheit10 As Double = 0
        Dim einheit11 As Double = 0
        Dim einheit12 As Double = 0
            '--------------------------------------------------------------------------------------

            einheit1 = einheit6 * 1
            ' Setting Text from code does not raise Leave on the target box, so filling the other
            ' boxes never sets off their handlers in turn.
            energie1.Text = einheit1.ToString("N4")

            ' Example: a base of 1000 gives 1000 / 9.80665 ≈ 101.9716, shown as "101.9716".
            einheit4 = einheit1 / 9.80665
            energie4.Text = einheit4.ToString("N4")

            einheit3 = einheit1 * 1
            energie3.Text = einheit3.ToString("N4")

            ' A base of 1000 becomes 0.0100 here. "N4" rounds to four decimals, so base values
            ' below 5 display as 0.0000 in energie2.
            einheit2 = einheit1 / 100000
            energie2.Text = einheit2.ToString("N4")

            ' Dividing by 3.6 and then by 1000000 is the same as dividing by 3,600,000, the
            ' inverse of the factor energie6_Leave multiplies by. A base of 1000 gives 0.000277…,
            ' displayed as "0.0003".
            einheit7 = einheit1 / 3.6 / 1000000
            energie6.Text = einheit7.ToString("N4")

            ' The factors for energie7, energie8 and energie9 differ only by powers of 1000, so
            ' for a base of 1000 these boxes show 238.8000, 0.2388 and 0.0002.
            einheit8 = einheit1 * 0.238800000006817
            energie7.Text = einheit8.ToString("N4")

            einheit9 = einheit1 * 0.000238800000006817
            energie8.Text = einheit9.ToString("N4")

            einheit10 = einheit1 * 0.000000238800000006817
            energie9.Text = einheit10.ToString("N4")

            ' Example: a base of 2684599.2 gives exactly 1 here, shown as "1.0000".
            einheit11 = einheit1 / 2684599.2
            energie10.Text = einheit11.ToString("N4")
    End Sub

    ''' <summary>
    ''' Reverse path: the entry is first multiplied up to the base, then every other box, energie5
    ''' included, is derived from that base.
    ''' </summary>
    Private Sub energie6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles energie6.Leave
        If energie6.Text = "" Then energie6.Text = 0

        Dim einheit1 As Double = 0
        Dim einheit2 As Double = 0
        Dim einheit3 As Double = 0
        Dim einheit4 As Double = 0
        Dim einheit6 As Double = 0
        Dim einheit7 As Double = CDbl(energie6.Text)
        Dim einheit8 As Double = 0
        Dim einheit9 As Double = 0
        Dim einheit10 As Double = 0
        Dim einheit11 As Double = 0
        Dim einheit12 As Double = 0
        '--------------------------------------------------------------------------------------

            einheit1 = einheit7 * 3600000
            ' Example: an entry of 2 gives a base of 7,200,000, so energie2 shows 72.0000 and
            ' energie7 shows 1,719,360.0000.
            energie1.Text = einheit1.ToString("N4")

            ' energie5 is set from the base unchanged, because energie5_Leave treats the two as
            ' equal.
            einheit6 = einheit1
            energie5.Text = einheit6.ToString("N4")

            einheit4 = einheit1 / 9.80665
            energie4.Text = einheit4.ToString("N4")

            einheit3 = einheit1 * 1
            energie3.Text = einheit3.ToString("N4")

            einheit2 = einheit1 / 100000
            energie2.Text = einheit2.ToString("N4")

            einheit8 = einheit1 * 0.238800000006817
            energie7.Text = einheit8.ToString("N4")

            einheit9 = einheit1 * 0.000238800000006817
            energie8.Text = einheit9.ToString("N4")

            einheit10 = einheit1 * 0.000000238800000006817
            energie9.Text = einheit10.ToString("N4")

            einheit11 = einheit1 / 2684599.2
            energie10.Text = einheit11.ToString("N4")
    End Sub

    ''' <summary>
    ''' The handlers for energie7, energie8 and energie9 undo their own factor by division. Because
    ''' these factors step by 1000, entering 238.8, 0.2388 or 0.0002388 in the matching box each
    ''' gives a base of 1000, within rounding.
    ''' </summary>
    Private Sub energie7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles energie7.Leave
        If energie7.Text = "" Then energie7.Text = 0

        Dim einheit1 As Double = 0
        Dim einheit2 As Double = 0
        Dim einheit3 As Double = 0
        Dim einheit4 As Double = 0
        Dim einheit6 As Double = 0
        Dim einheit7 As Double = 0
        Dim einheit8 As Double = CDbl(energie7.Text)
        Dim einheit9 As Double = 0
        Dim einheit10 As Double = 0
        Dim einheit11 As Double = 0
        Dim einheit12 As Double = 0
        '--------------------------------------------------------------------------------------

            einheit1 = einheit8 / 0.238800000006817
            ' A zero entry gives a zero base. Every divisor in these handlers is a nonzero
            ' constant, so no division by zero can occur.
            energie1.Text = einheit1.ToString("N4")

            einheit7 = einheit1 / 3.6 / 1000000
            energie6.Text = einheit7.ToString("N4")

            einheit6 = einheit1
            energie5.Text = einheit6.ToString("N4")

            einheit4 = einheit1 / 9.80665
            energie4.Text = einheit4.ToString("N4")

            einheit3 = einheit1 * 1
            energie3.Text = einheit3.ToString("N4")

            einheit2 = einheit1 / 100000
            energie2.Text = einheit2.ToString("N4")

            einheit9 = einheit1 * 0.000238800000006817
            energie8.Text = einheit9.ToString("N4")

            einheit10 = einheit1 * 0.000000238800000006817
            energie9.Text = einheit10.ToString("N4")

            einheit11 = einheit1 / 2684599.2
            energie10.Text = einheit11.ToString("N4")
    End Sub

    Private Sub energie8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles energie8.Leave
        If energie8.Text = "" Then energie8.Text = 0

        Dim einheit1 As Double = 0
        Dim einheit2 As Double = 0
        Dim einheit3 As Double = 0
        Dim einheit4 As Double = 0
        Dim einheit6 As Double = 0
        Dim einheit7 As Double = 0
        Dim einheit8 As Double = 0
        Dim einheit9 As Double = CDbl(energie8.Text)
        Dim einheit10 As Double = 0
        Dim einheit11 As Double = 0
        Dim einheit12 As Double = 0
        '--------------------------------------------------------------------------------------

            einheit1 = einheit9 / 0.000238800000006817
            ' The entry's own factor is never reapplied to the box that triggered the handler, so
            ' that box keeps the precision the user typed instead of being rounded to four
            ' decimals.
            energie1.Text = einheit1.ToString("N4")

            einheit8 = einheit1 * 0.238800000006817
            energie7.Text = einheit8.ToString("N4")

            einheit7 = einheit1 / 3.6 / 1000000
            energie6.Text = einheit7.ToString("N4")

            einheit6 = einheit1
            energie5.Text = einheit6.ToString("N4")

            einheit4 = einheit1 / 9.80665
            energie4.Text = einheit4.ToString("N4")

            einheit3 = einheit1 * 1
            energie3.Text = einheit3.ToString("N4")

            einheit2 = einheit1 / 100000
            energie2.Text = einheit2.ToString("N4")

            einheit10 = einheit1 * 0.000000238800000006817
            energie9.Text = einheit10.ToString("N4")

            einheit11 = einheit1 / 2684599.2
            energie10.Text = einheit11.ToString("N4")
    End Sub

    ''' <summary>
    ''' Entries here are scaled by about 4.19 million to reach the base. A value copied from this
    ''' box's own four-decimal display can therefore shift the other boxes noticeably: 0.0002 gives
    ''' a base of about 837.5, not 1000.
    ''' </summary>
    Private Sub energie9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles energie9.Leave
        If energie9.Text = "" Then energie9.Text = 0

        Dim einheit1 As Double = 0
        Dim einheit2 As Double = 0
        Dim einheit3 As Double = 0
        Dim einheit4 As Double = 0
        Dim einheit6 As Double = 0
        Dim einheit7 As Double = 0
        Dim einheit8 As Double = 0
        Dim einheit9 As Double = 0
        Dim einheit10 As Double = CDbl(energie9.Text)
        Dim einheit11 As Double = 0
        Dim einheit12 As Double = 0
        '--------------------------------------------------------------------------------------

            einheit1 = einheit10 / 0.000000238800000006817
            energie1.Text = einheit1.ToString("N4")

            einheit9 = einheit1 * 0.000238800000006817
            energie8.Text = einheit9.ToString("N4")

            einheit8 = einheit1 * 0.238800000006817
            energie7.Text = einheit8.ToString("N4")

            einheit7 = einheit1 / 3.6 / 1000000
            energie6.Text = einheit7.ToString("N4")

            einheit6 = einheit1
            energie5.Text = einheit6.ToString("N4")

            einheit4 = einheit1 / 9.80665
            energie4.Text = einheit4.ToString("N4")

            einheit3 = einheit1 * 1
            energie3.Text = einheit3.ToString("N4")

            einheit2 = einheit1 / 100000
            energie2.Text = einheit2.ToString("N4")

            einheit11 = einheit1 / 2684599.2
            energie10.Text = einheit11.ToString("N4")
    End Sub

    ''' <summary>
    ''' This factor works the other way round from the one used for energie10 in the other handlers:
    ''' here the entry is multiplied by 2684599.2, while those handlers divide the base by it.
    ''' </summary>
    Private Sub energie10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles energie10.Leave
        If energie10.Text = "" Then energie10.Text = 0

        Dim einheit1 As Double = 0
        Dim einheit2 As Double = 0
        Dim einheit3 As Double = 0
        Dim einheit4 As Double = 0
        Dim einheit6 As Double = 0
        Dim einheit7 As Double = 0
        Dim einheit8 As Double = 0
        Dim einheit9 As Double = 0
        Dim einheit10 As Double = 0
        Dim einheit11 As Double = CDbl(energie10.Text)
        Dim einheit12 As Double = 0
        '--------------------------------------------------------------------------------------

            einheit1 = einheit11 * 2684599.2
            ' Example: an entry of 1 gives a base of 2,684,599.2, so energie6 shows 0.7457 and
            ' energie2 shows 26.8460.
            energie1.Text = einheit1.ToString("N4")

            einheit10 = einheit1 * 0.000000238800000006817
            energie9.Text = einheit10.ToString("N4")

            einheit9 = einheit1 * 0.000238800000006817
            energie8.Text = einheit9.ToString("N4")

            einheit8 = einheit1 * 0.238800000006817
            energie7.Text = einheit8.ToString("N4")

            einheit7 = einheit1 / 3.6 / 1000000
            energie6.Text = einheit7.ToString("N4")

            einheit6 = einheit1
            energie5.Text = einheit6.ToString("N4")

            einheit4 = einheit1 / 9.80665
            energie4.Text = einheit4.ToString("N4")

            einheit3 = einheit1 * 1
            energie3.Text = einheit3.ToString("N4")

            einheit2 = einheit1 / 100000
            energie2.Text = einheit2.ToString("N4")
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
