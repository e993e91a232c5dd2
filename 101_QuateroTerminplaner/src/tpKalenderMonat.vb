' Shows a month as a grid with one row per resource and one column per displayed day, and draws
' each appointment of that month as a bar across the day columns it covers. The constructor builds
' the day columns, then the rows. LoadTermine fetches the month's appointments, clips them to the
' month, and sets each bar's X from the first displayed day and its width from the day count.
' TerminEbenenAnpassenTageweise then stacks overlapping bars into levels per row and day, and
' records cells whose extra bars are hidden so AfterPaint can draw an arrow there. A row-header
' click switches to a single-row mode, and the show-all button restores every row; Resize repeats
' the layout without recomputing levels.
Imports System.Windows.Forms

Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Terminplaner.Allgemein

Public Class tpKalenderMonat
    Inherits tpKalender

#Region "Klassenvariablen"
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive the grid's row-header clicks and
    ''' drag events and the button's clicks.
    ''' </summary>
    Private WithEvents m_DataGridView As DataGridView
    Private WithEvents m_BtnAlleAnzeigen As Button

    Private m_DayOnClick As tpKalenderMonatDayOnClick
    Private m_KWOnClick As tpKalenderMonatKWOnClick

    ''' <summary>
    ''' True means all rows are shown and each row draws at most TermineProZeile levels. False means
    ''' a single enlarged row shows all of its levels.
    ''' </summary>
    Private m_AlleObjekte As Boolean = True

    ''' <summary>
    ''' First and last day of the displayed month, set by the AnsichtTag setter and used by
    ''' TerminZeitenAnpassen to clip appointments.
    ''' </summary>
    Private m_AnsichtVonDatum, m_AnsichtBisDatum As DateTime

    ''' <summary>
    ''' Number of stacked levels a row may draw in all-rows mode; the registry value defaults to 2.
    ''' </summary>
    Private TermineProZeile As Integer

    Private ScalaTage As ctlWochenSkalaTage

    ''' <summary>
    ''' Cells that hold hidden appointments. The list is rebuilt on every level layout and read only
    ''' by DataGridView_AfterPaint to place the arrow images.
    ''' </summary>
    Private CellsZuVieleTermine As New List(Of MyCellInfo)

#End Region

#Region "Konstruktor"
    ''' <summary>
    ''' Order matters. AnsichtTag must be assigned through the property so the month bounds exist
    ''' before any load. LoadTimeScala creates the grid columns before LoadObjekte adds rows into
    ''' them.
    ''' </summary>
    Public Sub New(ByRef grdTermine As System.Windows.Forms.DataGridView,
                   ByRef ctlWochentage As ctlWochenSkala,
                   ByRef ctlMonatWochen As ctlMonatSkala,
                   ansichtTag As DateTime,
                   ansichtObjektTyp As tpObjekttyp,
                   ansichtTerminArt As Integer,
                   dayOnClick As tpKalenderMonatDayOnClick,
                   KWOnClick As tpKalenderMonatKWOnClick,
                   BtnAlleAnzeigen As Button,
                   loadTagesansicht As tpKalender.tpKalenderAnsicht,
                   loadWochenansicht As tpKalender.tpKalenderAnsicht,
                   loadMonatsansicht As tpKalender.tpKalenderAnsicht)

        MyBase.New(grdTermine, ctlWochentage, ctlMonatWochen, ansichtTag, ansichtObjektTyp, ansichtTerminArt, loadTagesansicht, loadWochenansicht, loadMonatsansicht)

        ' Eine Referenz auf diese Instanz in KalenderMonat ablegen
        KalenderMonat = Me

        ' The same day-scale setting goes to the month scale control and to the per-appointment
        ' day counting in LoadTermine.
        ScalaTage = Vorgabe.GetVorgabewert("TerminWochentage", CStr(6))

        ' Termine pro Zeile aus der Registry bestimmen
        TermineProZeile = RegistryInt.GetSetting(RegistrySection.Terminplaner, "Monatasansicht_TermineProZeile", 2)

        Me.AnsichtTag = ansichtTag
        m_CtlMonatSkala.SkalaTage = ScalaTage

        m_DataGridView = grdTermine
        m_DayOnClick = dayOnClick
        m_KWOnClick = KWOnClick
        m_BtnAlleAnzeigen = BtnAlleAnzeigen


        LoadTimeScala()
        LoadObjekte()

        m_Form.SetAlleAnzeigenButtonSize()
    End Sub

    ''' <summary>
    ''' After the grid reference is cleared, Resize, the paint overrides, GetColumnIndexToDay and
    ''' BerechneFeiertage return early through their null checks.
    ''' </summary>
    Public Overrides Sub Close()
        MyBase.Close()

        m_DataGridView = Nothing

    End Sub
