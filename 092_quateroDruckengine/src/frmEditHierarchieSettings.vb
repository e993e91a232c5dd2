' Shows a tree of hierarchical settings as an indented, editable grid and writes edited values
' back to each setting. SetNodes must run first. It stores the root and rebuilds the rows by
' walking siblings and children recursively. It also fills a sorted index that the alphabetical
' view later reads. Each row's picture cell holds its setting, so the click, key and validation
' handlers reach the setting through column 0 and either toggle Expanded or save Wert.
' Right-clicking a top-level entry that allows copying opens a menu, and its create, copy and
' delete dialogs are each followed by a full reload of the tree.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Public Class frmEditHierarchieSettings
    ''' <summary>
    ''' Root of the last tree passed to SetNodes, kept so the grouped view can be rebuilt from it.
    ''' </summary>
    Dim objRootNode As clsHierarchieSetting
    ''' <summary>
    ''' Setting from the last right-click in column 1; the copy menu item reads its Key.
    ''' </summary>
    Dim objLastNodeClick As clsHierarchieSetting
    ''' <summary>
    ''' Index of every filled setting by Bezeichnung, made unique with trailing spaces; its key
    ''' order drives the alphabetical view.
    ''' </summary>
    Dim objSortierteSettings As SortedList(Of String, clsHierarchieSetting)
    Public Sub SetNodes(ByVal RootNode As clsHierarchieSetting)
        EditGrid.Rows.Clear()
        SplitContainer.Panel1Collapsed = True
        objRootNode = RootNode
        ' A fresh index on each rebuild keeps entries from an earlier tree out of the alphabetical
        ' view.
        Me.objSortierteSettings = New SortedList(Of String, clsHierarchieSetting)


        RowsFüllen(RootNode, 1)
    End Sub

    ''' <summary>
    ''' Adds one row per node in the sibling chain starting at CurNode. A node's children are added
    ''' right after its own row, so the grid order matches a depth-first walk.
    ''' </summary>
    Private Sub RowsFüllen(ByVal CurNode As clsHierarchieSetting, ByVal AktTiefe As Integer)

        Dim Node As clsHierarchieSetting
        While Not IsNothing(CurNode)


            Dim Index As Integer = EditGrid.Rows.Add

            ' Tiefe is only set here, so the alphabetical view keeps the depths from the last
            ' grouped fill.
            CurNode.Tiefe = AktTiefe
            CurNode.Row = EditGrid.Rows(Index)
            With CurNode.Row
                Dim PictureCell As evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell
                PictureCell = CType(.Cells("Bild"), evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell)
                PictureCell.ImageCollapsed = ImageList1.Images("HZuK2")
                PictureCell.ImageExpanded = ImageList1.Images("HAufK2")
                PictureCell.Image = ImageList1.Images("Blatt2")
                PictureCell.HierarchieSetting = CurNode
                PictureCell.Value = ""
                ' The name is indented five spaces per level below the top, so a node at depth 3
                ' gets 10 spaces.
                .Cells("Bez").Value = StrDup((AktTiefe - 1) * 5, " ") & CurNode.Bezeichnung
                .Cells("Wert").Value = CurNode.Wert
                .Cells("Wert").ReadOnly = CurNode.IsReadOnly
                If CurNode.HasChilds Then

                    ' Group rows are grey in both text columns; leaf rows are grey only when
                    ' read-only.
                    .Cells("Bez").Style.BackColor = ColorTranslator.FromWin32(RGB(240, 240, 240))
                    .Cells("Wert").Style.BackColor = ColorTranslator.FromWin32(RGB(240, 240, 240))

                    For Each Node In CurNode.Nodes
                        RowsFüllen(Node, AktTiefe + 1)

                    Next
                    ' Top-level groups start collapsed and deeper groups start expanded; the flag
                    ' is set after the child rows already exist.
                    If AktTiefe = 1 Then
                        PictureCell.HierarchieSetting.Expanded = False

                    Else
                        PictureCell.HierarchieSetting.Expanded = True
                    End If

                Else
                    If CurNode.IsReadOnly Then
                        .Cells("Wert").Style.BackColor = ColorTranslator.FromWin32(RGB(240, 240, 240))

                    End If

                End If
                ' A repeated name gets trailing spaces until it is unique. If "Kopf" and "Kopf "
                ' are taken, the third "Kopf" is stored as "Kopf  ", so duplicates sort next to
                ' each other.
                If Not objSortierteSettings.TryGetValue(CurNode.Bezeichnung, Nothing) Then
                    objSortierteSettings.Add(CurNode.Bezeichnung, CurNode)
                Else
                    Dim strLeerzeichen As String = " "
                    While objSortierteSettings.TryGetValue(CurNode.Bezeichnung + strLeerzeichen, Nothing)
                        strLeerzeichen = strLeerzeichen & " "
                    End While
                    objSortierteSettings.Add(CurNode.Bezeichnung + strLeerzeichen, CurNode)
                End If
            End With
            ' Moves to the next sibling; the loop ends when NextNode is Nothing.
            CurNode = CurNode.NextNode
        End While
    End Sub

    ''' <summary>
    ''' Rebuilds the grid as a flat list in the key order of the sorted index, with no indentation
    ''' or grey rows, and with different expand and collapse images.
    ''' </summary>
    Private Sub RowsFüllenAlphabetisch()
        EditGrid.Rows.Clear()
        For Each CurNode In objSortierteSettings.Values
            Dim Index As Integer = EditGrid.Rows.Add
            ' Row is repointed to the new grid row, so handlers that reach a setting through its
            ' cell keep working in this view.
            CurNode.Row = EditGrid.Rows(Index)
            With CurNode.Row
                Dim PictureCell As evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell
                PictureCell = CType(.Cells("Bild"), evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell)
                PictureCell.ImageCollapsed = ImageList1.Images("HZu")
                PictureCell.ImageExpanded = ImageList1.Images("HAuf")
                PictureCell.Image = ImageList1.Images("Blatt2")
                PictureCell.HierarchieSetting = CurNode
                .Cells("Bez").Value = CurNode.Bezeichnung
                .Cells("Wert").Value = CurNode.Wert
                .Cells("Wert").ReadOnly = CurNode.IsReadOnly

            End With

        Next
    End Sub
    ''' <summary>
    ''' Returns the deepest level below CurNode, counting CurNode as AktTiefe. For a root with one
    ''' child that has one grandchild, Tiefe(root, 1) gives 3.
    ''' </summary>
    Private Function Tiefe(ByVal CurNode As clsHierarchieSetting, ByVal AktTiefe As Integer) As Integer


        If CurNode.HasChilds Then
            ' Inside the function, tiefe is the function's own implicit return variable; the
            ' recursive call goes through Me.Tiefe.
            tiefe = AktTiefe
            For Each Node In CurNode.Nodes
                tiefe = Math.Max(tiefe, Me.Tiefe(Node, AktTiefe + 1))

            Next
            Return tiefe
        Else
            Return AktTiefe
        End If

    End Function


    Private Sub EditGrid_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles EditGrid.CellMouseClick
        ' Column 0 is the picture column, where a click toggles a group open or closed; leaves are
        ' ignored.
        If e.ColumnIndex = 0 Then
            Dim PictureCell As evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell

            PictureCell = TryCast(EditGrid.Rows(e.RowIndex).Cells(0), evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell)
            If Not IsNothing(PictureCell) Then
                If PictureCell.HierarchieSetting.HasChilds Then
                    PictureCell.HierarchieSetting.Expanded = Not PictureCell.HierarchieSetting.Expanded
                End If

            End If
        ElseIf e.ColumnIndex = 1 Then
            Dim PictureCell As evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell
            PictureCell = TryCast(EditGrid.Rows(e.RowIndex).Cells(0), evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell)
            ' A right-click opens the edit menu only on a depth-1 setting that allows copying. The
            ' setting is remembered first so the copy action knows its source.
            If PictureCell.HierarchieSetting.AllowCopy AndAlso e.Button = Windows.Forms.MouseButtons.Right AndAlso Not IsNothing(PictureCell) AndAlso PictureCell.HierarchieSetting.Tiefe = 1 Then
                objLastNodeClick = PictureCell.HierarchieSetting
                BearbeitenMenü.Show(Cursor.Position.X, Cursor.Position.Y)


            ElseIf Not IsNothing(PictureCell) AndAlso PictureCell.HierarchieSetting.HasChilds Then
                PictureCell.HierarchieSetting.Expanded = Not PictureCell.HierarchieSetting.Expanded
            End If
        End If

    End Sub

    Private Sub EditGrid_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles EditGrid.CellMouseDoubleClick
        ' A double-click on the picture or name column toggles groups as well.
        If e.ColumnIndex <= 1 Then
            Dim PictureCell As evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell

            PictureCell = TryCast(EditGrid.Rows(e.RowIndex).Cells(0), evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell)
            If Not IsNothing(PictureCell) AndAlso PictureCell.HierarchieSetting.HasChilds Then
                PictureCell.HierarchieSetting.Expanded = Not PictureCell.HierarchieSetting.Expanded
            End If
        End If
    End Sub

    Private Sub EditGrid_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles EditGrid.CellValidated
        ' Column 2 holds Wert. The cell value is copied into the setting and saved on every
        ' validation of that cell, even when it is unchanged.
        If e.ColumnIndex = 2 Then
            Dim PictureCell As evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell
            PictureCell = TryCast(EditGrid.Rows(e.RowIndex).Cells(0), evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell)
            PictureCell.HierarchieSetting.Wert = EditGrid.Rows(e.RowIndex).Cells(2).Value
            PictureCell.HierarchieSetting.Save()
        End If

    End Sub

    ''' <summary>
    ''' Shows the description of the row being entered in the info box.
    ''' </summary>
    Private Sub EditGrid_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles EditGrid.RowEnter
        Dim PictureCell As evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell
        PictureCell = CType(EditGrid.Rows(e.RowIndex).Cells(0), evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell)
        If Not IsNothing(PictureCell) AndAlso Not IsNothing(PictureCell.HierarchieSetting) Then
            InfoText.Text = PictureCell.HierarchieSetting.Beschreibung
        End If

    End Sub


    Private Sub EditGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles EditGrid.KeyDown
        If EditGrid.CurrentCell.ColumnIndex = 1 Then
            Dim PictureCell As evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell = TryCast(EditGrid.Rows(EditGrid.CurrentCell.RowIndex).Cells(0), evrovanDataGridViewPictureColumn.evrovanDataGridViewPictureCell)
            If PictureCell.HierarchieSetting.HasChilds Then
                ' On a group's name cell, Enter toggles it, Left only collapses an expanded group,
                ' and Right only expands a collapsed one.
                If e.KeyCode = Keys.Enter OrElse (e.KeyCode = Keys.Left AndAlso PictureCell.HierarchieSetting.Expanded) OrElse (e.KeyCode = Keys.Right AndAlso PictureCell.HierarchieSetting.Expanded = False) Then
                    PictureCell.HierarchieSetting.Expanded = Not PictureCell.HierarchieSetting.Expanded
                    ' The key is marked handled after a collapse or a Right expand. An Enter that
                    ' expands is not handled, so the grid still processes it.
                    e.Handled = Not PictureCell.HierarchieSetting.Expanded Or e.KeyCode = Keys.Right
                End If
            End If
        Else
            If e.KeyCode = Keys.Enter Then
                ' In the other columns, Enter is passed on and Shift+Enter is queued as well.
                SendKeys.Send("+{ENTER}")
                e.SuppressKeyPress = False
                e.Handled = False
            End If
        End If
    End Sub

    Private Sub cmdSortierteAnzeige_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSortierteAnzeige.Click
        RowsFüllenAlphabetisch()
    End Sub

    Private Sub cmdGruppierteAnzeige_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGruppierteAnzeige.Click
        ' Rebuilding from the stored root also clears the grid and index and resets each group's
        ' expanded state.
        SetNodes(objRootNode)
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AnlegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnlegenToolStripMenuItem.Click

        Dim FormTextBez As frmEingabeDruckStandardTextBez = New frmEingabeDruckStandardTextBez
        FormTextBez.SetAnlegenModus()
        FormTextBez.ShowDialog()
        ' The tree is reloaded and redisplayed after the dialog closes, whatever the dialog
        ' returned; this replaces the stored root.
        SetNodes(evrovanDruckStandardTexte.GetDruckVorgabeTexte(False))


    End Sub

    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        Dim FormTextBez As frmEingabeDruckStandardTextBez = New frmEingabeDruckStandardTextBez
        FormTextBez.SetKopierenModus()
        ' Pre-fills the dialog's source field with the key of the right-clicked setting.
        FormTextBez.strQuellLKZ.Text = objLastNodeClick.Key
        FormTextBez.ShowDialog()
        SetNodes(evrovanDruckStandardTexte.GetDruckVorgabeTexte(False))

    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Dim FormTextBez As frmEingabeDruckStandardTextBez = New frmEingabeDruckStandardTextBez
        FormTextBez.SetLöschmodus()
        FormTextBez.ShowDialog()
        SetNodes(evrovanDruckStandardTexte.GetDruckVorgabeTexte(False))
    End Sub
End Class
