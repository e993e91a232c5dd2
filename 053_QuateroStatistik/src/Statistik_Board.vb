' Hosts a dashboard form with six parallel evaluation slots, each made of a dropdown, a grid with
' footer, a graph, and a print check box. Start_Click runs the six slot routines in turn. Each
' routine reads the selected statistic ID from its dropdown and hands it to GridSetzen, which
' calculates the data, binds it to the grid and builds the graph from that same data. The print,
' preview and Excel actions then read the check boxes and the grids' bound data. A right-click
' refresh records the slot number in AuswertungAkt first, and the popup callback reads it
' afterwards.
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Microsoft.Office.Interop.Access
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls

Public Class Statistik_Board
    ''' <summary>
    ''' One bit per slot, doubling from 1 to 32, matching the weights DruckAuswahlSetzen adds, so
    ''' any set of slots fits into one integer mask.
    ''' </summary>
    Const cnstAusDruck1 As Integer = 1
    Const cnstAusDruck2 As Integer = 2
    Const cnstAusDruck3 As Integer = 4
    Const cnstAusDruck4 As Integer = 8
    Const cnstAusDruck5 As Integer = 16
    Const cnstAusDruck6 As Integer = 32


    ''' <summary>
    ''' Slot number (1 to 6) of the dropdown last right-clicked with a selection, written by the
    ''' MouseDown handlers just before the popup opens and read later by AuswertungUpdate when the
    ''' popup entry is chosen.
    ''' </summary>
    Dim AuswertungAkt As Integer

#Region "Public Create"

    ''' <summary>
    ''' Single open instance, cleared again in FormClosed so that the next Create call builds a
    ''' fresh form.
    ''' </summary>
    Private Shared m_Statistik_Board As Statistik_Board

    ''' <summary>
    ''' Returns the one open board; a new instance is returned without being shown here, while an
    ''' existing one is restored from minimized if needed and brought to the front.
    ''' </summary>
    Public Shared Function Create() As Statistik_Board
        If m_Statistik_Board Is Nothing Then
            m_Statistik_Board = New Statistik_Board()
            Return m_Statistik_Board
        Else
            If m_Statistik_Board.WindowState = FormWindowState.Minimized Then
                m_Statistik_Board.WindowState = FormWindowState.Normal
            End If
            m_Statistik_Board.Activate()
            Return m_Statistik_Board
        End If
    End Function
#End Region


#Region "Statusänderungen"
    ''' <summary>
    ''' Adds the bit of every checked slot to the passed value, so the caller must start from 0;
    ''' with boxes 1, 3 and 6 checked, 0 becomes 1 + 4 + 32 = 37.
    ''' </summary>
    Private Sub DruckAuswahlSetzen(ByRef DruckAuswahl As Integer)

        If AufAusdruck01.Checked = True Then DruckAuswahl = DruckAuswahl + 1
        If AufAusdruck02.Checked = True Then DruckAuswahl = DruckAuswahl + 2
        If AufAusdruck03.Checked = True Then DruckAuswahl = DruckAuswahl + 4
        If AufAusdruck04.Checked = True Then DruckAuswahl = DruckAuswahl + 8
        If AufAusdruck05.Checked = True Then DruckAuswahl = DruckAuswahl + 16
        If AufAusdruck06.Checked = True Then DruckAuswahl = DruckAuswahl + 32

    End Sub

    ''' <summary>
    ''' Called before and after each blocking calculation on the UI thread.
    ''' </summary>
    Private Sub StatusZeileSetzen(ByVal st As String)

        ' Pending window messages are processed first, so the form stays responsive and earlier
        ' status text can be drawn between the long calculations.
        System.Windows.Forms.Application.DoEvents()
        StatusZeile.Text = st
        StatusZeile.Show()

    End Sub

    ''' <summary>
    ''' For every slot exactly one of graph and grid is visible, decided only by AlsGrafik; the
    ''' state of AlsZahlen is never read here.
    ''' </summary>
    Private Sub AnzeigeToggeln()

        Zed1.Visible = IIf(AlsGrafik.Checked = True, True, False)
        Zed2.Visible = IIf(AlsGrafik.Checked = True, True, False)
        Zed3.Visible = IIf(AlsGrafik.Checked = True, True, False)
        Zed4.Visible = IIf(AlsGrafik.Checked = True, True, False)
        Zed5.Visible = IIf(AlsGrafik.Checked = True, True, False)
        Zed6.Visible = IIf(AlsGrafik.Checked = True, True, False)

        ' Grids take the opposite visibility of the graphs in the same slot.
        grdAuswertung01.Visible = IIf(AlsGrafik.Checked = True, False, True)
        grdAuswertung02.Visible = IIf(AlsGrafik.Checked = True, False, True)
        grdAuswertung03.Visible = IIf(AlsGrafik.Checked = True, False, True)
        grdAuswertung04.Visible = IIf(AlsGrafik.Checked = True, False, True)
        grdAuswertung05.Visible = IIf(AlsGrafik.Checked = True, False, True)
        grdAuswertung06.Visible = IIf(AlsGrafik.Checked = True, False, True)

    End Sub
