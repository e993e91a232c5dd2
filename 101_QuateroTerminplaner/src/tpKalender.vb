' Draws one day of appointments for a set of resources on a DataGridView. Rows are resources from
' pm_Objekte, columns are whole hours from ScalaVon to ScalaBis, and each tpTermin gets a pixel
' rectangle that the Paint handler draws over the cells. LoadTermine clamps times with
' TerminZeitenAnpassen, maps them to pixels with GetTerminX and GetTerminWidht, then stacks
' overlaps with TerminEbenenAnpassen. Mouse handlers share tmAuswahl, selRowId and mousePoint to
' select, drag, create, edit or delete appointments. When the week or month scale control is
' visible, most day-view handlers step aside.
Imports Quatero.Adressen.Allgemein
Imports Microsoft.Office.Interop.Access
Imports Quatero.Controls
Imports Quatero.Adressen
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

''' <summary>
''' Each instance is bound to one grid and its tpMain form. Appointments, resources and the error
''' list live in instance fields, while the pending handoff values for new appointments are Shared
''' across every instance.
''' </summary>
Public Class tpKalender
    ''' <summary>
    ''' Parameterless callback the host passes in to reload a whole view; TerminLöschen and the view
    ''' menu items invoke the one matching the current view.
    ''' </summary>
    Public Delegate Sub tpKalenderAnsicht()
#Region "Vars"
    'Controls, Form
    Private WithEvents m_DataGridView As DataGridView
    ''' <summary>
    ''' Floating label from the host form that shows the snapped drop time while dragging; it is
    ''' hidden on DragLeave, on drop and when clicked.
    ''' </summary>
    Protected WithEvents m_DragDropTimeInfo As Label 'Kleines Zeitfeld beim Verschieben
    Protected m_CtlWochenSkala As ctlWochenSkala
    Protected m_CtlMonatSkala As ctlMonatSkala
    ''' <summary>
    ''' Resolved from the grid's FindForm in the constructor, so the grid must already sit on a
    ''' tpMain whose lblDragDropTime exists.
    ''' </summary>
    Protected m_Form As tpMain 'Fenster hält eine Referenz zum Termincontainer
    ''' <summary>
    ''' Replaced wholesale by each full LoadTermine. Order matters: hit-testing returns the first
    ''' visible match, and level assignment in TerminEbenenAnpassen follows list order.
    ''' </summary>
    Protected m_Termine As New List(Of tpTermin) 'Collection ist zufäliig/chronoligsch
    Protected m_tpObjektColl As New Allgemein.tpObjektCollection
    ''' <summary>
    ''' Rebuilt on every LoadTermine with appointments whose resource has no row, whose times lie
    ''' outside the scale, or whose width comes out empty; each gets a FehlerText.
    ''' </summary>
    Protected m_FehlerTermine As New List(Of tpTermin) 'Termine mit falschen Ressourcen IDs etc.

    'Ansicht
    Protected m_AnsichtObjektTyp As tpObjekttyp
    Protected m_AnsichtTerminArt As Integer
    Protected m_AnsichtTag As Date
    ''' <summary>
    ''' Set by the constructor and replaceable through the Load* properties; Invoke on a Nothing
    ''' delegate would throw when the matching menu item or post-delete reload runs.
    ''' </summary>
    Protected m_LoadTagesansicht As tpKalenderAnsicht 'Delegaten werden aus dem Hauptmodul übergeben
    Protected m_LoadWochenansicht As tpKalenderAnsicht
    Protected m_LoadMonatsansicht As tpKalenderAnsicht
    Protected m_KalenderWoche As tpKalenderWoche
    Protected m_KalenderMonat As tpKalenderMonat

    'Layout der Termine
    Protected m_TerminFont As Drawing.Font
    ''' <summary>
    ''' When True, every appointment border uses m_SpezRahmenfarbe instead of the appointment's own
    ''' color.
    ''' </summary>
    Protected m_SpezRahmenfarbeAktiv As Boolean 'Rahmenfarbe anders als Terminfarbe
    Protected m_SpezRahmenfarbe As Color
    'Anzeige Optionen
    Protected ScalaVon As Byte = 6
    Protected ScalaBis As Byte = 22
    ''' <summary>
    ''' Number of resource rows that should fit into the grid height; the row sizing divides the
    ''' free height by it, and Resize skips row sizing when it is zero.
    ''' </summary>
    Protected AnzahlObjekte As Byte = 20
    Protected ttTerminInfo As New ctlToolTip
    Protected TimeWaitToToolTip As Integer = 2000
    Protected StandardCellColor As Color = System.Drawing.Color.White
    Protected FeiertagCellColor As Color = System.Drawing.Color.LightPink
    Protected HeuteCellColor As Color = System.Drawing.Color.MediumVioletRed
    Protected JetztZeitLineColor As Color = System.Drawing.Color.Red

    'Aktionen
    Protected mousePoint As System.Drawing.Point
    ''' <summary>
    ''' Grid row index for a new appointment, set by the mouse handlers; -1 means no row was found,
    ''' and TerminAnlegenClick then does nothing.
    ''' </summary>
    Protected selRowId As Integer
    ''' <summary>
    ''' Last clicked row header, used as the target row when a double-click on empty space misses
    ''' every cell.
    ''' </summary>
    Protected lastClickedRowHeader As Integer = -1 'LeftClick auf den HeaderCell
    ''' <summary>
    ''' Currently highlighted appointment, drawn orange with a blue border while set. The context
    ''' menu, drag and drop, edit, copy and delete all act on it.
    ''' </summary>
    Protected tmAuswahl As tpTermin 'Zu verschiebender od. zu clickender Termin
    ''' <summary>
    ''' Minute snapping step for GetTimeToX; the constructor overwrites the initial 15 from Vorgabe,
    ''' falling back to 30.
    ''' </summary>
    Private ScalaFaktor As Byte = 15 'Minutenskala in 15 Schritten (anstatt 1 bis 60)
    ''' <summary>
    ''' Number of stacked levels per grid row, indexed by row index and filled by
    ''' TerminEbenenAnpassen.
    ''' </summary>
    Private anzahlEbenen(2000) As Integer 'Reserviete Ebenen für jede Ressource

    'Kontexmenu
    Private popUpMenue As PopUp

    'Übergabe-Parameters
    Private Shared s_TerminRegieübergabe_VorgNr As String
    ''' <summary>
    ''' Shared handoff values for creating an appointment started elsewhere. A non-empty VorgNr
    ''' takes precedence over a non-zero KdNr in ShowPopUp and TerminAnlegenClick, and being Shared
    ''' they apply to every calendar until ResetÜbergabeParameters clears them.
    ''' </summary>
    Private Shared s_TerminRegieübergabe_VorgLfdNr As String
    Private Shared s_TerminRegieübergabe_BesDrucken As Boolean
    Private Shared s_TerminÜbergabe_KdNr As Integer
    Private Shared s_TerminÜbergabe_Beschreibung As String
    Private Shared s_TerminÜbergabe_ProjektId As Integer
    'Anzeige Adresse
    Private _CurrentAnzeigeAdressForm
    ''' <summary>
    ''' Registry key under which the row-header width is saved on every change and restored by
    ''' LoadGridOptionen.
    ''' </summary>
    Protected Const regKeyRowHeadersWidth As String = "tpMain_DataGridViewRowHeadersWidth"
    ''' <summary>
    ''' Same values as the 6-pixel height reduction and 2-pixel top margin that the layout code
    ''' writes out literally.
    ''' </summary>
    Protected Const fixVCellDiff As Integer = 6
    Protected Const fixVCellAbstand As Integer = 2

    'Jetzt-Zeit Linie
    Private _NowXCoord As Integer
    ''' <summary>
    ''' Sentinel for no cached now-time yet; DataGridView_BeforePaint compares against the same date
    ''' to detect it.
    ''' </summary>
    Private _LastJetzt As Date = #12/31/1899#

#End Region

