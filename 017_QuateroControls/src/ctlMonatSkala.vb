' Draws a strip of week and day buttons over an attached DataGridView for one month, lined up with
' the grid's columns. The month's weeks are computed from Monat into a cached
' KalenderWocheCollection, either when Monat is set or lazily through KalenderWochen.
' RefreshDataGridColumns turns each displayed day into a grid column, and PaintControl then sizes
' and places one day button over each column and one KW button across each week's days. Buttons
' come from a fixed set of six week rows by seven weekdays, looked up through GetKWButton and
' GetDayButton. Clicking a button passes the date kept in its Tag to the DayOnClick or KWOnClick
' callback.
Partial Public Class ctlMonatSkala

#Region " Member "
    ''' <summary>
    ''' The grid whose columns this strip mirrors; declared WithEvents so that a change of its row
    ''' header width repaints the buttons.
    ''' </summary>
    Private WithEvents m_DataGridView As DataGridView
    ''' <summary>
    ''' Selects which weekdays become columns and buttons, as read by TagNachSkalaOK; the default
    ''' shows Monday to Friday.
    ''' </summary>
    Private m_SkalaTage As ctlWochenSkalaTage = ctlWochenSkalaTage.MontagBisFreitrag
    Private m_Font As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Pixel)
    ''' <summary>
    ''' GetKWsInMonth uses only the year and month of this date, but GetTag also uses its weekday.
    ''' </summary>
    Private m_Monat As Date = Date.Today
    Private m_DayOnClick As tpKalenderMonatDayOnClick
    Private m_KWOnClick As tpKalenderMonatKWOnClick
    ''' <summary>
    ''' Cache of the month's weeks, refilled by the Monat setter and filled lazily by the
    ''' KalenderWochen getter when empty.
    ''' </summary>
    Private m_KalenderWochen As KalenderWocheCollection

#End Region
#Region " Load, Show, Resize "

    Private Sub ctlMonatSkala_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PaintControl()
    End Sub

    Private Sub ctlMonatSkala_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Repaints on each resize so the buttons are recomputed from the current column widths.
        PaintControl()
    End Sub

#End Region
#Region " Public "

    ''' <summary>
    ''' Rebuilds the grid columns from the cached weeks, one column per day the scale allows, then
    ''' repaints the buttons. Neither the ReferedDataGridView setter nor the Monat setter calls
    ''' this, so callers run it after changing either.
    ''' </summary>
    Public Sub RefreshDataGridColumns()
        'Election of all Controls of this monthcontrol
        'Paint the boxes with a date-sign on top

        Dim sColName As String
        If Not m_DataGridView Is Nothing Then

            Dim KWs = KalenderWochen
            If KWs Is Nothing Then Exit Sub

            With m_DataGridView

                ' Clears every column of the grid, including columns that other code added.
                .Columns.Clear()

                'Spalten im Kalender hinzufügen
                For Each Kw In KWs
                    For Each KwSkalaTage In Kw.Tage
                        ' Columns are keyed by day of month, e.g. col7 for the 7th. The Contains
                        ' check stops a day from being added twice if two week entries list it.
                        sColName = "col" & KwSkalaTage.Tag.Day
                        If Not .Columns.Contains(sColName) AndAlso TagNachSkalaOK(KwSkalaTage.Tag) Then
                            .Columns.Add(sColName, KwSkalaTage.Tag.Day & ".")
                            ' The column's Tag carries the full date, not just the day number
                            ' shown in the header.
                            .Columns(sColName).Tag = KwSkalaTage.Tag
                            .Columns(sColName).SortMode = DataGridViewColumnSortMode.NotSortable
                            .Columns(sColName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End If
                    Next
                Next

                ' Buttons take their widths from these new columns, so they are repainted only
                ' after every column exists.
                PaintControl()

            End With

        End If

    End Sub

    ''' <summary>
    ''' Lays out the buttons from the cached weeks and the current column widths. The strip is moved
    ''' so its x = 0 sits at the grid's first data column, and sLeft then runs from 0 in column
    ''' order.
    ''' </summary>
    Private Sub PaintControl()
        'Definition 
        Dim format As New StringFormat()
        format.Alignment = StringAlignment.Center
        format.LineAlignment = StringAlignment.Center

        ' Hides all 48 buttons first, so rows beyond this month's weeks and days filtered out by
        ' the scale stay hidden.
        SetButtonVisible(False)

        If Not m_DataGridView Is Nothing Then
            'Paint Buttons
            Dim Button As Button
            Dim ButtonMonat As Button
            Dim IsFirstButton As Boolean = True
            Dim ButtonLeftX As Integer
            Dim ButtonWidth As Integer
            Dim sColName As String
            Dim sLeft As Integer
            Dim KWs As KalenderWocheCollection
            ' One-based week row index that selects btnKW1 to btnKW6 and the row suffix of the day
            ' buttons.
            Dim i = 1
            KWs = KalenderWochen
            If KWs Is Nothing Then Exit Sub

            'Den Kalender mit Element linksbündig plazieren
            Me.Left = m_DataGridView.Left + m_DataGridView.RowHeadersWidth


            For Each Kw In KWs
                'Set positions and dimensions 
                ButtonLeftX = 0
                ButtonWidth = 0

                'Button für Kalenderwoche
                ButtonMonat = GetKWButton(i)
                ' GetKWButton has buttons only for rows 1 to 6; GetKWsInMonth never yields more
                ' than six weeks.
                ButtonMonat.Visible = True
                ButtonMonat.Text = "KW " & CStr(Kw.KW)
                If Kw.Tage.Count > 0 Then
                    ' The KW button's Tag is the first listed day of that week, and btnKW_Click
                    ' passes it on.
                    ButtonMonat.Tag = Kw.Tage(0).Tag
                End If

                For Each KwSkalaTage In Kw.Tage
                    'Montag bis Freitag, oder nur Montag bis Samstag, oder Montag
                    'bis Sonntag anzeigen
                    If TagNachSkalaOK(KwSkalaTage.Tag) Then
                        'Letzte px-Position merken und um button-Weite erweitern
                        Button = GetDayButton(i, KwSkalaTage.Tag.DayOfWeek)
                        Button.Visible = True
                        'Get Column
                        sColName = "col" & KwSkalaTage.Tag.Day
                        If m_DataGridView.Columns.Contains(sColName) Then
                            ' Each day button gets its column's width and is placed at the running
                            ' offset, so the buttons follow column order without gaps.
                            Button.Width = m_DataGridView.Columns(sColName).Width
                            'Setz das Tag
                            'Position
                            Button.Left = sLeft
                            Button.Tag = KwSkalaTage.Tag
                            'LeftPosition für Kalenderwocheknopf
                            If ButtonLeftX = 0 And Not IsFirstButton Then ButtonLeftX = Button.Left
                            ButtonWidth = ButtonWidth + m_DataGridView.Columns(sColName).Width
                            sLeft = sLeft + m_DataGridView.Columns(sColName).Width
                        End If
                    End If
                Next
                'Kw-Button positionieren
                ButtonMonat.Left = ButtonLeftX
                ' The KW button spans exactly the visible day buttons of its week. Its left edge
                ' is that week's first button, except in the first week that shows any day, where
                ' ButtonLeftX stays 0, which matches because sLeft starts at 0. Example: a month
                ' starting on Saturday under the Monday-to-Friday scale shows no day in week 1, so
                ' that KW button gets width 0, and week 2's Monday at 0 counts as the first
                ' button.
                ButtonMonat.Width = ButtonWidth
                ' Records the week's total pixel width on the week object.
                Kw.PixelWidht = ButtonWidth

                ' IsFirstButton clears only after a week that placed at least one day button.
                If ButtonWidth > 0 Then IsFirstButton = False
                i = i + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Probes the month one week at a time from the 1st and collects each probe's week with its
    ''' days inside the month. In a 31-day month the probes fall on the 1st, 8th, 15th, 22nd and
    ''' 29th. The next probe is the 5th of the following month, and its week is kept only if it
    ''' still holds days of this month, such as the 30th and 31st. No month reaches a day 36, so at
    ''' most five in-month probes plus one trailing week give six entries at most.
    ''' </summary>
    Private Function GetKWsInMonth() As KalenderWocheCollection
        'Cancel if the date isn't acceptable or if designmode
        If Not IsDate(m_Monat) OrElse Me.DesignMode Then
            ' In design mode this returns Nothing, so KalenderWochen, RefreshDataGridColumns and
            ' PaintControl do nothing.
            Return Nothing
        End If

        'Setzt die Weeks in Kw-Object method
        '#########################
        'Hilfsvariable
        Dim Kw As KalenderWoche
        Dim KWs As New KalenderWocheCollection
        'Datum des Monatsanfangs
        Dim dtDate As Date = DateSerial(m_Monat.Year, m_Monat.Month, 1)
        Dim Tage As List(Of KalenderWochenTag)

        For i = 0 To 6

            'Datum vorrücken leider geht das nur per Schleife 
            'weil ich auf algorithmus keine Lust habe
            '#################

            'Wennn das Datum aus dem nächsten Monat ist dann die letzte Woche für den aktuellen Monat
            If dtDate.Month <> m_Monat.Month Then

                ' The probe has left the month, so only this week's days still inside the current
                ' month are taken.
                Tage = GetDaysInKWAndMonth(dtDate, m_Monat.Month)

                ' An empty list means the previous probe's week already reached the month's end.
                If Tage.Count <= 0 Then Exit For

                Kw = New KalenderWoche()
                Kw.Monat = dtDate
                ' The week number comes from the first collected day, which is the probe's week
                ' number.
                Kw.KW = Tage(0).KW
                Kw.Tage = Tage
                KWs.Add(Kw)
                Exit For  'Nicht mehr weitere Wochen anzeigen.

            End If

            Kw = New KalenderWoche()
            Kw.Monat = dtDate
            Kw.KW = Quatero.Basis.Datentypen.UtilDate.GetCalendarweek(dtDate)

            ' For the probe on the 1st, this drops the leading days of the week that belong to the
            ' previous month.
            Tage = GetDaysInKWAndMonth(dtDate, m_Monat.Month)
            Kw.Tage = Tage

            'Füg es ein
            KWs.Add(Kw)

            'Datum eine Woche weiterrücken
            dtDate = dtDate.AddDays(7)

        Next i

        Return KWs


    End Function

    ''' <summary>
    ''' Returns the days that share Datum's calendar week and fall in month Monat, in date order.
    ''' The calendar week comes from UtilDate.GetCalendarweek.
    ''' </summary>
    Private Function GetDaysInKWAndMonth(ByVal Datum As Date, ByVal Monat As Integer) As List(Of KalenderWochenTag)
        'Find all days including dates from the actual month in that KW

        'Fasse 2 Wochen ins Auge, eine voran und eine daran Anschließende wegen verschiebungen vorn oder hinten.
        'Wir suchen nur die Tage in dem angegebenen Monat aus.

        'Nibelungentreue: wir betgrachten also pro KW immer zwei Wochen !

        Dim dtDT As Date
        Dim lKW1 As Integer = Quatero.Basis.Datentypen.UtilDate.GetCalendarweek(Datum)
        Dim lKw2 As Integer
        Dim Tage As New List(Of KalenderWochenTag)

        ' Starting a week back finds days earlier in the same week as Datum, which matters for the
        ' trailing-week probe.
        dtDT = Datum.AddDays(-7) '"2-Wochen-Regel"

        ' Scans Datum minus 7 through Datum plus 7. For a Datum on the 1st, the first seven days
        ' lie in the previous month and are skipped. The 1st onward are kept while they share its
        ' week number, and the scan ends at the first later day with a higher week number.
        For i = 0 To 14 '15 Tage durchlaufen, reicht nicht zum Test aus aber zur Anzeige
            lKw2 = Quatero.Basis.Datentypen.UtilDate.GetCalendarweek(dtDT)
            'Enthält der Monat den Tag an dieser KW und ist die Kw im Monat gültig
            If lKw2 = lKW1 And dtDT.Month = Monat Then
                Dim KwTag As New KalenderWochenTag
                KwTag.Tag = dtDT
                KwTag.KW = lKW1
                Tage.Add(KwTag)
            ElseIf lKw2 > lKW1 And dtDT > Datum Then
                'Ende
                Exit For
            End If

            dtDT = dtDT.AddDays(1)

        Next
        Return Tage

    End Function

    ''' <summary>
    ''' Filters a date by the scale. MontagBisFreitrag drops Saturday and Sunday, MontagBisSamstag
    ''' drops only Sunday, and any other value keeps every day.
    ''' </summary>
    Private Function TagNachSkalaOK(ByVal Tag As Date) As Boolean
        If m_SkalaTage = ctlWochenSkalaTage.MontagBisSamstag OrElse
            m_SkalaTage = ctlWochenSkalaTage.MontagBisFreitrag Then
            'Tage Mo-Fr

            'Sonntag nicht anzeigen
            If Tag.DayOfWeek = DayOfWeek.Sunday Then
                Return False
            End If
            If m_SkalaTage = ctlWochenSkalaTage.MontagBisFreitrag Then
                'Samstag nicht anzeigen sondern Freitag
                If Tag.DayOfWeek = DayOfWeek.Saturday Then
                    Return False
                Else
                    Return True
                End If

            Else
                'Samstag anzeigen
                Return True
            End If
        Else
            'Tage Mo-So
            'Alles anzeigen
            Return True
        End If
    End Function

    ''' <summary>
    ''' Shared handler for all 42 day buttons. It passes the date stored in the clicked button's Tag
    ''' by PaintControl to the DayOnClick callback.
    ''' </summary>
    Private Sub btnTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnDi4.Click, btnDi5.Click, btnDi6.Click, btnDo4.Click, btnDo5.Click,
                btnDo6.Click, btnFr4.Click, btnFr5.Click, btnFr6.Click, btnMi4.Click, btnMi5.Click,
                btnMi6.Click, btnMo4.Click, btnMo5.Click, btnMo6.Click, btnSa4.Click,
                btnSa5.Click, btnSa6.Click, btnSo4.Click, btnSo5.Click, btnSo6.Click,
                btnDo3.Click, btnDo2.Click, btnDi3.Click, btnDi2.Click, btnFr3.Click,
                btnFr2.Click, btnMi3.Click, btnMi2.Click, btnMo3.Click, btnMo2.Click,
                btnSa3.Click, btnSa2.Click, btnSo3.Click, btnSo2.Click, btnDo1.Click,
                btnFr1.Click, btnSa1.Click, btnSo1.Click, btnDi1.Click, btnMo1.Click,
                btnMi1.Click

        Dim dt As Date
        Dim btn As Button = TryCast(sender, Button)
        If btn IsNot Nothing Then
            dt = CDate(btn.Tag)
            ' The callback is invoked directly, so DayOnClick needs a value before any day button
            ' is clicked.
            m_DayOnClick.Invoke(dt)
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for the six KW buttons. It passes the week's first listed day, as stored in
    ''' Tag, to the KWOnClick callback.
    ''' </summary>
    Private Sub btnKW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnKW3.Click, btnKW4.Click, btnKW5.Click, btnKW6.Click, btnKW2.Click, btnKW1.Click

        Dim dt As Date
        Dim btn As Button = TryCast(sender, Button)
        If btn IsNot Nothing Then
            dt = CDate(btn.Tag)
            m_KWOnClick.Invoke(dt)
        End If
    End Sub

    ''' <summary>
    ''' Fits the strip to the grid's data area before repainting the buttons and then the control
    ''' itself.
    ''' </summary>
    Public Overloads Overrides Sub Refresh()
        If Not m_DataGridView Is Nothing Then
            ' Example: a grid 600 pixels wide with a visible 17-pixel scrollbar and 41-pixel row
            ' headers gives a width of 542.
            Me.Width = (m_DataGridView.Width - GetVScrollbarWidth() - m_DataGridView.RowHeadersWidth)
            Me.Location = New Point(m_DataGridView.Location.X + m_DataGridView.RowHeadersWidth, Me.Location.Y)
            PaintControl()
        End If
        MyBase.Refresh()
    End Sub

    ''' <summary>
    ''' Shows or hides all six KW buttons and all 42 day buttons at once; PaintControl calls it with
    ''' False before laying out.
    ''' </summary>
    Public Sub SetButtonVisible(ByVal Visible As Boolean)
        'Hide all Buttons
        btnKW1.Visible = Visible
        btnKW2.Visible = Visible
        btnKW3.Visible = Visible
        btnKW4.Visible = Visible
        btnKW5.Visible = Visible
        btnKW6.Visible = Visible

        btnMo1.Visible = Visible
        btnMo2.Visible = Visible
        btnMo3.Visible = Visible
        btnMo4.Visible = Visible
        btnMo5.Visible = Visible
        btnMo6.Visible = Visible

        btnDi1.Visible = Visible
        btnDi2.Visible = Visible
        btnDi3.Visible = Visible
        btnDi4.Visible = Visible
        btnDi5.Visible = Visible
        btnDi6.Visible = Visible

        btnMi1.Visible = Visible
        btnMi2.Visible = Visible
        btnMi3.Visible = Visible
        btnMi4.Visible = Visible
        btnMi5.Visible = Visible
        btnMi6.Visible = Visible

        btnDo1.Visible = Visible
        btnDo2.Visible = Visible
        btnDo3.Visible = Visible
        btnDo4.Visible = Visible
        btnDo5.Visible = Visible
        btnDo6.Visible = Visible

        btnFr1.Visible = Visible
        btnFr2.Visible = Visible
        btnFr3.Visible = Visible
        btnFr4.Visible = Visible
        btnFr5.Visible = Visible
        btnFr6.Visible = Visible

        btnSa1.Visible = Visible
        btnSa2.Visible = Visible
        btnSa3.Visible = Visible
        btnSa4.Visible = Visible
        btnSa5.Visible = Visible
        btnSa6.Visible = Visible

        btnSo1.Visible = Visible
        btnSo2.Visible = Visible
        btnSo3.Visible = Visible
        btnSo4.Visible = Visible
        btnSo5.Visible = Visible
        btnSo6.Visible = Visible
    End Sub

    ''' <summary>
    ''' Maps a one-based week row to its KW button; any number outside 1 to 6 gives Nothing.
    ''' </summary>
    Private Function GetKWButton(ByVal ButtonNumber As Integer) As Button
        'Ermitteln der Buttons
        Select Case ButtonNumber
            Case 1
                Return btnKW1
            Case 2
                Return btnKW2
            Case 3
                Return btnKW3
            Case 4
                Return btnKW4
            Case 5
                Return btnKW5
            Case 6
                Return btnKW6
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Maps a week row from 1 to 6 and a weekday to its day button; any row outside that range
    ''' gives Nothing.
    ''' </summary>
    Private Function GetDayButton(ByVal ButtonNumber As Integer, ByVal WochenTag As DayOfWeek) As Button

        'Ermitteln der Buttons
        Select Case ButtonNumber
            Case 1
                Select Case WochenTag
                    Case DayOfWeek.Monday
                        Return btnMo1
                    Case DayOfWeek.Tuesday
                        Return btnDi1
                    Case DayOfWeek.Wednesday
                        Return btnMi1
                    Case DayOfWeek.Thursday
                        Return btnDo1
                    Case DayOfWeek.Friday
                        Return btnFr1
                    Case DayOfWeek.Saturday
                        Return btnSa1
                    Case DayOfWeek.Sunday
                        Return btnSo1
                End Select
            Case 2
                Select Case WochenTag
                    Case DayOfWeek.Monday
                        Return btnMo2
                    Case DayOfWeek.Tuesday
                        Return btnDi2
                    Case DayOfWeek.Wednesday
                        Return btnMi2
                    Case DayOfWeek.Thursday
                        Return btnDo2
                    Case DayOfWeek.Friday
                        Return btnFr2
                    Case DayOfWeek.Saturday
                        Return btnSa2
                    Case DayOfWeek.Sunday
                        Return btnSo2
                End Select
            Case 3
                Select Case WochenTag
                    Case DayOfWeek.Monday
                        Return btnMo3
                    Case DayOfWeek.Tuesday
                        Return btnDi3
                    Case DayOfWeek.Wednesday
                        Return btnMi3
                    Case DayOfWeek.Thursday
                        Return btnDo3
                    Case DayOfWeek.Friday
                        Return btnFr3
                    Case DayOfWeek.Saturday
                        Return btnSa3
                    Case DayOfWeek.Sunday
                        Return btnSo3
                End Select
            Case 4
                Select Case WochenTag
                    Case DayOfWeek.Monday
                        Return btnMo4
                    Case DayOfWeek.Tuesday
                        Return btnDi4
                    Case DayOfWeek.Wednesday
                        Return btnMi4
                    Case DayOfWeek.Thursday
                        Return btnDo4
                    Case DayOfWeek.Friday
                        Return btnFr4
                    Case DayOfWeek.Saturday
                        Return btnSa4
                    Case DayOfWeek.Sunday
                        Return btnSo4
                End Select
            Case 5
                Select Case WochenTag
                    Case DayOfWeek.Monday
                        Return btnMo5
                    Case DayOfWeek.Tuesday
                        Return btnDi5
                    Case DayOfWeek.Wednesday
                        Return btnMi5
                    Case DayOfWeek.Thursday
                        Return btnDo5
                    Case DayOfWeek.Friday
                        Return btnFr5
                    Case DayOfWeek.Saturday
                        Return btnSa5
                    Case DayOfWeek.Sunday
                        Return btnSo5
                End Select
            Case 6
                Select Case WochenTag
                    Case DayOfWeek.Monday
                        Return btnMo6
                    Case DayOfWeek.Tuesday
                        Return btnDi6
                    Case DayOfWeek.Wednesday
                        Return btnMi6
                    Case DayOfWeek.Thursday
                        Return btnDo6
                    Case DayOfWeek.Friday
                        Return btnFr6
                    Case DayOfWeek.Saturday
                        Return btnSa6
                    Case DayOfWeek.Sunday
                        Return btnSo6
                End Select
        End Select
        Return Nothing
    End Function

    Public Function GetButton(ByVal day As Integer) As Button

        Return Nothing
    End Function

#End Region
#Region " Private "

    ''' <summary>
    ''' Builds a German weekday name for day 1 (Monday) through 7 (Sunday) and appends the matching
    ''' date from GetTag; other values give "Error".
    ''' </summary>
    Private Function GetDayString(ByVal day As Byte) As String
        Select Case day
            Case 1
                Return "Montag" & GetTag(day)
            Case 2
                Return "Dienstag" & GetTag(day)
            Case 3
                Return "Mittwoch" & GetTag(day)
            Case 4
                Return "Donnerstag" & GetTag(day)
            Case 5
                Return "Freitag" & GetTag(day)
            Case 6
                Return "Samstag" & GetTag(day)
            Case 7
                Return "Sonntag" & GetTag(day)
            Case Else
                Debug.Print("#ctlMonatSkala:GetDayName:FalscherWert" & day)
                Return "Error"
        End Select
    End Function

    ''' <summary>
    ''' Returns the day of month of the given weekday in m_Monat's week, as " d.", and an empty
    ''' string when m_Monat is the default date. DayOfWeek counts Sunday as 0, so for a Wednesday
    ''' (3), day 1 adds -2 and gives Monday, while day 7 adds 4 and gives the following Sunday.
    ''' </summary>
    Private Function GetTag(ByVal day As Byte) As String
        'Gibt den Tag als String zurück 
        If m_Monat <> Nothing Then
            Return " " & m_Monat.AddDays(day - CInt(m_Monat.DayOfWeek)).Day & "."
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Width of the grid's vertical scrollbar when the helper finds one and it is visible,
    ''' otherwise 0, so Refresh subtracts scrollbar space only when it is shown.
    ''' </summary>
    Private Function GetVScrollbarWidth() As Integer
        Dim oVScroll As VScrollBar = UtilControls.GetDataGridViewVScrollbar(m_DataGridView)
        If Not oVScroll Is Nothing AndAlso oVScroll.Visible Then
            Return oVScroll.Width
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' The strip's left edge follows the row header width, so the buttons must be laid out again.
    ''' </summary>
    Private Sub m_DataGridView_RowHeadersWidthChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.RowHeadersWidthChanged
        PaintControl()
    End Sub

#End Region
#Region " Properties "

    ''' <summary>
    ''' Setting the grid only stores it; columns and buttons change on the next
    ''' RefreshDataGridColumns or repaint.
    ''' </summary>
    Public Property ReferedDataGridView() As DataGridView
        Get
            Return m_DataGridView
        End Get
        Set(ByVal Value As DataGridView)
            m_DataGridView = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing the scale takes effect on the next RefreshDataGridColumns; an immediate repaint
    ''' would only match existing columns.
    ''' </summary>
    Public Property SkalaTage() As ctlMonatSkalaTage
        Get
            Return m_SkalaTage
        End Get
        Set(ByVal Value As ctlMonatSkalaTage)
            m_SkalaTage = Value
        End Set
    End Property

    Public Property TitelFont() As Font
        Get
            Return m_Font
        End Get
        Set(ByVal Value As Font)
            m_Font = Value
        End Set
    End Property

    Public Property Monat() As Date
        Get
            Return m_Monat
        End Get
        Set(ByVal Value As Date)
            ' Only year and month matter for the weeks, so any day of the month selects the same
            ' weeks.
            m_Monat = Value
            ' The week cache is rebuilt at once, but grid columns stay as they are until
            ' RefreshDataGridColumns runs.
            m_KalenderWochen = GetKWsInMonth()
        End Set
    End Property

    ''' <summary>
    ''' Callback that receives the clicked day's date from btnTag_Click.
    ''' </summary>
    Public Property DayOnClick() As tpKalenderMonatDayOnClick
        'Tag wird von ctlMonatSkala weitergegeben bei Klick
        Get
            Return m_DayOnClick
        End Get
        Set(ByVal value As tpKalenderMonatDayOnClick)
            m_DayOnClick = value
        End Set
    End Property

    ''' <summary>
    ''' Callback that receives the first listed day of the clicked week from btnKW_Click.
    ''' </summary>
    Public Property KWOnClick() As tpKalenderMonatKWOnClick
        'Tag value wird von ctlMonatSkala weitergegeben bei Klick
        Get
            Return m_KWOnClick
        End Get
        Set(ByVal value As tpKalenderMonatKWOnClick)
            m_KWOnClick = value
        End Set
    End Property

    Public Property KalenderWochen() As KalenderWocheCollection
        Get
            'Erst hier prüfen da richtige Monatangabe benötigt
            If m_KalenderWochen Is Nothing Then m_KalenderWochen = GetKWsInMonth()
            ' The cache is filled here on first read, so a Monat set beforehand is used; a value
            ' assigned through the setter replaces it until Monat changes.
            Return m_KalenderWochen
        End Get
        Set(ByVal value As KalenderWocheCollection)
            m_KalenderWochen = value
        End Set
    End Property

#End Region

End Class