#End Region


#Region "AuswertungSetzen"

    ''' <summary>
    ''' Releasing the shared reference lets Create build a new board after this one closes.
    ''' </summary>
    Private Sub Statistik_Board_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        m_Statistik_Board = Nothing
    End Sub

    ''' <summary>
    ''' Sets up the initial state without calculating anything; the evaluations run only when Start
    ''' is clicked.
    ''' </summary>
    Private Sub Statistik_Board_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        StatusZeileSetzen("Klicken Sie bitte auf den Start Button um die gewählten Auswertungen anzuzeigen")
        ' If this changes the value, AlsZahlen_CheckedChanged runs and AnzeigeToggeln sets the
        ' grid and graph visibility.
        AlsZahlen.Checked = True
        ' Fills the six dropdowns before anything reads their SelectedItem.
        drpAuswertungenSetzen()

        ' All six slots start selected for output; a slot whose calculation throws is unchecked
        ' again in its Setzen routine.
        AufAusdruck01.Checked = True
        AufAusdruck02.Checked = True
        AufAusdruck03.Checked = True
        AufAusdruck04.Checked = True
        AufAusdruck05.Checked = True
        AufAusdruck06.Checked = True
    End Sub

    ''' <summary>
    ''' Col2 of the selected item holds the statistic ID and Col1 the title used for the graph; an
    ''' ID of 0 skips the calculation and leaves the previous grid contents in place.
    ''' </summary>
    Private Sub Auswertung_01_Setzen()

        Dim lngStatistikID As Integer

        Try
            ' A missing or null Col2 becomes 0; if nothing is selected, accessing Col2 throws and
            ' the Catch below handles it.
            lngStatistikID = UtilInt.NZ(drpAuswertung01.SelectedItem.Col2, 0)
            StatusZeileSetzen("Auswertung 01 wird berechnet - bitte warten")
            ' The status text announcing the calculation is set even when the ID is 0; in that
            ' case "Berechnung fertig gestellt" is not written.
            If lngStatistikID <> 0 Then GridSetzen(grdAuswertung01, grdAuswertungFooter01, Zed1, lngStatistikID, 1, drpAuswertung01.SelectedItem.Col1)
        Catch ex As Exception
            ' Any failure in this slot removes it from printing and Excel export; Start_Click
            ' still goes on with the next slot.
            AufAusdruck01.Checked = False
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as slot 01, using the slot 02 controls and window ID 2.
    ''' </summary>
    Private Sub Auswertung_02_Setzen()
        Dim lngStatistikID As Integer

        Try

            lngStatistikID = UtilInt.NZ(drpAuswertung02.SelectedItem.Col2, 0)
            StatusZeileSetzen("Auswertung 02 wird berechnet - bitte warten")
            If lngStatistikID <> 0 Then GridSetzen(grdAuswertung02, grdAuswertungFooter02, Zed2, lngStatistikID, 2, drpAuswertung02.SelectedItem.Col1)
        Catch ex As Exception
            AufAusdruck02.Checked = False
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as slot 01, using the slot 03 controls and window ID 3.
    ''' </summary>
    Private Sub Auswertung_03_Setzen()

        Dim lngStatistikID As Integer

        Try

            lngStatistikID = UtilInt.NZ(drpAuswertung03.SelectedItem.Col2, 0)
            StatusZeileSetzen("Auswertung 03 wird berechnet - bitte warten")
            If lngStatistikID <> 0 Then GridSetzen(grdAuswertung03, grdAuswertungFooter03, Zed3, lngStatistikID, 3, drpAuswertung03.SelectedItem.Col1)
        Catch ex As Exception
            AufAusdruck03.Checked = False
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as slot 01, using the slot 04 controls and window ID 4.
    ''' </summary>
    Private Sub Auswertung_04_Setzen()

        Dim lngStatistikID As Integer

        Try

            lngStatistikID = UtilInt.NZ(drpAuswertung04.SelectedItem.Col2, 0)

            StatusZeileSetzen("Auswertung 04 wird berechnet - bitte warten")
            If lngStatistikID <> 0 Then GridSetzen(grdAuswertung04, grdAuswertungFooter04, Zed4, lngStatistikID, 4, drpAuswertung04.SelectedItem.Col1)
        Catch ex As Exception
            AufAusdruck04.Checked = False
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as slot 01, using the slot 05 controls and window ID 5.
    ''' </summary>
    Private Sub Auswertung_05_Setzen()

        Dim lngStatistikID As Integer

        Try

            lngStatistikID = UtilInt.NZ(drpAuswertung05.SelectedItem.Col2, 0)
            StatusZeileSetzen("Auswertung 05 wird berechnet - bitte warten")
            If lngStatistikID <> 0 Then GridSetzen(grdAuswertung05, grdAuswertungFooter05, Zed5, lngStatistikID, 5, drpAuswertung05.SelectedItem.Col1)
        Catch ex As Exception
            AufAusdruck05.Checked = False
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as slot 01, using the slot 06 controls and window ID 6.
    ''' </summary>
    Private Sub Auswertung_06_Setzen()

        Dim lngStatistikID As Integer

        Try

            lngStatistikID = UtilInt.NZ(drpAuswertung06.SelectedItem.Col2, 0)
            StatusZeileSetzen("Auswertung 06 wird berechnet - bitte warten")
            If lngStatistikID <> 0 Then GridSetzen(grdAuswertung06, grdAuswertungFooter06, Zed6, lngStatistikID, 6, drpAuswertung06.SelectedItem.Col1)
        Catch ex As Exception
            AufAusdruck06.Checked = False
        End Try

    End Sub

    ''' <summary>
    ''' The callers here pass only the title, so the axis labels always keep their defaults
    ''' "Vorgang" and "Euro".
    ''' </summary>
    Private Sub GridSetzen(ByVal grd As EvrovanDataGridView, ByVal footer As DataGridViewFooter, ByVal zed As ZedGraph.ZedGraphControl, _
                           ByVal StatistikId As Integer, ByVal AuswertungsFensterID As Integer, _
                           Optional ByVal Graph_Bezeichnung As String = "Statistik", _
                           Optional ByVal Graph_X As String = "Vorgang", Optional ByVal Graph_Y As String = "Euro")


        ' The result is bound first, because the graph and the column formatting below both work
        ' on this grid and its DataSource.
        grd.DataSource = Quatero.Statistik.StatistikFunktionen.AuswertungBerechnen(AuswertungsFensterID, StatistikId, 0, 0)
        ' The graph is built from the same object the grid shows, so grid and graph display one
        ' calculation.
        StatistikFunktionen.CreateGraph(StatistikId, zed, grd.DataSource, Graph_Bezeichnung, Graph_X, Graph_Y, 0, Nothing, False)
        ' Formatting runs after binding, so it applies to the freshly bound grid and its footer.
        StatistikFunktionen.GridSpaltenFormatieren(grd, footer, StatistikId)
        StatusZeileSetzen("Berechnung fertig gestellt")

    End Sub


