' Builds and handles the grid's right-click "Einstellungen" menu: a combo box per column for
' visibility and text-selection mode, plus loading, saving and deleting named layouts ("schemas"),
' restoring a default, and exporting the rows to Excel. OnContextMenuOpening calls SetContextMenu,
' which rebuilds the submenu from objSchemas (filled from registry value names) and from
' objColSelectAllText. OnContextMenuClosing reads the combo boxes back, sets column visibility,
' refills objColSelectAllText and calls SaveOptions. blnContextMenuOpen and
' blnSchemaÜberContextMenuGeladen tell the closing and LostFocus handlers when not to save. Option
' Compare Text makes every string "=" and InStr here case-insensitive.
Option Compare Text
Imports Microsoft.Win32
Imports System.Windows.Data
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input
Imports System.Windows
Imports System.Runtime.InteropServices
Imports System.Windows.Media.Imaging
Imports System.Reflection
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Registry

Partial Public Class EvrovanDataGrid
    Inherits DataGrid

#Region "UserDialog - Gespeicherte Schemas"

#End Region

    ''' <summary>
    ''' Rebuilds objSchemas from the registry value names. Each saved layout is stored as a value
    ''' named "&lt;evrovanRegistryKey&gt;_&lt;schema name&gt;_Visibility" in the section's subkey.
    ''' The list is cleared first, so with no key, no subkey or a read error it holds only what was
    ''' found so far.
    ''' </summary>
    Private Sub ErmittleGespeicherteSchemas()
        objSchemas.Clear()
        If evrovanRegistryKey = "" Then
            Exit Sub
        End If

        ' Opened read-only; the section subkey is opened next, and a missing key at either level
        ' leaves objSchemas empty.
        Dim regKeyApp As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VB and VBA Program Settings\" & RegistryStr.RegistryFirma)

        Try
            If Not regKeyApp Is Nothing Then
                ' The subkey is named after the RegistrySection member, as Enum.GetName returns
                ' it.
                regKeyApp = regKeyApp.OpenSubKey([Enum].GetName(GetType(RegistrySection), evrovanRegistrySection))

                If Not regKeyApp Is Nothing Then
                    Dim cName As String
                    For Each cName In regKeyApp.GetValueNames
                        ' The bare "<key>_Visibility" value is the unnamed current layout, not a
                        ' named schema, so it is left out of the list.
                        If cName = evrovanRegistryKey & "_Visibility" Then Continue For
                        ' InStr returning 1 means the value name starts with the key plus
                        ' underscore; under Option Compare Text this prefix test ignores case.
                        If InStr(cName, evrovanRegistryKey & "_") = 1 Then
                            If Right(cName, 11) = "_Visibility" Then
                                ' Cuts out the middle part: with key "Art" and value
                                ' "Art_Winter_Visibility" (21 chars), Mid starts at 3+2=5 and
                                ' takes 21-12-3=6 chars, giving "Winter"; the 12 is the 11 chars
                                ' of "_Visibility" plus the separating underscore.
                                objSchemas.Add(Mid(cName, evrovanRegistryKey.Length + 2, cName.Length - 12 - evrovanRegistryKey.Length))
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Makes a new BitmapImage on each call from the resource packed in the Quatero.Basis.WPF
    ''' assembly; SetContextMenu uses it for each delete entry.
    ''' </summary>
    Private Function GetMinusIcon() As BitmapImage
        Dim aImage As BitmapImage = New BitmapImage()
        aImage.BeginInit()
        aImage.UriSource = New Uri("pack://application:,,,/Quatero.Basis.WPF;component/Images/Allg/Minus.png")
        aImage.EndInit()
        Return aImage
    End Function
    ''' <summary>
    ''' Concatenates the first three characters of every hidden column name, e.g.
    ''' {"Artikel","Menge"} gives "ArtMen"; shorter names are taken whole, and null or empty
    ''' EvrovanHideColumns gives "".
    ''' </summary>
    Private Function RegKeyHideColumns() As String
        Dim strResult As String = ""
        If Not EvrovanHideColumns Is Nothing AndAlso EvrovanHideColumns.Length > 0 Then

            Dim cName As String
            For Each cName In EvrovanHideColumns
                strResult = strResult & Left(cName, 3)
            Next
        End If
        Return strResult
    End Function
    ''' <summary>
    ''' True only when Name equals an entry of the editable checkbox column list, ignoring case; a
    ''' null or empty list gives False.
    ''' </summary>
    Private Function ISCheckBoxColumnEditableAndStyle(Name As String) As Boolean
        If Not Evrovan_CheckBoxColumnsToEditAble Is Nothing AndAlso Evrovan_CheckBoxColumnsToEditAble.Length > 0 Then
            Dim aItem As String
            For Each aItem In Evrovan_CheckBoxColumnsToEditAble
                If aItem = Name Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' Same membership test against the editable text column list.
    ''' </summary>
    Private Function ISTextColumnEditableAndStyle(Name As String) As Boolean
        If Not Evrovan_TextColumnsToEditAble Is Nothing AndAlso Evrovan_TextColumnsToEditAble.Length > 0 Then
            Dim aItem As String
            For Each aItem In Evrovan_TextColumnsToEditAble
                If aItem = Name Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' Same membership test against the editable number column list.
    ''' </summary>
    Private Function ISNumberColumnEditableAndStyle(Name As String) As Boolean
        If Not Evrovan_NumberColumnsToEditAble Is Nothing AndAlso Evrovan_NumberColumnsToEditAble.Length > 0 Then
            Dim aItem As String
            For Each aItem In Evrovan_NumberColumnsToEditAble
                If aItem = Name Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same test against EvrovanHideColumns; SetContextMenu uses it to keep those columns out of
    ''' the visibility menu.
    ''' </summary>
    Private Function HideColumn(Name As String) As Boolean
        If Not EvrovanHideColumns Is Nothing AndAlso EvrovanHideColumns.Length > 0 Then
            Dim aItem As String
            For Each aItem In EvrovanHideColumns
                If aItem = Name Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    Private Sub ListeNachExcel(sender As Object, e As RoutedEventArgs)
        ' The default view applies the current sort and filter, so the export holds the rows in
        ' the order and selection the grid shows.
        Dim myItemsSourceObjektListe As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)
        Try
            Dim xl As New Quatero.Basis.ExcelCon
            xl.NewWorkbook()
            Dim xlapp As Microsoft.Office.Interop.Excel.Application = xl.ExcelApp
            Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet = xlapp.ActiveSheet
            Dim aZeile As Integer = 1
            Dim aSpalte As Integer = 1

            ' Every row's properties are read by reflection; only String, Int16, Int32, Boolean,
            ' Double and Byte properties become columns.
            For Each objZ As Object In myItemsSourceObjektListe

                'Titel setzen
                Dim objType As Type = objZ.GetType
                ' The header row is written once, from the first item's type, so later rows are
                ' expected to share its property order.
                If aZeile = 1 Then
                    Dim propinfo As PropertyInfo() = objType.GetProperties()

                    For Each pInfo As PropertyInfo In propinfo
                        Try

                            If pInfo.PropertyType = GetType(String) OrElse
                               pInfo.PropertyType = GetType(Int16) OrElse
                                pInfo.PropertyType = GetType(Int32) OrElse
                               pInfo.PropertyType = GetType(Boolean) OrElse
                               pInfo.PropertyType = GetType(Double) OrElse pInfo.PropertyType = GetType(Byte) Then
                                ' Excel cells are 1-based (row, column); headers go in row 1 and
                                ' data starts in row 2.
                                xlSheet.Cells(1, aSpalte) = pInfo.Name
                                aSpalte = aSpalte + 1
                            End If
                        Catch ex As Exception

                        End Try
                    Next pInfo
                    aZeile = aZeile + 1
                End If
                ' The column counter restarts for each row so every row lines up under the
                ' headers.
                aSpalte = 1
                Dim propinfoz As PropertyInfo() = objType.GetProperties()

                For Each pInfo As PropertyInfo In propinfoz
                    Try

                        If pInfo.PropertyType = GetType(String) OrElse
                               pInfo.PropertyType = GetType(Int16) OrElse
                                pInfo.PropertyType = GetType(Int32) OrElse
                               pInfo.PropertyType = GetType(Boolean) OrElse
                               pInfo.PropertyType = GetType(Double) OrElse
                            pInfo.PropertyType = GetType(Byte) Then


                            Dim oValue As Object = pInfo.GetValue(objZ, Nothing)
                            xlSheet.Cells(aZeile, aSpalte) = ""
                            ' CStr of a null property value gives "", leaving the cell blank.
                            xlSheet.Cells(aZeile, aSpalte) = CStr(oValue)
                            aSpalte = aSpalte + 1
                        End If
                    Catch ex As Exception

                    End Try
                Next pInfo
                aZeile = aZeile + 1

            Next

            ' Excel is shown only after all rows are written; any failure outside the per-property
            ' Try ends the export with a message box.
            xl.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SetContextMenu()
        Dim mi As MenuItem
        Dim misub As New MenuItem
        Dim col As DataGridColumn
        Dim cb As Controls.ComboBox

        ' Without a registry key no settings menu is built, and an existing context menu is left
        ' as it is.
        If evrovanRegistryKey = "" Then
            Exit Sub
        End If

        misub.Header = "Einstellungen"
        misub.Tag = cMenuItemTag
        If Me.ContextMenu Is Nothing Then
            Me.ContextMenu = New System.Windows.Controls.ContextMenu
        Else
            ' Only items tagged cMenuItemTag are removed, so other menu entries survive; they are
            ' gathered first because removing items while enumerating the ItemCollection throws.
            Dim aColl As New Microsoft.VisualBasic.Collection
            Dim obj As Windows.Controls.Control
            For Each obj In Me.ContextMenu.Items
                If obj.Tag = cMenuItemTag Then
                    aColl.Add(obj)
                End If
            Next
            For Each obj In aColl
                Me.ContextMenu.Items.Remove(obj)
            Next
        End If
        Me.ContextMenu.Items.Add(misub)
        If EvrovanFiltern Then
            Dim miMenuFilter As MenuItem
            miMenuFilter = Nothing
            ' BaseType checks only the direct base class of the current cell's row item, so the
            ' UI-model filter menu is chosen only for direct subclasses.
            If Me.CurrentCell.Item.GetType.BaseType Is GetType(Quatero.Basis.WPF.EvrovanUIModelFilterBase) Then
                miMenuFilter = ShowUIFilterSubMenu()
            Else
                If Not Me.EvrovanFilterColumns Is Nothing AndAlso Me.EvrovanFilterColumns.Count > 0 Then
                    miMenuFilter = ShowFilterSubMenu()
                End If
            End If


            ' An empty filter submenu is not shown.
            If Not miMenuFilter Is Nothing AndAlso miMenuFilter.Items.Count > 0 Then
                Me.ContextMenu.Items.Add(miMenuFilter)
            End If

        End If

        ' The schema list is reread from the registry on every opening, so entries saved or
        ' deleted elsewhere appear.
        ErmittleGespeicherteSchemas()

        If objSchemas.Count > 0 Then
            Dim miloaden As New MenuItem
            miloaden.Header = "Gespeicherte Ansicht laden"
            miloaden.Tag = cMenuItemTag
            misub.Items.Add(miloaden)
            Dim aName As String
            For Each aName In objSchemas
                Dim tb As New TextBlock
                tb.Text = aName
                ' The schema currently in use is shown in bold in both the load and delete lists.
                If aName = EvrovanEingabeschemaBez Then tb.FontWeight = FontWeights.Bold
                mi = New MenuItem
                mi.Header = tb
                mi.Tag = cMenuItemTag
                mi.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf SchemaÜberContextMenuLaden))
                miloaden.Items.Add(mi)
            Next

            Dim migelöscht As New MenuItem
            migelöscht.Header = "Gespeicherte Ansicht löschen"
            migelöscht.Tag = cMenuItemTag
            misub.Items.Add(migelöscht)

            For Each aName In objSchemas
                Dim tb As New TextBlock
                tb.Text = aName
                If aName = EvrovanEingabeschemaBez Then tb.FontWeight = FontWeights.Bold
                mi = New MenuItem
                mi.Header = tb
                mi.Tag = cMenuItemTag
                ' The minus icon carries the schema name in its Tag, which DeleteSchemaHandler
                ' reads on a mouse press.
                Dim minus As New Image
                minus.Source = GetMinusIcon()
                minus.Width = 10
                minus.Height = 10
                minus.Tag = aName
                AddHandler minus.PreviewMouseDown, AddressOf DeleteSchemaHandler
                mi.Icon = minus
                mi.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf SchemaÜberContextMenuLoeschen))


                migelöscht.Items.Add(mi)
            Next
        End If

        mi = New MenuItem
        mi.Header = "Einstellungen als Ansicht speichern"
        mi.Tag = cMenuItemTag
        AddHandler mi.Click, AddressOf EinstellungenAlsSchemaSpeichern


        misub.Items.Add(mi)

        ' "Standard wiederherstellen" appears only when a default visibility string is set.
        If evrovanDefaultVisibility <> "" Then
            mi = New MenuItem
            mi.Header = "Standard wiederherstellen"
            mi.Tag = cMenuItemTag
            AddHandler mi.Click, AddressOf StandardSchemaEinstellungen
            misub.Items.Add(mi)
        End If

        objSpaltenCol = New Microsoft.VisualBasic.Collection
        ' One combo box per column not listed in EvrovanHideColumns.
        For Each col In Columns
            If HideColumn(GetHeaderText(col)) Then Continue For

            mi = New MenuItem
            mi.Tag = cMenuItemTag
            cb = New System.Windows.Controls.ComboBox
            cb.Width = 300
            ' Each entry is an array {mode, display text, header}: mode 0 hides, 1 shows, 2 shows
            ' with text selected, 3 shows without; index 0 is always the hide entry, which
            ' OnContextMenuClosing depends on.
            cb.Items.Add({0, GetHeaderText(col) & " nicht anzeigen", GetHeaderText(col)})
            If Not col.IsReadOnly Then
                cb.Items.Add({2, GetHeaderText(col) & " anzeigen - Text markieren", GetHeaderText(col)})
                cb.Items.Add({3, GetHeaderText(col) & " anzeigen - Text nicht markieren", GetHeaderText(col)})
            Else
                ' Read-only columns get a mode 2 or 3 entry only when their stored state already
                ' uses that mode, so a saved choice stays selectable.
                If objColSelectAllText.Contains(GetHeaderText(col)) Then
                    Dim aDataGridCellInfo As clsDataGridCellInfo = objColSelectAllText(GetHeaderText(col))
                    If aDataGridCellInfo.SelectedIndex = 2 OrElse aDataGridCellInfo.SelectedIndex = 3 Then
                        If aDataGridCellInfo.SelectedIndex = 2 Then
                            cb.Items.Add({2, GetHeaderText(col) & " anzeigen - Text markieren", GetHeaderText(col)})
                        Else
                            cb.Items.Add({3, GetHeaderText(col) & " anzeigen - Text nicht markieren", GetHeaderText(col)})
                        End If


                    End If
                End If
            End If

            cb.Items.Add({1, GetHeaderText(col) & " anzeigen", GetHeaderText(col)})
            ' The binding path "[1]" shows array element 1, the display text.
            cb.DisplayMemberPath = "[1]"


            ' A stored state selects the entry whose mode (element 0) matches; otherwise a visible
            ' column gets a default by read-only status, and a hidden one gets no selection, so
            ' closing leaves it unchanged.
            If objColSelectAllText.Contains(GetHeaderText(col)) Then
                Try
                    Dim aDataGridCellInfo As clsDataGridCellInfo = objColSelectAllText(GetHeaderText(col))
                    Dim objitem As Object
                    For Each objitem In cb.Items
                        If objitem(0) = aDataGridCellInfo.SelectedIndex Then
                            cb.SelectedItem = objitem
                            Exit For
                        End If
                    Next

                Catch ex As Exception

                End Try

            Else
                Try

                    If col.Visibility = Visibility.Visible Then
                        If col.IsReadOnly Then
                            Dim objitem As Object
                            For Each objitem In cb.Items
                                If objitem(0) = SpaltenAnzeigeModus.ReadOnlyAnzeigen Then
                                    cb.SelectedItem = objitem
                                    Exit For
                                End If
                            Next
                        Else
                            For Each objitem In cb.Items
                                If objitem(0) = SpaltenAnzeigeModus.AnzeigenAllesMarkiert Then
                                    cb.SelectedItem = objitem
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                Catch ex As Exception

                End Try
            End If


            Try
                mi.Header = cb
                misub.Items.Add(mi)
            Catch ex As Exception

            End Try

        Next
    End Sub
    ''' <summary>
    ''' Sets the schema name, clears strRegistrySetting and calls LoadOptions(False, True) so the
    ''' named layout is applied.
    ''' </summary>
    Public Sub SetEingabeschema(ByVal SchemaName As String)

        If EvrovanEingabeschemaBez <> SchemaName Then
            EvrovanEingabeschemaBez = SchemaName
        End If
        strRegistrySetting = ""
        LoadOptions(False, True)

    End Sub
    Private Sub SchemaLaden(sender As Object, e As RoutedEventArgs)
        ' The menu header is the TextBlock made in SetContextMenu; its Text is read late-bound.
        ' Marking the event handled stops it from bubbling to the parent menu items.
        SetEingabeschema((TryCast(sender, MenuItem).Header.Text))
        e.Handled = True


    End Sub
    Private Sub SchemaÜberContextMenuLaden(sender As Object, e As RoutedEventArgs)
        ' The flag makes OnContextMenuClosing return early, so the combo box selections built
        ' before the load are neither applied nor saved over the loaded layout.
        blnSchemaÜberContextMenuGeladen = True
        SchemaLaden(sender, e)
    End Sub
    Private Sub SchemaÜberContextMenuLoeschen(sender As Object, e As RoutedEventArgs)
        Dim mi As MenuItem = sender
        ' The header may be a TextBlock or a plain string; both give the schema name.
        If TypeOf (mi.Header) Is TextBlock Then

            Me.DeleteSchemaByName((TryCast(mi.Header, TextBlock).Text))
        Else
            Me.DeleteSchemaByName(mi.Header)
        End If
    End Sub

    Private Sub DeleteSchemaByName(ByVal aName As String)
        Dim regKeyApp As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VB and VBA Program Settings\" & RegistryStr.RegistryFirma)

        Try
            If Not regKeyApp Is Nothing Then
                ' Opened writable, as DeleteValue requires.
                regKeyApp = regKeyApp.OpenSubKey([Enum].GetName(GetType(RegistrySection), evrovanRegistrySection), True)

                If Not regKeyApp Is Nothing Then
                    ' The current schema name is cleared before deletion, even if deletion then
                    ' fails.
                    EvrovanEingabeschemaBez = ""
                    Dim aSchemaKeyName As String = evrovanRegistryKey & "_" & aName & "_Visibility"
                    ' Deletes "<key>_<name>_Visibility"; if the value is missing, DeleteValue
                    ' throws, the Catch swallows it, and the list and menu are not rebuilt.
                    regKeyApp.DeleteValue(aSchemaKeyName)
                    ErmittleGespeicherteSchemas()
                    SetContextMenu()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The sender is the minus icon; its Tag holds the schema name set in SetContextMenu.
    ''' </summary>
    Private Sub DeleteSchemaHandler(ByVal sender As Object, ByVal e As MouseButtonEventArgs)
        Dim tb As Image = TryCast(sender, Image)
        Me.DeleteSchemaByName(tb.Tag)
    End Sub

    Private Sub EinstellungenAlsSchemaSpeichern(sender As Object, e As RoutedEventArgs)

        ' A cancelled or empty InputBox returns "", and nothing is saved.
        Dim SchemaName As String = InputBox("Schemabezeichnung")
        If SchemaName <> "" Then
            Me.EvrovanEingabeschemaBez = SchemaName
            SaveOptions(False)
        End If

    End Sub
    Private Sub StandardSchemaEinstellungen(sender As Object, e As RoutedEventArgs)
        If evrovanDefaultVisibility <> "" Then
            Me.EvrovanEingabeschemaBez = ""
            Me.DeleteSchemaByName("")
            strRegistrySetting = ""
            ' Writes the default visibility string as the unnamed layout value, then reloads it.
            RegistryStr.SaveSetting(evrovanRegistrySection, GetRegistryKey() & "_Visibility", evrovanDefaultVisibility)
            LoadOptions(False, True)
        End If
    End Sub
    ''' <summary>
    ''' Parses a stored layout string split on cSep into groups of four fields: mode, column name,
    ''' width and display index. An empty setting returns Nothing, not an empty collection.
    ''' </summary>
    Public Shared Function GetDataGridColumnsVisibility(RegSection As RegistrySection, RegKey As String, Optional EingabeSchemaBez As String = "") As Collection(Of clsDataGridCellInfo)
        Dim Index As Integer
        Dim Name As String
        Dim sbVisibility As String = RegistryStr.GetSetting(RegSection, RegKey, "")
        If sbVisibility <> "" Then
            Dim AnzeigeModus As Integer
            Dim ColumnsWidth As Double
            Dim DisplayIndex As Integer
            Dim Result As Collection(Of clsDataGridCellInfo) = New Collection(Of clsDataGridCellInfo)
            Dim Columns() As String = Split(sbVisibility, cSep)
            ' Assume that the Columns() array has a multiple of 4 entries.
            Index = 0
            ' Only complete groups are read: with 9 fields (UBound 8) groups start at 0 and 4, and
            ' at index 8 the test 11 <= 8 fails, so the leftover field is ignored.
            Do While (Index + 3) <= UBound(Columns)

                AnzeigeModus = CInt(Columns(Index))
                Name = Columns(Index + 1)
                ' Val always reads a period as the decimal point, so "80,5" becomes "80.5" and
                ' then 80.5.
                ColumnsWidth = Val(Replace(Columns(Index + 2), ",", "."))
                DisplayIndex = CInt(Columns(Index + 3))
                ' Negative display indexes are clamped to 0.
                If DisplayIndex < 0 Then DisplayIndex = 0
                Result.Add(New clsDataGridCellInfo(AnzeigeModus, Name, ColumnsWidth, DisplayIndex))
                Index = Index + 4
            Loop
            Return Result
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns the first entry whose ColumnName matches, ignoring case, or Nothing; exceptions
    ''' during the scan, such as a null collection, are swallowed and also give Nothing.
    ''' </summary>
    Public Shared Function FindDataGridCellInfo(C As Collection(Of clsDataGridCellInfo), ColumnName As String) As clsDataGridCellInfo
        Dim aDataGridCellInfo As clsDataGridCellInfo

        Try
            For Each aDataGridCellInfo In C
                If aDataGridCellInfo.ColumnName = ColumnName Then
                    Return aDataGridCellInfo
                End If
            Next aDataGridCellInfo
        Catch ex As Exception

        End Try
        Return Nothing
    End Function
    Protected Overrides Sub OnContextMenuClosing(e As ContextMenuEventArgs)
        ' A schema just loaded from the menu must not be overwritten by the stale combo box
        ' selections.
        If blnSchemaÜberContextMenuGeladen Then Return

        objColSelectAllText.Clear()
        Dim objcb As ComboBox
        Dim strColname As String
        Dim aItem As MenuItem
        ' The combo boxes are taken from the children of the context menu's last top-level item.
        For Each aItem In Me.ContextMenu.Items(Me.ContextMenu.Items.Count - 1).items
            objcb = TryCast(aItem.Header, ComboBox)

            If Not (objcb Is Nothing OrElse objcb.SelectedItem Is Nothing) Then
                Dim item As Object = objcb.SelectedItem
                ' Element 2 of the selected array is the column header used to find the column.
                strColname = item(2)
                Dim col As DataGridColumn
                For Each col In Me.Columns
                    If strColname = GetHeaderText(col) Then

                        ' Stores the mode with the column's current ActualWidth and DisplayIndex,
                        ' keyed by header, for the next SetContextMenu and SaveOptions.
                        objColSelectAllText.Add(New clsDataGridCellInfo(item(0), GetHeaderText(col), col.ActualWidth, col.DisplayIndex), GetHeaderText(col))
                        ' SelectedIndex 0 is always the "nicht anzeigen" entry, so any later index
                        ' makes the column visible.
                        If objcb.SelectedIndex > 0 Then
                            col.Visibility = Visibility.Visible
                        Else
                            col.Visibility = Visibility.Collapsed
                        End If

                        Exit For
                    End If
                Next
                objcb = Nothing
            End If
        Next
        blnContextMenuOpen = False
        SaveOptions(False)
    End Sub
    Protected Overrides Sub OnContextMenuOpening(e As ContextMenuEventArgs)
        ' The menu is rebuilt on every opening so it shows the current schemas and column states.
        SetContextMenu()
        ' While this flag is set, the LostFocus handler does not save, since opening the menu
        ' moves focus off the grid.
        blnContextMenuOpen = True
        blnSchemaÜberContextMenuGeladen = False
    End Sub

    Private Sub EvrovanDataGrid_LostFocus(sender As Object, e As RoutedEventArgs) Handles Me.LostFocus
        If Not blnContextMenuOpen Then
            SaveOptions(False)
        End If
    End Sub

    ''' <summary>
    ''' Finds the column with the given DisplayIndex and returns the presenter's container at that
    ''' column's position in Columns, not its display position; returns Nothing for a null presenter
    ''' or no match.
    ''' </summary>
    Public Function ContainerFromDisplayIndex(objPresenter As DataGridCellsPresenter, DisplayIndex As Integer) As DataGridCell
        Dim index As Integer

        If Not objPresenter Is Nothing Then
            index = 0
            For Each col As DataGridColumn In Me.Columns
                If col.DisplayIndex = DisplayIndex Then

                    Return objPresenter.ItemContainerGenerator.ContainerFromIndex(index)

                End If
                index += 1
            Next
        End If
        Return Nothing
    End Function

End Class