#End Region


#Region "Formatierung etc."
    Public Overrides Sub Resize()

        Dim col As DataGridViewColumn
        Dim row As DataGridViewRow

        ' A minimized form has no usable client size, so the layout is skipped.
        If m_Form.WindowState = FormWindowState.Minimized Then Exit Sub

        If m_DataGridView Is Nothing Then Exit Sub


        ' Wenn Form im MDI-Container liegt...
        If Not (m_Form Is Nothing) AndAlso Not m_Form.MdiParent Is Nothing Then

        End If

        If Not m_DataGridView.ColumnCount = 0 Then
            For Each col In Me.m_DataGridView.Columns
                If Not col Is Nothing Then

                    ' Splits the width left after the vertical scrollbar and the row headers
                    ' evenly across all day columns. For example, (800 - 17 - 150) / 31 gives
                    ' about 20 px per column, with 2 px as the floor.
                    Dim T As Integer = (Me.m_DataGridView.Width - GetVScrollbarWidth() - Me.m_DataGridView.RowHeadersWidth) / Me.m_DataGridView.ColumnCount

                    If T < 2 Then T = 2
                    col.MinimumWidth = T
                End If
            Next
        End If


        ' The minimum width set above keeps auto-sizing from shrinking columns below an equal
        ' share. GetTerminWidht relies on that by using column 0's width for every day.
        m_DataGridView.AutoResizeColumns()

        If Not Me.AnzahlObjekte = 0 Then
            If m_AlleObjekte Then
                ' Höhe der Zeilen so groß wie möglich machen
                For Each row In m_DataGridView.Rows
                    If Not row Is Nothing Then
#Disable Warning BC42016 ' Konvertierung von "Double" in "Integer".
                        ' Spreads the free height over all rows with a 20 px floor. For example,
                        ' (600 - (40 + 20)) / 9 gives 60 px, while 30 rows would give 18 px,
                        ' raised to 20.
                        row.Height = Math.Round(IIf(((m_DataGridView.Height - (m_DataGridView.ColumnHeadersHeight + 20)) / AnzahlObjekte) < 20, 20, ((m_DataGridView.Height - (m_DataGridView.ColumnHeadersHeight + 20)) / AnzahlObjekte)), 0)
#Enable Warning BC42016 ' Konvertierung von "Double" in "Integer".
                    End If
                Next
            Else
                ' In single-row mode only the visible row is enlarged, to the full grid height
                ' minus the header.
                Dim RowIndex As Integer = GetVisibleRowIndex()

                If m_DataGridView.Rows.Count > RowIndex Then
                    m_DataGridView.Rows(RowIndex).Height = m_DataGridView.Height - m_DataGridView.ColumnHeadersHeight
                End If
            End If
        End If

        ' Only X and width follow the new column sizes here. Y and height are set by the level
        ' layout called afterwards.
        For Each tm As tpTermin In Termine
            If Not tm Is Nothing Then
                Dim newY As Integer
                Dim newHeight As Integer

                If Not tm.RowId = -1 Then
                    Dim r As Rectangle = m_DataGridView.GetRowDisplayRectangle(tm.RowId, True)

                    Dim tmRect As Rectangle = tm.Rectangle

                    tmRect.X = GetTerminX(tm)
                    tmRect.Width = GetTerminWidht(tm)

                    tm.Rectangle = tmRect
                End If
            End If

        Next tm

        ' False keeps the levels already assigned and only re-derives heights, Y positions and the
        ' arrow cells from the new row sizes.
        Me.TerminEbenenAnpassenTageweise(False)

        m_CtlMonatSkala.Refresh()

    End Sub