#Region "Init + Core Methoden"

    'Cachte Übergabeparameters zurücksetzen
    Public Shared Sub ResetÜbergabeParameters()
        ' Clears all six shared handoff values, so the next context menu offers a plain 'Neuer
        ' Termin'.
        s_TerminRegieübergabe_VorgNr = ""
        s_TerminRegieübergabe_VorgLfdNr = ""
        s_TerminRegieübergabe_BesDrucken = False
        s_TerminÜbergabe_KdNr = 0
        s_TerminÜbergabe_Beschreibung = ""
        s_TerminÜbergabe_ProjektId = 0
    End Sub

    'Ctor mit DataGridView, Wochentage, Form
    Public Sub New(ByRef grdTermine As DataGridView, ByRef ctlWochentage As ctlWochenSkala, ByRef ctlMonatWochen As ctlMonatSkala, ByVal ansichtTag As Date, ByVal ansichtObjektTyp As tpObjekttyp, ByVal ansichtTerminArt As Integer, ByVal loadTagesansicht As tpKalenderAnsicht, ByVal loadWochenansicht As tpKalenderAnsicht, ByVal loadMonatsansicht As tpKalenderAnsicht)
        'Controls, Form
        Me.m_DataGridView = grdTermine
        ' Parameters are ByRef, but only the references are kept; the two scale controls later
        ' decide the active view through their Visible flags.
        Me.m_CtlWochenSkala = ctlWochentage
        Me.m_CtlMonatSkala = ctlMonatWochen
        Me.m_Form = grdTermine.FindForm
        Me.m_DragDropTimeInfo = m_Form.lblDragDropTime

        'Ansicht
        Me.m_AnsichtObjektTyp = ansichtObjektTyp
        Me.m_AnsichtTerminArt = ansichtTerminArt
        Me.m_LoadTagesansicht = loadTagesansicht
        Me.m_LoadWochenansicht = loadWochenansicht
        Me.m_LoadMonatsansicht = loadMonatsansicht

        'Layout der Termine (meistens gleich wie Strandardschrift)
        Me.ScalaVon = Vorgabe.GetVorgabewert("TerminScalaVon", 6)
        Me.ScalaBis = Vorgabe.GetVorgabewert("TerminScalaBis", 22)
        Me.ScalaFaktor = Vorgabe.GetVorgabewert("TerminSkalaGenauigkeit", 30)
        Me.AnzahlObjekte = RegistryStr.GetSetting(RegistrySection.Terminkalender, "TerminAnzahlObjekte", "8")
        Me.m_TerminFont = New Drawing.Font(RegistryStr.GetSetting(RegistrySection.Terminkalender, "TerminkalenderSchriftName", "Arial"), RegistryStr.GetSetting(RegistrySection.Terminkalender, "TerminkalenderSchriftSize", "7"), RegistryStr.GetSetting(RegistrySection.Terminkalender, "TerminkalenderSchriftStyle", "0"), Drawing.GraphicsUnit.Point)
        Me.m_SpezRahmenfarbeAktiv = RegistryBool.GetSetting(RegistrySection.Terminkalender, "RahmenFarbeAktiv", False)
        ' Colors are stored as Win32 color integers and converted with ColorTranslator.FromWin32;
        ' the literals only apply when no setting exists.
        Me.m_SpezRahmenfarbe = System.Drawing.ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.Terminkalender, "TerminRahmenFarbe", 11534336))
        Me.FeiertagCellColor = System.Drawing.ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.Terminkalender, "KalenderFeiertagFarbe", 14993865))
        Me.HeuteCellColor = System.Drawing.ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.Terminkalender, "KalenderHeuteFarbe", 11448063))
        Me.JetztZeitLineColor = System.Drawing.ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.Terminkalender, "KalenderJetztZeitLine", 255))

        'Die Methoden müssen in einer genaue Reihenfolge aufgerufen werden
        LoadGridOptionen()
        ' Columns must exist before LoadObjekte adds rows to the unbound grid. AnsichtTag is
        ' assigned last because its setter reads both scale controls and writes the grid's cell
        ' style.
        LoadTimeScala()
        LoadObjekte()

        Me.AnsichtTag = ansichtTag
    End Sub

    ''' <summary>
    ''' Empties the appointment list and repaints. Assigning Nothing to the WithEvents grid field
    ''' also detaches every Handles m_DataGridView handler of this instance.
    ''' </summary>
    Overridable Sub Close()
        Termine.Clear()
        Me.m_DataGridView.Invalidate()
        Me.m_DataGridView = Nothing
    End Sub

    'Grösse der Grid-Spalten anpassen, Kalender Termine + Beschriftungen sowie Linien korrekt positionieren
    Overridable Sub Resize()

        ' Recomputes column widths, row heights and every appointment rectangle after a size
        ' change; any layout error is shown in a message box instead of leaving the resize event.
        Try
            'Wenn das Fenster minimiert ist, macht dieser Code keinen Sinn
            If m_Form.WindowState = FormWindowState.Minimized Then Exit Sub

            If m_DataGridView.ColumnCount <> 0 Then
                '   Columns so einstellen, dass sie ganz reinpassen
                For Each rowCol As DataGridViewColumn In m_DataGridView.Columns
                    If rowCol Is Nothing Then Continue For
                    ' Each column gets an equal share of the width left after the row header and a
                    ' visible vertical scrollbar, with 2 as the floor. For example, (1000 - 0 -
                    ' 130) / 16 columns = 54.375, rounded to 54.
                    Dim cWidth As Integer = Math.Round((Me.m_DataGridView.Width - GetVScrollbarWidth() - m_DataGridView.RowHeadersWidth) / m_DataGridView.ColumnCount, 0)
                    If cWidth < 2 Then cWidth = 2
                    rowCol.MinimumWidth = cWidth
                Next
            End If

            'Grösse der Zeilen anpassen; Minimum, sonst zu klein
            m_DataGridView.AutoResizeColumns()

            If Me.AnzahlObjekte <> 0 Then
                'KalenderObjekte so einstellen, dass sie ganz reinpassen
                For Each row As DataGridViewRow In m_DataGridView.Rows
                    If row Is Nothing Then Continue For
                    ' Row height is the grid height minus the column header and 20 pixels, split
                    ' over AnzahlObjekte, never below 20: (600 - (23 + 20)) / 8 = 69.6 gives 70.
                    ' IIf evaluates both branches, so the division always runs.
                    row.Height = Math.Round(IIf(((Me.m_DataGridView.Height - (Me.m_DataGridView.ColumnHeadersHeight + 20)) / Me.AnzahlObjekte) < 20, 20, (Me.m_DataGridView.Height - (Me.m_DataGridView.ColumnHeadersHeight + 20)) / Me.AnzahlObjekte), 0)
                Next
            End If

            'Kalendereinträge aktualisieren bzw. anpassen
            For Each tm As tpTermin In Termine
                If tm Is Nothing Then Continue For
                If tm.RowId = -1 Then Continue For 'Hat eine falsche Ressource, ist damit nicht dargestellt

                ' Only position and size are rebuilt here from the row's display rectangle and the
                ' time scale; stacking levels are left as the last LoadTermine assigned them.
                Dim terminBounds As Drawing.Rectangle = Me.m_DataGridView.GetRowDisplayRectangle(tm.RowId, True)
                Dim tmRectangle As System.Drawing.Rectangle = tm.Rectangle
                tmRectangle.X = Me.GetTerminX(tm.Anfang)
                tmRectangle.Y = terminBounds.Y + 2
                tmRectangle.Height = Me.m_DataGridView.Rows(tm.RowId).Height - 6
                tmRectangle.Width = Me.GetTerminWidht(tm.Anfang, tm.Ende)
                tm.Rectangle = tmRectangle
            Next

            ' False reuses the stored levels and only resizes rectangles to them, so a resize
            ' never reorders stacked appointments.
            Me.TerminEbenenAnpassen(False)

        Catch ex As Exception
            MsgBox("#tpKalender:Resize#" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "!!! Fehler !!!")
        End Try
    End Sub

    ''' <summary>
    ''' Turns the grid into a read-only, non-sortable, vertically scrolling time table. Row headers
    ''' stay resizable so RowHeadersWidthChanged can persist the width.
    ''' </summary>
    Protected Sub LoadGridOptionen()
        '### Options
        m_DataGridView.AllowDrop = True
        m_DataGridView.AllowUserToAddRows = False
        m_DataGridView.AllowUserToDeleteRows = False
        m_DataGridView.AllowUserToOrderColumns = False
        m_DataGridView.AllowUserToResizeColumns = False
        m_DataGridView.AllowUserToResizeRows = False
        m_DataGridView.EditMode = DataGridViewEditMode.EditProgrammatically
        m_DataGridView.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.EnableResizing
        m_DataGridView.RowHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.False
        m_DataGridView.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        m_DataGridView.ScrollBars = ScrollBars.Vertical
        m_DataGridView.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
        ' An unreadable stored width is only logged, and the grid keeps its current row-header
        ' width.
        Try
            m_DataGridView.RowHeadersWidth = RegistryInt.GetSetting(RegistrySection.Terminkalender, regKeyRowHeadersWidth, "130")
        Catch ex As System.Exception
            Debug.Print("Fehler in tpKalender.LoadGridOption.SetRowHeaderWidth: " & ex.Message)
        End Try
        m_DataGridView.DefaultCellStyle.SelectionBackColor = StandardCellColor
        ' Fill mode together with the MinimumWidth set in Resize spreads the hour columns over the
        ' whole grid width.
        m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
    End Sub

    '# Anzahl Columns bestimmen
    Private Sub LoadTimeScala()
        ' Builds one column per whole hour from ScalaVon up to but excluding ScalaBis; with 6 and
        ' 22 that gives 16 columns labelled 6h to 21h.
        Dim toHour As Integer = ScalaBis
        Dim fromHour As Integer = ScalaVon
        Dim columnCount As Byte = toHour - fromHour

        '### Zeitenskala in DataGridView aufbauen
        m_DataGridView.Columns.Clear()
        For i As Integer = 0 To columnCount - 1
            m_DataGridView.Columns.Add("Column" & i, fromHour + i & "h")
        Next
    End Sub

    ''' <summary>
    ''' Reloads the resource rows. Each active pm_Objekte record of the current object type becomes
    ''' a grid row in SortID order, with its RessourceID in the row header's Tag and a matching
    ''' tpObjekt in m_tpObjektColl for the header colors.
    ''' </summary>
    Sub LoadObjekte()
        '### Objekte laden
        m_DataGridView.Rows.Clear()
        m_tpObjektColl.Clear()

        'Row für RowHeaderCell holen (Person+ABC...)
        Dim dt As DataTable = tpConnect.SqlConnector.GetData("SELECT RessourceID, Bezeichnung, Farbe FROM pm_Objekte WHERE TypID" & m_AnsichtObjektTyp.GetSqlFilter & " AND Aktiviert=1 ORDER BY SortID")
        If dt.Rows.Count > 0 Then
            ' All rows are added in one call and then filled by position, with rowCount as the
            ' running position.
            m_DataGridView.Rows.Add(dt.Rows.Count)
            Dim rowCount As Integer
            For Each rowHeader As DataRow In dt.Rows
                If rowHeader Is Nothing Then Continue For
                'Daten aus Datareader holen und der 'RowHeader'-Collection anfügen
                m_DataGridView.Rows(rowCount).HeaderCell.Tag = rowHeader.Item("RessourceID")
                m_DataGridView.Rows(rowCount).HeaderCell.Value = UtilString.NZ(rowHeader.Item("Bezeichnung"), "Keine Bez.")

                ' Same height rule as in Resize, applied per new row.
                m_DataGridView.Rows(rowCount).Height = Math.Round(IIf(((Me.m_DataGridView.Height - (Me.m_DataGridView.ColumnHeadersHeight + 20)) / Me.AnzahlObjekte) < 20, 20, (Me.m_DataGridView.Height - (Me.m_DataGridView.ColumnHeadersHeight + 20)) / Me.AnzahlObjekte), 0)

                'DataReaders in Collections umwandeln
                Dim obj As New tpObjekt(UtilInt.NZ(rowHeader.Item("RessourceID")))
                obj.Bezeichnung = UtilString.NZ(rowHeader.Item("Bezeichnung"), "Keine Bez.")
                obj.Farbe = UtilInt.NZ(rowHeader.Item("Farbe"))
                m_tpObjektColl.Add(obj)

                'RowCount erhöhen
                rowCount += 1
            Next
        End If
    End Sub

#End Region

    'Termine anhand von objId und Datum laden
#Region "Termine laden, darstellen und scrollen"
    ''' <summary>
    ''' With neuLaden True the day's appointments are fetched again for the object type, appointment
    ''' kind and day; with False, as from Scroll, the existing list is only re-laid out. Each
    ''' appointment gets its row, clamped times and a rectangle, failures go to m_FehlerTermine, and
    ''' TerminEbenenAnpassen(True) then assigns stacking levels before the repaint.
    ''' </summary>
    Overridable Sub LoadTermine(Optional ByVal neuLaden As Boolean = True) 'kann auch als Invoke laufen
        Dim termineAlleZeichnen As String = ""
        Dim termineVonSkala As String = ""
        Dim termineFehlerRessId As String = ""
        Dim terminLeft, terminWidth As Integer 'berechnetes Left + Width
        Dim boundsFirstRow As Rectangle
        ' Taken before the loop because every rectangle's height comes from this one row, so all
        ' rows are treated as equally tall.
        Dim rowVisibleIndex As Integer = GetVisibleRowIndex()
        m_FehlerTermine.Clear()

        'Terminliste neu laden
        If neuLaden Then
            ' The old list is cleared and then replaced by the returned list, so anyone still
            ' holding the old Termine reference sees it empty.
            Termine.Clear()
            Termine = tpConnect.GetTagesTermine(m_AnsichtObjektTyp.TypId, m_AnsichtTerminArt, m_AnsichtTag)
        End If

        'Anzuzeigende Termine in Kalender zeichnen
        If Termine Is Nothing Then Exit Sub

        For Each tm As tpTermin In Termine
            If tm Is Nothing Then Continue For

            ' A resource with no row in this view gives -1; the appointment is listed as faulty,
            ' and Resize and TerminEbenenAnpassen skip it.
            tm.RowId = GetRowId(tm.RessourceId)   'Zeilennummer (entspricht der tag. des objId's) ermitteln
            If tm.RowId = -1 Then 'Ressource in der derzeitigen Ansicht nicht sichtbar oder die RessourceId gibt es nicht
                termineFehlerRessId &= "Termin: " & tm.ProjektId & ";" & tm.LfdNr & "   von " & tm.Anfang.ToShortTimeString & " bis " & tm.Ende.ToShortTimeString & " RessourceId " & tm.RessourceId & vbNewLine
                tm.FehlerText = "Falsche Ressource!"
                m_FehlerTermine.Add(tm)
            End If
            ' Clamping runs before pixel mapping, so an appointment starting before ScalaVon or
            ' ending after ScalaBis maps onto the scale edges.
            Me.TerminZeitenAnpassen(tm) 'Zeiten noch innerhalb der Skala

            '# MinutenSkala (Anfang + Ende)
            terminLeft = GetTerminX(tm.Anfang)
            terminWidth = GetTerminWidht(tm.Anfang, tm.Ende)
            If terminLeft <= 0 Then    'Termin zwar am Tag, aber von-bis hat keine Schnittmenge mit aktueller Skalendarstellung
                termineAlleZeichnen &= "Termin: " & tm.ProjektId & ";" & tm.LfdNr & "   von " & tm.Anfang.ToShortTimeString & " bis " & tm.Ende.ToShortTimeString & vbNewLine
                tm.FehlerText = "Auserhalb Zeitskala!"
                m_FehlerTermine.Add(tm)
            ElseIf terminWidth <= 0 Then    'Von-Biszeiten falsch, aber Termin die ganze Skala zeigen
                ' A non-positive width means the end maps at or left of the start. It is reported
                ' only when the end hour is after ScalaVon: yesterday 22:00 to today 02:00 with
                ' scale 6 is clamped to 06:00-06:00, is not listed and gets no new rectangle.
                If tm.Ende.Hour > Me.ScalaVon Then  'Bei Mitternacht Biszeit anzeigen
                    termineVonSkala &= "Termin: " & tm.ProjektId & ";" & tm.LfdNr & "   von " & tm.Anfang.ToShortTimeString & " bis " & tm.Ende.ToShortTimeString & vbNewLine
                    tm.FehlerText = "Von- Biszeiten falsch!"
                    m_FehlerTermine.Add(tm)
                End If
            Else
                '# MinutenSkala (Vertikal)
                boundsFirstRow = Me.m_DataGridView.GetCellDisplayRectangle(0, tm.RowId, True)
                ' Y comes from the appointment's own row at column 0 plus the 2-pixel top margin;
                ' height is the visible row's height minus 6, before TerminEbenenAnpassen splits
                ' it for stacked levels.
                tm.Rectangle = New Rectangle(terminLeft, boundsFirstRow.Y + 2, terminWidth, m_DataGridView.Rows(rowVisibleIndex).Height - 6)
                tm.Font = Me.m_TerminFont

                '# LayoutFarbe berücksichtigen, Farben von Font + Color in TerminClass festlegen
                tm.RectangleColor = tm.Color
                If m_SpezRahmenfarbeAktiv Then
                    tm.RectangleBorderColor = m_SpezRahmenfarbe
                Else
                    tm.RectangleBorderColor = tm.Color
                End If
            End If
        Next

        'Rectangles anpassen
        TerminEbenenAnpassen(True)
        ' TerminEbenenAnpassen(True) must run after every rectangle exists, because it divides
        ' those heights by the row's level count.
        Me.m_DataGridView.Invalidate()
    End Sub

    ''' <summary>
    ''' Draws a two-pixel current-time line, only in the day view and only when the shown day is
    ''' today. Full repaints take Date.Now; partial repaints of an MDI child reuse a time refreshed
    ''' at most every five minutes, so between full repaints the line moves in five-minute steps.
    ''' </summary>
    Overridable Sub DataGridView_BeforePaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        'Jetzt-Zeit anzeigen
        If Not m_CtlWochenSkala.Visible AndAlso Not m_CtlMonatSkala.Visible Then 'nicht bin Wochen oder Monatsansicht drüber zeichnen
            Dim heute As Date
            heute = Date.Today
            If m_AnsichtTag.Day = heute.Day AndAlso m_AnsichtTag.Month = heute.Month AndAlso m_AnsichtTag.Year = heute.Year Then 'muss am heutigen Tag sein 
                '# Zeigt eine Linie, wo JetztZeit liegt
                If m_DataGridView Is Nothing OrElse (m_DataGridView.RowCount <= 0 AndAlso m_DataGridView.ColumnCount > 0) Then GoTo verlasse
                Dim bounds As Rectangle
                Dim withHeaderPaint As Boolean = False

                'Wenn Full Paint dann gleich True
                If e.ClipRectangle.Width >= m_DataGridView.Width - 10 OrElse Not e.ClipRectangle.Height < m_DataGridView.Height - 10 Then 'Die Grösse des ClipRect ist bei Scrollen und Rectangle-Draws kleiner
                    _NowXCoord = GetTerminX(Date.Now)
                    withHeaderPaint = True
                End If


                ' Example: with the cache at 10:00, a partial repaint at 10:03 still draws at
                ' 10:00 and one at 10:06 refreshes it. Outside an MDI parent, a partial repaint
                ' keeps the last _NowXCoord.
                If m_Form.MdiParent IsNot Nothing AndAlso Not withHeaderPaint Then
                    If _LastJetzt = New Date(1899, 12, 31, 0, 0, 0) Then
                        _LastJetzt = Date.Now
                    ElseIf Date.Now > _LastJetzt.AddMinutes(5) Then
                        _LastJetzt = Date.Now
                    End If
                    _NowXCoord = GetTerminX(_LastJetzt)
                End If

                ' The line runs from below the column headers to 2 pixels above the bottom of the
                ' last displayed row.
                bounds = m_DataGridView.GetCellDisplayRectangle(0, GetLastVisibleRowIndex, False)
                Dim p As New System.Drawing.Pen(Me.JetztZeitLineColor)

                e.Graphics.DrawLine(p, _NowXCoord, m_DataGridView.ColumnHeadersHeight, _NowXCoord, bounds.Y + bounds.Height - 2)
                e.Graphics.DrawLine(p, _NowXCoord + 1, m_DataGridView.ColumnHeadersHeight, _NowXCoord + 1, bounds.Y + bounds.Height - 2)
            End If
        End If
verlasse:
    End Sub

    ''' <summary>
    ''' Empty hook called after the appointments are painted; a derived view can override it to draw
    ''' on top.
    ''' </summary>
    Overridable Sub DataGridView_AfterPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub
#End Region

