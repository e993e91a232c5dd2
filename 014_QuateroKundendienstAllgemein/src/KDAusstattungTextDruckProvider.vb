' Renders every installation of an address as plain-text tables, one block per installation, for
' printing at a fixed number of characters per line. GetAusstattungenDruckText first measures each
' column (row number, description, then one per macro column) from its header and its values. If
' the columns do not fit, SpaltenAnpassen shrinks them. The text is then written as a header, rule
' lines and data rows, each cell padded or cut to its computed width. The line width is chosen in
' the constructor from a default setting for the paper orientation.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Public Class KDAusstattungTextDruckProvider
    ''' <summary>
    ''' Total characters per printed line, including the | borders.
    ''' </summary>
    Private _ZeichenProZeile As Integer
    Private _DruckPapierFormat As DruckPapierFormatOption

    ''' <summary>
    ''' The low underscore rule sits above the header row and the high rule below it, so together
    ''' they frame the column captions.
    ''' </summary>
    Private Const HORIZONTALE_LINIE_TIEF As String = "_"
    Private Const HORIZONTALE_LINIE_HOCH As String = "¯"
    Private Const VERTIKALE_LINIE As String = "|"

    Public Enum DruckPapierFormatOption
        Hochformat
        Querformat
    End Enum

    Public Sub New(ByVal nDruckPapierFormat As DruckPapierFormatOption)
        _DruckPapierFormat = nDruckPapierFormat
        If _DruckPapierFormat = DruckPapierFormatOption.Hochformat Then
            ' Configurable width, defaulting to 80 characters for portrait and 150 for landscape.
            _ZeichenProZeile = VorgabeInt.GetVorgabewert("KdAusstattDruckAnzZeichen_Hochformat", 80) '80
        Else
            _ZeichenProZeile = VorgabeInt.GetVorgabewert("KdAusstattDruckAnzZeichen_Querformat", 150) '150
        End If
    End Sub

    ''' <summary>
    ''' Erstellt den Text für die Ausstattung abhängig vom Makro.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetAusstattungenDruckText(ByVal nAdresse As Adresse) As String

        ' A missing address or a non-positive address number yields an empty string.
        If nAdresse Is Nothing OrElse nAdresse.Nummer <= 0 Then
            Return ""
        End If

        Dim sbDruckText As New System.Text.StringBuilder("")

        'Alle Anlagen zur Adresse einlesen mit ID und Makro-ID.
        Dim anlageColl As KDAnlageCollection = KDAnlage.GetAnlagenZuAdr(nAdresse.Nummer)

        If anlageColl IsNot Nothing Then
            For Each anlage As KDAnlage In anlageColl
                If anlage IsNot Nothing Then
                    Dim ausstattungsFelder As KDMakroSpalteBaseCollection = KDMakroSpaltenProvider.GetMakroSpalten(anlage.MakroID)

                    If ausstattungsFelder IsNot Nothing Then
                        Dim iMaxZeichenProSpalte() As Integer
                        Dim iAktZeichenProSpalte() As Integer
                        ' The upper bound Count+1 gives Count+2 slots: slot 0 for the row number,
                        ' slot 1 for the description, and slot 2 onward for the macro columns.
                        ReDim iMaxZeichenProSpalte(ausstattungsFelder.Count + 1)
                        ReDim iAktZeichenProSpalte(ausstattungsFelder.Count + 1)
                        ' Starts at 1 because the header row is included, so the averages computed
                        ' later include header widths.
                        Dim iAnzAusstattRows As Integer = 1

                        ' Header widths seed both arrays. The maxima start at the header width and
                        ' the sums start with the header length.
                        iMaxZeichenProSpalte(0) = " Nr.".Length
                        iAktZeichenProSpalte(0) = " Nr.".Length

                        iMaxZeichenProSpalte(1) = "Bezeichnung ".Length
                        iAktZeichenProSpalte(1) = "Bezeichnung ".Length

                        Dim iSpalte As Integer = 2
                        For Each feld As KDMakroSpalteBase In ausstattungsFelder
                            If feld IsNot Nothing Then
                                ' The +1 leaves a space after the caption. Null entries are
                                ' skipped without taking a slot.
                                iMaxZeichenProSpalte(iSpalte) = feld.Bezeichnung.Length + 1
                                iAktZeichenProSpalte(iSpalte) = feld.Bezeichnung.Length + 1
                                iSpalte += 1
                            End If
                        Next

                        'Werte einlesen
                        Dim kdAusstattColl As KDAusstattungCollection = KDAusstattungProvider.GetAusstattungen(anlage.MakroID, anlage.AnlageID)
                        If kdAusstattColl IsNot Nothing Then
                            For Each ausstatt As KDAusstattung In kdAusstattColl
                                If ausstatt IsNot Nothing Then
                                    If ausstatt.Felder IsNot Nothing Then
                                        ' The Max array tracks the widest entry, while the Akt
                                        ' array sums all lengths for the later average.
                                        If iMaxZeichenProSpalte(0) < ausstatt.ZeilenNr.ToString.Length Then
                                            iMaxZeichenProSpalte(0) = ausstatt.ZeilenNr.ToString.Length
                                        End If
                                        iAktZeichenProSpalte(0) += ausstatt.ZeilenNr.ToString.Length

                                        Dim sAusstattBezeichnung As String = UtilString.NZ(ausstatt.Bezeichnung)
                                        If iMaxZeichenProSpalte(1) < sAusstattBezeichnung.Length Then
                                            iMaxZeichenProSpalte(1) = sAusstattBezeichnung.Length
                                        End If
                                        iAktZeichenProSpalte(1) += sAusstattBezeichnung.Length

                                        iSpalte = 2
                                        Dim sAusstattWert As String
                                        For Each feld As KDAusstattungFeld In ausstatt.Felder
                                            If feld IsNot Nothing Then
                                                ' Booleans are measured as Wahr or Falsch, the same
                                                ' text that is printed, so the widths match.
                                                If feld.DBFeldTyp Is GetType(Boolean) Then
                                                    If UtilBool.NZ(feld.Wert) Then
                                                        sAusstattWert = "Wahr"
                                                    Else
                                                        sAusstattWert = "Falsch"
                                                    End If
                                                Else
                                                    sAusstattWert = UtilString.NZ(feld.Wert)
                                                End If
                                                If iMaxZeichenProSpalte(iSpalte) < sAusstattWert.Length Then
                                                    iMaxZeichenProSpalte(iSpalte) = sAusstattWert.Length
                                                End If
                                                iAktZeichenProSpalte(iSpalte) += sAusstattWert.Length

                                                iSpalte += 1
                                            End If
                                        Next
                                        ' Only rows with a Felder list are counted, which are the
                                        ' same rows printed below.
                                        iAnzAusstattRows += 1
                                    End If
                                End If
                            Next
                        End If

                        ' Each column has a bar on its left plus one closing bar, so 3 macro
                        ' columns give 5 columns and 6 bars.
                        Dim iAnzSpalten As Integer = ausstattungsFelder.Count + 2
                        Dim iAnzSpaltenMitRand As Integer = iAnzSpalten + 1
                        ' Room left for content after the bars. An 80-character line with 6 bars
                        ' leaves 74.
                        Dim iMaxZeichenProZeile As Integer = _ZeichenProZeile - iAnzSpaltenMitRand
                        Dim iMaxZeichenProZeileOhneRand As Integer = iMaxZeichenProSpalte.Sum
                        ' The line length when no column needs shrinking: the widest entries plus
                        ' the bars.
                        Dim iAktZeichenProZeileMitRand As Integer = iMaxZeichenProZeileOhneRand + iAnzSpaltenMitRand 'wird oft verwendet, daher gleich speichern für performance
                        ' Shrinking happens only when the widest entries together exceed the room
                        ' available.
                        If iMaxZeichenProZeile < iMaxZeichenProZeileOhneRand AndAlso iAnzAusstattRows > 0 Then
                            Dim iMaxZeichenProSpalteMin(ausstattungsFelder.Count + 1) As Integer
                            'Durchschnitt je Spalte
                            iSpalte = 0
                            For Each iZ As Integer In iAktZeichenProSpalte
                                ' Average width per column, rounded on assignment to Integer. A
                                ' sum of 30 over 4 rows gives 7.5, which rounds to 8.
                                iMaxZeichenProSpalteMin(iSpalte) = iAktZeichenProSpalte(iSpalte) / iAnzAusstattRows
                                iSpalte += 1
                            Next

                            ' The content width is passed ByRef and comes back reduced to what
                            ' fits, so the next line recomputes the full line length from it.
                            SpaltenAnpassen(iMaxZeichenProZeile, iMaxZeichenProZeileOhneRand, iMaxZeichenProSpalte, iMaxZeichenProSpalteMin)
                            iAktZeichenProZeileMitRand = iMaxZeichenProZeileOhneRand + iAnzSpaltenMitRand
                        End If

                        'HEADER
                        sbDruckText.Append("Ausstattung: " & anlage.MakroID & " " & anlage.Bezeichnung & vbNewLine)

                        '_
                        sbDruckText.Append(GenerateLineTief(iAktZeichenProZeileMitRand))
                        'Spaltenbez.
                        sbDruckText.Append(VERTIKALE_LINIE)
                        ' Row numbers are right-aligned, and text is left-aligned with
                        ' Left(PadRight(w), w) cutting it to width. With w=3, "Bezeichnung" prints
                        ' as "Bez".
                        sbDruckText.Append(Right("Nr.".PadLeft(iMaxZeichenProSpalte(0)), iMaxZeichenProSpalte(0)))
                        sbDruckText.Append(VERTIKALE_LINIE)
                        sbDruckText.Append(Left("Bezeichnung".PadRight(iMaxZeichenProSpalte(1)), iMaxZeichenProSpalte(1)))
                        sbDruckText.Append(VERTIKALE_LINIE)
                        iSpalte = 2
                        For Each feld As KDMakroSpalteBase In ausstattungsFelder
                            If feld IsNot Nothing Then
                                sbDruckText.Append(Left(feld.Bezeichnung.PadRight(iMaxZeichenProSpalte(iSpalte)), iMaxZeichenProSpalte(iSpalte)))
                                sbDruckText.Append(VERTIKALE_LINIE)
                                iSpalte += 1
                            End If
                        Next

                        'NewLine
                        sbDruckText.Append(vbNewLine)
                        'Horiz-Bez.Linie
                        sbDruckText.Append(GenerateLineHoch(iAktZeichenProZeileMitRand))

                        'DATEN
                        If kdAusstattColl IsNot Nothing Then
                            For Each ausstatt As KDAusstattung In kdAusstattColl
                                If ausstatt IsNot Nothing Then
                                    If ausstatt.Felder IsNot Nothing Then
                                        'ZeilenNr
                                        sbDruckText.Append(VERTIKALE_LINIE & Right(ausstatt.ZeilenNr.ToString.PadLeft(iMaxZeichenProSpalte(0)), iMaxZeichenProSpalte(0)) & VERTIKALE_LINIE)
                                        'Bezeichnung
                                        Dim sAusstattBezeichnung As String = UtilString.NZ(ausstatt.Bezeichnung)
                                        sbDruckText.Append(Left(sAusstattBezeichnung.PadRight(iMaxZeichenProSpalte(1)), iMaxZeichenProSpalte(1)) & VERTIKALE_LINIE)

                                        iSpalte = 2
                                        Dim sAusstattWert As String
                                        For Each feld As KDAusstattungFeld In ausstatt.Felder
                                            If feld IsNot Nothing Then
                                                If feld.DBFeldTyp Is GetType(Boolean) Then
                                                    If UtilBool.NZ(feld.Wert) Then
                                                        sAusstattWert = "Wahr"
                                                    Else
                                                        sAusstattWert = "Falsch"
                                                    End If
                                                Else
                                                    sAusstattWert = UtilString.NZ(feld.Wert)
                                                End If
                                                sbDruckText.Append(Left(sAusstattWert.PadRight(iMaxZeichenProSpalte(iSpalte)), iMaxZeichenProSpalte(iSpalte)) & VERTIKALE_LINIE)

                                                iSpalte += 1
                                            End If
                                        Next
                                        'NewLine
                                        sbDruckText.Append(vbNewLine)
                                    End If
                                End If
                            Next
                        End If
                        '¯
                        sbDruckText.Append(GenerateLineHoch(iAktZeichenProZeileMitRand))

                        'Newline
                        sbDruckText.Append(vbNewLine)
                    End If
                End If
            Next
        End If
        Return sbDruckText.ToString()
    End Function

    ''' <summary>
    ''' Each call takes one character from the column whose maximum width exceeds its average width
    ''' by the most, then recurses while the total is still too wide. With maxima 20 and 10 and
    ''' averages 8 and 9, the first column shrinks first (12 &gt; 1). On a tie the earlier column
    ''' wins, and if no column exceeds its average, column 0 shrinks.
    ''' </summary>
    Private Sub SpaltenAnpassen(ByVal maxAnzahlZeichen As Integer, ByRef aktAnzahlZeichen As Integer, ByRef maxSpWidths() As Integer, ByRef dsSpWidths() As Integer)
        Dim iMaxAbw As Integer
        Dim iMaxAbwSp As Integer
        Dim iSpalte As Integer

        ' Both iSpalte and iMaxAbw start at 0, so only positive gaps can select a column.
        For Each iMaxZeichen As Integer In maxSpWidths
            If iMaxZeichen - dsSpWidths(iSpalte) > iMaxAbw Then
                iMaxAbw = iMaxZeichen - dsSpWidths(iSpalte)
                iMaxAbwSp = iSpalte
            End If
            iSpalte += 1
        Next

        maxSpWidths(iMaxAbwSp) -= 1
        aktAnzahlZeichen -= 1

        ' One character is removed per call, so an excess of 20 characters takes 20 calls.
        If aktAnzahlZeichen > maxAnzahlZeichen Then
            'Rekursiv aufrufen bis passt
            SpaltenAnpassen(maxAnzahlZeichen, aktAnzahlZeichen, maxSpWidths, dsSpWidths)
        End If

    End Sub

    ''' <summary>
    ''' Builds a space, width-2 underscores, a space and a newline, so the rule sits between the
    ''' outer bars. The width must be at least 2.
    ''' </summary>
    Private Function GenerateLineTief(ByVal AnzahlZeichen As Integer) As String
        Dim sbLine As New System.Text.StringBuilder("")
        sbLine.Append(" ")
        sbLine.Append(HORIZONTALE_LINIE_TIEF, AnzahlZeichen - 2)
        sbLine.Append(" " & vbNewLine)
        Return sbLine.ToString()
    End Function

    ''' <summary>
    ''' Same layout with the high line, used under the header and after the last data row.
    ''' </summary>
    Private Function GenerateLineHoch(ByVal AnzahlZeichen As Integer) As String
        Dim sbLine As New System.Text.StringBuilder("")
        sbLine.Append(" ")
        sbLine.Append(HORIZONTALE_LINIE_HOCH, AnzahlZeichen - 2)
        sbLine.Append(" " & vbNewLine)
        Return sbLine.ToString()
    End Function

End Class