#End Region


#Region "Datenbank"
    ''' <summary>
    ''' Points the month scale at the 1st of the viewed month and hands it the click callbacks. The
    ''' scale then rebuilds the grid columns, whose Tag values GetColumnIndexToDay matches by day of
    ''' month.
    ''' </summary>
    Public Sub LoadTimeScala()
        Dim D As Date

        m_DataGridView.Columns.Clear()

        m_CtlMonatSkala.Monat = DateSerial(m_AnsichtTag.Year, m_AnsichtTag.Month, 1)

        m_CtlMonatSkala.DayOnClick = m_DayOnClick
        m_CtlMonatSkala.KWOnClick = m_KWOnClick
        m_CtlMonatSkala.RefreshDataGridColumns()

        m_CtlMonatSkala.Refresh()

        ' Colors columns by name, so it has to run after the columns have been created above.
        BerechneFeiertage()
    End Sub

    ''' <summary>
    ''' With neuLaden False the current list is kept and only positions and levels are recomputed,
    ''' as the row-mode switches do. All bars take their height from the currently visible row.
    ''' </summary>
    Public Overrides Sub LoadTermine(Optional neuLaden As Boolean = True)

        Dim end_x As Integer
        Dim width As Integer
        Dim rowIndex As Integer
        Dim r As Rectangle

        rowIndex = GetVisibleRowIndex()

        ' Collects appointments that cannot be shown: those with an unknown resource or no
        ' displayable day.
        m_FehlerTermine.Clear()

        If neuLaden Then
            Termine.Clear()
            Termine = tpConnect.GetMonatsTermine(m_AnsichtObjektTyp.TypId, m_AnsichtTerminArt, m_AnsichtTag)
        End If


        For Each tm As tpTermin In Termine

            If Not tm Is Nothing Then
                tm.RowId = GetRowId(tm.RessourceId)

                'RowHeaderText auf Datagrid setzen
                If tm.RowId = -1 Then
                    ' An unknown resource only flags the appointment here. It is still positioned
                    ' below, but the level passes skip every appointment with RowId -1.
                    tm.FehlerText = "Falsche Ressource!"
                    m_FehlerTermine.Add(tm)
                End If

                ' Termine ggf. auf Skalagrenze trimmen, bzw. Trimm-Status ermitteln
                TerminZeitenAnpassen(tm)

                ' Anzahl Tage pro Termin ermitteln
                tm.AnzahlTageImMonat = UtilDate.GetDaysInMonthOfRange(Me.AnsichtTag.Month, tm.Anfang, tm.Ende, ScalaTage)
                ' The count that includes weekends bounds GetTerminX's search for the first
                ' displayed day. The scale-day count above sets the bar width.
                tm.AnzahlTageImMonatInclSaSo = UtilDate.GetDaysInMonthOfRange(Me.AnsichtTag.Month, tm.Anfang, tm.Ende, UtilDateWochenTagtype.MontagBisSonntrag)

                tm.RefreshTageZuTermin()

                ' X-Anfang und Breite ermitteln und Objekt checken
                end_x = GetTerminX(tm)
                width = GetTerminWidht(tm)

                ' GetTerminX returns 0 when no day of the appointment has a column or no visible
                ' row exists. Such appointments are hidden and listed as errors.
                If end_x <= 0 Then
                    tm.FehlerText = "Auserhalb Zeitskala!"
                    tm.Visible = False
                    m_FehlerTermine.Add(tm)
                    Continue For
                End If

                ' A zero width leaves the appointment's previous rectangle untouched.
                If width <= 0 Then
                    ' Termine auf der Zeitskala ausblenden
                    Continue For
                End If

                ' Position
                r = m_DataGridView.GetCellDisplayRectangle(0, tm.RowId, True)

                ' Starts the bar 2 px below the row top and 6 px shorter than the visible row.
                ' TerminEbenenAnpassenTageweise later replaces Y and height per level.
                tm.Rectangle = New System.Drawing.Rectangle(end_x, r.Y + 2, width, m_DataGridView.Rows(rowIndex).Height - 6)
                tm.Font = m_TerminFont
                tm.RectangleColor = tm.Color

                If m_SpezRahmenfarbeAktiv Then
                    tm.RectangleBorderColor = m_SpezRahmenfarbe
                Else
                    tm.RectangleBorderColor = tm.Color
                End If
            End If
        Next

        ' Ebenen fixieren, damit auch wirklich nach Anfangszeit sortiert ist
        ' True = Ebenen berechnen, False = Nur Anpassen
        TerminEbenenAnpassenTageweise(True)

        ' Termine Anzeigen
        m_DataGridView.Invalidate()
        ' Repaints the scale so its day markings match the reloaded bars.
        m_CtlMonatSkala.Refresh()

    End Sub
#End Region


#Region "Methoden Custom"
    ''' <summary>
    ''' Draws a dark gray vertical line at the end of each calendar week. The running sum of week
    ''' pixel widths is hit-tested on the header's lower edge, so each line snaps to the left X of
    ''' the column at that point. Lines run down to the bottom of the last visible row.
    ''' </summary>
    Public Overrides Sub DataGridView_BeforePaint(e As PaintEventArgs)
        Dim OldX As Integer,
            Width As Integer

        MyBase.DataGridView_BeforePaint(e)

        ' Nothing to draw when columns exist but no rows; GetCellDisplayRectangle would then have
        ' no row to measure.
        If m_DataGridView Is Nothing OrElse (m_DataGridView.RowCount <= 0 AndAlso m_DataGridView.ColumnCount > 0) Then Exit Sub

        Dim r As Rectangle
        Dim hitTest As DataGridView.HitTestInfo

        r = m_DataGridView.GetCellDisplayRectangle(0, GetLastVisibleRowIndex, False)

        For Each tStr As KalenderWoche In m_CtlMonatSkala.KalenderWochen
            Width += tStr.PixelWidht
            OldX = m_DataGridView.RowHeadersWidth + Width

            hitTest = m_DataGridView.HitTest(OldX, m_DataGridView.ColumnHeadersHeight)

            e.Graphics.DrawLine(Pens.DarkGray, hitTest.ColumnX, m_DataGridView.ColumnHeadersHeight, hitTest.ColumnX, r.Y + r.Height)
        Next

    End Sub

    Public Overrides Sub DataGridView_AfterPaint(ByVal e As PaintEventArgs)
        MyBase.DataGridView_AfterPaint(e)

        If m_DataGridView Is Nothing OrElse (m_DataGridView.RowCount <= 0 AndAlso m_DataGridView.ColumnCount > 0) Then Exit Sub

        Dim r As Rectangle
        Dim img As Image = My.Resources.PfeilNachUntenGrauRand

        ' Draws the arrow 4 px inside each marked cell's bottom-right corner. A cell listed twice
        ' is simply drawn twice at the same spot.
        For Each item In CellsZuVieleTermine
            r = m_DataGridView.GetCellDisplayRectangle(item.ColumnIndex, item.RowIndex, False)
            e.Graphics.DrawImage(img, r.X + r.Width - (img.Width + 4), r.Y + r.Height - (img.Height + 4))
        Next
    End Sub

    ''' <summary>
    ''' Keeps only the row whose index equals lastClickedRowHeader and sizes it to the full grid
    ''' height; every other row is hidden. The object-type and object-list controls are disabled so
    ''' the row set cannot change while in this mode. Positions are then recomputed from the loaded
    ''' list without fetching again.
    ''' </summary>
    Public Sub LoadOneObjekt()
        For Each row As DataGridViewRow In m_DataGridView.Rows
            If row.Index = lastClickedRowHeader Then
                row.Height = m_DataGridView.Height - m_DataGridView.ColumnHeadersHeight
                row.Selected = False
            Else
                row.Visible = False
            End If
        Next

        m_AlleObjekte = False
        Me.m_BtnAlleAnzeigen.Visible = True
        Me.m_Form.cmbObjekttypen.Enabled = False
        Me.m_Form.chkListObjekte.Enabled = False

        m_Form.SetAlleAnzeigenButtonSize()
        m_CtlMonatSkala.Refresh()

        LoadTermine(False)
        TerminEbenenAnpassenTageweise(False)
    End Sub

    ''' <summary>
    ''' Assigns each appointment a level so that bars in the same row never share a day on the same
    ''' level, then sizes and places the bars. Occupancy is tracked per row, day of month (1 to 31)
    ''' and level. Appointments are placed greedily in list order: each takes the lowest level free
    ''' on all its days. With EbenenBerechnen False, existing Ebene values are reused.
    ''' </summary>
    Protected Sub TerminEbenenAnpassenTageweise(EbenenBerechnen As Boolean)
        Dim tmpTermin As tpTermin
        Dim r, newRect As Rectangle
        Dim TerminHeight As Double
        Dim MaxBelegt As Integer
        Dim blnOK As Boolean


        Dim tmpArrTermine(m_DataGridView.Rows.Count - 1, 50, 20) As tpTermin
        Dim tmpArrBelegt(m_DataGridView.Rows.Count - 1, 31, 50) As Boolean
        Dim tmpArrEbDestroyed(m_DataGridView.Rows.Count - 1) As Integer
        Dim CellOffset As Integer = 0

        ' Ebenen nur bei Bedarf Berechnen...
        If EbenenBerechnen Then

            ' Ebenen Berechnen und Sortieren Pro Tage...
            For Each tmpTermin In Termine

                If Not tmpTermin Is Nothing Then
                    If Not tmpTermin.RowId = -1 Then

                        CellOffset = 0

                        While True
                            blnOK = True
                            For Each selTag As Date In tmpTermin.Tage
                                If tmpArrBelegt(tmpTermin.RowId, selTag.Day, CellOffset) = True Then
                                    blnOK = False
                                    Exit For
                                End If
                            Next

                            If blnOK = True Then
                                tmpTermin.Ebene = CellOffset
                                For Each selTag As Date In tmpTermin.Tage
                                    tmpArrBelegt(tmpTermin.RowId, selTag.Day, CellOffset) = True
                                Next

                                Exit While
                            End If

                            CellOffset += 1
                            ' Levels 0 to 49 are tried. If none is free on all days, Ebene keeps
                            ' its previous value.
                            If CellOffset > 49 Then
                                Exit While
                            End If
                        End While

                    End If
                End If
            Next tmpTermin

        End If

        ' Maximale Ebene pro Zeile ermitteln
        For Each tmpTermin In Termine
            If Not tmpTermin Is Nothing Then
                If Not tmpTermin.RowId = -1 Then
                    ' Holds the level count per row (highest Ebene + 1), which divides the row
                    ' height below.
                    If tmpTermin.Ebene + 1 > tmpArrEbDestroyed(tmpTermin.RowId) Then
                        tmpArrEbDestroyed(tmpTermin.RowId) = tmpTermin.Ebene + 1
                    End If
                End If
            End If
        Next tmpTermin

        ' Ebenen-Anzeige...
        CellsZuVieleTermine = New List(Of MyCellInfo)

        For Each tmpTermin In Termine
            If Not tmpTermin Is Nothing Then
                If Not tmpTermin.RowId = -1 Then

                    ' Only appointments that LoadTermine or Resize gave a positive X take part;
                    ' those hidden as outside the scale stay hidden.
                    If tmpTermin.Rectangle.X > 0 Then

                        tmpTermin.Visible = True
                        r = m_DataGridView.GetCellDisplayRectangle(0, tmpTermin.RowId, True)
                        newRect = tmpTermin.Rectangle

                        If Not tmpTermin.RowId = -1 Then

                            If Not tmpArrEbDestroyed(tmpTermin.RowId) < 1 Then
                                MaxBelegt = tmpArrEbDestroyed(tmpTermin.RowId)

                                If m_AlleObjekte Then
                                    ' The cap applies only in all-rows mode. In single-row mode
                                    ' the enlarged row is shared among all of its levels.
                                    If MaxBelegt > TermineProZeile And m_AlleObjekte Then
                                        MaxBelegt = TermineProZeile
                                    End If
                                End If

                                ' Termin die max. Anz. Ebenen noch anpassen...
                                tmpTermin.EbenenInRow = MaxBelegt

                                ' With TermineProZeile 2, levels 0 and 1 are drawn; level 2 and
                                ' above are hidden and their day cells get an arrow.
                                If tmpTermin.Ebene + 1 > TermineProZeile And m_AlleObjekte Then
                                    ' Max. Ebenen - Termin deaktivieren und Pfeil in Cell einzeichnen
                                    tmpTermin.Visible = False
                                    AddPfeilMarkierungFürCell(tmpTermin)
                                Else
                                    ' Each level gets an equal slice of the row. For example, a 60
                                    ' px row with 2 levels gives slices of 30 px and bars 30 - 3 =
                                    ' 27 px high. Level 0 starts at r.Y + 2 and level 1 at r.Y +
                                    ' 32. Levels above 1 are placed at r.Y + Ebene * slice with no
                                    ' 2 px offset.
                                    TerminHeight = r.Height / MaxBelegt
                                    newRect.Height = TerminHeight - (6 / MaxBelegt)

                                    If tmpTermin.Ebene > 1 Then
                                        newRect.Y = r.Y + (tmpTermin.Ebene * TerminHeight)
                                    Else
                                        newRect.Y = r.Y + 2 + (tmpTermin.Ebene * TerminHeight)
                                    End If
                                End If
                            End If
                        End If

                        tmpTermin.Rectangle = newRect
                    End If
                End If
            End If
        Next tmpTermin

    End Sub