#Region "Sroll + DataGridView Resize"
    '################################################ TerminkalenDesign
    Private Sub m_DataGridView_ColumnAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles m_DataGridView.ColumnAdded
        ' Keeps header clicks from sorting, which would reorder rows and break the row index
        ' stored in each appointment's RowId.
        e.Column.SortMode = DataGridViewColumnSortMode.NotSortable   'Sortieren verhindern
    End Sub

    '# Zeichnet die Linien innerhalb DGV und Termine
    Private Sub m_DataGridView_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles m_DataGridView.Paint
        ' Paints every appointment over the cells on each grid paint: first the time line, then
        ' per appointment a white-to-color vertical gradient, a border, its text, up to four 9x9
        ' status icons at the top right and arrows on clamped sides, then the AfterPaint hook.
        ' Rectangles are re-anchored to the row's current display position, which is how
        ' appointments follow vertical scrolling.
        Dim pnBorder As System.Drawing.Pen = New System.Drawing.Pen(Color.White)
        DataGridView_BeforePaint(e)

        '# Zeichnet die TerminRechtecke + Text
        For Each tm As tpTermin In Termine
            If tm Is Nothing Then Continue For
            If tm.Rectangle.Width > 0 AndAlso tm.Visible Then
                'rec wird runtergezooomt (Höhe), falls mehr als ein Termin gleichzeitig
                Dim bounds As Rectangle = m_DataGridView.GetCellDisplayRectangle(0, tm.RowId, True)
                Dim rec As System.Drawing.Rectangle = tm.Rectangle
                ' A non-positive height means TerminEbenenAnpassen has not sized it yet. The
                ' height is then split by EbenenInRow, for example a 70-pixel row with 2 levels
                ' gives round(35 - 3) = 32.
                If rec.Height <= 0 Then 'Das Rec noch nicht berechnet am Anfang
                    If tm.EbenenInRow > 0 Then
                        rec.Height = Math.Round((bounds.Height / tm.EbenenInRow) - (6 / tm.EbenenInRow), 0)
                    Else
                        rec.Height = bounds.Height - 6
                    End If
                End If
                ' Y is recomputed on every paint from the row's current top, the 2-pixel margin
                ' and level times height; with a 32-pixel split, level 1 sits 34 pixels below the
                ' row top.
                rec.Y = bounds.Y + 2 + (tm.Ebene * rec.Height)
                tm.Rectangle = rec

                'Zeile nicht sichtbar
                If bounds.Y = 0 Then Continue For

                ' The brush is sized to the appointment rectangle, so the gradient runs from white
                ' at its top to RectangleColor at its bottom.
                Dim fillBrush As New System.Drawing.Drawing2D.LinearGradientBrush(tm.Rectangle, System.Drawing.Color.White, tm.RectangleColor, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                pnBorder.Color = tm.RectangleBorderColor
                '# Render
                e.Graphics.FillRectangle(fillBrush, tm.Rectangle)
                e.Graphics.DrawRectangle(pnBorder, tm.Rectangle)
                e.Graphics.DrawString(tm.GetText, tm.Font, tm.FontColor, tm.Rectangle)

                'Texte intern durch je 9x9 pixel Kennzeichnen
                Dim addOffset As Integer = 0
                '*Erinnerung
                If tm.ErinnerungVorhanden Then
                    ' Icons are placed right to left: the first starts 11 pixels inside the right
                    ' edge, and each drawn icon moves the next 9 pixels left. A right edge at 400
                    ' puts them at 389, then 380. Each icon gets its own colored frame.
                    e.Graphics.DrawImage( _
                    My.Resources.Erinnerung_8, tm.Rectangle.Left + tm.Rectangle.Width - (11 + addOffset), tm.Rectangle.Top + 2, 9, 9)
                    pnBorder.Color = Color.DarkViolet
                    e.Graphics.DrawRectangle(pnBorder, tm.Rectangle.Left + tm.Rectangle.Width - (11 + addOffset), tm.Rectangle.Top + 2, 9, 9)
                    addOffset += 9
                End If
                '*Serie
                If tm.SerienId > 0 Then
                    e.Graphics.DrawImage( _
                   My.Resources.Serie_8, tm.Rectangle.Left + tm.Rectangle.Width - (11 + addOffset), tm.Rectangle.Top + 2, 9, 9)
                    pnBorder.Color = Color.DarkBlue
                    e.Graphics.DrawRectangle(pnBorder, tm.Rectangle.Left + tm.Rectangle.Width - (11 + addOffset), tm.Rectangle.Top + 2, 9, 9)
                    addOffset += 9
                End If
                '*Outlook
                If tpTermin.OutlookVerknüpfungAnzeigen AndAlso tm.OutlookVerknüpft Then
                    e.Graphics.DrawImage( _
                    My.Resources.Outlook8, tm.Rectangle.Left + tm.Rectangle.Width - (11 + addOffset), tm.Rectangle.Top + 2, 9, 9)
                    pnBorder.Color = Color.DarkOrange
                    e.Graphics.DrawRectangle(pnBorder, tm.Rectangle.Left + tm.Rectangle.Width - (11 + addOffset), tm.Rectangle.Top + 2, 9, 9)
                    addOffset += 9
                End If
                '* GoogleCal
                If tpTermin.GoogleVerknüpfungAnzeigen AndAlso tm.GoogleVerknüpft Then
                    e.Graphics.DrawImage( _
                    My.Resources.GoogleRot8, tm.Rectangle.Left + tm.Rectangle.Width - (11 + addOffset), tm.Rectangle.Top + 2, 9, 9)
                    pnBorder.Color = Color.DarkRed
                    e.Graphics.DrawRectangle(pnBorder, tm.Rectangle.Left + tm.Rectangle.Width - (11 + addOffset), tm.Rectangle.Top + 2, 9, 9)
                    addOffset += 9
                End If

                '# ScrollRichting anzeygen
                If tm.AngepasstLeft Then
                    ' Arrows mark the sides clamped by TerminZeitenAnpassen. A right arrow at the
                    ' grid's right edge is shifted left by the scrollbar width so it stays
                    ' visible.
                    e.Graphics.DrawImage(My.Resources.PfeilLinksKlein, tm.Rectangle.Left, tm.Rectangle.Top + tm.Rectangle.Height - 11)
                End If
                If tm.AngepasstRight Then
                    If tm.Rectangle.Left + tm.Rectangle.Width >= m_DataGridView.Width - 1 Then
                        e.Graphics.DrawImage(My.Resources.PfeilRechtsKlein, tm.Rectangle.Left + tm.Rectangle.Width - 11 - GetVScrollbarWidth(), tm.Rectangle.Top + tm.Rectangle.Height - 11)
                    Else
                        e.Graphics.DrawImage(My.Resources.PfeilRechtsKlein, tm.Rectangle.Left + tm.Rectangle.Width - 11, tm.Rectangle.Top + tm.Rectangle.Height - 11)
                    End If
                End If
            End If
        Next

        DataGridView_AfterPaint(e)
    End Sub

    Private Sub m_DataGridView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.Resize
        'Resize auf jede Woche ist zu viel. Darum das ausstellen
        If Not m_CtlWochenSkala.Visible Then Me.Resize()
    End Sub

    ''' <summary>
    ''' Scrolling re-lays out the loaded list without touching the database, so rectangles follow
    ''' the newly displayed first row.
    ''' </summary>
    Private Sub m_DataGridView_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles m_DataGridView.Scroll
        'Die Termine weiterzeichnen, sobald nach rechts oder links geschroll wird
        If m_CtlWochenSkala.Visible Then Exit Sub
        LoadTermine(False)
        m_DataGridView.Invalidate()
    End Sub

    ''' <summary>
    ''' A header width change re-lays out the day view and saves the width under
    ''' regKeyRowHeadersWidth; while the week scale is visible neither happens.
    ''' </summary>
    Private Sub m_DataGridView_RowHeadersWidthChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.RowHeadersWidthChanged
        If m_CtlWochenSkala.Visible Then Exit Sub
        Me.Resize()
        RegistryInt.SaveSetting(RegistrySection.Terminkalender, regKeyRowHeadersWidth, m_DataGridView.RowHeadersWidth)
    End Sub
#End Region

#Region "Mouse + Drag&Drop Aktionen"
    '################################################ On Node click load Termin
    Private Sub m_DataGridView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_DataGridView.MouseMove
        If e Is Nothing Then Exit Sub
        ' Shows the hovered appointment's tooltip when the TermininfoAnzeigen setting is on or
        ' Shift is held. The setting is read again from the registry on every mouse move.
        If (RegistryStr.GetSetting(RegistrySection.Terminkalender, "TermininfoAnzeigen", False)) Or UtilDienst.IsShiftPressed Then
            Dim tmTerminInfo As tpTermin = GetTerminClickOn(e.X, e.Y)
            If tmTerminInfo IsNot Nothing Then
                ttTerminInfo.Show(tmTerminInfo.GetToolTipText, m_Form, TimeWaitToToolTip)
            Else
                ttTerminInfo.Hide()
            End If
        End If
    End Sub

    Private Sub m_DataGridView_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles m_DataGridView.RowHeaderMouseClick
        If e Is Nothing Then Exit Sub
        ' Kept only as the fallback row for double-click creation in empty space.
        lastClickedRowHeader = e.RowIndex
    End Sub

    '# PaintEvent vom HeaderCell farbig darstellen
    Private Sub m_DataGridView_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles m_DataGridView.CellPainting
        ' With colored resource headers enabled, each row header is painted by hand as a gradient
        ' from white to the resource's Farbe, with centered text and a gray frame. Cells and
        ' column headers keep the default painting.
        If tpTermin.MonteureFarbigAnzeigen Then
            If e.RowIndex = -1 OrElse (e.ColumnIndex <> -1) Then Exit Sub
            'Nicht drauf-/weiterzeichnen, wenn es das Control nicht gibt oder nicht mehr sichtbar ist.
            If m_DataGridView Is Nothing OrElse m_tpObjektColl.Count <= 0 Then Exit Sub

            'Cell mit angegebener Farbverlauf ersetzen
            Dim backColor As Drawing.Color = System.Drawing.ColorTranslator.FromWin32(m_tpObjektColl.Item(CStr(m_DataGridView.Rows(e.RowIndex).HeaderCell.Tag)).Farbe)

            'Farben berechnen u. Rahmen
            Dim bounds = New Drawing.Rectangle(e.CellBounds.X, e.CellBounds.Y, e.CellBounds.Width - 1, e.CellBounds.Height - 1)
            ' The frame is 1 pixel smaller than the cell in each direction so the outline stays
            ' inside the cell bounds.
            Dim cellBrush As New System.Drawing.Drawing2D.LinearGradientBrush(bounds, Drawing.Color.White, backColor, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
            Dim sf As New Drawing.StringFormat
            sf.Alignment = Drawing.StringAlignment.Center
            sf.LineAlignment = Drawing.StringAlignment.Center

            e.Graphics.FillRectangle(cellBrush, bounds)
            e.Graphics.DrawRectangle(Pens.Gray, bounds) 'Rechteck zeichnen (transp.)
            e.Graphics.DrawString(m_DataGridView.Rows(e.RowIndex).HeaderCell.Value, m_DataGridView.Font, Brushes.Black, e.CellBounds, sf) 'RowHeaderText drüberzeichnen

            ' Handled stops the grid from painting its default header over the custom one.
            e.Handled = True
        End If
    End Sub


    '################################################ Rightmouse click: Popup Menü anzeigen
    Private Sub m_DataGridView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_DataGridView.MouseDown
        ' Hides the tooltip and clears the previous highlight, then acts on the button. Left
        ' single-click selects and may start a drag; left double-click edits, or creates an
        ' appointment on empty space. Right-click records the target row and opens the context
        ' menu for a free cell or the hit appointment.
        If e Is Nothing Then Exit Sub
        'Sender unsichtbar machen und Infozeiger nüllen
        If ttTerminInfo IsNot Nothing Then ttTerminInfo.Hide()

        'Vorheriger Sender gefärbte unmarkieren
        If tmAuswahl IsNot Nothing Then
            ' Restoring sets both fill and border back to the appointment's own Color.
            tmAuswahl.RectangleBorderColor = tmAuswahl.Color
            tmAuswahl.RectangleColor = tmAuswahl.Color
            m_DataGridView.Invalidate(RenderRectangle(tmAuswahl.Rectangle))
            tmAuswahl = Nothing
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim tm As tpTermin = GetTerminClickOn(e.X, e.Y)
            If tm IsNot Nothing Then
                tmAuswahl = tm
                If e.Clicks = 1 Then
                    'Termine aus Serien -> Wird abgefangen in TerminVerwaltung.MonteursterminVerschieben()
                    tmAuswahl.RectangleBorderColor = Drawing.Color.Blue
                    tmAuswahl.RectangleColor = Drawing.Color.Orange
                    Me.m_DataGridView.Invalidate(RenderRectangle(tmAuswahl.Rectangle))
                End If
                ' A double-click arrives as a further MouseDown with Clicks = 2, after the first
                ' click has already selected the appointment.
                If e.Clicks = 2 Then
                    TerminBearbeiten()
                Else
                    '# Drag&Drop
                    'Wegen der Monatsansicht nicht D&D
                    If CBool(RegistryStr.GetSetting(RegistrySection.Terminkalender, "TerminDragDrop", True)) Then
                        ' Month view never drags; this is checked only after the registry setting,
                        ' which is read again on every press.
                        If (GetAnsichtArt = tpAnsichtArt.Monatsansicht) Then Exit Sub

                        'Termin enthält diverse Property's
                        'TerminVerschieben hält einen Property 'RowID', damit vor ein passender Raum abgelegt wird.
                        mousePoint = GetRectangleMousePoint(tm.Rectangle, e.X, e.Y)
                        ' DoDragDrop runs its own loop until the drop or a cancel. The drop
                        ' handler then works on tmAuswahl rather than on the dragged data.
                        m_DataGridView.DoDragDrop(tm, DragDropEffects.Move)
                    End If
                End If
            Else
                If e.Clicks = 2 Then
                    'Rectangle selektieren
                    mousePoint = e.Location
                    ' Reset so a miss can be detected. GetRectanglePointAfterDrop writes the row
                    ' only when the point lies in a cell; otherwise the last clicked row header is
                    ' used, which may still be -1.
                    selRowId = -1
                    GetRectanglePointAfterDrop(e.X, e.Y, selRowId)
                    If selRowId = -1 Then selRowId = lastClickedRowHeader
                    TerminAnlegenClick()
                End If
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-click stores the click location for TerminAnlegenClick and the row under it
            ' for the menu's map entry; on a miss selRowId keeps its previous value.
            mousePoint = e.Location
            'Rectangle selektieren
            GetRectanglePointAfterDrop(e.X, e.Y, selRowId)
            Dim tm As tpTermin = GetTerminClickOn(e.X, e.Y)

            If tm Is Nothing Then
                ShowPopUp()
            Else
                tmAuswahl = tm
                If e.Clicks = 1 Then
                    tmAuswahl.RectangleBorderColor = Drawing.Color.Blue
                    tmAuswahl.RectangleColor = Drawing.Color.Orange
                    Me.m_DataGridView.Invalidate(RenderRectangle(tmAuswahl.Rectangle))
                End If
                ' An appointment with no customer number, project number or process number gets
                ' the edit entries only. Any of the three adds the customer block with
                ' confirmation print, address and map.
                If tmAuswahl.KdNr = 0 AndAlso UtilString.IsStringLeer(tm.ProjektNr) AndAlso UtilString.IsStringLeer(tm.VorgangNr) Then
                    ShowPopUp(True) 'Kunden- Vorgang- Projekttermin unterscheiden
                Else
                    ShowPopUp(True, True)
                End If
            End If
        End If
    End Sub
    '################################################ Drag&Drop
    Private Sub m_DataGridView_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles m_DataGridView.DragOver
        ' Only the day view accepts drops. Parked appointments (ParkplatzTermin,
        ' ParkplatzKDTermin) are always considered; anything else needs a selected appointment,
        ' otherwise Effect stays at its default and no drop is offered.
        If Not Me.m_CtlWochenSkala.Visible AndAlso Not Me.m_CtlMonatSkala.Visible Then 'an Wochen+MtsAnsicht machts kein Sinn
            '#Parkplatztermin, Termin auf Kalender droppen
            If e.Data IsNot Nothing AndAlso (e.Data.GetDataPresent(GetType(ParkplatzTermin)) OrElse e.Data.GetDataPresent(GetType(ParkplatzKDTermin))) Then
                'Falls ein Termin aus Parkplatz verschoben wird (TerminAuswahl = nicht Nothing) aber auch von Kalender auf Kalender
            ElseIf tmAuswahl Is Nothing Then
                Exit Sub 'Cursor deaktiveren, wenn nicht ein Termin aus Ablagekasten verschoben wird = abbrechen
            End If

            ' Drag coordinates arrive in screen coordinates and are converted to grid client
            ' coordinates before hit-testing.
            Dim dropPoint As System.Drawing.Point = Me.m_DataGridView.PointToClient(New System.Drawing.Point(e.X, e.Y))
            If isInCellArea(dropPoint.X, dropPoint.Y) Then
                e.Effect = DragDropEffects.Move  '<MouseCursor>

                ' The label previews the time the drop would produce, already snapped by
                ' GetTimeToX, for example 13:15 with a 15-minute step.
                Me.m_DragDropTimeInfo.Text = GetTimeToX(dropPoint.X).ToShortTimeString
                Me.m_DragDropTimeInfo.Location = New Drawing.Point(dropPoint.X, dropPoint.Y)
                Me.m_DragDropTimeInfo.Visible = True
            Else
                e.Effect = DragDropEffects.None 'Der Cursor bleibt auf normal
                Me.m_DragDropTimeInfo.Visible = False
            End If

            Debug.Print("m_DataGridView_DragOver")
        End If 'IsTagesansicht
    End Sub

    Private Sub m_DataGridView_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.DragLeave
        Me.m_DragDropTimeInfo.Visible = False
    End Sub

    Private Sub m_DataGridView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles m_DataGridView.DragDrop
        ' Drops while the week or month scale is visible are ignored.
        If Me.m_CtlWochenSkala.Visible OrElse Me.m_CtlMonatSkala.Visible Then Exit Sub 'meldet sich vom Wochenscroll zurück

        Debug.Print("m_DataGridView_DragDrop")
        Dim rowIndex As Integer
        Dim newTimeDrop As Date
        Dim droppedPoint As System.Drawing.Point
        Dim Boundsdropped As Rectangle

        Me.m_DragDropTimeInfo.Visible = False
        'holt den Oberen linken Koordinate fürs Termin-Rectangle
        droppedPoint = Me.m_DataGridView.PointToClient(New System.Drawing.Point(e.X, e.Y))
        ' Converts the drop into the hit cell's top edge and its row. A point outside every cell
        ' returns (0,0) and ends the drop; X stays the drop X, moved just past the row header when
        ' needed.
        droppedPoint = GetRectanglePointAfterDrop(droppedPoint.X, droppedPoint.Y, rowIndex)
        If droppedPoint.X = 0 Or droppedPoint.Y = 0 Then Exit Sub
        ' The date part is fixed at 31.12.1899 by GetTimeToX, so only hour and minute of this
        ' value are used below.
        newTimeDrop = GetTimeToX(droppedPoint.X)

        '#Parkplatztermin, Termin auf Kalender droppen
        If e.Data IsNot Nothing Then
            If e.Data.GetDataPresent(GetType(ParkplatzTermin)) Then
                'Parkplatztake and save
                Dim parkplatzTM As ParkplatzTermin = CType(e.Data.GetData(GetType(ParkplatzTermin)), ParkplatzTermin)
                If parkplatzTM IsNot Nothing Then
                    ' The parked appointment gets the viewed day, the dropped time and the target
                    ' row's resource id. The parking list refreshes only on success, but the
                    ' calendar reloads either way.
                    newTimeDrop = New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, newTimeDrop.Hour, newTimeDrop.Minute, 0)
                    If ParkplatzProvider.ParkTerminVerarbeiten(parkplatzTM, newTimeDrop, UtilInt.NZ(Me.m_DataGridView.Rows(rowIndex).HeaderCell.Tag)) Then
                        m_Form.ShowParkplatzTermine()
                    End If
                    LoadTermine()
                    m_DataGridView.Invalidate()
                End If
                Exit Sub
            ElseIf e.Data.GetDataPresent(GetType(ParkplatzKDTermin)) Then
                'KdTm am Parkplatz annehmen
                Dim parkplatzKDTM As ParkplatzKDTermin = CType(e.Data.GetData(GetType(ParkplatzKDTermin)), ParkplatzKDTermin)
                If parkplatzKDTM IsNot Nothing Then
                    newTimeDrop = New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, newTimeDrop.Hour, newTimeDrop.Minute, 0)
                    If ParkplatzProvider.ParkKDTerminVerarbeiten(parkplatzKDTM, newTimeDrop, UtilInt.NZ(Me.m_DataGridView.Rows(rowIndex).HeaderCell.Tag)) Then
                        m_Form.ShowKundendienstTermine()
                    End If
                    LoadTermine()
                    m_DataGridView.Invalidate()
                End If
                Exit Sub
            End If
        End If

        'Termin angeklickt?
        If tmAuswahl Is Nothing Then
            Exit Sub 'Wenns ewas anderes ist dann Abbruch
            'Nur Terminversuchungen laufen weiter
        End If

        'Backup von tmAuswahl
        Dim AnfangBackup As Date = tmAuswahl.Anfang
        ' Snapshot used to restore the appointment when the move is refused or changes nothing.
        Dim EndeBackup As Date = tmAuswahl.Ende
        Dim RectangleBackup As Drawing.Rectangle = tmAuswahl.Rectangle
        Dim RowIDBackup As Integer = tmAuswahl.RowId  'Falls Termin auf neuen Ressource verschoben wird

        '#### Move termin
        'Angeklickte Zelle holen
        Boundsdropped = tmAuswahl.Rectangle
        ' Rectangle and row move first so the new resource id can be read from the target row's
        ' Tag; RessourceIdBackup keeps the old id for the change test and for the rollback.
        Boundsdropped.X = droppedPoint.X
        Boundsdropped.Y = droppedPoint.Y + 2
        'Controlinterne Coordinaten zuweisen
        tmAuswahl.Rectangle = Boundsdropped
        tmAuswahl.RowId = rowIndex
        tmAuswahl.RessourceIdBackup = tmAuswahl.RessourceId
        tmAuswahl.RessourceId = CInt(m_DataGridView.Rows(rowIndex).HeaderCell.Tag)

        'Dropped time
        Dim MinutenDiff As Integer

        'Falls innerhalb der ZeitSkala verschoben (da Termin automatische angepasst sein kann auf altes Skalenende)
        Debug.Print("-------------Vorher")
        Debug.Print(tmAuswahl.Anfang)
        Debug.Print(tmAuswahl.Ende)
        Debug.Print("-------------")

        ' Duration is taken from AnfangBackup and EndeBackup, not from Anfang/Ende, which
        ' TerminZeitenAnpassen may have clamped to the scale. Example: 08:00-10:30 is 150 minutes,
        ' so a drop at 13:15 gives 13:15-15:45 on the AnfangBackup date, not necessarily the
        ' viewed day.
        MinutenDiff = DateDiff(DateInterval.Minute, tmAuswahl.AnfangBackup, tmAuswahl.EndeBackup)
        tmAuswahl.Anfang = New Date(tmAuswahl.AnfangBackup.Year, tmAuswahl.AnfangBackup.Month, tmAuswahl.AnfangBackup.Day, newTimeDrop.Hour, newTimeDrop.Minute, 0)
        tmAuswahl.Ende = DateAdd(DateInterval.Minute, MinutenDiff, tmAuswahl.Anfang)
        tmAuswahl.AnfangBackup = tmAuswahl.Anfang
        tmAuswahl.EndeBackup = tmAuswahl.Ende


        Debug.Print(tmAuswahl.Anfang)
        Debug.Print(tmAuswahl.Ende)
        Debug.Print("-------------")

        'MessageBox & WarnSkala
        If (tmAuswahl.Anfang <> AnfangBackup OrElse tmAuswahl.Ende <> EndeBackup) OrElse tmAuswahl.RessourceId <> tmAuswahl.RessourceIdBackup Then
            ' A move needs a changed time or resource, a Yes in the confirmation, Terminplaner
            ' rights and no mobile lock. Failing any of these restores time, rectangle, row and
            ' resource id and stops before anything is written.
            If EvrovanMsgBox.Show("Sie beabsichtigen einen Termin zu verschieben!",
                               EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureInformation,
                               "Verschieben", "Nicht verschieben", "Terminkalender", "TerminVerschieben") <> EvrovanMsgBoxResult.EvrovanYes OrElse
                    Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Terminplaner, False) OrElse
                    tpConnect.CheckIsMobilGesperrt(tmAuswahl.ProjektId, tmAuswahl.LfdNr, True) Then

                tmAuswahl.Anfang = AnfangBackup
                tmAuswahl.Ende = EndeBackup
                tmAuswahl.Rectangle = RectangleBackup
                tmAuswahl.RowId = RowIDBackup
                tmAuswahl.RessourceId = tmAuswahl.RessourceIdBackup
                Exit Sub
            End If
            'Verschieben in die DB
            tmAuswahl.TerminVerschieben()
            'Kalender malen
            LoadTermine()
        Else
            ' Nothing changed, so the snapshot is restored and nothing is written.
            tmAuswahl.Anfang = AnfangBackup
            tmAuswahl.Ende = EndeBackup
            tmAuswahl.Rectangle = RectangleBackup
            tmAuswahl.RowId = RowIDBackup
            tmAuswahl.RessourceId = tmAuswahl.RessourceIdBackup
            Exit Sub
        End If
        'Refresh
        m_DataGridView.Invalidate()
    End Sub

    '## Drag Helper
    Private Sub m_DragDropTimeInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DragDropTimeInfo.Click
        Me.m_DragDropTimeInfo.Visible = False
    End Sub
