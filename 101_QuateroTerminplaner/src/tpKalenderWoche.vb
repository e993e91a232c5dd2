' Shows one week of appointments in a DataGridView, with one row per resource and, for each day, a
' run of columns that each cover hoursPerCol hours from ScalaVon to ScalaBis. The constructor
' reads the day count, minute step and hours per column, works out the week range, builds the
' columns, loads the rows and colors today and holidays. LoadTermine fetches the week's
' appointments and turns each start and end into a pixel rectangle through GetTerminX and
' GetTerminWidht. GetTimeToX maps a pixel back to a date for drag feedback and drops. A drop
' either hands a parked appointment to ParkplatzProvider or moves the selected appointment after
' confirmation, then reloads.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

Public Class tpKalenderWoche
    Inherits tpKalender

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive its DragOver, DragDrop, Resize,
    ''' Scroll and RowHeadersWidthChanged events; setting it to Nothing detaches them.
    ''' </summary>
    Private WithEvents m_DataGridView As DataGridView
    ''' <summary>
    ''' Its numeric value is used as the number of days shown, both as the column loop bound in
    ''' LoadTimeScala and as the day offset in BerechneVonBisDatum.
    ''' </summary>
    Private ScalaTage As ctlWochenSkalaTage = ctlWochenSkalaTage.MontagBisSamstag
    ''' <summary>
    ''' Step in minutes that GetTimeToX snaps to; a value of 60 always yields full hours.
    ''' </summary>
    Private ScalaFaktor As Byte = 60 ' Minutenskalierung (1,5,10,15,30,60)
    Private hoursPerCol As Integer = 4 ' Anzahl Stunden pro Spalte
    ''' <summary>
    ''' Stays 0 until LoadTimeScala runs, and GetTimeToX and DataGridView_BeforePaint divide or step
    ''' by it.
    ''' </summary>
    Private colsPerDay As Integer   ' Anzahl Spalten je Tag
    ''' <summary>
    ''' First day of the view, always at day number 1 as computed by BerechneVonBisDatum.
    ''' </summary>
    Private m_AnsichtVonDatum As Date
    ''' <summary>
    ''' Last shown day, carrying GetEnde's hour and minute so that range comparisons include the
    ''' whole working day.
    ''' </summary>
    Private m_AnsichtBisDatum As Date
    '' Neu 20.10.2008
    Private m_DayOnClick As tpKalenderWocheDayOnClick

    Public Sub New(ByRef grdTermine As DataGridView, ByRef ctlWochentage As ctlWochenSkala, ByRef ctlMonatWochen As ctlMonatSkala, _
                   ByVal ansichtTag As Date, _
                   ByVal ansichtObjektTyp As tpObjekttyp, _
                   ByVal ansichtTerminArt As Integer, _
                   ByVal dayOnClick As tpKalenderWocheDayOnClick, _
                   ByVal loadTagesansicht As tpKalenderAnsicht, ByVal loadWochenansicht As tpKalenderAnsicht, ByVal loadMonatsansicht As tpKalenderAnsicht)

        ' The base constructor runs first, so inherited members such as ScalaVon, ScalaBis,
        ' GetEnde and m_CtlWochenSkala are available below.
        MyBase.New(grdTermine, ctlWochentage, ctlMonatWochen, ansichtTag, ansichtObjektTyp, ansichtTerminArt, loadTagesansicht, loadWochenansicht, loadMonatsansicht)
        KalenderWoche = Me
        ' Berechnen Wochendaten ...
        ScalaTage = CType(Vorgabe.GetVorgabewert("TerminWochentage", ctlWochenSkalaTage.MontagBisSamstag), ctlWochenSkalaTage)
        ScalaFaktor = Vorgabe.GetVorgabewert("TerminSkalaWochenGenauigkeit", CByte(60))
        hoursPerCol = Registry.RegistryStr.GetSetting(RegistrySection.TerminKalender, "TerminStundenProSpalte", 4)

        m_DataGridView = grdTermine
        ' Keeps the header control's day count in step with the grid's column blocks.
        m_CtlWochenSkala.SkalaTage = ScalaTage
        m_DayOnClick = dayOnClick
        ' Order matters: the range is needed by LoadObjekte and the appointment queries, and
        ' LoadTimeScala must create the columns before BerechneFeiertage indexes them by day.
        BerechneVonBisDatum(ansichtTag)
        LoadTimeScala()
        LoadObjekte()
        ' Feiertage berechnen
        BerechneFeiertage()

    End Sub

    Public Overrides Sub Close()
        ' The base cleanup runs before the grid reference is dropped, so it can still reach the
        ' grid.
        MyBase.Close()
        m_DataGridView = Nothing
    End Sub

    ' Eigenschaften
    '***************************************************************************************
    ' Methoden
    '***************************************************************************************
    Public Overrides Sub Resize()

        ' A minimized window reports a tiny client size, which would collapse columns and rows to
        ' their minimums.
        If CType(m_Form, Form).WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If

        Dim IsMDIChild As Boolean = (Not m_Form Is Nothing AndAlso CType(m_Form, Form).MdiParent IsNot Nothing)

        ' Zeilenbreite anpassen an Fensterbreite
        If m_DataGridView.ColumnCount <> 0 Then


            For Each col As DataGridViewColumn In m_DataGridView.Columns
                If col IsNot Nothing Then
                    ' Splits the width left after the vertical scrollbar and row headers evenly,
                    ' e.g. (1000 - 17 - 103) / 18 columns = 48.9, rounded to 49, and never below 2
                    ' pixels.
                    Dim width As Integer = CInt(Math.Round((m_DataGridView.Width - GetVScrollbarWidth() - m_DataGridView.RowHeadersWidth) / m_DataGridView.ColumnCount, 0))
                    If width < 2 Then
                        width = 2
                    End If
                    col.MinimumWidth = width
                End If
            Next

        End If

        ' MinimumWidth forces AutoResizeColumns to keep each column at least the even share.
        m_DataGridView.AutoResizeColumns()


        ' Zeilenhöhe anpassen an Fensterhöhe
        If AnzahlObjekte <> 0 Then

            For Each row As DataGridViewRow In m_DataGridView.Rows
                If row IsNot Nothing Then
                    ' Divides the height below the column headers, with 20 pixels reserved, among
                    ' the resource rows, with a floor of 20, e.g. (600 - (40 + 20)) / 10 = 54.
                    row.Height = CInt(System.Math.Round(IIf(((m_DataGridView.Height - (m_DataGridView.ColumnHeadersHeight + 20)) / AnzahlObjekte) < 20, 20, ((m_DataGridView.Height - (m_DataGridView.ColumnHeadersHeight + 20)) / AnzahlObjekte)), 0))
                End If

            Next

        End If

        ' Termine anpassen
        ' Grösse

        For Each termin As tpTermin In Termine
            If termin IsNot Nothing Then
                ' RowId -1 marks an appointment whose resource has no row; it is left unplaced.
                If termin.RowId <> -1 Then
                    Dim zelle As Rectangle = m_DataGridView.GetRowDisplayRectangle(termin.RowId, True)
                    Dim rec As Rectangle = termin.Rectangle
                    rec.X = GetTerminX(termin.Anfang)
                    ' The 2-pixel offset and the 6-pixel shortening leave a margin inside the row,
                    ' matching the rectangles built in LoadTermine.
                    rec.Y = zelle.Y + 2
                    rec.Height = m_DataGridView.Rows(termin.RowId).Height - 6
                    rec.Width = GetTerminWidht(termin.Anfang, termin.Ende)
                    termin.Rectangle = rec
                End If

            End If
        Next

        ' Passes False here but True in LoadTermine, so overlap layering is redone after every
        ' size change as well as after a reload.
        TerminEbenenAnpassen(False)
        m_CtlWochenSkala.Refresh()

    End Sub

    Private Sub LoadTimeScala()

        ' The hour span of the daily scale; a span of 6 to 18 gives 12.
        Dim gesamtMinuten As Integer = CByte(ScalaBis - ScalaVon)
        ' With a 12-hour span and 4 hours per column this gives 3 columns per day.
        colsPerDay = CInt(gesamtMinuten / hoursPerCol)  ' Anzahl Spalten je Tag
        Dim Time As Integer
        Dim lTageZaehler As Byte

        m_DataGridView.Columns.Clear()

        For lTageZaehler = 1 To ScalaTage
            ' Time runs 0, 4, 8 in that case, so each day gets the headers 6h, 10h and 14h; the
            ' block repeats once per day.
            For Time = 0 To (colsPerDay - 1) * hoursPerCol Step hoursPerCol
                m_DataGridView.Columns.Add("Column" & Time, (ScalaVon + Time) & "h")
            Next Time
        Next lTageZaehler

        ' Sets the header control to the same week and click handler so its day labels align with
        ' the column blocks.
        m_CtlWochenSkala.Woche = m_AnsichtTag

        m_CtlWochenSkala.DayOnClick = m_DayOnClick
        m_CtlWochenSkala.Refresh()

    End Sub

    ''' <summary>
    ''' Rebuilds rectangles for every appointment and, when neuLaden is True, first re-queries the
    ''' week; the scroll handler passes False to reposition only. Each appointment is mapped to its
    ''' resource row, clipped to the view by TerminZeitenAnpassen, and then either placed or added
    ''' to m_FehlerTermine with a reason.
    ''' </summary>
    Public Overrides Sub LoadTermine(Optional ByVal neuLaden As Boolean = True)

        Dim AltText As String = ""
        Dim AltText2 As String = ""
        Dim AltText3 As String = ""
        Dim X As Integer, W As Integer
        Dim Rec As Rectangle
        Dim tm As tpTermin

        ' All rectangles take their height from this one visible row, so every row is assumed to
        ' share the height set in Resize.
        Dim ix As Integer = GetVisibleRowIndex()

        ' The error list is rebuilt on each call, so it matches only the current Termine.
        m_FehlerTermine.Clear()
        If neuLaden Then
            Termine.Clear()
            Termine = tpConnect.GetWochenTermine(m_AnsichtObjektTyp.TypId, m_AnsichtTerminArt, m_AnsichtVonDatum, m_AnsichtBisDatum)
        End If

        For Each tm In Termine
            If tm IsNot Nothing Then

                tm.RowId = GetRowId(tm.RessourceId)
                ' The appointment is still processed further, so it can also collect a second
                ' error entry below.
                If tm.RowId = -1 Then
                    AltText3 += "Termin: " & CStr(tm.ProjektId) & ";" & CStr(tm.LfdNr) & "  " & tm.GetText & " von " & tm.Anfang.ToShortTimeString & " bis " & tm.Ende.ToShortTimeString & " RessourceId " & tm.RessourceId & vbCrLf
                    tm.FehlerText = "Falsche Ressource!"
                    m_FehlerTermine.Add(tm)
                End If

                ' Falls Termin aus BearbeitungsKontext entfernt worden ist.
                TerminZeitenAnpassen(tm)

                ' Grösse
                X = GetTerminX(tm.Anfang)
                W = GetTerminWidht(tm.Anfang, tm.Ende)

                ' Checked before the pixel position, since appointments lying wholly in the hidden
                ' night hours never get a valid X.
                If IsTerminOutOfRange(tm) Then
                    tm.FehlerText = "Auserhalb Zeitskala!"
                    m_FehlerTermine.Add(tm)
                ElseIf X <= 0 Then
                    AltText += "Termin: " & CStr(tm.ProjektId) & ";" & CStr(tm.LfdNr) & "  " & tm.GetText & " von " & tm.Anfang.ToShortTimeString & " bis " & tm.Ende.ToShortTimeString & vbCrLf
                    tm.FehlerText = "Auserhalb Zeitskala!"
                    m_FehlerTermine.Add(tm)
                Else
                    ' W is zero or negative when the end maps before the start, or to 0 while the
                    ' start maps to 0.
                    If W <= 0 Then

                        ' Only appointments that overlap the daily scale are reported; others that
                        ' cannot be placed are skipped without an error.
                        If tm.Ende.Hour > ScalaVon And tm.Anfang.Hour < ScalaBis Then
                            AltText2 += "Termin: " & CStr(tm.ProjektId) & ";" & CStr(tm.LfdNr) & "  " & tm.GetText & " von " & tm.Anfang.ToShortTimeString & " bis " & tm.Ende.ToShortTimeString & vbCrLf
                            tm.FehlerText = "Von- Biszeiten falsch!"
                            m_FehlerTermine.Add(tm)
                        End If
                    Else
                        ' Only Y is used from this cell; X and the width come from the time
                        ' mapping.
                        Rec = m_DataGridView.GetCellDisplayRectangle(0, tm.RowId, True) ' True .. die umliegenden Raender werden berücksichtigt !!!!

                        ' Rechteck unter Berücksichtigung DataGridView, Ebene setzen

                        tm.Rectangle = New Rectangle(X, Rec.Y + 2, W, m_DataGridView.Rows(ix).Height - 6)
                        tm.Font = m_TerminFont
                        tm.RectangleColor = tm.Color
                        ' A special border color, when active, replaces the appointment's own
                        ' color as its outline.
                        If m_SpezRahmenfarbeAktiv Then
                            tm.RectangleBorderColor = m_SpezRahmenfarbe
                        Else
                            tm.RectangleBorderColor = tm.Color
                        End If

                    End If
                End If
            End If
        Next

        ' Layering runs only after every rectangle is final, since overlap is decided from the
        ' positions.
        TerminEbenenAnpassen(True)
        m_DataGridView.Invalidate()
        m_CtlWochenSkala.Refresh()
    End Sub

    Public Overrides Sub DataGridView_BeforePaint(ByVal e As PaintEventArgs)

        ' The base paints first, so the day separators are drawn on top.
        MyBase.DataGridView_BeforePaint(e)

        If m_DataGridView Is Nothing OrElse m_DataGridView.RowCount < 1 Then
            Exit Sub
        End If

        Dim Day As Integer = CInt(m_DataGridView.Columns.Count / colsPerDay)

        '' Vertikale Line vor dem ersten Tag des Tages
        Dim r As Rectangle
        Dim rl As Rectangle
        ' Draws a separator at the first column of every day but the first; with 18 columns and 3
        ' per day, j is 3, 6, 9, 12 and 15.
        For j As Integer = colsPerDay To (m_DataGridView.Columns.Count - colsPerDay) Step colsPerDay
            r = m_DataGridView.GetCellDisplayRectangle(j, 0, False)
            ' The line runs from the top of the first row down to the bottom of the last visible
            ' row.
            rl = m_DataGridView.GetCellDisplayRectangle(j, GetLastVisibleRowIndex, False)
            e.Graphics.DrawLine(Pens.DarkGray, r.X, r.Y, r.X, rl.Y + rl.Height)
        Next

    End Sub


    Private Sub m_DataGridView_DragOver1(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles m_DataGridView.DragOver

        ' A drag is handled if it carries a parked appointment of either kind, or if an
        ' appointment in the grid is selected for moving.
        If e.Data IsNot Nothing AndAlso (e.Data.GetDataPresent(GetType(ParkplatzTermin)) OrElse e.Data.GetDataPresent(GetType(ParkplatzKDTermin))) Then
            ' der Ablagebereich
        ElseIf tmAuswahl Is Nothing Then
            Exit Sub
        End If

        Dim Punkt As Point = m_DataGridView.PointToClient(New Point(e.X, e.Y))
        ' Outside the cell area the drop is refused and the time hint is hidden.
        If isInCellArea(Punkt.X, Punkt.Y) Then
            e.Effect = DragDropEffects.Move
            ' Shows the snapped start time the appointment would get, using the same GetTimeToX
            ' that the drop uses.
            m_DragDropTimeInfo.Text = GetTimeToX(Punkt.X).ToShortTimeString
            m_DragDropTimeInfo.Location = New Point(Punkt.X, Punkt.Y)
            m_DragDropTimeInfo.Visible = True
        Else
            e.Effect = DragDropEffects.None
            m_DragDropTimeInfo.Visible = False
        End If

        System.Diagnostics.Debug.Print("m_DataGridView_DragOver1")

    End Sub
    Private Sub m_DataGridView_DragDrop1(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles m_DataGridView.DragDrop
        Dim rowId As Integer
        Dim newRow As Integer
        Dim dat1 As Date
        Dim Punkt As Point
        Dim RecAlt As Rectangle
        Dim anfangAlt, endeAlt As Date
        Dim rowIdAlt As Integer
        Dim AltBreite As TimeSpan

        System.Diagnostics.Debug.Print("m_DataGridView_DragDrop1")

        ' The time hint from DragOver is hidden on every drop, even one that is cancelled below.
        m_DragDropTimeInfo.Visible = False

        Punkt = m_DataGridView.PointToClient(New Point(e.X, e.Y))
        ' newRow is passed in and then used as the target row, so it has to name a row of the grid
        ' from here on.
        Punkt = GetRectanglePointAfterDrop(Punkt.X, Punkt.Y, newRow)

        ' A zero coordinate ends the drop without any change.
        If (Punkt.X = 0 Or Punkt.Y = 0) Then Exit Sub

        dat1 = GetTimeToX(Punkt.X)

        If e.Data IsNot Nothing Then

            ''######Parkplatz Termin einsetzen##############################################################
            If e.Data.GetDataPresent(GetType(ParkplatzTermin)) Then

                Dim ptm As ParkplatzTermin = DirectCast(e.Data.GetData(GetType(ParkplatzTermin)), ParkplatzTermin)

                If ptm IsNot Nothing Then
                    ' The target resource is taken from the row header's Tag, which GetRowId also
                    ' uses to match appointments to rows. When processing succeeds, the form's
                    ' parking list is refreshed.
                    If ParkplatzProvider.ParkTerminVerarbeiten(ptm, dat1, UtilInt.NZ(m_DataGridView.Rows(newRow).HeaderCell.Tag)) = True Then
                        ' Enletzten Termin in Kundendienst einsortieren
                        m_Form.ShowParkplatzTermine()
                    End If

                    ' Reloads whether or not processing succeeded, so the grid shows the stored
                    ' state.
                    LoadTermine()
                    m_DataGridView.Invalidate()
                End If
                Exit Sub

                ''######Kundendienst Termin einsetzen##############################################################
            ElseIf e.Data.GetDataPresent(GetType(ParkplatzKDTermin)) Then

                Dim ptm As ParkplatzKDTermin = DirectCast(e.Data.GetData(GetType(ParkplatzKDTermin)), ParkplatzKDTermin)

                If ptm IsNot Nothing Then
                    ' Same flow as the parking case, except that success refreshes the customer
                    ' service list.
                    If ParkplatzProvider.ParkKDTerminVerarbeiten(ptm, dat1, UtilInt.NZ(m_DataGridView.Rows(newRow).HeaderCell.Tag)) = True Then
                        ' Enletzten Termin in Kundendienst einsortieren
                        m_Form.ShowKundendienstTermine()
                    End If

                    LoadTermine()
                    m_DataGridView.Invalidate()
                End If
                Exit Sub
            End If

        End If

        ' Without a selected appointment the drop has nothing to move.
        If tmAuswahl Is Nothing Then
            Exit Sub
        End If

        ' Neu Backup
        anfangAlt = tmAuswahl.Anfang
        endeAlt = tmAuswahl.Ende
        RecAlt = tmAuswahl.Rectangle
        rowIdAlt = tmAuswahl.RowId

        ' The duration comes from the backup times, which hold the full length before any clipping
        ' by TerminZeitenAnpassen, so a moved appointment keeps its real length.
        AltBreite = tmAuswahl.EndeBackup - tmAuswahl.AnfangBackup

        Dim Rec As Rectangle = tmAuswahl.Rectangle
        Rec.X = Punkt.X
        Rec.Y = Punkt.Y + 2

        tmAuswahl.Rectangle = Rec
        tmAuswahl.RowId = newRow
        tmAuswahl.RessourceIdBackup = tmAuswahl.RessourceId
        ' The new resource is read from the target row's header Tag, while the previous one is
        ' kept in RessourceIdBackup for the no-change test and for a restore.
        tmAuswahl.RessourceId = CInt(m_DataGridView.Rows(newRow).HeaderCell.Tag)

        Debug.Print("-------------Vorher")
        Debug.Print(tmAuswahl.Anfang)
        Debug.Print(tmAuswahl.Ende)
        Debug.Print("-------------")
        ' Seconds are dropped so the start lies on the minute grid that GetTimeToX produces.
        tmAuswahl.Anfang = New Date(dat1.Year, dat1.Month, dat1.Day, dat1.Hour, dat1.Minute, 0)
        tmAuswahl.Ende = tmAuswahl.Anfang.Add(AltBreite)

        '' Sonderregel
        If (tmAuswahl.Anfang.Hour >= ScalaBis And tmAuswahl.Ende.Hour < 24 And TagGleich(tmAuswahl.Anfang, tmAuswahl.Ende)) Or (tmAuswahl.Anfang.Hour >= ScalaBis And tmAuswahl.Anfang.Hour <= ScalaVon And TagGleich(tmAuswahl.Anfang, tmAuswahl.Ende.AddDays(-1))) Then
            ' A start in the hidden evening hours is pulled back to the last visible hour; with
            ' ScalaBis 18, a start at 19:15 moves by -(19 - 18 + 1) = -2 hours to 17:15.
            tmAuswahl.Anfang = tmAuswahl.Anfang.AddHours((tmAuswahl.Anfang.Hour - ScalaBis + 1) * -1)
            tmAuswahl.Ende = tmAuswahl.Anfang.Add(AltBreite)
            Debug.Print("Hier1")
        ElseIf tmAuswahl.Anfang.Hour < ScalaVon And tmAuswahl.Anfang.Hour <= ScalaVon And TagGleich(tmAuswahl.Anfang, tmAuswahl.Ende) Then
            ' A start before the scale is pushed forward to the first hour; with ScalaVon 6, 4:30
            ' becomes 6:30, and the end moves with it.
            tmAuswahl.Anfang = tmAuswahl.Anfang.AddHours(ScalaVon - tmAuswahl.Anfang.Hour)
            tmAuswahl.Ende = tmAuswahl.Anfang.Add(AltBreite)
            Debug.Print("Hier2")
        End If

        Debug.Print("Hier3")

        ' The corrected times become the new backups, which later reloads use in
        ' IsTerminOutOfRange.
        tmAuswahl.AnfangBackup = tmAuswahl.Anfang
        tmAuswahl.EndeBackup = tmAuswahl.Ende

        Debug.Print("-------------Nachher")
        Debug.Print(tmAuswahl.Anfang)
        Debug.Print(tmAuswahl.Ende)
        Debug.Print("-------------")


        ' Keine Verschiebung des Termins
        If tmAuswahl.Anfang = anfangAlt AndAlso tmAuswahl.Ende = endeAlt AndAlso tmAuswahl.RessourceId = tmAuswahl.RessourceIdBackup Then
            tmAuswahl.Anfang = anfangAlt
            tmAuswahl.Ende = endeAlt
            tmAuswahl.Rectangle = RecAlt
            tmAuswahl.RowId = rowIdAlt
            tmAuswahl.RessourceId = tmAuswahl.RessourceIdBackup
        ElseIf (EvrovanMsgBox.Show("Sie beabsichtigen einen Termin zu verschieben!", EvrovanMsgBoxStyle.ButtonYesNo, "Verschieben", "Nicht verschieben", "Terminkalender", "TerminVerschieben") <> EvrovanMsgBoxResult.EvrovanYes OrElse (Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.TerminplanerTermineVerändern, False))) _
            OrElse tpConnect.CheckIsMobilGesperrt(tmAuswahl.ProjektId, tmAuswahl.LfdNr, True) Then

            tmAuswahl.Anfang = anfangAlt
            tmAuswahl.Ende = endeAlt
            tmAuswahl.Rectangle = RecAlt
            tmAuswahl.RowId = rowIdAlt
            tmAuswahl.RessourceId = tmAuswahl.RessourceIdBackup
        Else
            ' Only this branch persists the move, and the full reload afterwards rebuilds every
            ' rectangle from the stored data.
            tmAuswahl.TerminVerschieben()

            LoadTermine()
            m_DataGridView.Invalidate()
        End If
    End Sub


    Private Sub m_DataGridView_Resize1(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.Resize
        Resize()
    End Sub

    Private Sub m_DataGridView_Scroll1(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles m_DataGridView.Scroll
        ' Positions come from cell display rectangles, which shift when scrolling, so the
        ' rectangles are recomputed without querying the data again.
        LoadTermine(False)
        m_DataGridView.Invalidate()
    End Sub

    Private Sub m_DataGridView_RowHeadersWidthChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.RowHeadersWidthChanged
        Resize()
        ' Saves the new header width so that it is kept between sessions.
        Registry.RegistryInt.SaveSetting(RegistrySection.TerminKalender, regKeyRowHeadersWidth, m_DataGridView.RowHeadersWidth)
    End Sub

    ''' <summary>
    ''' Maps a grid x coordinate to a date and a snapped time: GetColIndex gives the column, the
    ''' column gives the day, and the offset inside that day gives the hour and minute.
    ''' </summary>
    Public Overloads Function GetTimeToX(ByVal x As Integer) As Date

        Dim Hour As Integer
        Dim Minute As Integer
        Dim Minutes As Integer
        Dim Index As Integer
        Dim ScrnPosX As Integer
        Dim ZeilenIndex As Integer
        Dim dayOfW As System.DateTime
        ' Uses the same even column width as Resize, so the arithmetic below assumes all columns
        ' are equally wide.
        Dim colWidth As Integer = CInt(Math.Round((m_DataGridView.Width - GetVScrollbarWidth() - m_DataGridView.RowHeadersWidth) / m_DataGridView.Columns.Count, 0)) ' Zellenbreite

        Index = GetColIndex(x)

        x -= m_DataGridView.RowHeadersWidth

        ' GetColIndex returns a 1-based column number, so rounding this quotient up gives the
        ' 1-based day; with 3 columns per day, column 4 gives 1.33, rounded up to day 2.
        Dim dayOfWeek As Double = Index / colsPerDay

        Dim nachkomma As Double = Quatero.Basis.Datentypen.UtilDouble.GetNachkomma(dayOfWeek)

        If nachkomma > 0 Then
            ZeilenIndex = CInt(Math.Floor(dayOfWeek) + 1)
        Else
            ZeilenIndex = CInt(Math.Floor(dayOfWeek))
        End If

        dayOfW = GetDatumToDayOfWeek(ZeilenIndex)

        ' Removes the preceding days; with 80-pixel columns, x = 250 on day 2 leaves 250 - 240 =
        ' 10.
        x -= (colWidth * colsPerDay * (ZeilenIndex - 1))

        ' Each hour takes colWidth / hoursPerCol pixels, 20 in this case, so x = 10 gives hour 0 +
        ' ScalaVon.
        Hour = CInt(Math.Floor(x / (colWidth / hoursPerCol)) + ScalaVon)


        If Hour > ScalaBis Then
            Hour = ScalaBis
        ElseIf Hour < ScalaVon Then
            Hour = ScalaVon
        End If

        ' The pixel offset within the hour is turned into minutes and rounded down to a multiple
        ' of ScalaFaktor; an offset of 10 gives 30 minutes, which stays 30 with a step of 15 and
        ' becomes 0 with a step of 60.
        ScrnPosX = CInt(x Mod (colWidth / hoursPerCol))
        Minutes = CInt(ScrnPosX * 60 / (colWidth / hoursPerCol))
        Minute = CInt(Math.Floor(Minutes / ScalaFaktor))

        If Minute <> 0 Then
            Minutes = ScalaFaktor * Minute
        Else
            Minutes = 0
        End If

        ' Minuten
        If Minutes > 59 Then
            Minutes = 0
            Hour += 1
        ElseIf Minutes < 0 Then
            Minutes = 0
        End If

        Return New Date(dayOfW.Year, dayOfW.Month, dayOfW.Day, Hour, Minutes, 0)

    End Function

    ''' <summary>
    ''' Converts a start time to a screen x: the day number and the hour pick the column, and the
    ''' remaining hours and minutes add a share of that column's width. With ScalaVon 6, 4 hours per
    ''' column and 80-pixel cells, 9:30 on day 2 falls in column 3 at 60 + 10 = 70 pixels past its
    ''' left edge. Returns 0 when the time cannot be placed.
    ''' </summary>
    Private Function GetTerminX(ByVal anfangDatum As Date) As Integer

        Dim ZeilenIndex, Spalte As Integer
        Dim Rec As Rectangle
        Dim h, m As Integer

        ZeilenIndex = Quatero.Basis.Datentypen.UtilDate.GetDayOfWeekSondaySeven(anfangDatum)
        h = anfangDatum.Hour
        m = anfangDatum.Minute

        ' ScalaBis + 1 is still allowed, so an end time just past the scale can be placed.
        If h < ScalaVon Or h > ScalaBis + 1 Then
            Return 0
        Else
            Try
                ' A column index past the last column makes the grid throw, and this is treated as
                ' not placeable.
                Rec = m_DataGridView.GetCellDisplayRectangle(CInt(Math.Floor((h - ScalaVon) / hoursPerCol) + ((ZeilenIndex - 1) * colsPerDay)), GetVisibleRowIndex, True)
            Catch ex As ArgumentOutOfRangeException
                Return 0
            End Try

            Spalte = CInt(((h - ScalaVon) Mod hoursPerCol) * (Rec.Width / hoursPerCol))
            Spalte += CInt(Rec.Width / hoursPerCol / 60 * m)

            Spalte += Rec.X
            Return Spalte
        End If

    End Function

    Private Function GetTerminWidht(ByVal anfangDatum As Date, ByVal endeDatum As Date) As Integer

        Dim X As Integer = GetTerminX(anfangDatum)
        Dim W As Integer = GetTerminX(endeDatum)
        ' An end that cannot be placed while the start can makes the bar run to the grid's right
        ' edge.
        If W <= 0 AndAlso X > 0 Then
            W = m_DataGridView.ClientRectangle.Width - 1
        End If
        Return W - X

    End Function

    ''' <summary>
    ''' Turns a 1-based day number into a date, counting from the first day of the view.
    ''' </summary>
    Private Function GetDatumToDayOfWeek(ByVal dayOfWeek As Integer) As Date
        Return m_AnsichtVonDatum.AddDays(dayOfWeek - 1)
    End Function

    ''' <summary>
    ''' Walks the cells of the visible row from the left, adding their widths, until the total
    ''' reaches x. The count of cells passed is a 1-based column number: any x within the first
    ''' column gives 1, and an x at or left of the row headers gives 0.
    ''' </summary>
    Private Function GetColIndex(ByVal x As Integer) As Integer

        x -= m_DataGridView.RowHeadersWidth

        Dim Index As Integer
        Dim Referenz As Integer
        Dim Rec As Rectangle

        ' Position innerhalb des Tages ermitteln
        Rec = m_DataGridView.GetCellDisplayRectangle(0, GetVisibleRowIndex, True)

        While Referenz < x
            Referenz += Rec.Width
            Index += 1
            Rec = m_DataGridView.GetCellDisplayRectangle(Index, GetVisibleRowIndex, True)
        End While

        Return Index

    End Function

    ''' <summary>
    ''' Clips an appointment to the view in steps that build on each other: first to the week's
    ''' first and last day, then to ScalaVon at the start and to GetEnde's time at the end. An end
    ''' at exactly midnight is moved to the previous day. Each change sets Angepasst and the
    ''' matching side flag.
    ''' </summary>
    Private Sub TerminZeitenAnpassen(ByRef tm As tpTermin)

        Dim h As Integer
        Dim m As Integer

        h = GetEnde.Hour
        m = GetEnde.Minute

        If tm.Anfang.Date < m_AnsichtVonDatum.Date Then
            tm.Anfang = New Date(m_AnsichtVonDatum.Year, m_AnsichtVonDatum.Month, m_AnsichtVonDatum.Day, ScalaVon, 0, 0)
            tm.AngepasstLeft = True
            tm.Angepasst = True
        End If

        If tm.Ende.Date > m_AnsichtBisDatum.Date Then
            tm.Ende = New Date(m_AnsichtBisDatum.Year, m_AnsichtBisDatum.Month, m_AnsichtBisDatum.Day, h, m, 0)
            tm.AngepasstRight = True
            tm.Angepasst = True
        End If

        ' A start before the scale is moved up to ScalaVon unless the appointment also ends before
        ' ScalaVon on the same day.
        If tm.Anfang.Hour < ScalaVon AndAlso (Not TagGleich(tm.Anfang, tm.Ende) OrElse tm.Ende.Hour > ScalaVon) Then
            tm.Anfang = New Date(tm.Anfang.Year, tm.Anfang.Month, tm.Anfang.Day, ScalaVon, 0, 0)
            tm.AngepasstLeft = True
            tm.Angepasst = True
        End If

        ' A start after ScalaBis on an appointment that continues later moves to ScalaVon on the
        ' next day.
        If tm.Anfang.Hour > ScalaBis AndAlso Not TagGleich(tm.Anfang, tm.Ende) Then
            Dim dt As Date = tm.Anfang.AddDays(1)
            tm.Anfang = New Date(dt.Year, dt.Month, dt.Day, ScalaVon, 0, 0)
            tm.AngepasstLeft = True
            tm.Angepasst = True
        End If

        ' Catches an end after the scale hour as well as one at the scale hour with minutes, e.g.
        ' 18:30 when ScalaBis is 18.
        If tm.Ende.Hour > ScalaBis Or (tm.Ende.Hour >= ScalaBis AndAlso tm.Ende.Minute > 0) Then
            tm.Ende = New Date(tm.Ende.Year, tm.Ende.Month, tm.Ende.Day, h, m, 0)
            tm.AngepasstRight = True
            tm.Angepasst = True
        End If

        If tm.Ende.Hour < ScalaVon AndAlso Not TagGleich(tm.Anfang, tm.Ende) Then
            Dim dt As Date = tm.Ende.AddDays(-1)
            tm.Ende = New Date(dt.Year, dt.Month, dt.Day, h, m, 0)
            tm.AngepasstRight = True
            tm.Angepasst = True
        End If

        If tm.Ende.Hour = 0 AndAlso tm.Ende.Minute = 0 Then
            Dim dt As Date = tm.Ende.AddDays(-1)
            tm.Ende = New Date(dt.Year, dt.Month, dt.Day, h, m, 0)
            tm.AngepasstRight = True
            tm.Angepasst = True
        End If

    End Sub

    ''' <summary>
    ''' True for the same calendar date, and also when datum2 is the midnight that starts the day
    ''' after datum1; for example 10 March 14:00 and 11 March 00:00 count as the same day.
    ''' </summary>
    Private Function TagGleich(ByVal datum1 As Date, ByVal datum2 As Date) As Boolean

        If datum1.Day = datum2.Day AndAlso datum1.Month = datum2.Month AndAlso datum1.Year = datum2.Year Then
            Return True

        ElseIf DateDiff(Microsoft.VisualBasic.DateInterval.Day, DateSerial(datum2.Year, datum2.Month, datum2.Day), DateSerial(datum1.Year, datum1.Month, datum1.Day)) = -1 And datum2.Hour = 0 And datum2.Minute = 0 Then
            Return True
        Else
            Return False
        End If

    End Function


    Private Sub BerechneVonBisDatum(ByVal tagesdatum As Date)

        ' Comparing with Nothing skips the default Date value, so the range is left unchanged.
        If tagesdatum <> Nothing Then

            ' Goes back to day number 1 of the week; for a date with day number 3 this subtracts
            ' two days, and with ScalaTage 6 the end moves forward three days to day 6.
            m_AnsichtVonDatum = tagesdatum.AddDays(1 - UtilDate.GetDayOfWeekSondaySeven(tagesdatum))
            m_AnsichtBisDatum = tagesdatum.AddDays(ScalaTage - UtilDate.GetDayOfWeekSondaySeven(tagesdatum))
            m_AnsichtBisDatum = New Date(m_AnsichtBisDatum.Year, m_AnsichtBisDatum.Month, m_AnsichtBisDatum.Day, GetEnde.Hour, GetEnde.Minute, 0)
        End If

    End Sub

    ''' <summary>
    ''' Colors each day's block of columns: today's color takes precedence over the holiday color,
    ''' and every other day is reset to the standard color. The columns must already exist, since
    ''' they are indexed as day offset times colsPerDay.
    ''' </summary>
    Private Sub BerechneFeiertage()
        Dim gesamtMinuten As Integer = CByte(ScalaBis - ScalaVon)
        ' Recomputed from the current scale with the same formula as LoadTimeScala rather than
        ' read from the field.
        Dim colsPerDay As Integer = CInt(gesamtMinuten / hoursPerCol)  ' Anzahl Spalten je Tag
        Dim AnzahlColumns As Integer = colsPerDay * ScalaTage
        Dim tm As Date = m_AnsichtVonDatum

        For t = 1 To ScalaTage
            Dim heute As Date = Date.Today

            If tm.Day = heute.Day AndAlso tm.Month = heute.Month AndAlso tm.Year = heute.Year Then

                For i = 0 To (colsPerDay - 1)
                    m_DataGridView.Columns(i + ((t - 1) * colsPerDay)).DefaultCellStyle.BackColor = HeuteCellColor
                    m_DataGridView.Columns(i + ((t - 1) * colsPerDay)).DefaultCellStyle.SelectionBackColor = HeuteCellColor
                Next

            Else
                If Feiertag.IsFeiertag(tm) Then
                    For i = 0 To (colsPerDay - 1)
                        m_DataGridView.Columns(i + ((t - 1) * colsPerDay)).DefaultCellStyle.BackColor = FeiertagCellColor
                        m_DataGridView.Columns(i + ((t - 1) * colsPerDay)).DefaultCellStyle.SelectionBackColor = FeiertagCellColor
                    Next

                Else

                    For i = 0 To (colsPerDay - 1)
                        m_DataGridView.Columns(i + ((t - 1) * colsPerDay)).DefaultCellStyle.BackColor = StandardCellColor
                        m_DataGridView.Columns(i + ((t - 1) * colsPerDay)).DefaultCellStyle.SelectionBackColor = StandardCellColor
                    Next

                End If
            End If
            tm = tm.AddDays(1)
        Next
    End Sub

    ''' <summary>
    ''' Updates the header week, the base view day and the range, then recolors the columns;
    ''' appointments are not reloaded here.
    ''' </summary>
    Public Sub SetVonBisDatum(ByVal von As Date, ByVal bis As Date)

        m_CtlWochenSkala.Woche = von
        MyBase.AnsichtTag = von
        m_AnsichtVonDatum = von
        m_AnsichtBisDatum = bis

        BerechneFeiertage()

    End Sub

    ''' <summary>
    ''' True when the backed-up times lie wholly in the hidden hours: from ScalaBis to midnight of
    ''' the same day, from ScalaBis to ScalaVon of the next morning, or before ScalaVon within one
    ''' day. The checks use the backup times, which TerminZeitenAnpassen does not clip.
    ''' </summary>
    Public Function IsTerminOutOfRange(ByVal tm As tpTermin) As Boolean

        If tm.AnfangBackup.Hour >= ScalaBis And tm.EndeBackup.Hour < 24 And TagGleich(tm.AnfangBackup, tm.EndeBackup) Then
            Return True
        ElseIf tm.AnfangBackup.Hour >= ScalaBis And tm.EndeBackup.Hour <= ScalaVon And TagGleich(tm.AnfangBackup, tm.EndeBackup.AddDays(-1)) Then
            Return True
        ElseIf tm.AnfangBackup.Hour < ScalaVon And tm.EndeBackup.Hour <= ScalaVon And TagGleich(tm.AnfangBackup, tm.EndeBackup) Then
            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Setting it only changes the field; columns built by LoadTimeScala and the current range stay
    ''' as they are.
    ''' </summary>
    Public Property WochenScalaTage() As ctlWochenSkalaTage
        Get
            Return ScalaTage
        End Get
        Set(ByVal value As ctlWochenSkalaTage)
            ScalaTage = value
        End Set
    End Property


    Public Property DayOnClick() As tpKalenderWocheDayOnClick
        Get
            Return m_DayOnClick
        End Get
        Set(ByVal Value As tpKalenderWocheDayOnClick)
            m_DayOnClick = Value
        End Set
    End Property
End Class
