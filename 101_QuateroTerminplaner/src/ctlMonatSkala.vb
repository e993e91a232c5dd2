' Builds a month header strip above a DataGridView. It keeps one grid column for each day of the
' selected month that the weekday filter allows, and above those columns it shows rows of week
' buttons and day buttons sized and placed to match. Setting Monat works out the month's calendar
' weeks through GetKWsInMonth and GetDaysInKWAndMonth. RefreshDataGridColumns then rebuilds the
' grid columns from those weeks and calls PaintControl, which hides every button and shows and
' places only the ones needed. Columns and buttons both pass through TagNachSkalaOK and are
' matched by the name "col" plus the day of month. A click passes the date stored in the button's
' Tag to the DayOnClick or KWOnClick delegate.
#Region "Option/Import"

Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen

#End Region

Public Class ctlMonatSkala

#Region "Klassenvariablen"

    ''' <summary>
    ''' Weekday filter read by TagNachSkalaOK; the default hides Saturday and Sunday. It is stored
    ''' as ctlWochenSkalaTage, while the public SkalaTage property exposes ctlMonatSkalaTage.
    ''' </summary>
    Private m_SkalaTage As ctlWochenSkalaTage = ctlWochenSkalaTage.MontagBisFreitrag
    Private m_Font As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Pixel)
    ''' <summary>
    ''' Only the year and month of this date feed GetKWsInMonth, but GetTag uses the full date.
    ''' </summary>
    Private m_Monat As Date = Date.Today
    ''' <summary>
    ''' Receives the date of a clicked day button. It must be assigned before the user clicks,
    ''' because btnTag_Click calls Invoke on it without a check.
    ''' </summary>
    Private m_DayOnClick As tpKalenderMonatDayOnClick
    ''' <summary>
    ''' Receives the date of a clicked week button. Like m_DayOnClick, it must be set before any
    ''' click.
    ''' </summary>
    Private m_KWOnClick As tpKalenderMonatKWOnClick
    ''' <summary>
    ''' Cached weeks of m_Monat. The Monat setter rebuilds it, and the KalenderWochen getter fills
    ''' it when it is Nothing.
    ''' </summary>
    Private m_KalenderWochen As KalenderWocheCollection

#End Region

    ''' <summary>
    ''' Rebuilds the grid columns from KalenderWochen and then repaints the buttons. Call it after
    ''' changing Monat, SkalaTage or the grid. If no grid or no weeks are available, nothing
    ''' changes.
    ''' </summary>
    Public Sub RefreshDataGridColumns()
        If m_DataGridView Is Nothing Then Exit Sub
        If KalenderWochen Is Nothing Then Exit Sub
        ' Every existing column is removed, including any the caller added, so no column from a
        ' previous month stays behind.
        m_DataGridView.Columns.Clear()
        Dim strCol As String
        For Each KW As KalenderWoche In KalenderWochen
            For Each Tag As KalenderWochenTag In KW.Tage
                ' The name uses only the day of month, for example "col15". PaintControl finds the
                ' column for a day button by the same name.
                strCol = "col" & CStr(Tag.Tag.Day)
                ' A day that shows up in more than one week of the collection still gets only one
                ' column.
                If Not m_DataGridView.Columns.Contains(strCol) Then
                    ' Days hidden by the scale get no column. PaintControl applies the same test,
                    ' so columns and day buttons stay in step.
                    If TagNachSkalaOK(Tag.Tag) Then
                        m_DataGridView.Columns.Add(strCol, CStr(Tag.Tag.Day) & ".")
                        ' The column Tag carries the full date, not just the day number shown in
                        ' the header.
                        m_DataGridView.Columns(strCol).Tag = Tag.Tag
                        m_DataGridView.Columns(strCol).SortMode = DataGridViewColumnSortMode.NotSortable
                        m_DataGridView.Columns(strCol).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End If
                End If
            Next

        Next
        ' Repaint so that button widths and positions follow the new columns.
        PaintControl()
    End Sub

