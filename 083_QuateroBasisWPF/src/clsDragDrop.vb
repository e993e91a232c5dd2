' Lets a WPF DataGrid or ListBox reorder, move or copy its position items by drag and drop, and
' saves virtual files dragged in from a mail client to disk. Setting PosAnzeige attaches the grid
' or list-box handlers. A mouse move past the system drag distance packs the flagged items into a
' private-format Collection and starts DoDragDrop. DragEnter and DragOver then show insert-before
' or insert-after markers on the row under the pointer, remembered in objLastDragPos. Drop
' resolves the target position and hands the Collection to its parent collection to copy or move.
' Option Compare Text makes every string comparison here case-insensitive, including the Tag
' checks and the number comparisons.
Option Compare Text
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Shapes
Imports System.Windows.Media
Imports System.Windows.Input
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo
Imports System.Linq


''' <summary>
''' Diese Klasse kann verwendet werden, um Draggen &amp; Dropable Positionen in DataGrid oder ListBox zu verschieben
''' </summary>
''' <remarks></remarks>
Public Class clsDragDrop

    ''' <summary>
    ''' Bei True, wird kein Projektauftrag verschoben, sondern kopiert.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ForceCopy As Boolean

    ''' <summary>
    ''' Gibt an, ob per Drag and drop zwischen verschiedenen Vorgängen Positionen verschoben/kopiert werden können
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AllowSelect As Boolean
    ''' <summary>
    ''' At most one of these two fields is non-Nothing at a time. The PosAnzeige setter clears the
    ''' other one whenever it attaches a control.
    ''' </summary>
    Private objPosAnzeigeGrid As DataGrid                       'Controle, wo sich die Draggable-Elemente befinden
    Private objPosAnzeigeListBox As ListBox

    ''' <summary>
    ''' Passes Nothing as the temp file, so the caller gets no access to any clsTempFile created
    ''' when ZielPfad is empty.
    ''' </summary>
    Public Shared Function HandleOutlookDrops(ZielPfad As String, e As DragEventArgs) As String()
        Return HandleOutlookDrops(ZielPfad, e, Nothing)
    End Function

    ''' <summary>
    ''' Behandelt Outlook-Dragable Objects, die gedroped werden. So können über Draggen Dateien in Zielverzeichnis abgelegt werden
    ''' </summary>
    ''' <param name="ZielPfad"></param>
    ''' <param name="e">Dragable event aus Outlook</param>
    ''' <param name="objTempFile">objTempFile Instanz, falls entpackte Dateien als Ergebnis verwendet werden sollen</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function HandleOutlookDrops(ZielPfad As String, e As DragEventArgs, ByRef objTempFile As clsTempFile) As String()

        ' Any exception, including the one thrown when the virtual-file format is missing, ends in
        ' a message box and a Nothing result. Callers must therefore treat Nothing as failure.
        Try
            ' FileGroupDescriptor and FileContents are the shell formats for virtual files. The
            ' names array and the stream array are read separately and matched by index.
            If e.Data.GetDataPresent("FileGroupDescriptor") Then

                'Open outlook data object
                Dim OutlookData As New WPFC.OutlookDataObject(e.Data)

                'Get File names
                Dim FileNames = CType(OutlookData.GetData("FileGroupDescriptor"), String())

                'Get File Content
                Dim Filestream = CType(OutlookData.GetData("FileContents"), System.IO.MemoryStream())

                Dim i As Integer

                'Für alle Dateinamen iterieren und speichern
                For i = 0 To FileNames.Length - 1

                    'Zielpfad ermitteln
                    If ZielPfad = "" Then

                        'Tempdir verwenden, wenn ZielPfad nicht angegeben ist
                        objTempFile = New clsTempFile(FileNames(i))
                        ' With an empty or Nothing ZielPfad (Nothing = "" is True in VB), each
                        ' file gets its own clsTempFile. Because objTempFile is ByRef, the caller
                        ' ends up holding the last one created.
                        FileNames(i) = objTempFile.TempDir & objTempFile.FilenameOnly
                    Else
                        ' Only the file-name part of the dropped name is kept, so any path inside
                        ' the descriptor is discarded.
                        FileNames(i) = UtilString.BackslashAnhängen(ZielPfad) & System.IO.Path.GetFileName(FileNames(i))
                    End If

                    ' The stream at the same index as the name holds that file's content.
                    Dim objstream As System.IO.MemoryStream = Filestream(i)

                    ' The overwrite question is asked only when no temp file is in use. With a
                    ' temp file present, an existing file is overwritten without asking.
                    If objTempFile Is Nothing AndAlso System.IO.File.Exists(FileNames(i)) Then
                        Dim objFi As New System.IO.FileInfo(FileNames(i))
                        'Nachfragen, ob ersetzen, abbrechen, unter anderem Namen speichern
                        Dim objSaveFileDialog As New System.Windows.Forms.SaveFileDialog()
                        ' The WinForms dialog starts in the conflicting file's folder with its
                        ' name filled in. With OverwritePrompt it asks again if the user keeps the
                        ' same name.
                        objSaveFileDialog.Title = "Datei existiert bereits"
                        objSaveFileDialog.CheckFileExists = False
                        objSaveFileDialog.OverwritePrompt = True
                        objSaveFileDialog.InitialDirectory = UtilDienst.GetPathName(FileNames(i))
                        objSaveFileDialog.FileName = objFi.Name
                        objSaveFileDialog.DefaultExt = objFi.Extension

                        'Zeige Speichern unter Dialog; Nur wenn ok wird die Datei gespeichert.
                        If objSaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            ' The user may have picked a different folder or name, so the returned
                            ' array reports the name actually written.
                            FileNames(i) = objSaveFileDialog.FileName
                            Dim objFileStream As System.IO.FileStream = System.IO.File.Create(FileNames(i))
                            objstream.WriteTo(objFileStream)
                            objFileStream.Close()
                        Else
                            ' A cancelled file stays in the result as an empty string, so the
                            ' array keeps one entry per dropped file.
                            FileNames(i) = ""
                        End If
                    Else

                        'Build the File Path
                        Dim objFileStream As System.IO.FileStream = System.IO.File.Create(FileNames(i))
                        'Create the file.
                        objstream.WriteTo(objFileStream)
                        ' Closing flushes the written bytes before the temp-file checks below look
                        ' at the file.
                        objFileStream.Close()

                        ' For a zip file the temp file's own list of file names is returned at
                        ' once, and any later dropped files in this loop are not written.
                        If objTempFile IsNot Nothing Then
                            objTempFile.CheckDateiVorhanden()
                            If objTempFile.IsZipFile Then
                                Return objTempFile.Filenames
                            End If
                        End If
                    End If

                Next
                ' The entries are full paths of the written files, or "" for files the user
                ' declined.
                Return FileNames
            Else
                ' Reaching this branch means the virtual-file format was absent. The Catch below
                ' turns it into a message box.
                Throw New Exception("Es ist ein Fehler aufgetreten")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Fehler beim Outlook Drag & Drop")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reading returns the grid if one is attached, otherwise the list box, or Nothing. Writing
    ''' swaps the attached control and its event handlers.
    ''' </summary>
    Public Property PosAnzeige As Object
        Get
            If objPosAnzeigeGrid IsNot Nothing Then
                Return Me.objPosAnzeigeGrid
            Else
                Return Me.objPosAnzeigeListBox
            End If
        End Get
        Set(value As Object)
            ' Assigning Nothing clears both fields. A value that is neither DataGrid nor ListBox
            ' changes nothing.
            If value IsNot Nothing Then

                If TypeOf value Is DataGrid Then
                    ' Handlers are removed from the previously attached control before new ones
                    ' are added. Reassigning the same control therefore does not attach its
                    ' handlers twice.
                    If Me.objPosAnzeigeListBox IsNot Nothing Then
                        RemoveHandler objPosAnzeigeListBox.DragLeave, AddressOf PosAnzeige_DragLeave_ListBox
                        RemoveHandler objPosAnzeigeListBox.MouseMove, AddressOf PosAnzeige_MouseMove_ListBox
                        RemoveHandler objPosAnzeigeListBox.DragEnter, AddressOf PosAnzeige_DragEnter_ListBox
                        RemoveHandler objPosAnzeigeListBox.Drop, AddressOf PosAnzeige_Drop_ListBox
                        RemoveHandler objPosAnzeigeListBox.DragOver, AddressOf PosAnzeige_DragOver_ListBox
                        RemoveHandler objPosAnzeigeListBox.SelectionChanged, AddressOf PosAnzeige_SelectionChanged_ListBox
                    ElseIf Me.objPosAnzeigeGrid IsNot Nothing Then
                        RemoveHandler Me.objPosAnzeigeGrid.MouseMove, AddressOf PosAnzeige_MouseMove_Grid
                        RemoveHandler Me.objPosAnzeigeGrid.DragEnter, AddressOf PosAnzeige_DragEnter_Grid
                        RemoveHandler Me.objPosAnzeigeGrid.Drop, AddressOf PosAnzeige_Drop_Grid
                        RemoveHandler Me.objPosAnzeigeGrid.DragOver, AddressOf PosAnzeige_DragOver_Grid
                    End If

                    ' The grid gets four handlers. Unlike the list box, it has no DragLeave or
                    ' SelectionChanged handling.
                    Me.objPosAnzeigeListBox = Nothing
                    Me.objPosAnzeigeGrid = CType(value, DataGrid)
                    AddHandler Me.objPosAnzeigeGrid.MouseMove, AddressOf PosAnzeige_MouseMove_Grid
                    AddHandler Me.objPosAnzeigeGrid.DragEnter, AddressOf PosAnzeige_DragEnter_Grid
                    AddHandler Me.objPosAnzeigeGrid.Drop, AddressOf PosAnzeige_Drop_Grid
                    AddHandler Me.objPosAnzeigeGrid.DragOver, AddressOf PosAnzeige_DragOver_Grid
                ElseIf TypeOf value Is ListBox Then
                    ' This removal mirrors the grid branch: old handlers come off whichever
                    ' control was attached before.
                    If Me.objPosAnzeigeGrid IsNot Nothing Then
                        RemoveHandler Me.objPosAnzeigeGrid.MouseMove, AddressOf PosAnzeige_MouseMove_Grid
                        RemoveHandler Me.objPosAnzeigeGrid.DragEnter, AddressOf PosAnzeige_DragEnter_Grid
                        RemoveHandler Me.objPosAnzeigeGrid.Drop, AddressOf PosAnzeige_Drop_Grid
                        RemoveHandler Me.objPosAnzeigeGrid.DragOver, AddressOf PosAnzeige_DragOver_Grid
                    ElseIf Me.objPosAnzeigeListBox IsNot Nothing Then
                        RemoveHandler objPosAnzeigeListBox.DragLeave, AddressOf PosAnzeige_DragLeave_ListBox
                        RemoveHandler objPosAnzeigeListBox.MouseMove, AddressOf PosAnzeige_MouseMove_ListBox
                        RemoveHandler objPosAnzeigeListBox.DragEnter, AddressOf PosAnzeige_DragEnter_ListBox
                        RemoveHandler objPosAnzeigeListBox.Drop, AddressOf PosAnzeige_Drop_ListBox
                        RemoveHandler objPosAnzeigeListBox.DragOver, AddressOf PosAnzeige_DragOver_ListBox
                        RemoveHandler objPosAnzeigeListBox.SelectionChanged, AddressOf PosAnzeige_SelectionChanged_ListBox
                    End If


                    ' The list box gets six handlers, including SelectionChanged, which keeps the
                    ' items' Selected1 flags in step with the list selection.
                    Me.objPosAnzeigeGrid = Nothing
                    Me.objPosAnzeigeListBox = CType(value, ListBox)
                    AddHandler objPosAnzeigeListBox.DragLeave, AddressOf PosAnzeige_DragLeave_ListBox
                    AddHandler objPosAnzeigeListBox.MouseMove, AddressOf PosAnzeige_MouseMove_ListBox
                    AddHandler objPosAnzeigeListBox.DragEnter, AddressOf PosAnzeige_DragEnter_ListBox
                    AddHandler objPosAnzeigeListBox.Drop, AddressOf PosAnzeige_Drop_ListBox
                    AddHandler objPosAnzeigeListBox.DragOver, AddressOf PosAnzeige_DragOver_ListBox
                    AddHandler objPosAnzeigeListBox.SelectionChanged, AddressOf PosAnzeige_SelectionChanged_ListBox
                End If
            Else
                ' Only the references are dropped here; no handlers are removed in this branch.
                Me.objPosAnzeigeGrid = Nothing
                Me.objPosAnzeigeListBox = Nothing
            End If

        End Set
    End Property


    ''' <summary>
    ''' When True, GetUIElement treats a hovered TextBlock's Tag as a drop choice that can cancel
    ''' the target or switch ForceCopy.
    ''' </summary>
    Public Property UseDropElements As Boolean


    Private Sub CheckDropDest(curElem As DataGridRow, MousePos As Point)

    End Sub


    ''' <summary>
    ''' Overridable filter applied to each flagged item while the drag payload is built. Returning
    ''' False leaves that item out of the drag.
    ''' </summary>
    Public Overridable Function ValidForDrag(P As clsBasePosition) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Starts a drag from a grid row. Selected1 flags, not the grid's own selection order, decide
    ''' which items travel, and they are collected in grid item order.
    ''' </summary>
    Friend Overridable Sub PosAnzeige_MouseMove_Grid(sender As Object, e As System.Windows.Input.MouseEventArgs)

        ' While the button is up, each move records startPoint. The drag only begins once the
        ' pressed mouse has moved past the system minimum distance from that point.
        If e.LeftButton = MouseButtonState.Pressed Then
            Dim position = e.GetPosition(Nothing)
            Dim diff = startPoint - position

            ' Example: with a minimum horizontal distance of 4, moving 3 pixels right does
            ' nothing, while moving 5 pixels starts the drag.
            If Math.Abs(diff.X) > System.Windows.SystemParameters.MinimumHorizontalDragDistance OrElse _
               Math.Abs(diff.Y) > System.Windows.SystemParameters.MinimumVerticalDragDistance Then
                Dim objListBox = TryCast(sender, DataGrid)
                ' The drag source must be the row under the pointer. A press outside any row finds
                ' no ancestor, and no drag starts.
                Dim objLbI = VisualTools.FindAncestor(Of DataGridRow)(DirectCast(e.OriginalSource, DependencyObject))


                'Selektierte Daten sammeln
                Dim objSelectedElements As New Collection
                ' The grid's SelectedItems count only gates the drag. The Selected1 flag picks the
                ' items, so a selected row whose flag is False is not dragged.
                If objLbI IsNot Nothing AndAlso objListBox.SelectedItems.Count > 0 Then
                    ' Every item must be a clsBasePosition, or this cast throws.
                    For Each P As clsBasePosition In objListBox.Items
                        If P.Selected1 AndAlso ValidForDrag(P) Then
                            objSelectedElements.Add(P)
                        End If
                    Next
                    ' "evrovanPJPos" is the private format the drop handlers check for.
                    Dim objDP As New DataObject("evrovanPJPos", objSelectedElements)
                    ' DoDragDrop blocks until the drop completes or is cancelled. The drop
                    ' handlers read the Collection back through the same format name.
                    DragDrop.DoDragDrop(objLbI, objDP, DragDropEffects.Copy)
                End If
            End If
        Else
            ' Recording happens on every move with the button up, so startPoint is the last
            ' position before the press.
            startPoint = e.GetPosition(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Accepts the private position format and file drops. Any other data is refused with effect
    ''' None before markers are touched.
    ''' </summary>
    Friend Overridable Sub PosAnzeige_DragEnter_Grid(sender As Object, e As System.Windows.DragEventArgs)
        If Not e.Data.GetDataPresent("evrovanPJPos") AndAlso Not e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effects = DragDropEffects.None
            Return
        End If

        ' Coordinates are relative to the attached control, because GetUIElement hit-tests within
        ' it.
        Dim relativeToGrid = e.GetPosition(PosAnzeige)
        Dim curElem As DataGridRow
        Dim curpos As IDragablePosition = Nothing
        Debug.Print("DragEnter")
        ' GetUIElement may switch ForceCopy or return Nothing as a side effect when
        ' UseDropElements is set.
        curElem = CType(GetUIElement(CType(sender, ItemsControl), relativeToGrid), DataGridRow)
        ' Rows whose item does not implement IDragablePosition get no marker, and any previous
        ' marker is cleared.
        If curElem IsNot Nothing AndAlso TypeOf objPosAnzeigeGrid.ItemContainerGenerator.ItemFromContainer(curElem) Is IDragablePosition Then
            curpos = CType(objPosAnzeigeGrid.ItemContainerGenerator.ItemFromContainer(curElem), IDragablePosition)
            ' Markers appear only if the target's parent collection allows inserting. Otherwise
            ' only the old marker is cleared.
            If curpos.ParentPositionCollection.AllowPosInsert Then
                ' Clears the marker on the previously hovered position so at most one row shows an
                ' insert marker.
                If objLastDragPos IsNot Nothing AndAlso Not curpos.Equals(objLastDragPos) Then
                    objLastDragPos.InsertBeforeVisibility = Visibility.Collapsed
                    objLastDragPos.InsertAfterVisibility = Visibility.Collapsed
                End If
                ' The upper half of the row shows the insert-before marker, and the lower half
                ' shows insert-after.
                If IsPositionAboveElement(curElem, e.GetPosition(curElem)) Then
                    curpos.InsertAfterVisibility = Visibility.Collapsed
                    curpos.InsertBeforeVisibility = Visibility.Visible
                Else
                    curpos.InsertAfterVisibility = Visibility.Visible
                    curpos.InsertBeforeVisibility = Visibility.Collapsed
                End If
                ' Remembered so the next DragEnter, DragOver or Drop can collapse this marker.
                objLastDragPos = curpos
            Else
                ' The row is not insertable, so only the previous marker is removed and
                ' objLastDragPos stays unchanged.
                If Me.objLastDragPos IsNot Nothing Then
                    objLastDragPos.InsertBeforeVisibility = Visibility.Collapsed
                    objLastDragPos.InsertAfterVisibility = Visibility.Collapsed
                End If
            End If
        Else
            If Me.objLastDragPos IsNot Nothing Then
                objLastDragPos.InsertBeforeVisibility = Visibility.Collapsed
                objLastDragPos.InsertAfterVisibility = Visibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns a drop onto a row into a file drop, copy or move on the target's parent collection. A
    ''' drop outside any row can still pass a file to the control's DataContext.
    ''' </summary>
    Friend Overridable Sub PosAnzeige_Drop_Grid(sender As Object, e As System.Windows.DragEventArgs)
        Dim curPosition As Point = e.GetPosition(PosAnzeige)
        Dim curListBoxItem As System.Windows.Controls.DataGridRow
        ' Default target number, kept when no row is hit or when the hit row has no following
        ' position.
        Dim TargetlfdNummer As String = "999999"

        If e.Data.GetDataPresent("evrovanPJPos") OrElse e.Data.GetDataPresent(DataFormats.FileDrop) Then
            curPosition = e.GetPosition(PosAnzeige)
            ' A drop that hits no row goes to the Else branch below.
            curListBoxItem = CType(GetUIElement(CType(sender, ItemsControl), curPosition), DataGridRow)

            If curListBoxItem IsNot Nothing Then
                ' Rows whose item does not implement IDropablePosition ignore the drop, apart from
                ' clearing the marker.
                Dim objItemTemp = objPosAnzeigeGrid.ItemContainerGenerator.ItemFromContainer(curListBoxItem)
                Dim objItem = TryCast(objItemTemp, IDropablePosition)

                If objItem IsNot Nothing Then
                    TargetlfdNummer = objItem.LfdNummer

                    'Einfügen nach oberer Position?
                    If Not IsPositionAboveElement(curListBoxItem, e.GetPosition(curListBoxItem)) Then
                        ' Dropping on the lower half means inserting before the next position.
                        ' Example: a drop below row 5, whose next position is 6, uses target 6.
                        If objItem.NextPosition IsNot Nothing Then
                            TargetlfdNummer = objItem.NextPosition.LfdNummer
                            objItem = objItem.NextPosition
                        Else
                            ' No following position exists, so the target becomes the default
                            ' number and no item is kept.
                            TargetlfdNummer = "999999"
                            objItem = Nothing
                        End If
                    End If

                    'die entsprechenden Positionen löschen und einfügen
                    If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                        ' Only the first of the dropped file paths is passed on.
                        objItem.ParentPositionCollection.DropFile(e.Data.GetData(DataFormats.FileDrop)(0))
                    ElseIf e.Data.GetDataPresent("evrovanPJPos") Then
                        ' VB's Collection is 1-based, so objCol(1) below is the first dragged
                        ' position.
                        Dim objCol = TryCast(e.Data.GetData("evrovanPJPos"), Collection)

                        ' The drop is skipped when the first dragged position already sits at the
                        ' target or directly before it, since the order would not change. Example:
                        ' dragging 4 onto target 5 does nothing, provided FormatLfdNummer formats
                        ' 5-1 the same way as the stored number. TargetlfdNummer must convert to
                        ' an integer, or CInt throws.
                        If objCol IsNot Nothing AndAlso objCol.Count > 0 AndAlso TargetlfdNummer <> objCol(1).lfdnummer AndAlso evrovanProjektauftrag.FormatLfdNummer(CInt(TargetlfdNummer) - 1) <> objCol(1).lfdnummer Then
                            ' Positions from another collection are always copied, and ForceCopy
                            ' turns a move within the same collection into a copy as well.
                            If objItem.ParentPositionCollection.PositionenAusAnderemVorgangVorhanden(objCol) OrElse Me.ForceCopy Then
                                objItem.ParentPositionCollection.CopyPositionen(objCol, objItem)
                            Else
                                objItem.ParentPositionCollection.MovePositionen(objCol, objItem)
                            End If

                            ' Handled is set only when a copy or move happened.
                            e.Handled = True
                        End If
                    End If
                End If


            Else
                'Je nach Datacontext: Dropfile aufrufen (Wenn es auch in anderen Controlern verwendet werden soll, muss interface IEvrovanDropFile erstellt und entsprechend ausgewertet werden
                Dim objDC As IDropFile = TryCast(PosAnzeige.DataContext, IDropFile)
                ' Outside any row, only file drops are handled, and only if the control's
                ' DataContext implements IDropFile and says it can process the file.
                If objDC IsNot Nothing AndAlso e.Data.GetDataPresent(DataFormats.FileDrop) Then
                    If objDC.CanComputeFile(e.Data.GetData(DataFormats.FileDrop)(0)) Then objDC.DropFile(e.Data.GetData(DataFormats.FileDrop)(0), Nothing)
                End If
            End If
            ' The insert marker is cleared after any accepted drop, whether or not anything was
            ' inserted.
            If Me.objLastDragPos IsNot Nothing Then
                objLastDragPos.InsertAfterVisibility = Visibility.Collapsed
                objLastDragPos.InsertBeforeVisibility = Visibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repaints markers while the pointer moves over the grid. The work happens only when the
    ''' pointer reaches a different position than the one remembered.
    ''' </summary>
    Private Sub PosAnzeige_DragOver_Grid(sender As Object, e As System.Windows.DragEventArgs)
        Dim currentPosition As Point = e.GetPosition(PosAnzeige)

        Debug.Print("DragOver")
        ' Über welchem Element befinden wir uns? Nur Elemente prüfen, die auch sortiert werden können!!!
        Dim currentListBoxItem = CType(GetUIElement(CType(sender, ItemsControl), currentPosition), DataGridRow)
        CheckDropDest(currentListBoxItem, currentPosition)

        If currentListBoxItem IsNot Nothing Then
            'Irgendein neues Element, das durchgestrichen dargestellt wird
            Dim dragablePosition As IDragablePosition
            ' TryCast yields Nothing for a file-only drag.
            Dim objCol = TryCast(e.Data.GetData("evrovanPJPos"), Collection)

            dragablePosition = TryCast(objPosAnzeigeGrid.ItemContainerGenerator.ItemFromContainer(currentListBoxItem), IDragablePosition)
            ' Moving within the same row skips all updates, so markers do not flicker on every
            ' DragOver event.
            If dragablePosition IsNot Nothing AndAlso Not dragablePosition.Equals(objLastDragPos) Then

                'Ausgraumodus aus alter Position rausnehmen
                If Me.objLastDragPos IsNot Nothing AndAlso Not dragablePosition.Equals(objLastDragPos) Then
                    objLastDragPos.InsertBeforeVisibility = Visibility.Collapsed
                    objLastDragPos.InsertAfterVisibility = Visibility.Collapsed
                End If
                ' The move marker is collapsed for positions from another collection, which would
                ' be copied. It becomes visible only when the first dragged position's parent
                ' collection allows deleting.
                If dragablePosition.ParentPositionCollection.PositionenAusAnderemVorgangVorhanden(objCol) Then
                    dragablePosition.DragDropMoveVisibility = Visibility.Collapsed
                Else
                    If objCol.Count > 0 Then
                        Dim objPos = CType(objCol(1), clsBasePosition)
                        If objPos.ParentPositionCollection IsNot Nothing AndAlso objPos.ParentPositionCollection.AllowPosDelete Then
                            dragablePosition.DragDropMoveVisibility = Visibility.Visible
                        End If
                    End If
                End If
                ' Uses the same half-height rule as DragEnter, so DragOver keeps the before/after
                ' choice current as the pointer crosses a row's midpoint.
                If IsPositionAboveElement(currentListBoxItem, e.GetPosition(currentListBoxItem)) Then
                    dragablePosition.InsertAfterVisibility = Visibility.Collapsed
                    dragablePosition.InsertBeforeVisibility = Visibility.Visible
                Else
                    dragablePosition.InsertAfterVisibility = Visibility.Visible
                    dragablePosition.InsertBeforeVisibility = Visibility.Collapsed
                End If
            Else
                If Me.objLastDragPos IsNot Nothing Then
                    objLastDragPos.InsertBeforeVisibility = Visibility.Collapsed
                    objLastDragPos.InsertAfterVisibility = Visibility.Collapsed
                End If
            End If
            ' May store Nothing when the row's item is not an IDragablePosition, so the next new
            ' row finds no marker to clear.
            objLastDragPos = dragablePosition
        End If
    End Sub

    ''' <summary>
    ''' On leaving, the remembered marker is collapsed, and the row under the pointer is set to
    ''' Hidden, which keeps its marker space while invisible.
    ''' </summary>
    Private Sub PosAnzeige_DragLeave_ListBox(sender As Object, e As System.Windows.DragEventArgs)
        ' The ListBox accepts only "evrovanPJPos" data; file drops are refused.
        If Not e.Data.GetDataPresent("evrovanPJPos") Then
            e.Effects = DragDropEffects.None
        Else
            If Me.objLastDragPos IsNot Nothing Then
                objLastDragPos.InsertBeforeVisibility = Visibility.Collapsed
                objLastDragPos.InsertAfterVisibility = Visibility.Collapsed
            End If
            ' Coordinates are relative to the attached list box, matching what GetUIElement
            ' hit-tests.
            Dim RelativeToListBox = e.GetPosition(PosAnzeige)
            ' Über welchem Element befinden wir uns?
            Dim currentListBoxItem As ListBoxItem = CType(GetUIElement(CType(sender, ItemsControl), RelativeToListBox), ListBoxItem)

            If currentListBoxItem IsNot Nothing Then
                Dim currentPosi As IDragablePosition = CType(PosAnzeige.ItemContainerGenerator.ItemFromContainer(currentListBoxItem), IDragablePosition)
                ' Hidden, unlike Collapsed, keeps the marker's layout space, so the row keeps its
                ' height.
                currentPosi.InsertAfterVisibility = Visibility.Hidden
                currentPosi.InsertBeforeVisibility = Visibility.Hidden
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same drag start as the grid version, but it looks for the ListBoxItem under the pointer. It
    ''' relies on Selected1 flags, which PosAnzeige_SelectionChanged_ListBox maintains when
    ''' AllowSelect is True.
    ''' </summary>
    Friend Overridable Sub PosAnzeige_MouseMove_ListBox(sender As Object, e As System.Windows.Input.MouseEventArgs)

        If e.LeftButton = MouseButtonState.Pressed Then
            Dim position = e.GetPosition(Nothing)
            Dim diff = startPoint - position

            If Math.Abs(diff.X) > System.Windows.SystemParameters.MinimumHorizontalDragDistance OrElse _
               Math.Abs(diff.Y) > System.Windows.SystemParameters.MinimumVerticalDragDistance Then
                Dim objListBox = TryCast(sender, ListBox)
                Dim objLbI = VisualTools.FindAncestor(Of ListBoxItem)(DirectCast(e.OriginalSource, DependencyObject))

                'Selektierte Daten sammeln
                Dim objSelectedElements As New Collection
                ' No drag starts if the press was outside any item or nothing is selected in the
                ' list.
                If objLbI IsNot Nothing AndAlso objListBox.SelectedItems.Count > 0 Then
                    ' Every list item must be a clsBasePosition, or the loop throws.
                    For Each P As clsBasePosition In objListBox.Items
                        If P.Selected1 AndAlso ValidForDrag(P) Then
                            objSelectedElements.Add(P)
                        End If
                    Next
                    Dim objDP As New DataObject("evrovanPJPos", objSelectedElements)
                    ' The ListBoxItem under the pointer acts as drag source. DoDragDrop returns
                    ' only after the drop ends.
                    DragDrop.DoDragDrop(objLbI, objDP, DragDropEffects.Copy)
                End If
            End If
        Else
            ' startPoint is refreshed while the button is up, so the distance is measured from the
            ' press position.
            startPoint = e.GetPosition(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Shows the insert marker on entry. Only the private position format is accepted; files get
    ''' effect None.
    ''' </summary>
    Friend Overridable Sub PosAnzeige_DragEnter_ListBox(sender As Object, e As System.Windows.DragEventArgs)
        If Not e.Data.GetDataPresent("evrovanPJPos") Then
            e.Effects = DragDropEffects.None
        Else

            Dim RelativeToListBox = e.GetPosition(PosAnzeige)

            If Me.objLastDragPos IsNot Nothing Then
                objLastDragPos.InsertBeforeVisibility = Visibility.Collapsed
                objLastDragPos.InsertAfterVisibility = Visibility.Collapsed
            End If

            ' Über welchem Element befinden wir uns?
            Dim currentListBoxItem As ListBoxItem = CType(GetUIElement(CType(sender, ItemsControl), RelativeToListBox), ListBoxItem)

            If currentListBoxItem IsNot Nothing Then
                ' The remembered marker is collapsed first, then the row under the pointer gets a
                ' before or after marker by its half.
                Dim curPosi As IDragablePosition = TryCast(objPosAnzeigeListBox.ItemContainerGenerator.ItemFromContainer(currentListBoxItem), IDragablePosition)
                If IsPositionAboveElement(currentListBoxItem, e.GetPosition(currentListBoxItem)) Then
                    curPosi.InsertAfterVisibility = Visibility.Collapsed
                    curPosi.InsertBeforeVisibility = Visibility.Visible
                Else
                    curPosi.InsertAfterVisibility = Visibility.Visible
                    curPosi.InsertBeforeVisibility = Visibility.Collapsed
                End If
                ' The newly marked position becomes the one the next event collapses.
                objLastDragPos = curPosi
            End If
        End If
    End Sub

    ' Remove inserted space element
    Friend Overridable Sub PosAnzeige_Drop_ListBox(sender As Object, e As System.Windows.DragEventArgs)

        ' List-box drops resolve their target like the grid version. They then copy only when
        ' ForceCopy is set and otherwise move, even for positions from another collection.
        If e.Data.GetDataPresent("evrovanPJPos") Then
            Dim curListBoxItem As ListBoxItem
            Dim curPosition As Point = e.GetPosition(PosAnzeige)
            Dim TargetlfdNummer As String = "999999"

            curListBoxItem = CType(GetUIElement(CType(sender, ItemsControl), curPosition), ListBoxItem)

            If curListBoxItem IsNot Nothing Then
                ' The direct CType means every list item must implement IDropablePosition.
                Dim objItem As IDropablePosition = CType(objPosAnzeigeListBox.ItemContainerGenerator.ItemFromContainer(curListBoxItem), IDropablePosition)

                TargetlfdNummer = objItem.LfdNummer
                If Not IsPositionAboveElement(curListBoxItem, e.GetPosition(curListBoxItem)) Then
                    If objItem.NextPosition IsNot Nothing Then
                        TargetlfdNummer = objItem.NextPosition.LfdNummer
                        objItem = objItem.NextPosition
                    Else
                        TargetlfdNummer = "999999"
                        objItem = Nothing
                    End If
                End If
                System.Diagnostics.Debug.Print("Einfügen vor: " & TargetlfdNummer)
                'die entsprechenden Positionen löschen und einfügen
                Dim objCol = TryCast(e.Data.GetData("evrovanPJPos"), Collection)
                ' AndAlso binds tighter than OrElse. The drop goes ahead if the first dragged
                ' position is neither at the target nor directly before it, or if any position
                ' comes from another collection, or if ForceCopy is set. Example: dragging 4 onto
                ' 5 is skipped unless a copy is forced.
                If objCol IsNot Nothing AndAlso objCol.Count > 0 AndAlso (TargetlfdNummer <> objCol(1).lfdnummer AndAlso evrovanProjektauftrag.FormatLfdNummer(CInt(TargetlfdNummer) - 1) <> objCol(1).lfdnummer OrElse objItem.ParentPositionCollection.PositionenAusAnderemVorgangVorhanden(objCol) OrElse Me.ForceCopy) Then
                    ' ForceCopy alone picks copy here. The other-collection check above only
                    ' decides whether the drop runs at all.
                    If Me.ForceCopy Then
                        objItem.ParentPositionCollection.CopyPositionen(objCol, objItem)
                    Else
                        objItem.ParentPositionCollection.MovePositionen(objCol, objItem)
                    End If
                End If
            End If
            If Me.objLastDragPos IsNot Nothing Then
                objLastDragPos.InsertAfterVisibility = Visibility.Collapsed
                objLastDragPos.InsertBeforeVisibility = Visibility.Collapsed
            End If
            ' Handled is set for every "evrovanPJPos" drop, even when nothing was moved.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Redraws the list-box markers on every DragOver event. It collapses the remembered marker
    ''' first, then marks the position under the pointer.
    ''' </summary>
    Private Sub PosAnzeige_DragOver_ListBox(sender As Object, e As System.Windows.DragEventArgs)
        Dim currentPosition As Point = e.GetPosition(PosAnzeige)

        'Alte Position wieder normal darstellen
        If Me.objLastDragPos IsNot Nothing Then
            ' Unlike the grid version, this clears the marker on every event, even over the same
            ' row, then sets it again below.
            objLastDragPos.InsertBeforeVisibility = Visibility.Collapsed
            objLastDragPos.InsertAfterVisibility = Visibility.Collapsed
        End If

        ' Über welchem Element befinden wir uns?
        Dim currentListBoxItem As ListBoxItem = CType(GetUIElement(CType(sender, ItemsControl), currentPosition), ListBoxItem)

        If currentListBoxItem IsNot Nothing Then
            ' Nothing for drags that do not carry the private format.
            Dim objCol = TryCast(e.Data.GetData("evrovanPJPos"), Collection)
            'Irgendein neues Element, das durchgestrichen dargestellt wird
            Dim dragablePosition As IDragablePosition = TryCast(objPosAnzeigeListBox.ItemContainerGenerator.ItemFromContainer(currentListBoxItem), IDragablePosition)
            If dragablePosition IsNot Nothing Then
                ' The move marker is hidden for positions from another collection. Otherwise it is
                ' shown, with no check of the source's AllowPosDelete here.
                If dragablePosition.ParentPositionCollection.PositionenAusAnderemVorgangVorhanden(objCol) Then
                    dragablePosition.DragDropMoveVisibility = Visibility.Collapsed
                Else
                    ' Any position from the same collection gets the move marker in the list box.
                    dragablePosition.DragDropMoveVisibility = Visibility.Visible
                End If
                If IsPositionAboveElement(currentListBoxItem, e.GetPosition(currentListBoxItem)) Then
                    dragablePosition.InsertAfterVisibility = Visibility.Collapsed
                    dragablePosition.InsertBeforeVisibility = Visibility.Visible
                Else
                    dragablePosition.InsertAfterVisibility = Visibility.Visible
                    dragablePosition.InsertBeforeVisibility = Visibility.Collapsed
                End If
                objLastDragPos = dragablePosition
            Else
                ' Re-reads the same item with the same TryCast, so objLastDragPos ends up Nothing
                ' for rows without a draggable position.
                objLastDragPos = TryCast(objPosAnzeigeListBox.ItemContainerGenerator.ItemFromContainer(currentListBoxItem), IDragablePosition)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the list box selection into each item's Selected1 flag, which the drag start reads.
    ''' Nothing happens unless AllowSelect is True.
    ''' </summary>
    Friend Overridable Sub PosAnzeige_SelectionChanged_ListBox(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs)
        If Me.AllowSelect Then
            ' Every added item must be a clsBasePosition, or the loop throws.
            If e.AddedItems.Count > 0 AndAlso objPosAnzeigeListBox.SelectedValue IsNot Nothing Then
                For Each P As clsBasePosition In e.AddedItems
                    P.Selected1 = True
                Next
            End If
            ' When the selection becomes empty, SelectedValue is Nothing, so items removed by that
            ' change keep Selected1 True.
            If e.RemovedItems.Count > 0 AndAlso objPosAnzeigeListBox.SelectedValue IsNot Nothing Then
                For Each P As clsBasePosition In e.RemovedItems
                    P.Selected1 = False
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Window-relative pointer position from the last mouse move with the button up. The
    ''' drag-distance check measures from here.
    ''' </summary>
    Private startPoint As Point
    ''' <summary>
    ''' Position whose insert or move markers are currently shown. Each drag handler collapses its
    ''' markers before marking another position.
    ''' </summary>
    Private objLastDragPos As IDragablePosition
    Private objLastRow As DataGridRow
    Private objDropDest As EvrovanDragDropDest

    ''' <summary>
    ''' Records the window-relative pointer position in startPoint, as the mouse-move handlers do
    ''' while the button is up.
    ''' </summary>
    Private Sub PosAnzeige_MouseLeftButtonUp(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        ' store mouse position
        startPoint = e.GetPosition(Nothing)
    End Sub

    ''' <summary>
    ''' Finds the item container under a point. It hit-tests the control and walks up the visual
    ''' tree until ItemContainerGenerator recognises an element as one of its containers; otherwise
    ''' it returns Nothing.
    ''' </summary>
    Friend Function GetUIElement(container As ItemsControl, position As Point) As UIElement
        ' The point must be relative to the container, as every caller passes
        ' e.GetPosition(PosAnzeige).
        Dim element As UIElement = TryCast(container.InputHitTest(position), UIElement)

        If element IsNot Nothing Then
            ' A TextBlock hit while UseDropElements is on changes state. ForceCopy stays as set
            ' here after the drag ends, until another tagged TextBlock is hovered.
            If UseDropElements Then
                'Umdenken: wir suchen gezielt nach den Elementen: "Kopieren", "Verschieben", "Abbrechen"
                Dim curTxt As System.Windows.Controls.TextBlock = TryCast(element, TextBlock)
                If curTxt IsNot Nothing Then
                    ' A Tag of "Abbrechen" yields no target, so Drop and DragOver behave as if the
                    ' pointer were outside every row.
                    If curTxt.Tag = "Abbrechen" Then
                        Return Nothing
                    End If
                    ' Any other TextBlock hit sets ForceCopy to whether its Tag is "Kopieren".
                    ' Text comparison makes the check case-insensitive.
                    ForceCopy = (curTxt.Tag = "Kopieren")
                End If
            End If

            ' Walks from the hit element up through its visual parents.
            While element IsNot Nothing
                Dim item As Object = container.ItemContainerGenerator.ItemFromContainer(element)

                ' ItemFromContainer returns DependencyProperty.UnsetValue for elements that are
                ' not containers, so the first other result marks the row or list item.
                If Not item.Equals(DependencyProperty.UnsetValue) Then
                    Return element
                End If

                ' Non-UIElement parents end the walk through TryCast, and the function then
                ' returns Nothing.
                element = TryCast(VisualTreeHelper.GetParent(element), UIElement)
            End While
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Decides insert-before versus insert-after. Example: for a row with ActualHeight 30 the
    ''' centre is 15, so Y=10 returns True (before) and Y=20 returns False (after).
    ''' </summary>
    Friend Shared Function IsPositionAboveElement(ByVal i As UIElement, _
                                         ByVal relativePosition As Point) As Boolean
        ' ListBoxItem centre point
        Dim centreListBoxItem = (CType(i, FrameworkElement).ActualHeight / 2)
        ' Y must be relative to the element itself. Exactly on the centre counts as the lower
        ' half.
        If relativePosition.Y < centreListBoxItem Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Grid constructors default AllowPosSelect and UseDropElements to True.
    ''' </summary>
    Public Sub New(PListBox As DataGrid)
        Me.New(PListBox, True)
    End Sub

    ''' <summary>
    ''' Chains to the three-argument constructor with UseDropElements True.
    ''' </summary>
    Public Sub New(PListBox As DataGrid, AllowPosSelect As Boolean)
        Me.New(PListBox, AllowPosSelect, True)
    End Sub

    ''' <summary>
    ''' Initialisiert eine Instanz, die die Drag&amp;Dropbehandlung eines DataGrids übernimmt
    ''' </summary>
    ''' <param name="PListBox"></param>
    ''' <param name="AllowPosSelect"></param>
    ''' <remarks></remarks>
    Public Sub New(PListBox As DataGrid, AllowPosSelect As Boolean, UseDropElements As Boolean)
        ' The final AllowSelect is the argument; the earlier True only holds while the control is
        ' attached.
        Me.AllowSelect = True
        Me.PosAnzeige = PListBox
        Me.AllowSelect = AllowPosSelect
        Me.UseDropElements = UseDropElements
    End Sub

    ''' <summary>
    ''' List-box constructors leave UseDropElements at its Boolean default of False, so TextBlock
    ''' tags are ignored there.
    ''' </summary>
    Public Sub New(PListBox As ListBox)
        Me.New(PListBox, True)
    End Sub

    ''' <summary>
    ''' AllowPosSelect controls whether SelectionChanged updates the Selected1 flags used to build
    ''' the drag payload.
    ''' </summary>
    Public Sub New(PListBox As ListBox, AllowPosSelect As Boolean)
        ' Attaching via PosAnzeige hooks all six list-box handlers before AllowSelect gets its
        ' final value.
        Me.AllowSelect = True
        Me.PosAnzeige = PListBox
        Me.AllowSelect = AllowPosSelect
    End Sub

End Class