#End Region

#Region "Buttons"

    ''' <summary>
    ''' Opens the default-value settings under "Dashboard" and reloads the dropdown contents
    ''' afterwards, so changed evaluation lists appear without reopening the board.
    ''' </summary>
    Private Sub Einstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Einstellungen.Click
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Chefknopf, "Dashboard", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
        drpAuswertungenSetzen()
    End Sub

    ''' <summary>
    ''' Each dropdown is refilled through the shared helper; the grids keep their current data until
    ''' the next calculation.
    ''' </summary>
    Private Sub drpAuswertungenSetzen()

        Dim Spalten() As String = New String() {"Bezeichnung", "ID"}

        StatistikFunktionen.StatistikAuswahlDropSetzen(drpAuswertung01)
        StatistikFunktionen.StatistikAuswahlDropSetzen(drpAuswertung02)
        StatistikFunktionen.StatistikAuswahlDropSetzen(drpAuswertung03)
        StatistikFunktionen.StatistikAuswahlDropSetzen(drpAuswertung04)
        StatistikFunktionen.StatistikAuswahlDropSetzen(drpAuswertung05)
        StatistikFunktionen.StatistikAuswahlDropSetzen(drpAuswertung06)

    End Sub

    ''' <summary>
    ''' The six slots are calculated one after another on the UI thread; each routine catches its
    ''' own errors, so one failing slot does not stop the ones after it.
    ''' </summary>
    Private Sub Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start.Click

        Auswertung_01_Setzen()
        Auswertung_02_Setzen()
        Auswertung_03_Setzen()
        Auswertung_04_Setzen()
        Auswertung_05_Setzen()
        Auswertung_06_Setzen()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Shows the grid's current data in a new zoom window without recalculating it; every
    ''' double-click opens another window.
    ''' </summary>
    Private Sub grdZoomFensterÖffnen(ByVal grd As EvrovanDataGridView, ByVal footer As DataGridViewFooter, ByVal StatistikID As Integer, _
                                     Optional ByVal GrafikTitel As String = "Statistik", Optional ByVal DruckAuswahl As Integer = 0)

        Dim StatistikZoom1 As StatistikZoom

        StatistikZoom1 = New StatistikZoom
        ' The window is shown before its grid is filled.
        StatistikZoom1.Show()
        ' DruckAuswahl carries only this slot's bit, so printing from the zoom window covers just
        ' this evaluation.
        StatistikZoom1.GridSetzen(grd.DataSource, StatistikID, GrafikTitel, "Vorgang", "Euro", DruckAuswahl)

    End Sub

    ''' <summary>
    ''' Passes the slot's bit value as the print mask: 1, 2, 4 and 8 for slots 1 to 4, then
    ''' cnstAusDruck5 and cnstAusDruck6.
    ''' </summary>
    Private Sub grdAuswertung01_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAuswertung01.DoubleClick
        Dim lngStatistikID As Integer

        lngStatistikID = UtilInt.NZ(drpAuswertung01.SelectedItem.Col2, 0)
        grdZoomFensterÖffnen(grdAuswertung01, grdAuswertungFooter01, lngStatistikID, drpAuswertung01.SelectedItem.Col1, 1)

    End Sub

    Private Sub grdAuswertung02_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAuswertung02.DoubleClick
        Dim lngStatistikID As Integer

        lngStatistikID = UtilInt.NZ(drpAuswertung02.SelectedItem.Col2, 0)
        grdZoomFensterÖffnen(grdAuswertung02, grdAuswertungFooter02, lngStatistikID, drpAuswertung02.SelectedItem.Col1, 2)

    End Sub

    Private Sub grdAuswertung03_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAuswertung03.DoubleClick
        Dim lngStatistikID As Integer

        lngStatistikID = UtilInt.NZ(drpAuswertung03.SelectedItem.Col2, 0)
        grdZoomFensterÖffnen(grdAuswertung03, grdAuswertungFooter03, lngStatistikID, drpAuswertung03.SelectedItem.Col1, 4)

    End Sub

    Private Sub grdAuswertung04_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAuswertung04.DoubleClick
        Dim lngStatistikID As Integer

        lngStatistikID = UtilInt.NZ(drpAuswertung04.SelectedItem.Col2, 0)
        grdZoomFensterÖffnen(grdAuswertung04, grdAuswertungFooter04, lngStatistikID, drpAuswertung04.SelectedItem.Col1, 8)

    End Sub

    Private Sub grdAuswertung05_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAuswertung05.DoubleClick
        Dim lngStatistikID As Integer

        lngStatistikID = UtilInt.NZ(drpAuswertung05.SelectedItem.Col2, 0)
        grdZoomFensterÖffnen(grdAuswertung05, grdAuswertungFooter05, lngStatistikID, drpAuswertung05.SelectedItem.Col1, cnstAusDruck5)

    End Sub

    Private Sub grdAuswertung06_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAuswertung06.DoubleClick
        Dim lngStatistikID As Integer

        lngStatistikID = UtilInt.NZ(drpAuswertung06.SelectedItem.Col2, 0)
        grdZoomFensterÖffnen(grdAuswertung06, grdAuswertungFooter06, lngStatistikID, drpAuswertung06.SelectedItem.Col1, cnstAusDruck6)

    End Sub

    ''' <summary>
    ''' Both option handlers call the same routine, which reads only AlsGrafik, so the result does
    ''' not depend on which option raised the event.
    ''' </summary>
    Private Sub AlsZahlen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlsZahlen.CheckedChanged

        AnzeigeToggeln()

    End Sub

    Private Sub AlsGrafik_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlsGrafik.CheckedChanged

        AnzeigeToggeln()

    End Sub

    ''' <summary>
    ''' Art selects the output: 1 is a preview with large font, 2 a print with small font, 3 an
    ''' Excel export; any other value does nothing.
    ''' </summary>
    Private Sub ErgebnisAusgeben(ByVal Art As Integer)

        Dim RegistryData As New RegistryStr(RegistrySection.Statistik_Auswertungen)
        ' Starts at 0 as a fresh local, which DruckAuswahlSetzen requires before it adds its bits.
        Dim DruckAuswahl As Integer
        Dim lngFormvorlage As Integer
        Dim blnSchriftGross As Boolean

        DruckAuswahlSetzen(DruckAuswahl)

        ' Form template number stored in the registry, default "1"; a stored value that is not
        ' numeric makes CType throw.
        lngFormvorlage = CType(RegistryData.GetSetting("Chef_Desk_Formvorlage", "1"), Integer)
        blnSchriftGross = True

        Select Case Art
            Case 1
                blnSchriftGross = True
                ' The output is produced in Access by running "Chef_Desk_Liste" with the font
                ' flag, the template and the slot mask, e.g. 37 for slots 1, 3 and 6.
                App.AccessApplication.Run("Chef_Desk_Liste", blnSchriftGross, lngFormvorlage, DruckAuswahl)
            Case 2
                blnSchriftGross = False
                App.AccessApplication.Run("Chef_Desk_Liste", blnSchriftGross, lngFormvorlage, DruckAuswahl)
            Case 3
                Dim ExcelInsert As ExcelCon
                Dim folderDlg As FolderBrowserDialog
                Dim Pfad As String = ""

                ExcelInsert = New ExcelCon
                ' Nothing happens when Excel is not installed or the folder dialog is cancelled.
                If ExcelInsert.IsInstalled = True Then
                    folderDlg = New FolderBrowserDialog
                    If folderDlg.ShowDialog() = DialogResult.OK Then
                        ' Each checked slot gets its own new workbook, holding the data bound to
                        ' that slot's grid.
                        If AufAusdruck01.Checked = True Then
                            ' The name is made from year, month, day, hour, minute and second
                            ' without padding or separators, plus the milliseconds; slots exported
                            ' within the same millisecond would receive the same path.
                            Pfad = folderDlg.SelectedPath & "\ChefDesk_" & Now.Year & Now.Month & Now.Day & "_" & Now.Hour & _
                                   Now.Minute & Now.Second & "_" & CStr(Now.Millisecond) & ".xls"
                            ExcelInsert = New ExcelCon
                            ExcelInsert.NewWorkbook(Pfad)
                            ExcelInsert.Export(grdAuswertung01.DataSource, True)
                            ExcelInsert.Show()
                        End If
                        If AufAusdruck02.Checked = True Then
                            Pfad = folderDlg.SelectedPath & "\ChefDesk_" & Now.Year & Now.Month & Now.Day & "_" & Now.Hour & _
                                   Now.Minute & Now.Second & "_" & CStr(Now.Millisecond) & ".xls"
                            ExcelInsert = New ExcelCon
                            ExcelInsert.NewWorkbook(Pfad)
                            ExcelInsert.Export(grdAuswertung02.DataSource, True)
                            ExcelInsert.Show()
                        End If
                        If AufAusdruck03.Checked = True Then
                            Pfad = folderDlg.SelectedPath & "\ChefDesk_" & Now.Year & Now.Month & Now.Day & "_" & Now.Hour & _
                                   Now.Minute & Now.Second & "_" & CStr(Now.Millisecond) & ".xls"
                            ExcelInsert = New ExcelCon
                            ExcelInsert.NewWorkbook(Pfad)
                            ExcelInsert.Export(grdAuswertung03.DataSource, True)
                            ExcelInsert.Show()
                        End If
                        If AufAusdruck04.Checked = True Then
                            Pfad = folderDlg.SelectedPath & "\ChefDesk_" & Now.Year & Now.Month & Now.Day & "_" & Now.Hour & _
                                   Now.Minute & Now.Second & "_" & CStr(Now.Millisecond) & ".xls"
                            ExcelInsert = New ExcelCon
                            ExcelInsert.NewWorkbook(Pfad)
                            ExcelInsert.Export(grdAuswertung04.DataSource, True)
                            ExcelInsert.Show()
                        End If
                        If AufAusdruck05.Checked = True Then
                            Pfad = folderDlg.SelectedPath & "\ChefDesk_" & Now.Year & Now.Month & Now.Day & "_" & Now.Hour & _
                                   Now.Minute & Now.Second & "_" & CStr(Now.Millisecond) & ".xls"
                            ExcelInsert = New ExcelCon
                            ExcelInsert.NewWorkbook(Pfad)
                            ExcelInsert.Export(grdAuswertung05.DataSource, True)
                            ExcelInsert.Show()
                        End If
                        If AufAusdruck06.Checked = True Then
                            Pfad = folderDlg.SelectedPath & "\ChefDesk_" & Now.Year & Now.Month & Now.Day & "_" & Now.Hour & _
                                   Now.Minute & Now.Second & "_" & CStr(Now.Millisecond) & ".xls"
                            ExcelInsert = New ExcelCon
                            ExcelInsert.NewWorkbook(Pfad)
                            ExcelInsert.Export(grdAuswertung06.DataSource, True)
                            ExcelInsert.Show()
                        End If
                        ' The confirmation appears after any confirmed folder choice, even if no
                        ' slot was checked and no file was written.
                        Quatero.Basis.Forms.EvrovanMsgBox.Show("Die Auswertungen wurden unter " & folderDlg.SelectedPath & " gespeichert.", EvrovanMsgBoxStyle.ButtonOKOnly)
                    End If
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Print uses Art 2, i.e. small font.
    ''' </summary>
    Private Sub Drucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Drucken.Click
        ErgebnisAusgeben(2)
    End Sub

    ''' <summary>
    ''' Preview uses Art 1, i.e. large font.
    ''' </summary>
    Private Sub Vorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vorschau.Click
        ErgebnisAusgeben(1)
    End Sub

    Private Sub Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Excel.Click
        ErgebnisAusgeben(3)
    End Sub