#End Region

#Region "Methodon Self"
    ''' <summary>
    ''' Marks the cell of every day of the appointment that has a column. Days without a column are
    ''' skipped, and several hidden appointments on the same day add the same cell more than once.
    ''' </summary>
    Private Sub AddPfeilMarkierungFürCell(ByVal tm As tpTermin)
        Dim ColIndex As Integer

        For Each selTag In tm.Tage
            ColIndex = GetColumnIndexToDay(selTag.Day)

            If ColIndex <> -1 Then
                CellsZuVieleTermine.Add(New MyCellInfo(ColIndex, tm.RowId))
            End If
        Next
    End Sub
#End Region


#Region "Events"
    ''' <summary>
    ''' Clicks are ignored in single-row mode; only the show-all button leaves that mode.
    ''' </summary>
    Private Sub m_DataGridView_RowHeaderMouseClick1(sender As Object, e As DataGridViewCellMouseEventArgs) Handles m_DataGridView.RowHeaderMouseClick
        If Me.m_AlleObjekte Then
            LoadOneObjekt()
        End If
    End Sub

    ' Termine lassen sich nicht per D&D versetzen...
    Private Sub m_DataGridView_DragOver2(sender As Object, e As DragEventArgs) Handles m_DataGridView.DragOver
        ' Refusing every drag effect means no drop can reach the grid, so bars cannot be moved in
        ' the month view.
        e.Effect = DragDropEffects.None
        Debug.Print("m_DataGridView_DragOver2")
    End Sub


    ''' <summary>
    ''' Rebuilds all rows from scratch instead of unhiding them, because LoadOneObjekt changed row
    ''' heights and visibility. The controls are enabled again and positions are recomputed from the
    ''' already loaded appointments.
    ''' </summary>
    Private Sub m_BtnAlleAnzeigen_Click(sender As Object, e As EventArgs) Handles m_BtnAlleAnzeigen.Click
        m_AlleObjekte = True

        If Not m_DataGridView Is Nothing Then


            m_DataGridView.Rows.Clear()
            LoadObjekte()

            m_BtnAlleAnzeigen.Visible = False
            m_Form.cmbObjekttypen.Enabled = True
            m_Form.chkListObjekte.Enabled = True
            m_Form.SetObjektsVisibility(False)

            ' Markierung der Tage entfernen...
            m_CtlMonatSkala.Refresh()

            LoadTermine(False)
            TerminEbenenAnpassenTageweise(False)
        End If
    End Sub

