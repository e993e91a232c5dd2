' Shows one Leistung tree node as a single editable grid row with a collapsible list of
' qualifications below it, and writes edits back. SetLeistung fills the grid from the node and
' links this control to the control of the previous node, so the arrow keys can move between
' stacked controls. Row validation on the main grid copies cell values into the node, saves them
' and recolours the dependent cells. Row validation on the qualification grid rewrites that
' qualification's record. blnBeimDatenLaden is True while SetLeistung fills the grids, so events
' raised during loading don't save anything.
Option Compare Text

Public Class evrovanRALDERELLeistungAnzeige
    ''' <summary>
    ''' Captured in Load and restored on Enter. Leave replaces them with the normal cell colours, so
    ''' only the focused control shows its selection.
    ''' </summary>
    Private objForeColor, objBackColor As Color
    ''' <summary>
    ''' Neighbour controls, linked in SetLeistung only when the previous tree node is also a
    ''' Leistung node. Used by KeyDown for Up/Down navigation.
    ''' </summary>
    Public Property PrevAnzeige As evrovanRALDERELLeistungAnzeige = Nothing
    Public Property NextAnzeige As evrovanRALDERELLeistungAnzeige = Nothing

    ''' <summary>
    ''' Once True, LoadQualifikationen returns at once, so the database is queried only once per
    ''' control.
    ''' </summary>
    Private blnQualiGeladen As Boolean = False
    Private objLeistungNode As clsRALDERELTreeNodeLeistung

    Private blnBeimDatenLaden As Boolean

    ''' <summary>
    ''' With ShowHeader True, the control becomes a strip of column headers only and returns before
    ''' objLeistungNode is assigned. Otherwise it shows the node's data, which requires that the
    ''' previous Leistung node's control was set up first, since its EditAnzeigeControl is used at
    ''' once.
    ''' </summary>
    Public Sub SetLeistung(ByVal ShowHeader As Boolean, ByVal LeistungNode As clsRALDERELTreeNodeLeistung)
        Dim CBouterZyklus As DataGridViewComboBoxColumn
        Dim CBouterAusführung As DataGridViewComboBoxColumn
        Dim objtmpLeistungNode As clsRALDERELTreeNodeLeistung


        LeistungsDaten.Columns("GrundLohnminuten").Visible = Not LeistungNode.IstGrundwert
        LeistungsDaten.Columns("MultiGrundLohnminuten").Visible = Not LeistungNode.IstGrundwert
        LeistungsDaten.Columns("ErgLohnmin").Visible = Not LeistungNode.IstGrundwert

        ' Loads the saved column widths under this key. It is switched to SaveNone further down,
        ' so only the instance that shows headers writes widths back.
        LeistungsDaten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        LeistungsDaten.EvrovanDGVRegistryKey = "RALDERELLeistungGridBearbeiten"
        LeistungsDaten.LoadOptions()

        ' The header-only layout collapses the label and qualification rows of the panel, leaving
        ' just the header height.
        If ShowHeader Then
            LQualifikationen.AutoSize = False
            LQualifikationen.Height = 0
            HPanel.RowStyles(0).Height = LeistungsDaten.ColumnHeadersHeight
            HPanel.RowStyles(1).Height = 0
            HPanel.RowStyles(2).Height = 0
            LeistungsDaten.Height = LeistungsDaten.ColumnHeadersHeight
            Me.Height = LeistungsDaten.Bottom
            Exit Sub
        End If

        CBouterZyklus = Zyklus
        blnBeimDatenLaden = True

        objLeistungNode = LeistungNode
        ' The node and this control reference each other, and the previous node's control gets
        ' this control as its NextAnzeige.
        objLeistungNode.EditAnzeigeControl = Me
        If Not (objLeistungNode.PrevNode Is Nothing) Then
            objtmpLeistungNode = TryCast(objLeistungNode.PrevNode, clsRALDERELTreeNodeLeistung)
            If Not (objtmpLeistungNode Is Nothing) Then
                Me.PrevAnzeige = objtmpLeistungNode.EditAnzeigeControl
                objtmpLeistungNode.EditAnzeigeControl.NextAnzeige = Me
            End If
        End If


        ' Zyklus offers every cycle, ordered by ID. Ausführung offers each distinct value taken
        ' from base-value (IstGrundwert) rows.
        CBouterZyklus.DataSource = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT * FROM RALDEREL_tabZyklus ORDER BY ZyklusID")
        CBouterZyklus.ValueMember = "ZyklusID"
        CBouterZyklus.DisplayMember = "Bezeichnung"

        CBouterAusführung = Ausführung
        CBouterAusführung.DataSource = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT Ausführung FROM RALDEREL_tabLeistungLohnminuten WHERE IstGrundwert<>0 GROUP BY Ausführung")
        CBouterAusführung.ValueMember = "Ausführung"
        CBouterAusführung.DisplayMember = "Ausführung"

        LeistungsDaten.SetColumnFormat("GrundLohnminuten", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
        LeistungsDaten.Columns("GrundLohnminuten").ValueType = GetType(Double)
        LeistungsDaten.SetColumnFormat("MultiGrundlohnminuten", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
        LeistungsDaten.Columns("MultiGrundlohnminuten").ValueType = GetType(Double)
        LeistungsDaten.Columns("ErgLohnmin").ValueType = GetType(Double)
        LeistungsDaten.SetColumnFormat("ErgLohnmin", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
        LeistungsDaten.SetColumnFormat("Lohnminuten", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
        LeistungsDaten.Columns("Lohnminuten").ValueType = GetType(Double)

        ' The cell order is Nummer, Bezeichnung, Zyklus, Ausführung, base minutes, Lohnminuten,
        ' factor, result. A base-value node is its own base, so it gets 0 and the three
        ' base-related columns are hidden. Other nodes show their GrundwertNode's LohnMinuten.
        If objLeistungNode.IstGrundwert Then
            LeistungsDaten.Rows.Add(
                objLeistungNode.GetNummer,
                objLeistungNode.Bezeichnung,
                objLeistungNode.Zyklus,
                objLeistungNode.Ausführung,
                0,
                objLeistungNode.LohnMinuten,
                objLeistungNode.LohnMinutenFaktor,
                objLeistungNode.LohnminutenErgebnis)
            LeistungsDaten.Columns("GrundLohnminuten").Visible = False
            LeistungsDaten.Columns("MultiGrundLohnminuten").Visible = False
            LeistungsDaten.Columns("ErgLohnmin").Visible = False

        Else
            LeistungsDaten.Rows.Add(
                objLeistungNode.GetNummer,
                objLeistungNode.Bezeichnung,
                objLeistungNode.Zyklus,
                objLeistungNode.Ausführung,
                objLeistungNode.GrundwertNode.LohnMinuten,
                objLeistungNode.LohnMinuten,
                objLeistungNode.LohnMinutenFaktor,
                objLeistungNode.LohnminutenErgebnis)
            LeistungsDaten.Columns("GrundLohnminuten").Visible = True
            LeistungsDaten.Columns("MultiGrundLohnminuten").Visible = True
            LeistungsDaten.Columns("ErgLohnmin").Visible = True
        End If
        LeistungsDaten.ColumnHeadersVisible = ShowHeader
        ' ShowHeader is always False here because the True case returned earlier, so both heights
        ' come out as just the row height. For example, a 22-pixel row gives 22 + 0 × header
        ' height = 22.
        HPanel.RowStyles(0).Height = LeistungsDaten.Rows(0).Height + (IIf(ShowHeader, 1, 0) * LeistungsDaten.ColumnHeadersHeight)
        LeistungsDaten.Height = LeistungsDaten.Rows(0).Height + (IIf(ShowHeader, 1, 0) * LeistungsDaten.ColumnHeadersHeight)

        ' Only the identifying cells and the base value are locked. The result cell is filled
        ' later by SetAbhängigeFelder.
        With LeistungsDaten.Rows(LeistungsDaten.Rows.Count - 1)
            .Cells("Nummer").ReadOnly = True
            .Cells("Bezeichnung").ReadOnly = True
            .Cells("Grundlohnminuten").ReadOnly = True

            .Cells("Ausführung").ReadOnly = False
            .Cells("Zyklus").ReadOnly = False

            .Cells("Lohnminuten").ReadOnly = False
            .Cells("MultiGrundLohnminuten").ReadOnly = False

        End With

        ' Qualifications start collapsed. The control's height follows the panel.
        QualiDGV.Height = 0
        Me.Height = HPanel.Top + HPanel.Height
        LeistungsDaten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        ' Clearing the current cell leaves no cell highlighted after loading.
        LeistungsDaten.CurrentCell = Nothing

        ' Runs while blnBeimDatenLaden is still True. If saved qualifications exist, it may expand
        ' the list.
        LoadQualifikationen()
        blnBeimDatenLaden = False

    End Sub

    ''' <summary>
    ''' The leading "+" or "-" in the label text holds the expanded state. Only that first character
    ''' is swapped, and the rest of the text is kept. The expanded height is the header plus the
    ''' first row's height times the row count: a 25-pixel header and four 22-pixel rows give 113.
    ''' This needs at least one row.
    ''' </summary>
    Private Sub LQualifikationen_Click(sender As Object, e As System.EventArgs) Handles LQualifikationen.Click
        If Strings.Left(LQualifikationen.Text, 1) = "+" Then
            LoadQualifikationen()
            LQualifikationen.Text = "-" & Mid(LQualifikationen.Text, 2, 2000)
            QualiDGV.Height = QualiDGV.ColumnHeadersHeight + (QualiDGV.Rows.Item(0).Height * QualiDGV.Rows.Count)
        Else
            LQualifikationen.Text = "+" & Mid(LQualifikationen.Text, 2, 2000)
            QualiDGV.Height = 0
        End If
        Me.Height = HPanel.Top + HPanel.Height
    End Sub

    ''' <summary>
    ''' The RIGHT JOIN returns every qualification. Because the four Leistung keys sit in the ON
    ''' clause, qualifications not assigned to this Leistung come back with a NULL LeistungID.
    ''' </summary>
    Private Sub LoadQualifikationen()
        Dim Quali As System.Data.DataSet
        Dim ResultRow As DataRow
        Dim HasData As Boolean

        If Not blnQualiGeladen Then

            Quali = Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT RALDEREL_tabLeistungLohnminutenQualifikation.*,RALDEREL_tabQualifikation.Bezeichnung,RALDEREL_tabQualifikation.QualiID AS ID FROM RALDEREL_tabLeistungLohnminutenQualifikation RIGHT JOIN RALDEREL_tabQualifikation ON RALDEREL_tabLeistungLohnminutenQualifikation.QualiID=RALDEREL_tabQualifikation.QualiID AND (KapitelTeilID=" & objLeistungNode.KapitelTeilID & " AND BaugruppeTeilID=" & objLeistungNode.BaugruppeTeilID & " AND BauelementTeilID=" & objLeistungNode.BauelementTeilID & " AND LeistungID=" & objLeistungNode.LeistungID & ")  ORDER BY Bezeichnung")

            QualiDGV.Rows.Clear()

            HasData = False

            For Each ResultRow In Quali.Tables(0).Rows
                ' An unassigned qualification gets unchecked with price 0, absolute 1 and
                ' multiplier 1. An assigned one gets checked with its stored prices.
                If IsDBNull(ResultRow("LeistungID")) Then
                    QualiDGV.Rows.Add(ResultRow("ID"), 0, ResultRow("Bezeichnung"), 0, 1, 1)
                Else
                    HasData = True
                    QualiDGV.Rows.Add(ResultRow("ID"), 1, ResultRow("Bezeichnung"), ResultRow("PreisProLohnminute"), ResultRow("PreisProLohnminuteAbsolut"), ResultRow("PreisProLohnminuteMulti"))
                End If
            Next
            ' Set before the click call below, which calls LoadQualifikationen again. That inner
            ' call then returns immediately instead of reloading.
            blnQualiGeladen = True

            ' Expands the list automatically only when this Leistung has at least one assigned
            ' qualification and the global option is set.
            If HasData And modGlobal.GlobalVar.EditMode_QualiAnzeigen Then
                LQualifikationen_Click(Nothing, Nothing)
            End If

            QualiDGV.ReadOnly = False

        End If


    End Sub

    ''' <summary>
    ''' Replaces the record for one qualification row by deleting it and then inserting it again
    ''' only if "benötigt" is checked. Unchecking a row therefore just removes the record. The
    ''' QualiID is read before EndEdit, and the other cell values after it, so pending edits are
    ''' included. Finally the node reloads its qualifications.
    ''' </summary>
    Private Sub SaveQualifikationen(ByVal Row As Integer)
        If QualiDGV.Rows.Count > 0 Then
            Dim VDMAdata As New clsRALDERELDatenzugriff
            Dim QualiID As Integer
            Dim objRow As DataGridViewRow

            QualiID = QualiDGV.Rows.Item(Row).Cells("QualiID").Value
            QualiDGV.EndEdit()
            Quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM RALDEREL_tabLeistungLohnminutenQualifikation WHERE KapitelTeilID=" & objLeistungNode.KapitelTeilID & " AND BaugruppeTeilID=" & objLeistungNode.BaugruppeTeilID & " AND BauelementTeilID=" & objLeistungNode.BauelementTeilID & " AND LeistungID=" & objLeistungNode.LeistungID & " AND QualiID=" & QualiID)
            objRow = QualiDGV.Rows.Item(Row)
            If CBool(objRow.Cells("benötigt").Value) Then
                VDMAdata.AddLeistungQualifikation(objLeistungNode.KapitelTeilID, objLeistungNode.BaugruppeTeilID, objLeistungNode.BauelementTeilID, objLeistungNode.LeistungID, objRow.Cells("QualiID").Value, objRow.Cells("PreisProLohnminute").Value, objRow.Cells("PreisProLohnMinAbsolut").Value, objRow.Cells("PreisProLohnminuteMulti").Value, False)
            End If
            objRow = Nothing
            objLeistungNode.ReloadQualifikationen()
        End If
    End Sub

    ''' <summary>
    ''' Widths are persisted only by the header-strip instance. The other instances hide their
    ''' headers, and their loading flag blocks saves during setup.
    ''' </summary>
    Private Sub LeistungsDaten_ColumnWidthChanged(sender As Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles LeistungsDaten.ColumnWidthChanged
        If Not (blnBeimDatenLaden) Then

            If LeistungsDaten.ColumnHeadersVisible Then
                LeistungsDaten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
                LeistungsDaten.EvrovanDGVRegistryKey = "RALDERELLeistungGridBearbeiten"
                LeistungsDaten.SaveOptions()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the event column's width onto the column with the same index here. This keeps grids
    ''' with the same column layout aligned.
    ''' </summary>
    Public Sub LeistungsDaten_ColumnWidthAnpassen(sender As Object, e As System.Windows.Forms.DataGridViewColumnEventArgs)
        LeistungsDaten.Columns(e.Column.Index).Width = e.Column.Width
    End Sub

    ''' <summary>
    ''' While loading, this only refreshes the dependent cell colours. Otherwise it copies the
    ''' editable cells into the node, saves with UpdateDatabase and recolours. Any exception is
    ''' caught, so validation is never cancelled.
    ''' </summary>
    Private Sub lvwLeistungen_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles LeistungsDaten.RowValidating
        If Not (blnBeimDatenLaden) Then
            Dim Row As DataGridViewRow = LeistungsDaten.CurrentRow

            If Not (Row.IsNewRow) Then
                Try
                    objLeistungNode.LohnMinuten = Row.Cells("Lohnminuten").Value
                    ' A nonzero Lohnminuten value switches the node to absolute minutes. For
                    ' example, 12.5 gives absolute, while 0 falls back to the factor-based value.
                    objLeistungNode.LohnMinutenAbsolut = Row.Cells("Lohnminuten").Value <> 0
                    objLeistungNode.Ausführung = Row.Cells("Ausführung").Value
                    objLeistungNode.Zyklus = Row.Cells("Zyklus").Value
                    objLeistungNode.LohnMinutenFaktor = Row.Cells("MultiGrundlohnminuten").Value
                    objLeistungNode.UpdateDatabase()
                    SetAbhängigeFelder()

                Catch ex As Exception

                End Try
            End If

            Row = Nothing
        Else
            SetAbhängigeFelder()
        End If
    End Sub

    ''' <summary>
    ''' Works on row 0, the only row. It refreshes the result cell and greys out whichever input is
    ''' not in effect: the base value in absolute mode, or Lohnminuten in factor mode.
    ''' </summary>
    Private Sub SetAbhängigeFelder()
        Dim Row As DataGridViewRow

        Row = LeistungsDaten.Rows(0)
        Row.Cells("ErgLohnmin").Value = objLeistungNode.LohnminutenErgebnis
        If objLeistungNode.IstGrundwert Then
            Row.Cells("Lohnminuten").Style.BackColor = Color.White
            Row.Cells("Grundlohnminuten").Style.BackColor = Color.White
        Else
            If objLeistungNode.LohnMinutenAbsolut Then
                Row.Cells("Grundlohnminuten").Style.BackColor = Color.LightGray
                ' MistyRose marks absolute mode with 0 minutes while the base node still yields a
                ' nonzero result.
                If objLeistungNode.LohnMinuten = 0 AndAlso objLeistungNode.GrundwertNode.LohnminutenErgebnis() <> 0 Then
                    Row.Cells("Lohnminuten").Style.BackColor = Color.MistyRose
                Else
                    Row.Cells("Lohnminuten").Style.BackColor = Color.White
                End If
            Else
                Row.Cells("Lohnminuten").Style.BackColor = Color.LightGray
                Row.Cells("Grundlohnminuten").Style.BackColor = Color.White
            End If
        End If
        Row = Nothing
    End Sub

    ''' <summary>
    ''' Each qualification row is saved when the user leaves it.
    ''' </summary>
    Private Sub QualiDGV_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles QualiDGV.RowValidated
        SaveQualifikationen(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Each grid holds a single row, so Up/Down would otherwise not move. These keys move focus to
    ''' the same column of row 0 in the neighbouring control. This requires a current cell in this
    ''' grid.
    ''' </summary>
    Private Sub LeistungsDaten_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LeistungsDaten.KeyDown
        If e.KeyCode = Keys.Down Then
            If Not (Me.NextAnzeige Is Nothing) Then
                Dim colIndex As Integer = LeistungsDaten.CurrentCell.ColumnIndex
                Me.NextAnzeige.LeistungsDaten.Focus()
                Me.NextAnzeige.LeistungsDaten.CurrentCell = Me.NextAnzeige.LeistungsDaten.Rows.Item(0).Cells(colIndex)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If Not (Me.PrevAnzeige Is Nothing) Then
                Dim colIndex As Integer = LeistungsDaten.CurrentCell.ColumnIndex
                Me.PrevAnzeige.LeistungsDaten.Focus()
                Me.PrevAnzeige.LeistungsDaten.CurrentCell = Me.PrevAnzeige.LeistungsDaten.Rows.Item(0).Cells(colIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides the selection highlight while this grid is not focused.
    ''' </summary>
    Private Sub LeistungsDaten_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LeistungsDaten.Leave
        LeistungsDaten.DefaultCellStyle.SelectionBackColor = LeistungsDaten.DefaultCellStyle.BackColor
        LeistungsDaten.DefaultCellStyle.SelectionForeColor = LeistungsDaten.DefaultCellStyle.ForeColor
    End Sub

    Private Sub LeistungsDaten_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LeistungsDaten.Enter
        LeistungsDaten.DefaultCellStyle.SelectionBackColor = objBackColor
        LeistungsDaten.DefaultCellStyle.SelectionForeColor = objForeColor
    End Sub

    ''' <summary>
    ''' Stores the designer's selection colours for Enter, then hides the selection until the grid
    ''' gets focus.
    ''' </summary>
    Private Sub evrovanRALDERELLeistungAnzeige_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        objForeColor = LeistungsDaten.DefaultCellStyle.SelectionForeColor
        objBackColor = LeistungsDaten.DefaultCellStyle.SelectionBackColor
        LeistungsDaten.DefaultCellStyle.SelectionBackColor = LeistungsDaten.DefaultCellStyle.BackColor
        LeistungsDaten.DefaultCellStyle.SelectionForeColor = LeistungsDaten.DefaultCellStyle.ForeColor
    End Sub
End Class