#Region "privat"

    ''' <summary>
    ''' Lays out the buttons left to right in the same order and widths as the grid columns. dx is a
    ''' running x offset carried across all weeks. nKW is the week's position in the collection (1
    ''' based), not its calendar week number, and it picks the button row. For example, with 100 px
    ''' columns and a first week showing Thursday and Friday, those buttons sit at 0 and 100 and
    ''' that week button spans 0 to 200. The next Monday then sits at 200, where the second week
    ''' button starts.
    ''' </summary>
    Private Sub PaintControl()
        'Component schreiben
        Dim sF As New StringFormat
        Dim dx As Integer
        sF.Alignment = StringAlignment.Center
        sF.LineAlignment = StringAlignment.Center

        ' Hiding everything first leaves buttons for weeks or weekdays the current month does not
        ' use invisible.
        SetButtonVisible(False)

        If m_DataGridView Is Nothing = False Then
            Dim FirstKW As Boolean = True
            Dim PixWidth, PixLeft As Integer
            Dim ColName As String
            Dim KWButton As Button
            Dim DayButton As Button

            Dim nKW As Integer = 1 'Button Nummer Zähler
            Dim Kws As KalenderWocheCollection

            Kws = KalenderWochen
            If Kws Is Nothing Then Exit Sub
            ' Moves the control so its left edge lines up with the first data column, just right
            ' of the row headers.
            Me.Left = m_DataGridView.Left + m_DataGridView.RowHeadersWidth

            For Each CalendarWeek As KalenderWoche In Kws
                PixWidth = 0
                PixLeft = 0
                ' GetKWButton knows only numbers 1 to 6, which covers the at most six weeks
                ' GetKWsInMonth can return.
                KWButton = GetKWButton(nKW)
                KWButton.Visible = True
                KWButton.Text = "KW " & CStr(CalendarWeek.KW)
                If CalendarWeek.Tage.Count > 0 Then
                    ' The week button carries the first listed day of its week, even if the scale
                    ' hides that day. This date is what KWOnClick receives.
                    KWButton.Tag = CalendarWeek.Tage.Item(0).Tag
                End If

                For Each Tag As KalenderWochenTag In CalendarWeek.Tage
                    If TagNachSkalaOK(Tag.Tag) Then
                        ' The row nKW and the weekday select one of the 42 day buttons.
                        DayButton = GetDayButton(nKW, CType(Tag.Tag.DayOfWeek, DayOfWeek))
                        DayButton.Visible = True
                        ColName = "col" & CStr(Tag.Tag.Day)
                        ' Only when a matching column exists does the button take that column's
                        ' width, a position and its date.
                        If m_DataGridView.Columns.Contains(ColName) Then
                            DayButton.Width = m_DataGridView.Columns(ColName).Width
                            DayButton.Left = dx
                            DayButton.Tag = Tag.Tag
                            ' PixLeft = 0 means "not yet set". In the first week that has shown
                            ' days, the first button sits at 0 anyway, so only later weeks record
                            ' their starting edge here.
                            If PixLeft = 0 And FirstKW = False Then
                                PixLeft = DayButton.Left
                            End If
                            PixWidth = PixWidth + m_DataGridView.Columns(ColName).Width
                            dx = dx + m_DataGridView.Columns(ColName).Width
                        End If
                    End If
                Next

                KWButton.Left = PixLeft
                KWButton.Width = PixWidth
                ' Records the pixel span on the week object as well as on its button.
                CalendarWeek.PixelWidht = PixWidth
                ' A week with no shown days leaves FirstKW true, so the next week is treated as
                ' the first. An example is a month starting on Saturday under the Monday to Friday
                ' scale.
                If PixWidth > 0 Then
                    FirstKW = False
                End If
                nKW = nKW + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Walks forward from the 1st in steps of 7 days, so each step lands in a new week. While the
    ''' step date is still in the month, a week is built around it. The first step past the month is
    ''' handled as the possible last week, and the loop ends. A 31-day month starting on Saturday
    ''' gives weeks around days 1, 8, 15, 22 and 29, plus a sixth week holding only day 31 (a
    ''' Monday). A 28-day month starting on Monday gives four weeks, because the step into the next
    ''' month finds no days. In design mode it returns Nothing.
    ''' </summary>
    Private Function GetKWsInMonth() As KalenderWocheCollection
        If IsDate(m_Monat) = False Then Return Nothing
        If Me.DesignMode Then Return Nothing

        Dim oKWColl As KalenderWocheCollection = New KalenderWocheCollection
        Dim oKW As KalenderWoche
        ' Whatever day m_Monat carries, the walk always starts on the 1st of its month.
        Dim dtC As Date = DateSerial(m_Monat.Year, m_Monat.Month, 1)
        Dim Tage As List(Of KalenderWochenTag)

        For i As Integer = 0 To 6
            If dtC.Month = m_Monat.Month Then
                oKW = New KalenderWoche
                oKW.Monat = dtC
                oKW.KW = UtilDate.GetCalendarweek(dtC)
                oKW.Tage = GetDaysInKWAndMonth(dtC, m_Monat.Month)
                oKWColl.Add(oKW)

                ' At most five steps stay inside a month (days 1, 8, 15, 22, 29), so the
                ' collection never exceeds six weeks.
                dtC = dtC.AddDays(7)
            Else
                'Letzte Woche
                If m_Monat.Month = 12 Then
                    ' For December, the last week is searched from the 31st of the same year
                    ' instead of from the January date that the step reached.
                    dtC = DateSerial(m_Monat.Year, m_Monat.Month, 31)
                End If
                Tage = GetDaysInKWAndMonth(dtC, m_Monat.Month)
                ' The trailing week is added only if it still contains days of the month.
                If Tage.Count > 0 Then
                    oKW = New KalenderWoche
                    oKW.Monat = dtC
                    ' Takes the week number from the first collected day. GetDaysInKWAndMonth
                    ' gives every collected day the same number.
                    oKW.KW = Tage(0).KW
                    oKW.Tage = Tage
                    oKWColl.Add(oKW)
                End If
                Exit For
            End If

        Next

        Return oKWColl

    End Function

    ''' <summary>
    ''' Collects, in date order, the days in the same calendar week as Datum (per
    ''' UtilDate.GetCalendarweek) that also fall in month number Monat. Only the month number is
    ''' compared, not the year. The list is empty when no day qualifies.
    ''' </summary>
    Private Function GetDaysInKWAndMonth(ByVal Datum As Date, ByVal Monat As Integer) As List(Of KalenderWochenTag)
        Dim nKW As Integer
        Dim dtC As Date
        Dim aTage As List(Of KalenderWochenTag) = New List(Of KalenderWochenTag)
        Dim oTag As KalenderWochenTag

        nKW = UtilDate.GetCalendarweek(Datum)
        ' Starting a week early and scanning 15 days covers the whole week around Datum, whatever
        ' weekday Datum falls on.
        dtC = Datum.AddDays(-7)

        For i As Integer = 0 To 14
            Dim nC As Integer = UtilDate.GetCalendarweek(dtC)
            If nC = nKW And dtC.Month = Monat Then
                oTag = New KalenderWochenTag
                oTag.Tag = dtC
                oTag.KW = nKW
                aTage.Add(oTag)
            ElseIf nC > nKW And dtC > Datum Then
                Exit For
            End If
            dtC = dtC.AddDays(1)
        Next

        Return aTage
    End Function

    ''' <summary>
    ''' MontagBisFreitrag rejects Saturday and Sunday, MontagBisSamstag rejects only Sunday, and any
    ''' other scale value accepts every day.
    ''' </summary>
    Private Function TagNachSkalaOK(ByVal Tag As Date) As Boolean
        If m_SkalaTage = ctlWochenSkalaTage.MontagBisSamstag OrElse
           m_SkalaTage = ctlWochenSkalaTage.MontagBisFreitrag Then
            'Sonntag übergehen
            If Tag.DayOfWeek = DayOfWeek.Sunday Then
                Return False
            End If
            If m_SkalaTage = ctlWochenSkalaTage.MontagBisFreitrag Then
                If Tag.DayOfWeek = DayOfWeek.Saturday Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' One handler serves all 42 day buttons and tells them apart only by the sender.
    ''' </summary>
    Private Sub btnTag_Click(sender As System.Object, e As System.EventArgs) Handles btnFr4.Click,
                                                                                     btnFr3.Click,
                                                                                     btnFr2.Click,
                                                                                     btnFr1.Click,
                                                                                     btnDo4.Click,
                                                                                     btnDo3.Click,
                                                                                     btnDo2.Click,
                                                                                     btnDo1.Click,
                                                                                     btnDi4.Click,
                                                                                     btnDi3.Click,
                                                                                     btnDi2.Click,
                                                                                     btnDi1.Click,
                                                                                     btnMi4.Click,
                                                                                     btnMi3.Click,
                                                                                     btnMi2.Click,
                                                                                     btnMi1.Click,
                                                                                     btnMo4.Click,
                                                                                     btnMo3.Click,
                                                                                     btnMo2.Click,
                                                                                     btnMo1.Click,
                                                                                     btnSa4.Click,
                                                                                     btnSa3.Click,
                                                                                     btnSa2.Click,
                                                                                     btnSa1.Click,
                                                                                     btnSo4.Click,
                                                                                     btnSo3.Click,
                                                                                     btnSo2.Click,
                                                                                     btnSo1.Click,
                                                                                     btnFr5.Click,
                                                                                     btnFr6.Click,
                                                                                     btnDo5.Click,
                                                                                     btnDo6.Click,
                                                                                     btnDi5.Click,
                                                                                     btnDi6.Click,
                                                                                     btnMi5.Click,
                                                                                     btnMi6.Click,
                                                                                     btnMo5.Click,
                                                                                     btnMo6.Click,
                                                                                     btnSa5.Click,
                                                                                     btnSa6.Click,
                                                                                     btnSo5.Click,
                                                                                     btnSo6.Click
        Dim Tag As Date
        Dim Button As Button = TryCast(sender, Button)
        If Button Is Nothing = False Then
            ' The Tag holds the date that PaintControl assigned when it placed this button.
            Tag = CDate(Button.Tag)
            m_DayOnClick.Invoke(Tag)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the six week buttons. It passes the first day of the clicked week, as set
    ''' in PaintControl.
    ''' </summary>
    Private Sub btnKW_Click(sender As System.Object, e As System.EventArgs) Handles btnKW1.Click,
                                                                                    btnKW2.Click,
                                                                                    btnKW3.Click,
                                                                                    btnKW4.Click,
                                                                                    btnKW5.Click,
                                                                                    btnKW6.Click

        Dim dtTo As Date
        Dim Button As Button = TryCast(sender, Button)
        If Button Is Nothing = False Then
            dtTo = CDate(Button.Tag)
            m_KWOnClick.Invoke(dtTo)
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides all 6 week buttons and 42 day buttons. Control.Invoke runs each change on the
    ''' thread that owns the button's handle, so callers on other threads are allowed. Buttons whose
    ''' handle is not yet created are skipped, because Invoke needs a handle.
    ''' </summary>
    Public Sub SetButtonVisible(ByVal Visible As Boolean)
        If btnKW1.IsHandleCreated Then btnKW1.Invoke(New DelSetKWButtonVisible(AddressOf SetKWButtonVisible), 1, Visible)
        If btnKW2.IsHandleCreated Then btnKW2.Invoke(New DelSetKWButtonVisible(AddressOf SetKWButtonVisible), 2, Visible)
        If btnKW3.IsHandleCreated Then btnKW3.Invoke(New DelSetKWButtonVisible(AddressOf SetKWButtonVisible), 3, Visible)
        If btnKW4.IsHandleCreated Then btnKW4.Invoke(New DelSetKWButtonVisible(AddressOf SetKWButtonVisible), 4, Visible)
        If btnKW5.IsHandleCreated Then btnKW5.Invoke(New DelSetKWButtonVisible(AddressOf SetKWButtonVisible), 5, Visible)
        If btnKW6.IsHandleCreated Then btnKW6.Invoke(New DelSetKWButtonVisible(AddressOf SetKWButtonVisible), 6, Visible)

        If btnMo1.IsHandleCreated Then btnMo1.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 1, DayOfWeek.Monday, Visible)
        If btnMo2.IsHandleCreated Then btnMo2.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 2, DayOfWeek.Monday, Visible)
        If btnMo3.IsHandleCreated Then btnMo3.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 3, DayOfWeek.Monday, Visible)
        If btnMo4.IsHandleCreated Then btnMo4.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 4, DayOfWeek.Monday, Visible)
        If btnMo5.IsHandleCreated Then btnMo5.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 5, DayOfWeek.Monday, Visible)
        If btnMo6.IsHandleCreated Then btnMo6.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 6, DayOfWeek.Monday, Visible)

        If btnDi1.IsHandleCreated Then btnDi1.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 1, DayOfWeek.Tuesday, Visible)
        If btnDi2.IsHandleCreated Then btnDi2.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 2, DayOfWeek.Tuesday, Visible)
        If btnDi3.IsHandleCreated Then btnDi3.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 3, DayOfWeek.Tuesday, Visible)
        If btnDi4.IsHandleCreated Then btnDi4.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 4, DayOfWeek.Tuesday, Visible)
        If btnDi5.IsHandleCreated Then btnDi5.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 5, DayOfWeek.Tuesday, Visible)
        If btnDi6.IsHandleCreated Then btnDi6.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 6, DayOfWeek.Tuesday, Visible)

        If btnMi1.IsHandleCreated Then btnMi1.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 1, DayOfWeek.Wednesday, Visible)
        If btnMi2.IsHandleCreated Then btnMi2.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 2, DayOfWeek.Wednesday, Visible)
        If btnMi3.IsHandleCreated Then btnMi3.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 3, DayOfWeek.Wednesday, Visible)
        If btnMi4.IsHandleCreated Then btnMi4.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 4, DayOfWeek.Wednesday, Visible)
        If btnMi5.IsHandleCreated Then btnMi5.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 5, DayOfWeek.Wednesday, Visible)
        If btnMi6.IsHandleCreated Then btnMi6.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 6, DayOfWeek.Wednesday, Visible)

        If btnDo1.IsHandleCreated Then btnDo1.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 1, DayOfWeek.Thursday, Visible)
        If btnDo2.IsHandleCreated Then btnDo2.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 2, DayOfWeek.Thursday, Visible)
        If btnDo3.IsHandleCreated Then btnDo3.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 3, DayOfWeek.Thursday, Visible)
        If btnDo4.IsHandleCreated Then btnDo4.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 4, DayOfWeek.Thursday, Visible)
        If btnDo5.IsHandleCreated Then btnDo5.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 5, DayOfWeek.Thursday, Visible)
        If btnDo6.IsHandleCreated Then btnDo6.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 6, DayOfWeek.Thursday, Visible)

        If btnFr1.IsHandleCreated Then btnFr1.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 1, DayOfWeek.Friday, Visible)
        If btnFr2.IsHandleCreated Then btnFr2.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 2, DayOfWeek.Friday, Visible)
        If btnFr3.IsHandleCreated Then btnFr3.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 3, DayOfWeek.Friday, Visible)
        If btnFr4.IsHandleCreated Then btnFr4.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 4, DayOfWeek.Friday, Visible)
        If btnFr5.IsHandleCreated Then btnFr5.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 5, DayOfWeek.Friday, Visible)
        If btnFr6.IsHandleCreated Then btnFr6.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 6, DayOfWeek.Friday, Visible)

        If btnSa1.IsHandleCreated Then btnSa1.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 1, DayOfWeek.Saturday, Visible)
        If btnSa2.IsHandleCreated Then btnSa2.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 2, DayOfWeek.Saturday, Visible)
        If btnSa3.IsHandleCreated Then btnSa3.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 3, DayOfWeek.Saturday, Visible)
        If btnSa4.IsHandleCreated Then btnSa4.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 4, DayOfWeek.Saturday, Visible)
        If btnSa5.IsHandleCreated Then btnSa5.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 5, DayOfWeek.Saturday, Visible)
        If btnSa6.IsHandleCreated Then btnSa6.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 6, DayOfWeek.Saturday, Visible)

        If btnSo1.IsHandleCreated Then btnSo1.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 1, DayOfWeek.Sunday, Visible)
        If btnSo2.IsHandleCreated Then btnSo2.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 2, DayOfWeek.Sunday, Visible)
        If btnSo3.IsHandleCreated Then btnSo3.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 3, DayOfWeek.Sunday, Visible)
        If btnSo4.IsHandleCreated Then btnSo4.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 4, DayOfWeek.Sunday, Visible)
        If btnSo5.IsHandleCreated Then btnSo5.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 5, DayOfWeek.Sunday, Visible)
        If btnSo6.IsHandleCreated Then btnSo6.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 6, DayOfWeek.Sunday, Visible)
    End Sub

    ''' <summary>
    ''' Delegate signatures that let SetButtonVisible marshal calls to SetKWButtonVisible and
    ''' SetDayButtonVisible through Control.Invoke.
    ''' </summary>
    Private Delegate Sub DelSetKWButtonVisible(ByVal ButtonNumber As Integer, ByVal nVisible As Boolean)
    Private Delegate Sub DelSetDayButtonVisible(ByVal ButtonNumber As Integer, ByVal WochenTag As DayOfWeek, ByVal nVisible As Boolean)

    ''' <summary>
    ''' Runs on the UI thread through Invoke. The number must be 1 to 6, or GetKWButton yields
    ''' Nothing.
    ''' </summary>
    Private Sub SetKWButtonVisible(ByVal ButtonNumber As Integer, ByVal nVisible As Boolean)
        Dim oButton As Button = GetKWButton(ButtonNumber)
        oButton.Visible = nVisible
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through Invoke. The row must be 1 to 6 for GetDayButton to return a
    ''' button.
    ''' </summary>
    Private Sub SetDayButtonVisible(ByVal ButtonNumber As Integer, ByVal WochenTag As DayOfWeek, ByVal nVisible As Boolean)
        Dim oButton As Button = GetDayButton(ButtonNumber, WochenTag)
        oButton.Visible = nVisible
    End Sub

    ''' <summary>
    ''' Maps a week row from 1 to 6 to its button. Any other number gives Nothing.
    ''' </summary>
    Private Function GetKWButton(ByVal ButtonNumber As Integer) As Button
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
    ''' The first key is the week row (1 to 6), the second the weekday within that row. Any row
    ''' outside 1 to 6 falls through to Nothing.
    ''' </summary>
    Private Function GetDayButton(ByVal ButtonNumber As Integer, ByVal WochenTag As DayOfWeek) As Button
        Select Case ButtonNumber
            Case 1
                Select Case CType(WochenTag, DayOfWeek)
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
                Select Case CType(WochenTag, DayOfWeek)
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
                Select Case CType(WochenTag, DayOfWeek)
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
                Select Case CType(WochenTag, DayOfWeek)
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
                Select Case CType(WochenTag, DayOfWeek)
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
                Select Case CType(WochenTag, DayOfWeek)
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

    ''' <summary>
    ''' Maps 1 (Monday) through 7 (Sunday) to a German weekday name followed by the date from
    ''' GetTag. Any other value is written to debug output and gives "Error".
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

    Private Function GetTag(ByVal day As Byte) As String
        ' Comparing a Date with Nothing tests for the default date. In that case no day number is
        ' appended.
        If m_Monat <> Nothing Then
            ' Date.DayOfWeek counts Sunday as 0, so day minus DayOfWeek is the offset to that
            ' weekday. For a Wednesday the 10th (DayOfWeek 3), day 1 adds -2, giving " 8.". Day 7
            ' adds 4, giving " 14.", the Sunday after.
            Dim Datum As Date = m_Monat.AddDays(day - m_Monat.DayOfWeek)
            Return " " & Datum.Day & "."
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns the width of the grid's vertical scrollbar, or 0 when it is missing or hidden.
    ''' Refresh uses it so the strip does not reach over the scrollbar.
    ''' </summary>
    Private Function GetVScrollbarWidth() As Integer
        Dim VScrollBar As VScrollBar = Quatero.Controls.UtilControls.GetDataGridViewVScrollbar(m_DataGridView)
        If VScrollBar Is Nothing = False Then
            If VScrollBar.Visible Then
                Return VScrollBar.Width
            End If
        End If
        Return 0
    End Function

#End Region

#Region "Properties"

    ''' <summary>
    ''' Setting the grid also hooks RowHeadersWidthChanged through WithEvents. It neither rebuilds
    ''' columns nor repaints, so call RefreshDataGridColumns afterwards.
    ''' </summary>
    Public Property ReferedDataGridView As DataGridView
        Get
            Return m_DataGridView
        End Get
        Set(value As DataGridView)
            m_DataGridView = value
        End Set
    End Property
    Private WithEvents m_DataGridView As DataGridView

    ''' <summary>
    ''' When the row header width changes, the first data column shifts, so the strip is repainted
    ''' to stay aligned.
    ''' </summary>
    Private Sub m_DataGridView_RowHeadersWidthChanged(sender As Object, e As System.EventArgs) Handles m_DataGridView.RowHeadersWidthChanged
        PaintControl()
    End Sub


    ''' <summary>
    ''' CType between the two enum types converts by numeric value, so both enums must keep the same
    ''' numbering. A change takes effect only on the next RefreshDataGridColumns and PaintControl.
    ''' </summary>
    Public Property SkalaTage As ctlMonatSkalaTage
        Get
            Return CType(m_SkalaTage, ctlMonatSkalaTage)
        End Get
        Set(ByVal value As ctlMonatSkalaTage)
            m_SkalaTage = CType(value, ctlWochenSkalaTage)
        End Set
    End Property

    Public Property TitelFont() As Font
        Get
            Return m_Font
        End Get
        Set(ByVal value As Font)
            m_Font = value
        End Set
    End Property

    ''' <summary>
    ''' Recomputes the weeks immediately but does not touch the grid. Call RefreshDataGridColumns
    ''' afterwards to show the new month.
    ''' </summary>
    Public Property Monat() As Date
        Get
            Return m_Monat
        End Get
        Set(ByVal value As Date)
            m_Monat = value
            m_KalenderWochen = GetKWsInMonth()
        End Set
    End Property

    Public Property DayOnClick As tpKalenderMonatDayOnClick
        Get
            Return m_DayOnClick
        End Get
        Set(value As tpKalenderMonatDayOnClick)
            m_DayOnClick = value
        End Set
    End Property

    Public Property KWOnClick As tpKalenderMonatKWOnClick
        Get
            Return m_KWOnClick
        End Get
        Set(value As tpKalenderMonatKWOnClick)
            m_KWOnClick = value
        End Set
    End Property

    ''' <summary>
    ''' Filled lazily from m_Monat when empty. In design mode it stays Nothing, so it is recomputed
    ''' on every access. A collection assigned here is used as given until Monat is set again.
    ''' </summary>
    Public Property KalenderWochen As KalenderWocheCollection
        Get
            If m_KalenderWochen Is Nothing Then
                m_KalenderWochen = GetKWsInMonth()
            End If
            Return m_KalenderWochen
        End Get
        Set(value As KalenderWocheCollection)
            m_KalenderWochen = value
        End Set
    End Property

#End Region

#Region "Overrides"

    ''' <summary>
    ''' Double buffering is switched on only at run time, not in the designer.
    ''' </summary>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()

        If Not Me.DesignMode Then
            Me.DoubleBuffered = True
        End If
    End Sub

    ''' <summary>
    ''' First layout of the buttons once the control loads.
    ''' </summary>
    Private Sub ctlMonatSkala_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        PaintControl()

    End Sub

    ''' <summary>
    ''' Every size change re-lays out the buttons, which stay tied to the current column widths.
    ''' </summary>
    Private Sub ctlMonatSkala_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        PaintControl()
    End Sub

    ''' <summary>
    ''' Fits the strip over the grid's data area and then repaints. For a grid 800 px wide with 40
    ''' px row headers and a visible 17 px scrollbar, the width becomes 743 and X becomes the grid's
    ''' X plus 40. Without a grid, only the base refresh runs.
    ''' </summary>
    Public Overrides Sub Refresh()
        If m_DataGridView Is Nothing = False Then
            Me.Width = m_DataGridView.Width - GetVScrollbarWidth() - m_DataGridView.RowHeadersWidth
            Me.Location = New Point(m_DataGridView.Location.X + m_DataGridView.RowHeadersWidth, Me.Location.Y)
            PaintControl()
        End If
        MyBase.Refresh()
    End Sub

#End Region

End Class