#End Region


#Region "Termin-Anpassungen"
    ''' <summary>
    ''' Clips the appointment to the displayed month and flags which side was cut. For example, an
    ''' appointment from the 28th of the previous month to the 3rd is moved to start on the 1st at
    ''' hour ScalaVon:00 and gets AngepasstLeft. An end after the last day becomes that day at the
    ''' time of GetEnde.
    ''' </summary>
    Private Sub TerminZeitenAnpassen(ByRef tm As tpTermin)
        Dim EndH As Integer = Me.GetEnde().Hour
        Dim EndM As Integer = Me.GetEnde().Minute

        If tm.Anfang.Date < m_AnsichtVonDatum.Date Then
            tm.Anfang = New Date(m_AnsichtVonDatum.Year, m_AnsichtVonDatum.Month, m_AnsichtVonDatum.Day, Me.ScalaVon, 0, 0)
            tm.AngepasstLeft = True
            tm.Angepasst = True
        End If

        If tm.Ende.Date > m_AnsichtBisDatum.Date Then
            tm.Ende = New Date(m_AnsichtBisDatum.Year, m_AnsichtBisDatum.Month, m_AnsichtBisDatum.Day, EndH, EndM, 0)
            tm.AngepasstRight = True
            tm.Angepasst = True
        End If

    End Sub