#End Region


#Region "Rechte Maustaste"
    ''' <summary>
    ''' Popup callback that recalculates only the slot stored in AuswertungAkt; a value outside 1 to
    ''' 6 does nothing.
    ''' </summary>
    Private Function AuswertungUpdate(ByVal sender As Object, ByVal e As System.EventArgs) As Boolean

        If AuswertungAkt = 1 Then Auswertung_01_Setzen()
        If AuswertungAkt = 2 Then Auswertung_02_Setzen()
        If AuswertungAkt = 3 Then Auswertung_03_Setzen()
        If AuswertungAkt = 4 Then Auswertung_04_Setzen()
        If AuswertungAkt = 5 Then Auswertung_05_Setzen()
        If AuswertungAkt = 6 Then Auswertung_06_Setzen()

        ' The return value is always False, whatever the recalculation did.
        Return False

    End Function
    ''' <summary>
    ''' Only a right-button press opens the popup; its single entry "aktualisieren" calls
    ''' AuswertungUpdate.
    ''' </summary>
    Private Sub MausRechts_Drp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Optionen As New PopUp(Me)

            Optionen.AddItem("aktualisieren", AddressOf AuswertungUpdate)
            Optionen.Show()

        End If

    End Sub

    ''' <summary>
    ''' The slot number is recorded only when the selected item has a non-empty Col2; with no
    ''' selection, the access throws and the empty Catch ignores the click.
    ''' </summary>
    Private Sub drpAuswertung01_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles drpAuswertung01.MouseDown

        Try

            If UtilString.NZ(drpAuswertung01.SelectedItem.Col2, "") <> "" Then
                AuswertungAkt = 1
                MausRechts_Drp(sender, e)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same as the slot 01 handler, recording slot 2.
    ''' </summary>
    Private Sub drpAuswertung02_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles drpAuswertung02.MouseDown

        Try

            If UtilString.NZ(drpAuswertung02.SelectedItem.Col2, "") <> "" Then
                AuswertungAkt = 2
                MausRechts_Drp(sender, e)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same as the slot 01 handler, recording slot 3.
    ''' </summary>
    Private Sub drpAuswertung03_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles drpAuswertung03.MouseDown

        Try

            If UtilString.NZ(drpAuswertung03.SelectedItem.Col2, "") <> "" Then
                AuswertungAkt = 3
                MausRechts_Drp(sender, e)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the slot 01 handler, recording slot 4.
    ''' </summary>
    Private Sub drpAuswertung04_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles drpAuswertung04.MouseDown

        Try

            If UtilString.NZ(drpAuswertung04.SelectedItem.Col2, "") <> "" Then
                AuswertungAkt = 4
                MausRechts_Drp(sender, e)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the slot 01 handler, recording slot 5.
    ''' </summary>
    Private Sub drpAuswertung05_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles drpAuswertung05.MouseDown

        Try

            If UtilString.NZ(drpAuswertung05.SelectedItem.Col2, "") <> "" Then
                AuswertungAkt = 5
                MausRechts_Drp(sender, e)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the slot 01 handler, recording slot 6.
    ''' </summary>
    Private Sub drpAuswertung06_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles drpAuswertung06.MouseDown

        Try

            If UtilString.NZ(drpAuswertung06.SelectedItem.Col2, "") <> "" Then
                AuswertungAkt = 6
                MausRechts_Drp(sender, e)
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
