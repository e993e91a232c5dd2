' Adds three behaviours to the grid: a double-click runs a bindable command, releasing Up or Down
' puts the cursor back in a remembered cell, and column filtering works in two ways. For
' DataTable-backed sources, filter fragments are stored per column in FilteredColumns, and
' RefreshFilter joins them into one DataView RowFilter: OR within a column, AND across columns.
' For UI-model sources, the default collection view gets a predicate that compares byte-array
' properties instead. Both ways report their state through IsFilter, and DeleteAllFilter clears
' whichever is active. Option Compare Text makes the "=" and Select Case string tests below
' case-insensitive, but not the String.Equals or Collection.Contains calls.
Option Compare Text
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data
Imports System.Linq
Imports System.Windows
Imports System.Windows.Controls.Primitives
Imports System.Windows.Data
Imports System.Windows.Input
Imports System.Windows.Threading
Imports System.Windows.Controls
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPFC.UIModel
Imports Xceed.Wpf.Toolkit.PropertyGrid.Editors
Imports System.Reflection

Partial Public Class EvrovanDataGrid
    Inherits DataGrid

#Region "Double-Klick an EvrovanDataGrid verbinden"

    ''' <summary>
    ''' The command runs for a double-click anywhere on the grid, with Nothing as its parameter;
    ''' when no command is set, the click does nothing.
    ''' </summary>
    Private Sub EvrovanDataGrid_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs) Handles Me.MouseDoubleClick
        If EvrovanDoubleClickCommand IsNot Nothing Then
            EvrovanDoubleClickCommand.Execute(Nothing)
        End If

    End Sub

#End Region ' Double-Klick an EvrovanDataGrid verbinden