#End Region

#Region "Berechnungen"
    ''' <summary>
    ''' Walks forward from the start day over AnzahlTageImMonatInclSaSo + 1 days and uses the first
    ''' day that has a column. If the 6th and 7th have no column, the 8th is used. It returns that
    ''' cell's left X in the visible row, or 0 when no day matches or the row is out of range.
    ''' </summary>
    Private Function GetTerminX(ByVal tm As tpTermin) As Integer
        Dim x_pos, TagIndex As Integer
        Dim tmTag As Date
        Dim r As Rectangle
        Dim y_pos As Integer

        ' Anfangsspalte nach Tag ermitteln
        For i As Integer = 0 To tm.AnzahlTageImMonatInclSaSo

            tmTag = tm.Anfang.AddDays(i)
            TagIndex = GetColumnIndexToDay(tmTag.Day)

            If Not TagIndex = -1 Then
                Exit For
            End If
        Next

        If TagIndex = -1 Then
            ' Tagindex nicht gefunden, d.h. darf nicht angezeigt werden...
            x_pos = 0
        Else
            Try
                r = m_DataGridView.GetCellDisplayRectangle(TagIndex, GetVisibleRowIndex(), True)
            Catch ex As ArgumentOutOfRangeException
                x_pos = 0
                Exit Function
            End Try

            y_pos = r.Location.X
            x_pos = y_pos
        End If

        Return x_pos

    End Function

    ''' <summary>
    ''' Multiplies the day count by the width of column 0 in the visible row. For example, 3 days at
    ''' 20 px give 60 px. The result is 0 without a visible row or when the count is 0.
    ''' </summary>
    Private Function GetTerminWidht(ByVal tm As tpTermin) As Integer
        Dim SpaltenWidth As Integer  'Breite einer Tagesspalte

        Try
            SpaltenWidth = Me.m_DataGridView.GetCellDisplayRectangle(0, GetVisibleRowIndex(), True).Width
        Catch ex As ArgumentOutOfRangeException
            Return 0
        End Try

        ' Anzahl Tage * Spaltenbreite...
        Return (tm.AnzahlTageImMonat * SpaltenWidth)

    End Function

    ''' <summary>
    ''' Matches only the day of month of each column's date Tag, not its month, and returns the
    ''' first match or -1.
    ''' </summary>
    Private Function GetColumnIndexToDay(ByVal day As Integer) As Integer
        If m_DataGridView Is Nothing Then Return -1

        For Each col As DataGridViewColumn In m_DataGridView.Columns
            If IsDate(col.Tag) Then
                If CDate(col.Tag).Day = day Then
                    Return col.Index
                End If
            End If
        Next

        Return -1
    End Function

    ''' <summary>
    ''' Hit-tests x at the top of the visible row. A miss falls back to column 0's date, and a
    ''' column without a Tag falls back to today through UtilDate.NZ. The result is that date at
    ''' hour ScalaVon. With no visible row it is today at midnight.
    ''' </summary>
    Public Function GetDateToX(x As Integer) As DateTime
        Dim ColIndex As Integer
        Dim RowIndex As Integer
        Dim hitTestInfo As DataGridView.HitTestInfo
        Dim tagsDatum As Date

        Try
            RowIndex = m_DataGridView.GetCellDisplayRectangle(0, GetVisibleRowIndex(), True).Y
        Catch ex As ArgumentOutOfRangeException
            Return Date.Today
        End Try

        hitTestInfo = m_DataGridView.HitTest(x, RowIndex)
        ColIndex = hitTestInfo.ColumnIndex

        If ColIndex = -1 Then
            tagsDatum = UtilDate.NZ((m_DataGridView.Columns(0).Tag), Date.Today)
        Else
            tagsDatum = UtilDate.NZ((m_DataGridView.Columns(ColIndex).Tag), Date.Today)
        End If

        Return New DateTime(tagsDatum.Year, tagsDatum.Month, tagsDatum.Day, ScalaVon, 0, 0)
    End Function

    ''' <summary>
    ''' Colors each day column of the scale's weeks: today's color wins over the holiday color, and
    ''' all other days get the standard color. The selection color is set equal to the background so
    ''' selected cells keep their day color.
    ''' </summary>
    Private Sub BerechneFeiertage()
        Dim tmpDay As Date
        Dim ColName As String
        Dim Today As Date


        If m_DataGridView Is Nothing Then Exit Sub

        For Each Woche In m_CtlMonatSkala.KalenderWochen
            For Each Tag In Woche.Tage

                tmpDay = Tag.Tag

                ColName = "col" & CStr(tmpDay.Day)

                If m_DataGridView.Columns.Contains(ColName) Then

                    Today = Date.Today
                    If (tmpDay.Day = Today.Day AndAlso tmpDay.Month = Today.Month AndAlso tmpDay.Year = Today.Year) Then
                        m_DataGridView.Columns(ColName).DefaultCellStyle.BackColor = HeuteCellColor
                        m_DataGridView.Columns(ColName).DefaultCellStyle.SelectionBackColor = HeuteCellColor
                    Else
                        If Feiertag.IsFeiertag(tmpDay) Then
                            m_DataGridView.Columns(ColName).DefaultCellStyle.BackColor = FeiertagCellColor
                            m_DataGridView.Columns(ColName).DefaultCellStyle.SelectionBackColor = FeiertagCellColor
                        Else
                            m_DataGridView.Columns(ColName).DefaultCellStyle.BackColor = StandardCellColor
                            m_DataGridView.Columns(ColName).DefaultCellStyle.SelectionBackColor = StandardCellColor
                        End If
                    End If
                End If
            Next Tag
        Next Woche
    End Sub

#End Region


#Region "Properties"
    Public Property AlleObjekte As Boolean
        Get
            Return m_AlleObjekte
        End Get
        Set(value As Boolean)
            m_AlleObjekte = value
        End Set
    End Property

    ''' <summary>
    ''' Besides the base value, stores the month bounds. Any day in February of a leap year gives
    ''' the 1st to the 29th, because the last day comes from Date.DaysInMonth.
    ''' </summary>
    Public Overloads Overrides Property AnsichtTag As Date
        Get
            Return m_AnsichtTag
        End Get
        Set(value As Date)
            MyBase.AnsichtTag = value
            m_AnsichtVonDatum = DateSerial(value.Year, value.Month, 1)
            m_AnsichtBisDatum = DateSerial(value.Year, value.Month, Date.DaysInMonth(value.Year, value.Month))
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes lastClickedRowHeader, the row index that LoadOneObjekt keeps visible.
    ''' </summary>
    Public Property AusgewählterMonteur As Integer

        Get
            Return lastClickedRowHeader
        End Get
        Set(value As Integer)
            lastClickedRowHeader = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Fixed column and row index of a grid cell that gets an arrow marker.
    ''' </summary>
    Private Class MyCellInfo
        Public Sub New(ColumnIndex As Integer, RowIndex As Integer)
            m_ColumnIndex = ColumnIndex
            m_RowIndex = RowIndex
        End Sub

        Private m_ColumnIndex As Integer
        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return m_ColumnIndex
            End Get
        End Property

        Private m_RowIndex As Integer
        Public ReadOnly Property RowIndex As Integer
            Get
                Return m_RowIndex
            End Get
        End Property


    End Class
End Class
