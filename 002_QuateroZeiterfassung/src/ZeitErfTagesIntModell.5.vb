' Validates the time intervals of a day model entered on this form, and keeps the txtMulti fields
' at no less than 1. ModellPrüfen runs its checks in a fixed order and stops at the first one that
' fails. The checks are a date already in use in ZeitErf_TagesAbweichung, an empty date, a begin
' after its end (first for the main interval, then Ü1 to Ü6), and finally a total that is not
' exactly 24 hours. Every time comparison and sum goes through fktTimeToDec, which turns time text
' into decimal hours. On a failed check where the user keeps editing, focus has already been moved
' to a field.
Imports System.Data.OleDb
Imports Quatero.Zeiterfassung.ZeitErfConnect
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Forms


Partial Public Class ZeitErfTagesIntModell
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Result of ModellPrüfen. Bearbeiten means a check failed and editing goes on, either after a
    ''' message or, for an empty date, without one. OhneBearbeiten means the user answered "Nicht
    ''' bearbeiten" to a failed check. AllesOK means every check passed.
    ''' </summary>
    Private Enum CheckAZModellRueckgabe
        OhneBearbeiten = 0
        Bearbeiten = 1
        AllesOK = 2
    End Enum


    ''' <summary>
    ''' The ElseIf chain is tried top to bottom, so only the first problem found is reported. It
    ''' reads MaNr, AktTagesAbweichungID and the first selected row of
    ''' ZEArbeitszeiten.dgvTagesInterv, so that grid needs a selected row before this is called.
    ''' </summary>
    Private Function ModellPrüfen() As ZeitErfTagesIntModell.CheckAZModellRueckgabe
        ' Starts at 0 and collects the sum of all filled intervals in the final branch.
        Dim dblArbeitszeit As Double
        Dim intCount As Integer

        ' Counts other category-1 rows with the same MaNr, the same TagesID from the selected grid
        ' row and the same date. The row being edited is left out through AktTagesAbweichungID.
        ' Single quotes in the date text are doubled before it goes into CONVERT(datetime, ...).
        intCount = SqlConnector.DCount("TagesID", "ZeitErf_TagesAbweichung", "ObjID = " & _
                                       MaNr & " AND TagesID = " & ZEArbeitszeiten.dgvTagesInterv.SelectedRows(0).Cells("TagesID").Value & " AND Datum = " & "CONVERT(datetime,'" & cdeDatum.Text.Replace("'", "''") & "') AND " & _
                                       "KategorieID = 1 AND TagesAbweichungID <> " & AktTagesAbweichungID)
        If (intCount > 0) Then
            EvrovanMsgBox.Show("Unstimmigkeit im Tagesmodell vom " & lblDatum.Text & vbNewLine & "Das Datum: " & _
                            lblDatum.Text & " wird schon verwendet bitte wählen " & "Sie ein anderes aus" & vbNewLine & "Bearbeiten wird fortgesetzt", EvrovanMsgBoxStyle.ButtonOKOnly, "Hinweis")
            ' Focus goes to the date field so that another date can be chosen.
            cdeDatum.Focus()
            Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.Bearbeiten
        ElseIf cdeDatum.Text = "" And IsDate(cdeDatum.Text) = False Then
            Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.Bearbeiten

        ElseIf fktTimeToDec(NZ(txtBeginn.Text), 0) > fktTimeToDec(NZ(txtEnde.Text), 24) Then
            ' EvrovanYes is the "Bearbeiten" button. Choosing it moves focus to txtBeginn and
            ' returns Bearbeiten; the other button returns OhneBearbeiten.
            If EvrovanMsgBox.Show("Unstimmigkeit im Tagesmodell vom " & lblDatum.Text & vbNewLine & "Die End-Zeit vom " & lblDatum.Text & " liegt vor der Beginn-Zeit." & vbNewLine & "Möchten Sie das Tagesmodell weiter bearbeiten?", EvrovanMsgBoxStyle.ButtonYesNo, "Bearbeiten", "Nicht bearbeiten", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                txtBeginn.Focus()
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.Bearbeiten
            Else
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.OhneBearbeiten
            End If
        ElseIf fktTimeToDec(NZ(txtÜ1B.Text), 0) > fktTimeToDec(NZ(txtÜ1E.Text), 24) Then
            If EvrovanMsgBox.Show("Unstimmigkeit im Tagesmodell vom " & lblDatum.Text & vbNewLine & "Die End-Zeit vom " & lblDatum.Text & " (Ü1) liegt vor der Beginn-Zeit." & vbNewLine & "Möchten Sie das Tagesmodell weiter bearbeiten?", EvrovanMsgBoxStyle.ButtonYesNo, "Bearbeiten", "Nicht bearbeiten", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                txtÜ1B.Focus()
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.Bearbeiten
            Else
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.OhneBearbeiten
            End If
        ElseIf fktTimeToDec(NZ(txtÜ2B.Text), 0) > fktTimeToDec(NZ(txtÜ2E.Text), 24) Then
            If EvrovanMsgBox.Show("Unstimmigkeit im Tagesmodell vom " & lblDatum.Text & vbNewLine & "Die End-Zeit vom " & lblDatum.Text & " (Ü2) liegt vor der Beginn-Zeit." & vbNewLine & "Möchten Sie das Tagesmodell weiter bearbeiten?", EvrovanMsgBoxStyle.ButtonYesNo, "Bearbeiten", "Nicht bearbeiten", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                txtÜ2B.Focus()
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.Bearbeiten
            Else
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.OhneBearbeiten
            End If
        ElseIf fktTimeToDec(NZ(txtÜ3B.Text), 0) > fktTimeToDec(NZ(txtÜ3E.Text), 24) Then
            If EvrovanMsgBox.Show("Unstimmigkeit im Tagesmodell vom " & lblDatum.Text & vbNewLine & "Die End-Zeit vom " & lblDatum.Text & " (Ü3) liegt vor der Beginn-Zeit." & vbNewLine & "Möchten Sie das Tagesmodell weiter bearbeiten?", EvrovanMsgBoxStyle.ButtonYesNo, "Bearbeiten", "Nicht bearbeiten", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                txtÜ3B.Focus()
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.Bearbeiten
            Else
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.OhneBearbeiten
            End If
        ElseIf fktTimeToDec(NZ(txtÜ4B.Text), 0) > fktTimeToDec(NZ(txtÜ4E.Text), 24) Then
            If EvrovanMsgBox.Show("Unstimmigkeit im Tagesmodell vom " & lblDatum.Text & vbNewLine & "Die End-Zeit vom " & lblDatum.Text & " (Ü4) liegt vor der Beginn-Zeit." & vbNewLine & "Möchten Sie das Tagesmodell weiter bearbeiten?", EvrovanMsgBoxStyle.ButtonYesNo, "Bearbeiten", "Nicht bearbeiten", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                txtÜ4B.Focus()
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.Bearbeiten
            Else
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.OhneBearbeiten
            End If
        ElseIf fktTimeToDec(NZ(txtÜ5B.Text), 0) > fktTimeToDec(NZ(txtÜ5E.Text), 24) Then
            If EvrovanMsgBox.Show("Unstimmigkeit im Tagesmodell vom " & lblDatum.Text & vbNewLine & "Die End-Zeit vom " & lblDatum.Text & " (Ü5) liegt vor der Beginn-Zeit." & vbNewLine & "Möchten Sie das Tagesmodell weiter bearbeiten?", EvrovanMsgBoxStyle.ButtonYesNo, "Bearbeiten", "Nicht bearbeiten", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                txtÜ5B.Focus()
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.Bearbeiten
            Else
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.OhneBearbeiten
            End If
        ElseIf fktTimeToDec(NZ(txtÜ6B.Text), 0) > fktTimeToDec(NZ(txtÜ6E.Text), 24) Then
            If EvrovanMsgBox.Show("Unstimmigkeit im Tagesmodell vom " & lblDatum.Text & vbNewLine & "Die End-Zeit vom " & lblDatum.Text & " (Ü6) liegt vor der Beginn-Zeit." & vbNewLine & "Möchten Sie das Tagesmodell weiter bearbeiten?", EvrovanMsgBoxStyle.ButtonYesNo, "Bearbeiten", "Nicht bearbeiten", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                txtÜ6B.Focus()
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.Bearbeiten
            Else
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.OhneBearbeiten
            End If
        Else
            ' Summe prüfen
            If txtEnde.Text.Length <> 0 And txtBeginn.Text.Length <> 0 Then dblArbeitszeit = fktTimeToDec(NZ(txtEnde.Text), 24) - fktTimeToDec(NZ(txtBeginn.Text), 0)
            ' A pair is added only when both of its texts are non-empty, and the main interval
            ' above is summed the same way. Example: 08:00 to 16:00 gives 8, Ü1 16:00 to 00:00
            ' gives 24 − 16 = 8, and Ü2 00:00 to 08:00 gives 8, for a total of 24.
            If txtÜ1E.Text.Length <> 0 And txtÜ1B.Text.Length <> 0 Then dblArbeitszeit = fktTimeToDec(NZ(txtÜ1E.Text), 24) - fktTimeToDec(NZ(txtÜ1B.Text), 0) + dblArbeitszeit
            If txtÜ2E.Text.Length <> 0 And txtÜ2B.Text.Length <> 0 Then dblArbeitszeit = fktTimeToDec(NZ(txtÜ2E.Text), 24) - fktTimeToDec(NZ(txtÜ2B.Text), 0) + dblArbeitszeit
            If txtÜ3E.Text.Length <> 0 And txtÜ3B.Text.Length <> 0 Then dblArbeitszeit = fktTimeToDec(NZ(txtÜ3E.Text), 24) - fktTimeToDec(NZ(txtÜ3B.Text), 0) + dblArbeitszeit
            If txtÜ4E.Text.Length <> 0 And txtÜ4B.Text.Length <> 0 Then dblArbeitszeit = fktTimeToDec(NZ(txtÜ4E.Text), 24) - fktTimeToDec(NZ(txtÜ4B.Text), 0) + dblArbeitszeit
            If txtÜ5E.Text.Length <> 0 And txtÜ5B.Text.Length <> 0 Then dblArbeitszeit = fktTimeToDec(NZ(txtÜ5E.Text), 24) - fktTimeToDec(NZ(txtÜ5B.Text), 0) + dblArbeitszeit
            If txtÜ6E.Text.Length <> 0 And txtÜ6B.Text.Length <> 0 Then dblArbeitszeit = fktTimeToDec(NZ(txtÜ6E.Text), 24) - fktTimeToDec(NZ(txtÜ6B.Text), 0) + dblArbeitszeit
            ' The comparison with 24 is exact and uses the four-decimal values returned by
            ' fktTimeToDec.
            If dblArbeitszeit <> 24 Then
                If EvrovanMsgBox.Show("Unstimmigkeiten im Tagesmodell vom " & lblDatum.Text & vbNewLine & " Die Summe aller Pausen- und Arbeitszeiten " & "am " & _
                                   lblDatum.Text & " muss 24 Stunden ergeben." & vbNewLine & " Möchten Sie das Tagesmodell weiter bearbeiten", EvrovanMsgBoxStyle.ButtonYesNo, "Bearbeiten", "Nicht bearbeiten", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                    ' Focus goes to the Ü1 begin field whichever interval makes the sum differ
                    ' from 24.
                    txtÜ1B.Focus()
                    Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.Bearbeiten
                Else
                    Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.OhneBearbeiten
                End If
            Else
                Return ZeitErfTagesIntModell.CheckAZModellRueckgabe.AllesOK
            End If
        End If
    End Function

    ' Errechnet aus der Stunden und Minuten mitgegebenen Uhrzeit
    ' die Stundengeitangabe ohne Minuten
    ' Paramenter: Als Text formulierte Uhrzeit z.B. '08:48'
    '               Stunde von z.B. '16' für die Stelle an der 0 zu 24 wird
    Private Function fktTimeToDec(ByVal strTime As String, Optional ByVal intMidNigth As Integer = 0) As Double

        ' The result is the number of minutes since 00:00 divided by 60. For example, "08:45"
        ' gives 525 minutes, which is 8 + 0.75 = 8.75. Format rounds it to four decimals before it
        ' goes back into the Double, so "08:20" gives 8.3333. With intMidNigth = 24, a result of 0
        ' becomes 24, which ModellPrüfen uses for every end time.
        Dim dblDecTime As Double
        Dim dblDecPart As Double
        Dim dblIntPart As Double
        Dim dblDec As Double

        ' wenn kein Text übergeben wurde ist, dann wird 0 zurückgegeben
        ' sonst wird umgerechnet
        If strTime = "" Then
            ' The function result is assigned again at the end. Because dblDecTime keeps its
            ' initial 0 here, empty text returns 0, or 24 when intMidNigth is 24.
            fktTimeToDec = 0
        Else
            ' Text that CDate cannot read as a time raises an exception here, and this function
            ' does not catch it.
            dblDecTime = DateDiff(DateInterval.Minute, CDate("00:00"), CDate(strTime))
        End If

        ' die Tageszeit in Stunden berechnen
        ' um die Stunden total zu erhalten, werden die Minuten dividiert durch
        ' sechzig, um daraus die Stunden (in Minuten) zu berechnen. Dazu
        ' addieren wir die bereits erkannten ganzen Stunden
        dblIntPart = Int(dblDecTime / 60)

        ' die Dezimalstunden dieser ganzen Stunden alleine berechnen.
        ' Das sind die Minuten, welche nicht zur vollen Stunde führen
        dblDecPart = dblDecTime / 60 - dblIntPart

        ' jetzt die beiden Werte richtig addieren
        ' bzw. der Wert dblDecPart gibt die Dezimalwerte in %-Teilen zur Stunde an.
        ' somit ist die Addition straight forward
        dblDec = dblIntPart + dblDecPart

        ' die Zeit als Text formatieren. Was geht, hängt von der benötigten
        ' Genauigkeit ab.
        dblDec = Format(dblDec, "0.0000")
        ' Wenn der Wert 0 ist, dann soll er zu 24:00 werden.
        ' Wird oft benötigt, wenn die Stunden des ausgehenden Wertes für Datumzwecke
        ' genutzt werden. Hier gilt dann 24:00 kann nicht akzeptiert werden.
        If dblDec = 0 And intMidNigth = 24 Then dblDec = 24

        ' die Änderungen zurück geben
        fktTimeToDec = dblDec

    End Function

    ''' <summary>
    ''' Handles Leave for txtMultiÜ1 to txtMultiÜ4 and also TextChanged for txtMultiÜ1, so that
    ''' field is corrected while typing. Setting its Text to 1 raises TextChanged again, which then
    ''' finds 1 and changes nothing.
    ''' </summary>
    Private Sub txtMulti_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMultiÜ4.Leave, txtMultiÜ3.Leave, txtMultiÜ2.Leave, txtMultiÜ1.TextChanged, txtMultiÜ1.Leave
        ' The cast assumes every handled sender is an EvrovanTextBox, as all the fields listed in
        ' Handles are.
        Dim txtMulti As Quatero.Controls.EvrovanTextBox = CType(sender, Quatero.Controls.EvrovanTextBox)

        ' Any value below 1, as returned by UtilDouble.NZ with 1 as its second argument, is
        ' replaced by 1.
        If Quatero.Basis.Datentypen.UtilDouble.NZ(txtMulti.Text, 1) < 1 Then
            txtMulti.Text = 1
        End If
    End Sub

End Class