#Region " Focus wieder auf die offene Zelle "

    ''' <summary>
    ''' Focus wieder auf die offene Zelle gesetzt
    ''' </summary>
    Private Sub EvrovanDataGrid_PreviewKeyUp(sender As Object, e As KeyEventArgs) Handles Me.PreviewKeyUp
        ' Every key release, whatever the key, resets the stored last key to Escape and stops
        ' objKeyDownUhr.
        intLastKey = Key.Escape
        If Not objKeyDownUhr Is Nothing Then
            objKeyDownUhr.Stop()
        End If
        ' bei Up/Down-Taste
        If Not objLastCellKeyUp Is Nothing AndAlso (e.Key = Key.Down OrElse e.Key = Key.Up) Then
            ' cursor wieder in die Zelle stellen, in der er sich vorher befunden hat
            EvrovanFocusCell(objLastCellInfo)
        End If
    End Sub

#End Region ' Focus wieder auf die offene Zelle

#Region " Klasse clsDataGridCellInfo "
    ''' <summary>
    ''' Holds one RowFilter fragment for a column; FilterID numbers the fragments within the same
    ''' column.
    ''' </summary>
    Private Class FilterStrings
        Public Property FilterColumn As String

        Public Property FilterID As Integer

        Public Property FilterString As String

        Public Property FilterTableColumn As String

        Public Property FilterType As Type

        Public Sub New(_FilterColumn As String, _FilterID As Integer, _FilterString As String, _FilterTableColumn As String)
            FilterColumn = _FilterColumn
            FilterID = _FilterID
            FilterString = _FilterString
            FilterTableColumn = _FilterTableColumn
        End Sub
    End Class
    ''' <summary>
    ''' Klasse für Informationen einer Zelle für XML-Datei
    ''' </summary>
    Public Class clsDataGridCellInfo

        ''' <summary>
        ''' selektierter Index
        ''' </summary>
        Private intSelectedIndex As Integer
        ''' <summary>
        ''' Name der Spalte
        ''' </summary>
        Public Property ColumnName As String
        ''' <summary>
        ''' Breite der Spalte
        ''' </summary>
        Public Property Width As Double
        ''' <summary>
        ''' Index der Spalte
        ''' </summary>
        Public Property DisplayIndex As Integer

        ''' <summary>
        ''' Selektierten Index setzen oder ermitteln
        ''' </summary>
        Public Property SelectedIndex As Integer
            Set(value As Integer)
                intSelectedIndex = value
            End Set
            Get
                Return intSelectedIndex
            End Get
        End Property

        ''' <summary>
        ''' initiale Werte setzen
        ''' </summary>
        Public Sub New(ByVal ASelectedIndex As Integer, ByVal AColumName As String, ByVal AWidth As Double, ByVal ADisplayIndex As Integer)

            ColumnName = AColumName
            SelectedIndex = ASelectedIndex
            Width = AWidth
            DisplayIndex = ADisplayIndex
        End Sub

    End Class

    ''' <summary>
    ''' Klasse für Informationen einer Sortierung für XML-Datei
    ''' </summary>
    Public Class clsDataGridSortInfo
        ''' <summary>
        ''' Spaltenname
        ''' </summary>
        Public Property ColumnName As String
        ''' <summary>
        ''' informationen zum sortieren
        ''' </summary>
        Public Property SortDirection As Integer
        ''' <summary>
        ''' Initiale Werte setzen
        ''' </summary>
        Public Sub New(ByVal AColumnName As String, ByVal ASortDirection As Integer)
            ColumnName = AColumnName
            SortDirection = ASortDirection
        End Sub
    End Class
    ''' <summary>
    ''' Stores every filter fragment in insertion order, while FilteredColumns keeps each column
    ''' name once, in order of first use; RefreshFilter walks that name list to group the fragments.
    ''' </summary>
    Private Class FilterStringsCollection
        Inherits Collection(Of FilterStrings)
        Public Sub New()
            ' Created here, so the name list is never Nothing after construction.
            FilteredColumns = New Collection(Of String)()
        End Sub

        Public Property FilteredColumns As Collection(Of String)

        ''' <summary>
        ''' String.Equals is ordinal, so this match is case-sensitive even under Option Compare
        ''' Text.
        ''' </summary>
        Public Function ContainsByFilterColumn(_FilterColumn As String) As Boolean
            For Each item As FilterStrings In Me
                If item.FilterColumn.Equals(_FilterColumn) Then
                    Return True
                End If
            Next
            Return False
        End Function

        Public Sub AddFilterString(_FilterColumn As String, Optional _FilterString As String = "", Optional _FilterTableColumn As String = "")
            ' The loop ends with the highest existing ID in the column plus one, whatever order
            ' the items are in; for IDs 3 and 0 it yields 4, and the first fragment of a column
            ' gets 0.
            Dim filterID As Integer = 0
            For Each item As FilterStrings In Me
                If item.FilterColumn.Equals(_FilterColumn) Then
                    If Not item.FilterID < filterID Then
                        filterID = item.FilterID + 1
                    End If
                End If
            Next

            ' Contains is ordinal and case-sensitive, so "Name" and "name" are listed as two
            ' separate columns.
            If Not FilteredColumns.Contains(_FilterColumn) Then
                FilteredColumns.Add(_FilterColumn)
            End If
            ' No duplicate check: adding the same text twice stores two fragments, which
            ' RefreshFilter then ORs together.
            Me.Add(New FilterStrings(_FilterColumn, filterID, _FilterString, _FilterTableColumn))
        End Sub

        Public Sub DeleteByFilterColumn(_FilterColumn As String)
            If FilteredColumns.Contains(_FilterColumn) Then
                FilteredColumns.Remove(_FilterColumn)
            End If

            ' ToList takes a snapshot first, because removing items while enumerating the
            ' collection itself would throw.
            Dim filterStrList = Me.Where(Function(x) x.FilterColumn.Equals(_FilterColumn)).ToList()
            For index = 0 To filterStrList.Count - 1
                Me.Remove(filterStrList(index))
            Next
        End Sub
    End Class