#End Region

#Region "CRUD + Open"
    '################################################ Kontextmenü anzeigen+behandeln 
    '& BaseMethods TerminAnlegen, -Bearbeiten, -Kopieren, -Löschen

    '# Neuen Termin an der angeklickten Cell anlegen
    Private Sub ShowPopUp(Optional ByVal EditMode As Boolean = False, Optional ByVal Kundentermin As Boolean = False)
        ' Builds a fresh context menu on every call. The edit block appears only for an
        ' appointment (EditMode), the active view is marked with the 'Auswahl' icon, and the
        ' customer and resource-map entries depend on Kundentermin, selRowId and the map setting.
        popUpMenue = New PopUp(Me.m_DataGridView)

        ' The create entry names the pending handoff in the same precedence TerminAnlegenClick
        ' uses: process number first, then customer number.
        If Not UtilString.IsStringLeer(s_TerminRegieübergabe_VorgNr) Then
            popUpMenue.AddItem("Neuer Termin zu " & s_TerminRegieübergabe_VorgNr, "TerminNeu", AddressOf popUp_TerminAnlegen_Click)
        ElseIf Not UtilInt.NumLeer(s_TerminÜbergabe_KdNr) Then
            popUpMenue.AddItem("Neuer Termin zu Kunde " & s_TerminÜbergabe_KdNr, "TerminNeu", AddressOf popUp_TerminAnlegen_Click)
        Else
            popUpMenue.AddItem("Neuer Termin", "TerminNeu", AddressOf popUp_TerminAnlegen_Click)
        End If
        If EditMode Then
            popUpMenue.AddItem("Bearbeiten", AddressOf popUp_TerminBearbeiten_Click)
            popUpMenue.AddItem("Kopieren", "Kopieren", AddressOf popUp_TerminKopieren_Click)
            popUpMenue.AddItem("Löschen", "Minus", AddressOf popUp_TerminLoeschen_Click)
            popUpMenue.AddItemSeperator()
            If tmAuswahl IsNot Nothing Then
                ' Numbers are quoted in the labels only when present; the last AddItem argument is
                ' True only when the respective number exists.
                Dim pnr As String = IIf(UtilString.IsStringLeer(tmAuswahl.ProjektNr), "", "'" & tmAuswahl.ProjektNr & "' ")
                Dim vnr As String = IIf(UtilString.IsStringLeer(tmAuswahl.VorgangNr), "", "'" & tmAuswahl.VorgangNr & "' ")
                popUpMenue.AddItem(String.Format("Projekt {0}anzeigen", pnr), "Projekt", AddressOf popUp_Projekt_Anzeigen_Click, Not UtilString.IsStringLeer(tmAuswahl.ProjektNr))
                popUpMenue.AddItem(String.Format("Vorgang {0}anzeigen", vnr), "Regie", AddressOf popUp_Vorgang_Anzeigen_Click, Not UtilString.IsStringLeer(tmAuswahl.VorgangNr))
            End If
            If (tmAuswahl IsNot Nothing AndAlso tmAuswahl.OutlookVerknüpft) Then popUpMenue.AddItem("Outlookverknüpfung entfernen", AddressOf popUp_OutlookVerknüpfungLöschen_Click)
            popUpMenue.AddItem("Outlook exportieren", "Outlook", AddressOf popUp_OutlookExport_Click)
            popUpMenue.AddItem("SMS Monteur senden", "Handy", AddressOf popUp_SMS_Senden_Click)
        End If
        popUpMenue.AddItemSeperator()

        If GetAnsichtArt() = tpAnsichtArt.Tagesansicht Then
            popUpMenue.AddItem("Tagesansicht", "Auswahl", AddressOf popUp_Tagesansicht_Click)
            popUpMenue.AddItem("Wochenansicht", AddressOf popUp_Wochenansicht_Click)
            popUpMenue.AddItem("Monatsansicht", AddressOf popUp_Monatsansicht_Click)
        ElseIf GetAnsichtArt() = tpAnsichtArt.Wochenansicht Then
            popUpMenue.AddItem("Tagesansicht", AddressOf popUp_Tagesansicht_Click)
            popUpMenue.AddItem("Wochenansicht", "Auswahl", AddressOf popUp_Wochenansicht_Click)
            popUpMenue.AddItem("Monatsansicht", AddressOf popUp_Monatsansicht_Click)
        ElseIf GetAnsichtArt() = tpAnsichtArt.Monatsansicht Then
            popUpMenue.AddItem("Tagesansicht", AddressOf popUp_Tagesansicht_Click)
            popUpMenue.AddItem("Wochenansicht", AddressOf popUp_Wochenansicht_Click)
            popUpMenue.AddItem("Monatsansicht", "Auswahl", AddressOf popUp_Monatsansicht_Click)
        End If
        If Kundentermin Then
            popUpMenue.AddItemSeperator()
            popUpMenue.AddItem("Bestätigung drucken", AddressOf popUp_Bestätigung_Click)
            popUpMenue.AddItem("Adresse anzeigen", "Adressen", AddressOf popUp_Adresseanzeigen_Click)
            popUpMenue.AddItem("Karte anzeigen", AddressOf popUp_MAPS_anzeigen_Click)
        End If

        ' The resource map entry appears only when a row was found under the click and map support
        ' is active; its label uses that row's header text.
        If selRowId >= 0 AndAlso tpTermin.GoogleMapsApiAktiv Then
            Dim MonteurName As String = UtilString.NZ(Me.m_DataGridView.Rows(selRowId).HeaderCell.Value)
            popUpMenue.AddItemSeperator()
            popUpMenue.AddItem("Termine '" & MonteurName & "' auf Karte+ anzeigen", "Globus", AddressOf popUp_MonteurTermineAufKarteAnzeigen_Click)
        End If
        popUpMenue.AddItemSeperator()
        popUpMenue.AddItem("Ansicht drucken", "Drucken", AddressOf popUp_AnsichtDrucken_Click)
        popUpMenue.AddItem("Einstellungen", "Einstellungen", AddressOf popUp_Verwaltung_Click)
        popUpMenue.Show()
    End Sub

    ''' <summary>
    ''' Turns the remembered click into a start time and creates an appointment on row selRowId. The
    ''' day view combines the viewed date with the clicked time; week and month views convert
    ''' through m_KalenderWoche or m_KalenderMonat, which must have been set via KalenderWoche and
    ''' KalenderMonat. The pending handoff picks the overload: process number, then customer number,
    ''' else a plain appointment.
    ''' </summary>
    Public Sub TerminAnlegenClick()
        Dim terminNewBeginn As Date
        Dim tpAnsicht As tpAnsichtArt = GetAnsichtArt()
        'Falls der definitev gültige SelektedRowlistener fehlt
        If selRowId = -1 Then
            Exit Sub
        ElseIf tpAnsicht = tpAnsichtArt.Tagesansicht Then
            ' Example: a click at 13:20 with a 15-minute step gives 13:15 on m_AnsichtTag, with
            ' seconds 0 from GetTimeToX.
            terminNewBeginn = GetTimeToX(mousePoint.X)
            If Not UtilString.IsStringLeer(s_TerminRegieübergabe_VorgNr) Then
                TerminAnlegen(s_TerminRegieübergabe_VorgNr, s_TerminRegieübergabe_VorgLfdNr, New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, terminNewBeginn.Hour, terminNewBeginn.Minute, terminNewBeginn.Second), CInt(Me.m_DataGridView.Rows(selRowId).HeaderCell.Tag))
            ElseIf (Not UtilInt.NumLeer(s_TerminÜbergabe_KdNr)) Then
                TerminAnlegen(New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, terminNewBeginn.Hour, terminNewBeginn.Minute, terminNewBeginn.Second), CInt(Me.m_DataGridView.Rows(selRowId).HeaderCell.Tag), s_TerminÜbergabe_KdNr, s_TerminÜbergabe_Beschreibung, s_TerminÜbergabe_ProjektId)
            Else
                TerminAnlegen(New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, terminNewBeginn.Hour, terminNewBeginn.Minute, terminNewBeginn.Second), CInt(Me.m_DataGridView.Rows(selRowId).HeaderCell.Tag))
            End If
        ElseIf tpAnsicht = tpAnsichtArt.Wochenansicht Then
            terminNewBeginn = m_KalenderWoche.GetTimeToX(mousePoint.X)
            If Not UtilString.IsStringLeer(s_TerminRegieübergabe_VorgNr) Then
                TerminAnlegen(s_TerminRegieübergabe_VorgNr, s_TerminRegieübergabe_VorgLfdNr, terminNewBeginn, CInt(Me.m_DataGridView.Rows(selRowId).HeaderCell.Tag))
            ElseIf (Not UtilInt.NumLeer(s_TerminÜbergabe_KdNr)) Then
                TerminAnlegen(terminNewBeginn, CInt(Me.m_DataGridView.Rows(selRowId).HeaderCell.Tag), s_TerminÜbergabe_KdNr, s_TerminÜbergabe_Beschreibung, s_TerminÜbergabe_ProjektId)
            Else
                TerminAnlegen(terminNewBeginn, CInt(Me.m_DataGridView.Rows(selRowId).HeaderCell.Tag))
            End If
        ElseIf tpAnsicht = tpAnsichtArt.Monatsansicht Then
            terminNewBeginn = m_KalenderMonat.GetDateToX(mousePoint.X)
            If Not UtilString.IsStringLeer(s_TerminRegieübergabe_VorgNr) Then
                TerminAnlegen(s_TerminRegieübergabe_VorgNr, s_TerminRegieübergabe_VorgLfdNr, terminNewBeginn, CInt(Me.m_DataGridView.Rows(selRowId).HeaderCell.Tag))
            ElseIf (Not UtilInt.NumLeer(s_TerminÜbergabe_KdNr)) Then
                TerminAnlegen(terminNewBeginn, CInt(Me.m_DataGridView.Rows(selRowId).HeaderCell.Tag), s_TerminÜbergabe_KdNr, s_TerminÜbergabe_Beschreibung, s_TerminÜbergabe_ProjektId)
            Else
                TerminAnlegen(terminNewBeginn, CInt(Me.m_DataGridView.Rows(selRowId).HeaderCell.Tag))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens an empty new-appointment dialog at ScalaVon on the viewed day with resource 0.
    ''' </summary>
    Public Sub TerminAnlegen()
        OpenTerminAnlegen(New Date(Me.m_AnsichtTag.Year, Me.m_AnsichtTag.Month, Me.m_AnsichtTag.Day, Me.ScalaVon, 0, 0), 0)
    End Sub

    Public Sub TerminAnlegen(ByVal BeginDate As Date, ByVal RessId As Integer)
        OpenTerminAnlegen(BeginDate, RessId)
    End Sub

    ''' <summary>
    ''' Creates an appointment carrying the customer handoff data; the dialog is made visible
    ''' directly.
    ''' </summary>
    Public Sub TerminAnlegen(ByVal BeginDate As Date, ByVal RessId As Integer, ByVal KdNr As Integer, ByVal Beschreibung As String, ByVal ProjektId As Integer)

        Dim tmDetails As New tpTerminDetails(Me.m_Form, BeginDate, RessId, KdNr, Beschreibung, ProjektId)
        tmDetails.Visible = True
    End Sub

    '### Übergabeparameters s_VorgangsNr, VorgangsLfdNr, VorgangsBeschriftung an tpTermin weitergeben
    Public Sub TerminAnlegen(ByVal RegieVorgNr As String, ByVal RegieTerminLfdNr As String, ByVal FelderOk As Boolean, Optional ByVal BestätigungDrucken As Boolean = False)
        'Vorgangsparameters zwischenspeichern  
        s_TerminRegieübergabe_VorgNr = RegieVorgNr
        ' The process handoff is stored first. Only when FelderOk is set is the dialog opened and
        ' the handoff cleared again; otherwise it stays pending for the next click-created
        ' appointment.
        s_TerminRegieübergabe_VorgLfdNr = RegieTerminLfdNr
        If FelderOk Then
            Dim tmDetails As New tpTerminDetails(Me.m_Form, RegieVorgNr, RegieTerminLfdNr, Nothing, -1, BestätigungDrucken)

            If Not tmDetails.IsDisposed Then
                tmDetails.Visible = True
            End If

            'Vorgangsparameters löschen
            s_TerminRegieübergabe_VorgNr = ""
            s_TerminRegieübergabe_VorgLfdNr = ""
        End If
    End Sub

    '## Mit BeginDate, RegieVorgNr (Infos im Termin anzuzeigen), RessId
    Public Sub TerminAnlegen(ByVal RegieVorgNr As String, ByVal RegieTerminLfdNr As String, ByVal BeginDate As Date, ByVal RessId As Integer)
        'Vorgangsparameters zwischenspeichern  
        s_TerminRegieübergabe_VorgNr = RegieVorgNr
        ' The process number stays in the shared field after the dialog opens, while the run
        ' number field is not touched here.
        Dim tmDetails As New tpTerminDetails(Me.m_Form, RegieVorgNr, RegieTerminLfdNr, BeginDate, RessId, False)
        tmDetails.Visible = True
    End Sub

    ''' <summary>
    ''' Common target of the parameterless and date-plus-resource overloads.
    ''' </summary>
    Private Sub OpenTerminAnlegen(ByVal BeginDate As Date, ByVal RessId As Integer)
        Dim tm As New tpTerminDetails(Me.m_Form, BeginDate, RessId)
        tm.Visible = True
    End Sub

    '###################################################################################################################
    Public Sub TerminBearbeiten()
        ' Opens the selected appointment by ProjektId and LfdNr; an ObjectDisposedException from
        ' the dialog is swallowed.
        Try
            If tmAuswahl Is Nothing Then Exit Sub
            Dim TerminDetails As New tpTerminDetails(Me.m_Form, tmAuswahl.ProjektId, tmAuswahl.LfdNr)
            TerminDetails.Visible = True
        Catch ex As ObjectDisposedException

        End Try
    End Sub

    Public Sub TerminBearbeiten(ByVal ProjektId As Integer, ByVal Lfdnr As Integer)
        Dim ctlTerminDetails As New tpTerminDetails(Me.m_Form, ProjektId, Lfdnr)
        ctlTerminDetails.Visible = True
    End Sub

    '########################################################################
    Public Sub TerminKopieren()
        ' Opens a details dialog with the copy returned by tmAuswahl.TerminKopieren.
        If tmAuswahl Is Nothing Then Exit Sub

        Dim newTM As tpTerminDetails = New tpTerminDetails(Me.m_Form, tmAuswahl.TerminKopieren)
        newTM.Visible = True
    End Sub

    '########################################################################
    Public Sub TerminLöschen()
        If tmAuswahl Is Nothing Then Exit Sub
        ' Deletion requires Terminplaner rights and no mobile lock on the appointment; otherwise
        ' the method stops before deleting.
        If (Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Terminplaner, True)) OrElse (tpConnect.CheckIsMobilGesperrt(tmAuswahl.ProjektId, tmAuswahl.LfdNr, True)) Then Exit Sub

        tmAuswahl.TerminLoeschen(True)

        '#LogBuch
        ProgLog.Anlegen(ProgLog.EvrovanModul.Terminplaner, "Termin (über Kalender) gelöscht AnfangDatum:" & tmAuswahl.Anfang.ToShortDateString & " " & _
                        tmAuswahl.Anfang.ToShortTimeString & " KdNr: " & tmAuswahl.KdNr & " Beschr.:" & UtilString.NZLeft(tmAuswahl.Beschreibung, 100) & " Monteur:" & _
                        tmAuswahl.GetAngestelltenNr & _
                        " LfdNr:" & tmAuswahl.LfdNr, ProgLog.Wichtigkeit.unkritisch)

        'Delegate nochmals die aktuelle Ansicht laden
        If Me.GetAnsichtArt = tpAnsichtArt.Tagesansicht Then
            ' The whole current view is reloaded through the host's delegate, rather than the
            ' deleted appointment being removed from Termine here.
            m_LoadTagesansicht.Invoke()
        ElseIf Me.GetAnsichtArt = tpAnsichtArt.Wochenansicht Then
            m_LoadWochenansicht.Invoke()
        ElseIf Me.GetAnsichtArt = tpAnsichtArt.Monatsansicht Then
            m_LoadMonatsansicht.Invoke()
        End If
    End Sub

    '###################################################################################################################
    Public Sub OpenVerwaltung()
        ' Opens the defaults dialog, then reloads the host's view, restarts its refresh timer and
        ' refreshes the cached defaults; without a form only the dialog runs.
        tpConnect.OpenVorgabewerteDialog()
        If m_Form IsNot Nothing Then
            m_Form.LadeAnsicht(True, False)
            'Timer starten
            m_Form.StartRefreshTimer()
            tpConnect.RefreshVorgabewerte()
        End If
    End Sub

    '################################################ Outlook Track exportieren
    Private Sub TerminNachOutlook()
        If tmAuswahl Is Nothing Then Exit Sub
        ' A failure is shown and then rethrown to the menu handler; Finally resets the wait cursor
        ' in both cases.
        Try
            If m_Form IsNot Nothing Then m_Form.Cursor = Cursors.WaitCursor
            tmAuswahl.TerminNachOutlook(True)
        Catch ex As Exception
            MsgBox("Termin: " & tmAuswahl.LfdNr & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Achtung - Fehler bei Outlook export")
            Throw ex
        Finally
            If m_Form IsNot Nothing Then m_Form.Cursor = Cursors.Default
        End Try
    End Sub

    '################################################ Remove Outlook Verknüpfung
    Private Sub TerminOutlookVerknüpfungLöschen()
        ' Asks with No as the default button and removes the link only on Yes.
        If tmAuswahl Is Nothing Then Exit Sub
        'Abfrage u. Löschen einer Outlookverknüpfung
        If EvrovanMsgBox.Show("Outlookverknüpfung zum gewählten Termin wirklich entfernen?",
                           EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.DefaultButtonNo,
                           "Entfernen", "Nicht entfernen", "Terminkalender",
                           "OutlookVerknEntf", "Achtung") = EvrovanMsgBoxResult.EvrovanYes Then
            If tmAuswahl.LöscheOutlookVerknüpfung() Then
            End If
        End If

    End Sub

    '################################################ SMS Senden
    Private Sub TerminSMS_Senden()
        If tmAuswahl Is Nothing Then Exit Sub
        tmAuswahl.SMS_Senden()
    End Sub
    '################################################ Karte Anzeigen
    Private Sub TerminKarteAnzeigen()
        If tmAuswahl Is Nothing Then Exit Sub
        tmAuswahl.KarteAnzeigen()
    End Sub

    '# Alle Termine des gewählten Monteurs auf der Karte anzeigen
    Private Sub MonteurTermineAufKarteAnzeigen()
        ' Puts every loaded appointment of the right-clicked resource that has a customer, process
        ' or project number on the map. Each address is loaded by customer number or taken from
        ' the appointment's own fields, and only addresses with a town or street are kept. Sidebar
        ' and info HTML come from the default templates with placeholders replaced by appointment,
        ' customer and billing fields.
        frmMapsInfo.ShowInfoFenster() 'RefreshInfo
        Dim mTyp As MapsTyp

        '### Monteur Termin auf Karte anzeigen
        If selRowId >= 0 Then
            ' Stops when the host's map selection check fails.
            If Not m_Form.MapsAuswahlCheckEinträge() Then Exit Sub

            ' Counts locations that will need geocoding: addresses without a customer number, and
            ' customer addresses without valid stored coordinates. The registration check receives
            ' this count.
            Dim tmTotal As Integer = 0

            Dim defaulSid As String = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsNavigation_Termine
            Dim defaulTip As String = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsToolTip_Termine
            Dim tmRessourceId As Integer = UtilInt.NZ(Me.m_DataGridView.Rows(selRowId).HeaderCell.Tag)
            Dim tmObj As tpObjekt = tpObjekt.GetObjekt(tmRessourceId)
            Dim tmColorThema As tpObjekt.MapsColorThema = tmObj.GetFarbeFürMaps

            '# new TerminMapsType der Person
            mTyp = New MapsTyp(Me.m_Form.MapsProvider.GetNextMapsTypId, tmObj.Bezeichnung)
            mTyp.backcolor = tmColorThema.backcolor
            mTyp.forecolor = tmColorThema.forecolor
            ' One map type per resource, colored from the resource's map theme and added only if
            ' not already present.
            m_Form.MapsProvider.AddMapsTypIfNotExists(mTyp)

            'Zu einer Collection hinzugefügte Termine
            Dim tpm As New MapsLocationCollection

            ' Filters Termine, the appointments currently loaded, so only those already shown in
            ' the calendar are considered.
            For Each tm As tpTermin In (From t In Termine Where t.RessourceId = tmRessourceId And (t.KdNr > 0 OrElse Not String.IsNullOrEmpty(t.VorgangNr) OrElse Not String.IsNullOrEmpty(t.ProjektNr)) Select t)

                'Adresse bgspeichern
                Dim _adr As New Adresse
                _adr.Gruppe = AdrGruppe.Kunde
                ' A customer number loads the stored address; otherwise name, street and town come
                ' from the appointment, and Nummer is not set here.
                If tm.KdNr > 0 Then
                    _adr.Nummer = tm.KdNr
                    _adr.Nachlesen()
                Else
                    _adr.Name1 = tm.KdName1
                    _adr.Name2 = tm.KdName2
                    _adr.Ort = tm.KdOrt
                    _adr.Strasse = tm.KdStrasse
                End If

                'Falls das Termin auch eine Adresse ohne Nummer hat
                If Not UtilString.IsStringLeer(_adr.Ort) OrElse Not UtilString.IsStringLeer(_adr.Strasse) Then

                    '#MapsTermin
                    Dim mtm As New MapsLocation
                    mtm.Adr = _adr

                    '###
                    Dim fp As New tpVorgabeGoogleMaps.FelderTermine

                    '### TerminFelder
                    fp.PersonalArbeitsmittel = tmObj.Bezeichnung
                    fp.Beschreibung = tm.Beschreibung
                    ' Times are written as short date plus zero-padded hour and minute, for
                    ' example 09:05.
                    fp.Beginn = tm.Anfang.ToShortDateString & " " & Format(tm.Anfang.Hour, "00") & ":" & Format(tm.Anfang.Minute, "00")
                    fp.Ende = tm.Ende.ToShortDateString & " " & Format(tm.Ende.Hour, "00") & ":" & Format(tm.Ende.Minute, "00")

                    '### KundenFelder
                    fp.KundenNr = _adr.Nummer
                    fp.KundenName = _adr.Name1
                    fp.KundenName2 = _adr.Name2
                    fp.KundenStraße = _adr.Strasse
                    fp.KundenLand = _adr.Land
                    fp.KundenPLZ = _adr.PLZ
                    fp.KundenOrt = _adr.Ort
                    fp.KundenTelefon = tm.KdTel
                    fp.KundenMobil = _adr.Handy

                    '### TerminFelder
                    fp.Terminart = tm.TerminartBeschreibung
                    fp.VorgangsNr = tm.VorgangNr
                    fp.AbANummer = tm.AbANummer
                    fp.WatNummer = tm.WatNummer
                    fp.ProjektNr = tm.ProjektNr
                    fp.Sachbearbeiter = tm.Sachbearbeiter


                    '### Prüft ob es eine Rechnungsadresse hat
                    '# Rechnungsadresse are speichern wenn vorhanden
                    Dim rAdr As Adresse = tm.GetRechnungsAdresse
                    If rAdr IsNot Nothing Then
                        ' A billing customer number of 0 is written as an empty string.
                        fp.RechKundenNr = IIf(rAdr.Nummer = 0, "", rAdr.Nummer)
                        fp.RechKundenName = rAdr.Name1
                        fp.RechKundenName2 = rAdr.Name2
                        fp.RechKundenStraße = rAdr.Strasse
                        fp.RechKundenLand = rAdr.Land
                        fp.RechKundenPLZ = rAdr.PLZ
                        fp.RechKundenOrt = rAdr.Ort
                        fp.RechKundenTelefon = rAdr.Telefon
                        fp.RechKundenMobil = rAdr.Handy
                    End If

                    'Sidebar + Popup mit StandardHTML belegen
                    Dim dt As DataTable = tpVorgabeGoogleMaps.GeneratePlatzhalterDataTableTermine(fp)
                    Dim platz As Platzhalter = _
                    New Platzhalter(dt)
                    'platzhalter setzen
                    mtm.SetSidebarHtml(platz.PlatzhalterErsetzen(defaulSid))
                    mtm.SetInfoHtml(_adr, platz.PlatzhalterErsetzen(defaulTip))

                    '###
                    mtm.typid = mTyp.id

                    ' The location is collected even when it will need geocoding; the counting
                    ' below only decides what the registration check is told.
                    tpm.Add(mtm)

                    'Prüfung ob Nummer im Termin
                    If _adr.Nummer <= 0 Then
                        tmTotal += 1
                    Else
                        'Es ist eine reele Kundenadresse, bei der die Koordinaten fehlen.
                        '# Falls Adress koordinaten nicht leer nicht geocoden
                        If Not _adr.HatGültigeGeokoordinaten Then
                            tmTotal += 1
                        End If
                    End If
                End If
            Next 'Termine durchlaufen, um anzuzeigende TerminAdressen zu sammeln

            'PerformGeocode muss als Coll aller Locarions laufe
            If (tpm.Count) > 0 Then
                '# Check neuen LöcationMapsTypes der Person
                Dim _GMaps As New MapsServiceProvider
                ' Without a valid map registration for this many geocodes the method stops; the
                ' check shows its own message.
                If Not _GMaps.CheckMapsRegistrierung(tmTotal) Then
                    'Eigener MsgBox bei Maps ohne registrieretn Keys
                    Exit Sub
                End If

                ' Geocoding runs once for the whole collection, and only on success are the
                ' locations shown under the name 'Termine'.
                If Me.m_Form.MapsProvider.SetLocationsAndGeocode(tpm) Then
                    Me.m_Form.MapsProvider.ShowLocationsOnMap("Termine")
                Else
                    MsgBox("Beim Laden der Geolocations gab es ein Problem!", _
                    MsgBoxStyle.Exclamation, "Achtung")
                End If

            Else
                MsgBox("Keine Termine mit einer Adresse in der Auswahl!", MsgBoxStyle.Exclamation, "Hinweis")
            End If
        Else
            MsgBox("Kein Monteur ausgewählt!", MsgBoxStyle.Exclamation, "Hinweis")
        End If
    End Sub
#End Region

#Region "Calculate, Convert the Rectangles an other screen sizes"
    '################################################ Calculation + Conversiont
    'Schaut rechts der Anfangszeit nach, ob noch andere gestaffelte Termine vorhanden sind
    Protected Sub TerminEbenenAnpassen(ByVal EbenenBerechnen As Boolean)
        ' Assigns each appointment a stacking level (Ebene) within its row so overlapping
        ' appointments are drawn one above another, then sizes rectangles to their level. With
        ' EbenenBerechnen False only the final sizing loop runs, reusing Ebene, Scale and
        ' anzahlEbenen from the last calculation, as Resize does.
        Dim tmCheck As tpTermin
        'Maximal 21 ressourcen-ebenen
        Dim _TerminEbenen(Me.m_DataGridView.Rows.Count - 1, 50, 20) As tpTermin 'Mehrdimensionales Array
        ' _TerminEbenen is indexed by row, slot column 0..50 and level 0..20, and holds the most
        ' recent appointment placed in each slot.
        Dim tmRes As Integer
        Dim tmCol As Integer
        Dim bounds As Drawing.Rectangle
        Dim rec As Drawing.Rectangle
        Dim rowHeight As Double
        Dim tmEbenenBreite As Integer 'Ebenen breite in rowHeight geteilt
        '### False = normal, kein Overlap
        Dim tmOverlap As Boolean

        'Ebenen ermitteln + calulcate
        If EbenenBerechnen Then
            'Ebenen eines jeden Ressources erneut berechnen.
            For tmCol = 0 To 200
                anzahlEbenen(tmCol) = 0
            Next

            '# Termine zeilen ermitteln mit starten
            For Each tm As tpTermin In Me.Termine
                If tm Is Nothing Then Continue For
                ' Slots are scanned level by level within a column, then column by column; the
                ' first empty slot, or the first slot whose occupant does not overlap, takes the
                ' appointment.
                For tmCol = 0 To 50
                    For tmRes = 0 To 20
                        If tm.RowId = -1 Then Continue For 'Keine gültige RessourcenId: Termin wird so auch nicht angezeigt

                        tmCheck = _TerminEbenen(tm.RowId, tmCol, tmRes)
                        ' Overlap means strictly inside on either end, enclosing, enclosed, or
                        ' sharing a start or an end time. Touching does not count, so 8-10 and
                        ' 10-12 can share a level.
                        If tmCheck IsNot Nothing Then
                            'Check hasDate merve overlap
                            If Not (tm.Anfang > tmCheck.Anfang And tm.Anfang < tmCheck.Ende) And _
                               Not (tm.Ende > tmCheck.Anfang And tm.Ende < tmCheck.Ende) And _
                               Not (tm.Anfang < tmCheck.Anfang And tm.Ende > tmCheck.Ende) And _
                               Not (tm.Anfang > tmCheck.Anfang And tm.Ende < tmCheck.Ende) And _
                               Not (tm.Anfang = tmCheck.Anfang Or tm.Ende = tmCheck.Ende) Then
                                ' A non-overlapping appointment becomes the slot's new occupant
                                ' without raising the level count, and later appointments compare
                                ' against it. Example: A 8-10 takes level 0, B 9-11 overlaps and
                                ' goes to level 1, and C 10-12 clears A and replaces it in level
                                ' 0.
                                tm.Ebene = tmRes
                                _TerminEbenen(tm.RowId, tmCol, tmRes) = tm
                                ' Setting both loop variables past their limits ends both loops
                                ' once Next increments them.
                                tmRes = 21
                                tmCol = 51
                            End If
                        Else
                            tm.Ebene = tmRes
                            _TerminEbenen(tm.RowId, tmCol, tmRes) = tm
                            ' Only a newly opened slot raises the row's level count, so A and B
                            ' above leave the row with 2 levels.
                            anzahlEbenen(tm.RowId) += 1
                            tmRes = 21
                            tmCol = 51
                        End If    'If tmCheck IsNot Nothing Then

                    Next 'Next TerminEbene

                Next 'Next Spalte
            Next 'Next Termin

            'Check overlapped = tm is intersect in EbenenSpalte
            For Each tm As tpTermin In Me.Termine
                If tm Is Nothing Then Continue For
                'False = normal, kein Overlap
                tmOverlap = False
                If tm.RowId = -1 Then Continue For 'Keine gültige RessourcenId: Termin wird so auch nicht angezeigt
                ' Second pass: an appointment that overlaps no other appointment of its row
                ' (different LfdNr) gets Scale False and keeps the full row height even when the
                ' row has several levels.
                If anzahlEbenen(tm.RowId) < 1 Then
                    Continue For
                End If
                For Each tm2 As tpTermin In Me.Termine
                    If tm2 Is Nothing Then Continue For
                    'Check hasDate merve overlap
                    If (tm2.LfdNr <> tm.LfdNr) And tm.RowId = tm2.RowId Then
                        If Not (tm.Anfang > tm2.Anfang And tm.Anfang < tm2.Ende) And _
                           Not (tm.Ende > tm2.Anfang And tm.Ende < tm2.Ende) And _
                           Not (tm.Anfang < tm2.Anfang And tm.Ende > tm2.Ende) And _
                           Not (tm.Anfang > tm2.Anfang And tm.Ende < tm2.Ende) And _
                           Not (tm.Anfang = tm2.Anfang Or tm.Ende = tm2.Ende) Then
                        Else
                            tmOverlap = True
                            Exit For
                        End If
                    End If
                Next

                If Not tmOverlap Then
                    tm.Scale = False
                End If

            Next
        End If 'If EbenenBerechnen Then

        'Rectangle zeichnen (muss immer geprüft werden), da ListenPosChanged dannn nicht mehr stimmt.
        For Each tm As tpTermin In Me.Termine
            If tm Is Nothing Then Continue For
            If tm.RowId = -1 Then Continue For 'Keine gültige RessourcenId: Termin wird so auch nicht angezeigt
            'Alte RowDimensionen
            bounds = Me.m_DataGridView.GetCellDisplayRectangle(0, tm.RowId, True)
            rec = tm.Rectangle
            ' Scaled appointments divide the row height by the row's level count, unscaled ones by
            ' 1. Example: height 70 and 2 levels give rowHeight 35 and rec.Height round(35 - 3) =
            ' 32, and level 1 lands at the row top + 2 + 35.
            If anzahlEbenen(tm.RowId) >= 1 Then
                If tm.Scale Then
                    tmEbenenBreite = anzahlEbenen(tm.RowId)
                Else
                    tmEbenenBreite = 1
                End If
                tm.EbenenInRow = tmEbenenBreite

                '## Rechteckshöhe muss der Ebene entsprechen
                rowHeight = bounds.Height / tmEbenenBreite
                rec.Height = Math.Round(rowHeight - (6 / tmEbenenBreite), 0)
                ' Levels above 1 omit the 2-pixel top margin.
                If tm.Ebene > 1 Then
                    'Falls 2. oder 3. 4. in einer Zeile, dann Höhse auch darstellen
                    rec.Y = CInt(bounds.Y + (tm.Ebene * rowHeight))
                Else
                    'oberer Abstand wie beim Skalarahmen anpassen
                    rec.Y = CInt(bounds.Y + 2 + (tm.Ebene * rowHeight))
                End If
            End If
            ' Rows without any level keep the rectangle unchanged.
            tm.Rectangle = rec
        Next
    End Sub

    ''' <summary>
    ''' Clamps an appointment to the visible scale of m_AnsichtTag and flags the clamped sides for
    ''' the paint arrows. There are four cases: starts and ends on the day, only starts on it, only
    ''' ends on it, or spans it.
    ''' </summary>
    Private Sub TerminZeitenAnpassen(ByRef tm As tpTermin)
        ' Right clamp target from GetEnde: ScalaBis:00, or 23:55 when ScalaBis is 24.
        Dim EndTimeHour As Integer = GetEnde.Hour
        Dim EndTimeMinute As Integer = GetEnde.Minute
        'wenn Termintag = Anzeigetag
        If ((tm.Anfang.Date = m_AnsichtTag.Date) And (tm.Ende.Date = m_AnsichtTag.Date)) Then
            'nur Beginn anpassen
            If tm.Anfang.Hour < ScalaVon And tm.Ende.Hour > ScalaVon Then
                ' Starting before ScalaVon and ending after its hour moves the start to ScalaVon,
                ' so 05:00-10:00 with scale 6 becomes 06:00-10:00. An appointment ending within
                ' the ScalaVon hour is not moved.
                tm.Anfang = New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, ScalaVon, 0, m_AnsichtTag.Second)    '23h > 06 info
                tm.AngepasstLeft = True
                tm.Angepasst = True
            End If

            'nur Ende anpassen
            If (tm.Ende.Hour > ScalaBis) OrElse
               (tm.Ende.Hour = ScalaBis AndAlso tm.Ende.Minute > 0) Then
                ' Ending after ScalaBis:00 pulls the end back, so 20:00-23:30 with ScalaBis 22
                ' becomes 20:00-22:00.
                tm.Ende = New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, EndTimeHour, EndTimeMinute, m_AnsichtTag.Second)    '23.59 > 22.26
                tm.AngepasstRight = True
                tm.Angepasst = True
            End If

            'Beginn angepasst
        ElseIf (tm.Anfang.Date = m_AnsichtTag.Date) Then
            ' Continues past the day: the end always becomes the scale end, and a start before
            ' ScalaVon moves to ScalaVon.
            If tm.Anfang.Hour < ScalaVon Then
                tm.Anfang = New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, ScalaVon, 0, m_AnsichtTag.Second)    '23h > 06 info
                tm.AngepasstLeft = True
            End If ' .Hour < ScalaVon

            tm.Ende = New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, EndTimeHour, EndTimeMinute, m_AnsichtTag.Second)    '23.59 > 22.26
            tm.AngepasstRight = True
            tm.Angepasst = True

            'Ende angepasst
        ElseIf tm.Ende.Date = m_AnsichtTag.Date Then
            ' Began on an earlier day, so the start becomes ScalaVon. An end after the scale is
            ' pulled back, and an end before ScalaVon moves to ScalaVon, giving a zero-length
            ' appointment that LoadTermine leaves without a new rectangle.
            tm.Anfang = New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, ScalaVon, 0, m_AnsichtTag.Second)    '23h > 06 info
            tm.AngepasstLeft = True
            If (tm.Ende.Hour > ScalaBis) OrElse
                (tm.Ende.Hour = ScalaBis AndAlso tm.Ende.Minute > 0) Then
                tm.Ende = New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, EndTimeHour, EndTimeMinute, m_AnsichtTag.Second)    '23.59 > 22.26
                tm.AngepasstRight = True
            ElseIf tm.Ende.Hour < ScalaVon Then
                tm.Ende = New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, ScalaVon, 0, m_AnsichtTag.Second)
            End If

            tm.Angepasst = True
        Else
            'beides anpassen
            tm.Anfang = New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, ScalaVon, 0, m_AnsichtTag.Second)    '23h > 06 info
            ' Neither start nor end falls on the day, so the appointment spans it and fills the
            ' whole scale.
            tm.Ende = New Date(m_AnsichtTag.Year, m_AnsichtTag.Month, m_AnsichtTag.Day, EndTimeHour, EndTimeMinute, m_AnsichtTag.Second)    '23.59 > 22.26  
            tm.AngepasstLeft = True
            tm.AngepasstRight = True
            tm.Angepasst = True
        End If
    End Sub

    '# ÜberlaufstundenCheck
    Protected Function GetEnde() As Date
        ' Builds the scale end on the fixed date 31.12.1899; callers use only its hour and minute.
        Dim EndTimeHour As Integer
        Dim EndTimeMinute As Integer
        'SkalaBis ist Überlauf immer auf 23.55
        If ScalaBis = 24 Then 'beim 24 überlaufsmening
            EndTimeHour = 23
            EndTimeMinute = 55
        Else
            EndTimeHour = ScalaBis
            EndTimeMinute = 0
        End If
        GetEnde = New Date(1899, 12, 31, EndTimeHour, EndTimeMinute, 0)
    End Function

    ''' <summary>
    ''' Converts a grid x coordinate into a time snapped down to ScalaFaktor minutes. The hit column
    ''' gives the hour (column index + ScalaVon) and the offset inside it gives the minute. Example:
    ''' a column at X 292, width 54, and x = 310 give 18 * 60 / 54 = 20 minutes, snapped to 15 with
    ''' a 15-minute step.
    ''' </summary>
    Private Function GetTimeToX(ByVal x As Integer) As Date 'Berechnung der ZeitPosition (durch Klick oder Drop) in einem Termin-Rectangle
        Dim mnHour As Integer 'aktuellesFeldIndex
        Dim mnColumns As Integer 'spaltenNummer
        Dim minutes As Integer 'Neue Anfangszeit
        Dim bounds As Rectangle 'Größe derZelle
        For mnColumns = 0 To Me.m_DataGridView.ColumnCount - 1
            bounds = Me.m_DataGridView.GetColumnDisplayRectangle(mnColumns, True)  'cachtes Rectangle ohne scrolling neu holen = X ist position darin in Pixel
            ' Only x is tested, since the column's own Y is passed as y. If no column matches,
            ' mnHour stays 0 and is raised to ScalaVon below.
            If isInRectangle(bounds, x, bounds.Y) Then
                mnHour = mnColumns + ScalaVon
                Exit For
            End If
        Next

        'Schutz der auserhalb geklickten Minuten
        If mnHour > ScalaBis Then mnHour = ScalaBis
        If mnHour < ScalaVon Then mnHour = ScalaVon

        'Calculate minute - (neue Minutenposition im Date) 
        minutes = ((x - bounds.X) * 60) / bounds.Width
        ' Snaps down to a multiple of ScalaFaktor. A result of 60 at a column's right edge rolls
        ' over to the next whole hour with minute 0.
        Dim lastInt = CType(Math.Floor(minutes / ScalaFaktor), Integer)
        If lastInt <> 0 Then
            minutes = ScalaFaktor * lastInt
        Else
            minutes = 0
        End If

        If minutes > 59 Then
            minutes = 0
            mnHour = mnHour + 1
        ElseIf minutes < 0 Then
            minutes = 0
        End If
        'Retun neue Zeit
        GetTimeToX = New Date(1899, 12, 31, mnHour, minutes, 0)
    End Function

    ''' <summary>
    ''' Linear search through the row header Tags set by LoadObjekte; returns -1 when the resource
    ''' has no row in this view.
    ''' </summary>
    Protected Function GetRowId(ByVal RessourceId As Integer) As Integer
        For Each rowHeader As DataGridViewRow In Me.m_DataGridView.Rows
            If rowHeader Is Nothing Then Continue For
            If CInt(rowHeader.HeaderCell.Tag) = RessourceId Then
                Return rowHeader.Index
            End If
        Next
        Return -1
    End Function

    '#### normalisiert die Maxima und Minimumwerte des Terminrectangles
    Private Function GetTerminWidht(ByVal anfangDatum As Date, ByVal endeDatum As Date) As Integer
        ' Width is the pixel distance from start to end. When the end maps to 0 but the start is
        ' inside, the appointment runs to the grid's right edge; this is also how an end clamped
        ' to ScalaBis:00 is drawn, since that hour has no column. Start 319 with client width 1000
        ' gives 999 - 319 = 680.
        Dim left As Integer = GetTerminX(anfangDatum)
        Dim width As Integer = GetTerminX(endeDatum)
        If width <= 0 Then
            If left > 0 Then
                width = Me.m_DataGridView.ClientRectangle.Width - 1
            End If
        End If
        Return width - left
    End Function

    '#### normalisiert die Maxima und Minimumwerte des Terminrectangles
    Private Function GetTerminX(ByVal anfangDatum As Date) As Integer
        Dim tmpHour As Integer = anfangDatum.Hour
        Dim tmpMinute As Integer = anfangDatum.Minute

        ' Hours before ScalaVon or after ScalaBis + 1 return 0, which callers treat as outside the
        ' scale.
        If (tmpHour < Me.ScalaVon) Or (tmpHour > Me.ScalaBis + 1) Then Return 0 'Außerhalb von Terminskala

        Dim bounds As Rectangle
        Try
            ' The hour's cell in the first displayed row supplies the column's current x and
            ' width. An hour without a column, such as ScalaBis itself, throws
            ' ArgumentOutOfRangeException and also yields 0.
            bounds = Me.m_DataGridView.GetCellDisplayRectangle(tmpHour - Me.ScalaVon, GetVisibleRowIndex(), True)
        Catch ex As ArgumentOutOfRangeException
            Return 0
        End Try
        ' Example: 09:30 with ScalaVon 6 uses column 3; with X 292 and width 54 that is 292 + 54 /
        ' 60 * 30 = 319.
        Dim calculatedPixels As Integer = Math.Round((bounds.Width / 60) * tmpMinute, 0)
        calculatedPixels += bounds.X 'Falls angezeigte Skala nicht von 6-23 geht
        Return calculatedPixels
    End Function

    '#### create Terminrectangles
    'Ermittelt die erste sichtbare Reihe, falls nach oben gescrolled wurde
    Protected Function GetVisibleRowIndex() As Integer
        ' Returns the first row whose column-0 cell is displayed (X and Y both positive); if none
        ' is, the function falls through and returns the Integer default 0.
        Dim bounds As Rectangle
        For Each row As DataGridViewRow In Me.m_DataGridView.Rows
            If row Is Nothing OrElse row.Visible = False Then Continue For
            bounds = Me.m_DataGridView.GetCellDisplayRectangle(0, row.Index, True)
            If bounds.X > 0 And bounds.Y > 0 Then
                Return row.Index
            End If
        Next
    End Function

    '#### create Terminrectangles
    'Ermittelt die letzte sichtbare Reihe, falls nach unten gescrolled wurde
    Protected Function GetLastVisibleRowIndex() As Integer
        ' Same display test, keeping the last match; returns 0 when no row is displayed.
        Dim bounds As Rectangle
        For Each row As DataGridViewRow In Me.m_DataGridView.Rows
            If row Is Nothing OrElse row.Visible = False Then Continue For
            bounds = Me.m_DataGridView.GetCellDisplayRectangle(0, row.Index, True)
            If bounds.X > 0 And bounds.Y > 0 Then
                GetLastVisibleRowIndex = row.Index
            End If
        Next
    End Function

    'TerminClick ermittlen
    Private Function GetTerminClickOn(ByVal x As Integer, ByVal y As Integer) As tpTermin
        ' Hit-tests in list order and returns the first visible appointment whose rectangle, edges
        ' included, contains the point.
        For Each tm As tpTermin In Termine
            If tm Is Nothing Then Continue For
            If isInRectangle(tm.Rectangle, x, y) Then
                'Immer das erste sichtbare finden
                If tm.Visible Then Return tm
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Edges are inclusive on every side, so a rectangle of width 54 accepts 55 x positions.
    ''' </summary>
    Protected Function isInRectangle(ByRef rec As Rectangle, ByVal x As Integer, ByVal y As Integer)
        If (x >= rec.X And x <= rec.X + rec.Width) Then
            'Column
            If y >= rec.Y And y <= rec.Y + rec.Height Then
                'Row
                Return True
            End If
        End If
        Return False
    End Function


    'Protected Function to check is xy in Cell area ignore rowheader
    Protected Function isInCellArea(ByVal x As Integer, ByVal y As Integer) As Boolean
        'The function not crash with clicks on element which are not in the cellarea
        Try
            ' A point counts as in the cell area when GetRectanglePointAfterDrop finds a cell for
            ' it. The row result is discarded, and any exception gives False.
            Dim erg As Drawing.Point = GetRectanglePointAfterDrop(x, y, 0)
            If erg.X = 0 And erg.Y = 0 Then Return False
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Gibt die relative X/Y position in einem Rectangle (assumed as Cursorpos at Termindrop)zurück
    ''' </summary>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetRectangleMousePoint(ByRef rec As Rectangle, ByVal x As Integer, ByVal y As Integer) As Drawing.Point
        ' Offset of the point inside the rectangle, clamped to non-negative; a point outside gives
        ' (0,0). Example: a rectangle at (300, 50) and a point (320, 60) give (20, 10).
        GetRectangleMousePoint = New Drawing.Point()
        If isInRectangle(rec, x, y) Then
            GetRectangleMousePoint.X = x - rec.X
            GetRectangleMousePoint.Y = y - rec.Y
            If GetRectangleMousePoint.X < 0 Then GetRectangleMousePoint.X = 0
            If GetRectangleMousePoint.Y < 0 Then GetRectangleMousePoint.Y = 0
        Else
            GetRectangleMousePoint.X = 0
            GetRectangleMousePoint.Y = 0
        End If
    End Function

    ''' <summary>
    ''' Maps a point to the top edge of the cell it falls in and reports that cell's row through
    ''' RowId. A point over the row header is first moved one pixel past it, so it lands in the
    ''' first hour column. With no matching cell the result is (0,0) and RowId stays unchanged,
    ''' which callers use to detect a miss.
    ''' </summary>
    Protected Function GetRectanglePointAfterDrop(ByVal dropX As Integer, ByVal dropY As Integer, ByRef RowId As Integer) As Drawing.Point
        Dim tmBounds As Rectangle
        GetRectanglePointAfterDrop = New Drawing.Point()
        If dropX <= m_DataGridView.RowHeadersWidth Then 'somewhere the itme is dropped in RowHeader
            dropX = m_DataGridView.RowHeadersWidth + 1
        End If

        For Each row As DataGridViewRow In m_DataGridView.Rows
            If row Is Nothing Then Continue For
            For Each cell As DataGridViewCell In row.Cells
                If cell Is Nothing Then Continue For
                tmBounds = m_DataGridView.GetCellDisplayRectangle(cell.ColumnIndex, row.Index, True)
                If isInRectangle(tmBounds, dropX, dropY) Then
                    GetRectanglePointAfterDrop.X = dropX
                    GetRectanglePointAfterDrop.Y = tmBounds.Y
                    RowId = row.Index
                    Return GetRectanglePointAfterDrop
                End If
            Next
        Next
    End Function
    ''' <summary>
    ''' DrawRectangle paints the outline one pixel beyond Width and Height, so invalidating only the
    ''' plain rectangle would leave the right and bottom edges stale.
    ''' </summary>
    Private Function RenderRectangle(ByVal rec As Rectangle) As Rectangle
        'Clipping: um 1 vergrössert, damit die Ränder nicht abgeschnitten werden
        rec.Width += 1
        rec.Height += 1
        Return rec
    End Function

    ''' <summary>
    ''' Selects an appointment from outside by ProjektId and LfdNr. The previous selection is
    ''' un-highlighted and the match highlighted, repainting only their regions; an appointment not
    ''' in the loaded list changes nothing.
    ''' </summary>
    Public Sub TerminAuswählen(ByVal tmToSelect As tpTermin)
        For Each tm As tpTermin In Me.Termine
            If tm Is Nothing Then Continue For
            If tm.ProjektId = tmToSelect.ProjektId And tm.LfdNr = tmToSelect.LfdNr Then
                If tmAuswahl IsNot Nothing Then
                    tmAuswahl.RectangleBorderColor = tmAuswahl.Color
                    tmAuswahl.RectangleColor = tmAuswahl.Color
                    Me.m_DataGridView.Invalidate(RenderRectangle(tmAuswahl.Rectangle))
                    tmAuswahl = Nothing
                End If
                tmAuswahl = tm
                tmAuswahl.RectangleBorderColor = Drawing.Color.Blue
                tmAuswahl.RectangleColor = Drawing.Color.Orange
                Me.m_DataGridView.Invalidate(RenderRectangle(tmAuswahl.Rectangle))
                Exit For
            End If
        Next
    End Sub

    Protected Function GetVScrollbarWidth() As Integer
        ' Returns 0 while the grid's vertical scrollbar is hidden, so width calculations reserve
        ' space only for a visible one.
        Dim VScbar As VScrollBar = UtilControls.GetDataGridViewVScrollbar(m_DataGridView)
        If VScbar IsNot Nothing AndAlso VScbar.Visible Then Return VScbar.Width
        Return 0
    End Function

    Protected Function GetAnsichtArt() As tpAnsichtArt
        ' The active view is derived from which scale control is visible, and the week scale is
        ' checked first.
        If m_CtlWochenSkala.Visible Then
            Return tpAnsichtArt.Wochenansicht
        ElseIf m_CtlMonatSkala.Visible Then
            Return tpAnsichtArt.Monatsansicht
        End If
        Return tpAnsichtArt.Tagesansicht
    End Function

#End Region

#Region "Adresse Prog anzeiegn Access+Net"
    ''' <summary>
    ''' In AccessOffline mode the address is shown by running the procedure 'AdresseAnzeigen'
    ''' through App.AccessApplication. Otherwise customer numbers of 0 or less are ignored, and one
    ''' address window is reused while it is visible; if not, a new one is opened.
    ''' </summary>
    Public Sub AdresseAnzeigen(ByVal KundenNr As Integer)
        If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.AccessOffline Then
            App.AccessApplication.Run("AdresseAnzeigen", KundenNr)
        Else
            If (KundenNr <= 0) Then
                Exit Sub
            End If
            If (_CurrentAnzeigeAdressForm Is Nothing OrElse _CurrentAnzeigeAdressForm.Visible = False) Then
                _CurrentAnzeigeAdressForm = AdrConnect.AdresseAnzeigenNeuÖffnen(KundenNr, AdrGruppe.Kunde)
            Else
                _CurrentAnzeigeAdressForm.ShowAdresse(KundenNr, AdrGruppe.Kunde)
                _CurrentAnzeigeAdressForm.Activate()
                ' A minimized reused window is restored to its last recorded window state.
                If _CurrentAnzeigeAdressForm.WindowState = FormWindowState.Minimized Then
                    _CurrentAnzeigeAdressForm.WindowState = _CurrentAnzeigeAdressForm.EvrovanFormLastWindowState
                End If
            End If
        End If
    End Sub