#End Region

    ''' <summary>
    ''' The menu item's Tag carries the column filter data. A DataTable source loses only that
    ''' column's fragments and gets a rebuilt RowFilter, while a UI-model source loses its whole
    ''' view predicate, not just one column's. Other source types do nothing.
    ''' </summary>
    Private Sub FilterLoeschenClicked(sender As Object, e As RoutedEventArgs)
        Dim filter As MenuItem = DirectCast(sender, MenuItem)
        Dim data As EvrovanColumnFilterBaseClass = TryCast(filter.Tag, EvrovanColumnFilterBaseClass)

        ' GetDefaultView returns Nothing when ItemsSource is Nothing, which the next line guards
        ' against.
        Dim cw As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)
        If data IsNot Nothing AndAlso cw IsNot Nothing Then
            Select Case data.SourceType
                Case EvrovanColumnFilterSourceTyp.Datatable
                    DeleteFilter(data.ColumnName)
                Case EvrovanColumnFilterSourceTyp.EvrovanUIModel
                    cw.Filter = Nothing
                    IsFilter(False, "", "")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Removes the view predicate whatever column the menu item belongs to.
    ''' </summary>
    Private Sub FilterUILoeschenClicked(sender As Object, e As RoutedEventArgs)
        Dim filter As MenuItem = DirectCast(sender, MenuItem)


        Dim cw As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)
        If cw IsNot Nothing Then
            cw.Filter = Nothing
            IsFilter(False, "", "")
        End If
    End Sub

    ''' <summary>
    ''' _FilterText must be valid DataView RowFilter syntax. The fragment is stored before
    ''' RefreshFilter runs, so when the rebuild throws, the error appears in a message box and the
    ''' fragment stays in the collection.
    ''' </summary>
    Private Sub AddFilter(_FilterText As String, _ColumnName As String, _TableColumnName As String)
        Try
            FilteredColumns.AddFilterString(_ColumnName, _FilterText, _TableColumnName)
            RefreshFilter()
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub

    Private Sub DeleteFilter(_ColumnName As String)
        Try
            FilteredColumns.DeleteByFilterColumn(_ColumnName)
            RefreshFilter()
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Serves as the predicate for ICollectionView.Filter. It reads the byte-array property named
    ''' by TableColumnName through reflection, keeps items equal to the chosen value for "gleich"
    ''' and unequal ones for "ungleich", and hides items for any other operator.
    ''' </summary>
    Private Function FilterBildPredicate(obj As Object) As Boolean
        ' Keeps every item unless column and value are both set and the operator is non-empty.
        If Not (UIModelBildFilteredColumn IsNot Nothing AndAlso UIModelBildFilteredValue IsNot Nothing) OrElse UIModelBildFilteredOperator = "" Then
            Return True
        Else
            Dim validationProperty = obj.GetValidationProperty(UIModelBildFilteredColumn.TableColumnName, obj.GetType())

            Dim pi = DirectCast(validationProperty, PropertyInfo)
            Dim value = DirectCast(pi.GetValue(obj, Nothing), Byte())

            Select Case UIModelBildFilteredOperator
                Case "gleich"
                    If ByteArrayEquality(value, UIModelBildFilteredValue) Then
                        ' Each item that passes adds another empty fragment with the next
                        ' FilterID, so the column shows up as filtered.
                        FilteredColumns.AddFilterString(UIModelBildFilteredColumn.ColumnName, "", UIModelBildFilteredColumn.TableColumnName)
                        Return True
                    End If
                    Return False
                Case "ungleich"
                    If Not ByteArrayEquality(value, UIModelBildFilteredValue) Then
                        FilteredColumns.AddFilterString(UIModelBildFilteredColumn.ColumnName, "", UIModelBildFilteredColumn.TableColumnName)
                        Return True
                    End If
                    Return False
            End Select
        End If
        Return False
    End Function

    ''' <summary>
    ''' The property name comes from the current cell's item and the column header. The guard tests
    ''' UIModelBildFilteredOperator, but the branch is chosen by UIModelStringFilteredOperator.
    ''' </summary>
    Private Function FilterUIBildPredicate(obj As Object) As Boolean
        If UIModelBildFilteredAttribute Is Nothing OrElse UIModelBildFilteredOperator = "" Then
            Return True
        Else
            Try
                Dim aktproperty As String = CurrentCell.Item.GetPropertyName(UIModelBildFilteredAttribute.ColumnHeaderName)
                Dim validationProperty = obj.GetValidationProperty(aktproperty, obj.GetType())

                Dim pi = DirectCast(validationProperty, PropertyInfo)
                Dim value = DirectCast(pi.GetValue(obj, Nothing), Byte())

                Select Case UIModelStringFilteredOperator
                    Case "gleich"
                        If ByteArrayEquality(value, UIModelBildFilteredValue) Then
                            FilteredColumns.AddFilterString(UIModelBildFilteredAttribute.ColumnHeaderName, "", aktproperty)
                            Return True
                        End If
                        Return False
                    Case "ungleich"
                        If Not ByteArrayEquality(value, UIModelBildFilteredValue) Then
                            FilteredColumns.AddFilterString(UIModelBildFilteredAttribute.ColumnHeaderName, "", aktproperty)
                            Return True
                        End If
                        Return False
                End Select
            Catch ex As Exception
                ' When any step fails, such as reflection or the byte-array cast, all filters are
                ' cleared and this item is hidden.
                DeleteAllFilter()
            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Arrays of different length are unequal; otherwise y counts matching bytes from the start.
    ''' {1,2,3} against {1,2,4} stops at y = 2, which is not 3, so the result is False. Two empty
    ''' arrays are equal.
    ''' </summary>
    Private Function ByteArrayEquality(b1 As Byte(), b2 As Byte()) As Boolean
        If b1.Length = b2.Length Then
            Dim y As Integer = 0
            While y < b1.Length AndAlso b1(y) = b2(y)
                y += 1
            End While
            If y = b1.Length Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds the RowFilter from the stored fragments. Fragments "A='x'" and "A='y'" for column A
    ''' and "B&gt;1" for column B give "(A='x' OR A='y') AND (B&gt;1)". With no columns, the filter
    ''' is "", which shows all rows.
    ''' </summary>
    Private Sub RefreshFilter()
        Dim strFilter As String = ""
        Dim x As Integer = 0
        Dim cw As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)
        For Each strFilteredColumn As String In FilteredColumns.FilteredColumns ' Filterungen nach Spalten
            Dim filterStrList As IEnumerable(Of FilterStrings) = FilteredColumns.Where(Function(s) s.FilterColumn.Equals(strFilteredColumn))
            Dim strCFilter As String = ""
            ' Mehrere Filter einer Spalte als OR oder AND
            If x > 0 Then
                ' Every column after the first opens with " AND " before its parenthesised group.
                strCFilter = " AND "
            End If

            Dim y As Integer = 0
            For Each filterStr As FilterStrings In filterStrList
                If y > 0 Then
                    strCFilter &= " OR " + filterStr.FilterString
                Else
                    strCFilter &= "(" & filterStr.FilterString
                End If
                y += 1
            Next

            strCFilter &= ")"
            strFilter &= strCFilter ' trennung mehrerer Spalten per AND
            x += 1
        Next

        ' The view's source must be a DataView; any other source makes this cast throw
        ' InvalidCastException.
        Dim dv As DataView = CType(cw.SourceCollection, DataView)
        dv.RowFilter = strFilter

        ' Count is the number of fragments, not of columns; the built expression is passed to
        ' IsFilter in both places.
        If FilteredColumns.Count > 0 Then
            IsFilter(True, strFilter, strFilter)
        Else
            IsFilter(False, "", "")
        End If

    End Sub

    ''' <summary>
    ''' An active view predicate is removed alone, leaving the stored fragments and the RowFilter
    ''' untouched. Without one, both lists are emptied, because RefreshFilter reads the name list
    ''' and the fragments, and the rebuilt "" filter shows all rows again.
    ''' </summary>
    Public Sub DeleteAllFilter()
        Dim cw As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)
        If Not cw Is Nothing Then
            If cw.Filter IsNot Nothing Then
                cw.Filter = Nothing
                IsFilter(False, "", "")
            Else
                FilteredColumns.Clear()
                FilteredColumns.FilteredColumns.Clear()
                RefreshFilter()
            End If
        End If

    End Sub

#Region " Enum für die Spaltenanzeige in Summe Spalten "
    ''' <summary>
    ''' Anzeigemodus einer Spalte
    ''' </summary>
    Public Enum SpaltenAnzeigeModus
#Region " Felder "
        ''' <summary>
        ''' Nicht Anzeigen
        ''' </summary>
        NichtAnzeigen = 0
        ''' <summary>
        ''' ReadOnly Anzeigen
        ''' </summary>
        ReadOnlyAnzeigen = 1
        ''' <summary>
        ''' Anzeigen und alles markieren
        ''' </summary>
        AnzeigenAllesMarkiert = 2
        ''' <summary>
        ''' Anzeigen und alle ausselektieren
        ''' </summary>
        AnzeigenNichtsMarkiert = 3
        ''' <summary>
        ''' Anzeigen und nichts markieren und Cursor in Textbox gleich von Anfang des Texte
        ''' </summary>
        AnzeigenNichtsMarkiertCursorAmAnfang = 4
#End Region ' Felder

    End Enum
#End Region ' Enum für die Spaltenanzeige in Summe Spalten

End Class