#End Region

#Region "Properties"
    Public Property DataGridView() As DataGridView
        Get
            Return Me.m_DataGridView
        End Get
        Set(ByVal Value As DataGridView)
            Me.m_DataGridView = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter replaces the list reference; LoadTermine assigns it directly and stops early when
    ''' the new value is Nothing.
    ''' </summary>
    Public Property Termine() As List(Of tpTermin)
        Get
            Return Me.m_Termine
        End Get
        Set(ByVal value As List(Of tpTermin))
            Me.m_Termine = value
        End Set
    End Property

    Public Property AnsichtObjektTyp() As tpObjekttyp
        Get
            Return Me.m_AnsichtObjektTyp
        End Get
        Set(ByVal Value As tpObjekttyp)
            Me.m_AnsichtObjektTyp = Value
        End Set
    End Property

    Public Property AnsichtTerminArt() As Integer
        Get
            Return Me.m_AnsichtTerminArt
        End Get
        Set(ByVal Value As Integer)
            Me.m_AnsichtTerminArt = Value
        End Set
    End Property


    ''' <summary>
    ''' Setting the day also recolors the cells in the day view: today takes precedence over a
    ''' holiday, else the standard color. SelectionBackColor gets the same color so selected cells
    ''' look unchanged.
    ''' </summary>
    Public Overridable Property AnsichtTag() As Date
        Get
            Return Me.m_AnsichtTag
        End Get
        Set(ByVal value As Date)
            Me.m_AnsichtTag = value
            If Not Me.m_CtlWochenSkala.Visible AndAlso Not Me.m_CtlMonatSkala.Visible Then
                Dim heute As Date = Date.Today
                If m_AnsichtTag.Day = heute.Day AndAlso m_AnsichtTag.Month = heute.Month AndAlso m_AnsichtTag.Year = heute.Year Then 'muss am heutigen Tag sein
                    Me.m_DataGridView.DefaultCellStyle.BackColor = Me.HeuteCellColor
                    Me.m_DataGridView.DefaultCellStyle.SelectionBackColor = Me.HeuteCellColor

                ElseIf Feiertag.IsFeiertag(m_AnsichtTag) Then
                    Me.m_DataGridView.DefaultCellStyle.BackColor = Me.FeiertagCellColor
                    Me.m_DataGridView.DefaultCellStyle.SelectionBackColor = Me.FeiertagCellColor
                Else
                    Me.m_DataGridView.DefaultCellStyle.BackColor = Me.StandardCellColor
                    Me.m_DataGridView.DefaultCellStyle.SelectionBackColor = Me.StandardCellColor
                End If
            End If
        End Set
    End Property

    Public Property LoadTagesansicht() As tpKalenderAnsicht
        Get
            Return Me.m_LoadTagesansicht
        End Get
        Set(ByVal Value As tpKalenderAnsicht)
            Me.m_LoadTagesansicht = Value
        End Set
    End Property

    Public Property LoadWochenansicht() As tpKalenderAnsicht
        Get
            Return Me.m_LoadWochenansicht
        End Get
        Set(ByVal value As tpKalenderAnsicht)
            Me.m_LoadWochenansicht = value
        End Set
    End Property

    Public Property LoadMonatsansicht() As tpKalenderAnsicht
        Get
            Return Me.m_LoadMonatsansicht
        End Get
        Set(ByVal Value As tpKalenderAnsicht)
            Me.m_LoadMonatsansicht = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before TerminAnlegenClick runs in the week view, which converts the click
    ''' position through it; KalenderMonat plays the same role for the month view.
    ''' </summary>
    Public WriteOnly Property KalenderWoche() As tpKalenderWoche
        Set(ByVal value As tpKalenderWoche)
            Me.m_KalenderWoche = value
        End Set
    End Property

    Public WriteOnly Property KalenderMonat() As tpKalenderMonat
        Set(ByVal value As tpKalenderMonat)
            Me.m_KalenderMonat = value
        End Set
    End Property

    'Termine mit falscher Ressource anzeigen
    Public ReadOnly Property FehlerTermine() As List(Of tpTermin)
        Get
            ' Always the same list object, cleared and refilled by each LoadTermine, so a caller
            ' holding it sees it change.
            Return Me.m_FehlerTermine
        End Get
    End Property


    ''' <summary>
    ''' Shared wrappers over the handoff fields; a value set here applies to every calendar until it
    ''' is cleared.
    ''' </summary>
    Public Shared Property TerminRegieübergabe_VorgNr() As String
        Get
            TerminRegieübergabe_VorgNr = s_TerminRegieübergabe_VorgNr
        End Get
        Set(ByVal Value As String)
            s_TerminRegieübergabe_VorgNr = Value
        End Set
    End Property
    Public Shared Property TerminRegieübergabe_VorgLfdNr() As String
        Get
            TerminRegieübergabe_VorgLfdNr = s_TerminRegieübergabe_VorgLfdNr
        End Get
        Set(ByVal Value As String)
            s_TerminRegieübergabe_VorgLfdNr = Value
        End Set
    End Property
    Public Shared Property TerminRegieübergabe_BesDrucken() As Boolean
        Get
            TerminRegieübergabe_BesDrucken = s_TerminRegieübergabe_BesDrucken
        End Get
        Set(ByVal Value As Boolean)
            s_TerminRegieübergabe_BesDrucken = Value
        End Set
    End Property

    Public Shared Property TerminÜbergabe_KdNr() As Integer
        Get
            TerminÜbergabe_KdNr = s_TerminÜbergabe_KdNr
        End Get
        Set(ByVal Value As Integer)
            s_TerminÜbergabe_KdNr = Value
        End Set
    End Property
    Public Shared Property TerminÜbergabe_Beschreibung() As String
        Get
            TerminÜbergabe_Beschreibung = s_TerminÜbergabe_Beschreibung
        End Get
        Set(ByVal Value As String)
            s_TerminÜbergabe_Beschreibung = Value
        End Set
    End Property
    Public Shared Property TerminÜbergabe_ProjektId() As Integer
        Get
            TerminÜbergabe_ProjektId = s_TerminÜbergabe_ProjektId
        End Get
        Set(ByVal Value As Integer)
            s_TerminÜbergabe_ProjektId = Value
        End Set
    End Property
#End Region

#Region "PopUp Event Listener"
    Protected Sub popUp_TerminAnlegen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TerminAnlegenClick()
    End Sub

    Protected Sub popUp_TerminBearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TerminBearbeiten()
    End Sub

    Protected Sub popUp_TerminKopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TerminKopieren()
    End Sub

    Protected Sub popUp_TerminLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TerminLöschen()
    End Sub
    ''' <summary>
    ''' The view menu items only invoke the host's delegates, which do the actual loading of the
    ''' view.
    ''' </summary>
    Protected Sub popUp_Tagesansicht_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_LoadTagesansicht.Invoke()
    End Sub

    Protected Sub popUp_Wochenansicht_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_LoadWochenansicht.Invoke()
    End Sub

    Protected Sub popUp_Monatsansicht_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_LoadMonatsansicht.Invoke()
    End Sub
    Protected Sub popUp_Bestätigung_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Opens the print view of the confirmation for the selected appointment's ProjektId and
        ' LfdNr.
        If tmAuswahl Is Nothing Then Exit Sub
        m_Form.LadeDruckansicht(New tpDruckListeOption(tpDruckListe.Terminbesätigung, tmAuswahl.ProjektId, tmAuswahl.LfdNr))
    End Sub
    Protected Sub popUp_Adresseanzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The wait cursor is reset in Finally even when showing the address throws.
        If (tmAuswahl Is Nothing OrElse (Me.m_Form Is Nothing)) Then
            Exit Sub
        End If
        Try
            m_Form.Cursor = Cursors.WaitCursor
            AdresseAnzeigen(tmAuswahl.KdNr)
        Catch ex As Exception
            Throw ex
        Finally
            m_Form.Cursor = Cursors.Default
        End Try
    End Sub

    Protected Sub popUp_Verwaltung_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.OpenVerwaltung()
    End Sub
    '################################################ Outlookverknüpfung entfernen
    Protected Sub popUp_OutlookVerknüpfungLöschen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TerminOutlookVerknüpfungLöschen()
    End Sub

    '################################################ Outlook Track exportieren
    Protected Sub popUp_OutlookExport_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TerminNachOutlook()
    End Sub
    '################################################ SMS senden
    Protected Sub popUp_SMS_Senden_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TerminSMS_Senden()
    End Sub

    '################################################ Karte Anzeigen
    Protected Sub popUp_MAPS_anzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TerminKarteAnzeigen()
    End Sub

    '################################################ Karte Anzeigen
    Protected Sub popUp_MonteurTermineAufKarteAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.MonteurTermineAufKarteAnzeigen()
    End Sub

    '################################################ Ansicht drucken
    Protected Sub popUp_AnsichtDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Prints the current grid together with the host form's title label and both scale
        ' controls.
        Dim printApi As New tpPrint(m_DataGridView, m_Form.lblTitel.Text, m_Form.ctlWochentage, m_Form.ctlMonatWochen)
        printApi.Print()
    End Sub

    '# PopUpMenue EventListener - Projekt öffnen --------------------------------------------------------------
    Protected Sub popUp_Projekt_Anzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If tmAuswahl Is Nothing OrElse UtilString.IsStringLeer(tmAuswahl.ProjektNr) Then Exit Sub
        ' Skipped in test mode; otherwise the project is opened by running the procedure
        ' 'ShowProjekt' through App.AccessApplication.
        If Not App.CheckIsTest Then App.AccessApplication.Run("ShowProjekt", UtilString.NZ(tmAuswahl.ProjektNr))
    End Sub

    '# PopUpMenue EventListener - Vorgang öffnen --------------------------------------------------------------
    Protected Sub popUp_Vorgang_Anzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If tmAuswahl Is Nothing Then Exit Sub
        tpRegieProvider.VorgangAnzeigen(tmAuswahl.VorgangNr)
    End Sub
#End Region

End Class
