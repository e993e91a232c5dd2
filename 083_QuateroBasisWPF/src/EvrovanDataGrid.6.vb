' Builds context-menu entries for the grid's number, yes/no and date columns and applies the
' filter the user picks. Each entry's header is a horizontal StackPanel of a label, a ComboBox
' and, for numbers and dates, an input control. The click handlers read the ComboBox and the input
' by child index and read the column description from the entry's Tag. For DataTable-backed
' columns a handler builds a row-filter expression and passes it to AddFilter. For UI-model rows
' it stores the operator, value and column in shared fields, cancels any pending edit and installs
' a predicate on the default collection view, which reads those fields for each row; IsFilter then
' receives a description text. Option Compare Text makes the string comparisons below, such as the
' operator Select Case and the "ist angehakt" check, case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.Data
Imports System.Data.OleDb
Imports System.Reflection
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports System.Windows.Controls.Primitives

Partial Public Class EvrovanDataGrid
Inherits DataGrid

#Region "Fields"

#End Region

#Region "FilterFunktionen"

    ''' <summary>
    ''' Handles a click on a numeric filter entry. It reads the header children by position: index 1
    ''' must be the operator ComboBox and index 2 the TextBox, so the builder of this entry has to
    ''' keep that order.
    ''' </summary>
    Private Sub FilterZahlClicked(sender As Object, e As RoutedEventArgs)

        Dim tmpMenuItem As MenuItem = CType(sender, MenuItem)
        Dim StackPanel As StackPanel = CType(tmpMenuItem.Header, StackPanel)
        Dim cbbox As ComboBox = CType(StackPanel.Children(1), ComboBox)
        Dim tmpTextBox As TextBox = CType(StackPanel.Children(2), TextBox)
        Dim tmpText As String = tmpTextBox.Text
        Dim Column As EvrovanColumnFilterZahlClass = TryCast(tmpMenuItem.Tag, EvrovanColumnFilterZahlClass)

        ' With an empty input the handler returns before any filter state is touched, so the
        ' current filter stays as it is.
        If (tmpText.Equals("")) Then
            Return
        End If

        ' The default view is the one the grid displays, so setting its Filter hides rows in the
        ' grid itself.
        Dim dataView As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)

        If (Column IsNot Nothing) AndAlso dataView IsNot Nothing Then

            Select Case Column.SourceType
                Case EvrovanColumnFilterSourceTyp.Datatable
                    ' The comma is replaced by a dot so a decimal typed with a comma fits the
                    ' expression syntax. For example, operator ">=" with input "2,5" gives " >=
                    ' 2.5 ", which is then wrapped as "(TableColumnName >= 2.5 )".
                    Dim FilterString As String = " = "
                    Select Case cbbox.SelectedValue
                        Case "="
                            FilterString = " = " & tmpText.Replace(",", ".") & " "
                        Case ">"
                            FilterString = " > " & tmpText.Replace(",", ".") & " "
                        Case ">="
                            FilterString = " >= " & tmpText.Replace(",", ".") & " "
                        Case "<"
                            FilterString = " < " & tmpText.Replace(",", ".") & " "
                        Case "<="
                            FilterString = " <= " & tmpText.Replace(",", ".") & " "
                        ' The "≠" shown in the ComboBox becomes "<>", the inequality operator of
                        ' DataColumn expressions.
                        Case "≠"
                            FilterString = " <> " & tmpText.Replace(",", ".") & " "

                    End Select

                    AddFilter("(" & Column.TableColumnName & FilterString & ")", Column.ColumnName, Column.TableColumnName)

                ' UI-model rows are filtered in memory: the operator, raw text and column go into
                ' shared fields that FilterZahlPredicate reads for every row.
                Case EvrovanColumnFilterSourceTyp.EvrovanUIModel
                    UIModelZahlFilteredOperator = cbbox.SelectedValue
                    UIModelZahlFilteredValue = tmpText
                    UIModelZahlFilteredColumn = Column
                    ' The edit is cancelled first because a collection view refuses to change
                    ' Filter while an edit transaction is open.
                    CancelEdit()
                    dataView.Filter = New Predicate(Of Object)(AddressOf FilterZahlPredicate)
                    ' The description reads like "TableColumnName > 5" and is passed as both texts
                    ' to IsFilter.
                    Dim Text As String = Column.TableColumnName & " " & cbbox.SelectedValue & " " & tmpText
                    IsFilter(True, Text, Text)

            End Select

        End If


    End Sub

    ''' <summary>
    ''' Counterpart of FilterZahlClicked for rows described by an EvrovanUIModelFilterAttribute. It
    ''' uses the same header layout, but the input goes through UtilInt.Convert before it is stored,
    ''' and the predicate installed is FilterUIZahlPredicate.
    ''' </summary>
    Private Sub FilteredUIZahlenClicked(sender As Object, e As RoutedEventArgs)

        Dim tmpMenuItem As MenuItem = CType(sender, MenuItem)
        Dim StackPanel As StackPanel = CType(tmpMenuItem.Header, StackPanel)
        Dim cbbox As ComboBox = CType(StackPanel.Children(1), ComboBox)
        Dim tmpTextBox As TextBox = CType(StackPanel.Children(2), TextBox)
        Dim Value As Integer = UtilInt.Convert(tmpTextBox.Text)
        Dim Column As EvrovanUIModelFilterAttribute = TryCast(tmpMenuItem.Tag, EvrovanUIModelFilterAttribute)
        Dim dataView As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)

        If (Column IsNot Nothing) AndAlso dataView IsNot Nothing Then
            UIModelZahlFilteredOperator = cbbox.SelectedValue
            UIModelZahlFilteredValue = UtilInt.Convert(Value)
            ' The attribute field, not UIModelZahlFilteredColumn, is what FilterUIZahlPredicate
            ' checks.
            UIModelZahlFilteredAttribute = Column
            CancelEdit()
            dataView.Filter = New Predicate(Of Object)(AddressOf FilterUIZahlPredicate)
            Dim Text As String = Column.ColumnHeaderName & " " & UIModelZahlFilteredOperator & " " & UIModelZahlFilteredValue
            IsFilter(True, Text, Text)
        End If

    End Sub

    ''' <summary>
    ''' Predicate installed by FilterZahlClicked; True keeps the row. A missing column, value or
    ''' operator keeps every row, so a partly set filter shows everything.
    ''' </summary>
    Private Function FilterZahlPredicate(obj As Object) As Boolean

        If ((UIModelZahlFilteredColumn Is Nothing) OrElse UIModelZahlFilteredValue = Nothing) Then Return True
        If ((UIModelZahlFilteredOperator = "")) Then Return True

        Dim uimodel As Object = obj
        ' Late-bound call: the property is looked up by table column name on each row's own type,
        ' and its value is converted to Double for the comparison.
        Dim pInfo As PropertyInfo = uimodel.GetValidationProperty(UIModelZahlFilteredColumn.TableColumnName, obj.GetType())
        Dim pValue As Double = pInfo.GetValue(obj, Nothing)

        ' A row that passes records its column in FilteredColumns with an empty filter string
        ' before it is kept. An operator not listed here drops every row. Example: operator "<"
        ' with value 10 keeps a row holding 7.5 and drops one holding 12.
        Select Case UIModelZahlFilteredOperator
            Case "="
                If pValue.Equals(UIModelZahlFilteredValue) Then
                    FilteredColumns.AddFilterString(UIModelZahlFilteredColumn.ColumnName, "", UIModelZahlFilteredColumn.TableColumnName)
                    Return True
                End If
            Case ">"
                If pValue > UIModelZahlFilteredValue Then
                    FilteredColumns.AddFilterString(UIModelZahlFilteredColumn.ColumnName, "", UIModelZahlFilteredColumn.TableColumnName)
                    Return True
                End If
            Case ">="
                If pValue >= UIModelZahlFilteredValue Then
                    FilteredColumns.AddFilterString(UIModelZahlFilteredColumn.ColumnName, "", UIModelZahlFilteredColumn.TableColumnName)
                    Return True
                End If
            Case "<"
                If pValue < UIModelZahlFilteredValue Then
                    FilteredColumns.AddFilterString(UIModelZahlFilteredColumn.ColumnName, "", UIModelZahlFilteredColumn.TableColumnName)
                    Return True
                End If
            Case "<="
                If pValue <= UIModelZahlFilteredValue Then
                    FilteredColumns.AddFilterString(UIModelZahlFilteredColumn.ColumnName, "", UIModelZahlFilteredColumn.TableColumnName)
                    Return True
                End If
            Case "≠"
                If pValue <> UIModelZahlFilteredValue Then
                    FilteredColumns.AddFilterString(UIModelZahlFilteredColumn.ColumnName, "", UIModelZahlFilteredColumn.TableColumnName)
                    Return True
                End If
        End Select

        Return False

    End Function

    ''' <summary>
    ''' Predicate installed by FilteredUIZahlenClicked. It maps the attribute's header name to a
    ''' property name and compares each row's value with the stored operator and value in the same
    ''' way as FilterZahlPredicate.
    ''' </summary>
    Private Function FilterUIZahlPredicate(obj As Object) As Boolean

        If ((UIModelZahlFilteredAttribute Is Nothing)) Then Return True
        If ((UIModelStringFilteredOperator = "")) Then Return True

        Try
            ' The property name is resolved through the model in CurrentCell rather than through
            ' obj, so this predicate needs a current cell on every call.
            Dim CurrentModel = CurrentCell.Item
            Dim PropertyName As String = CurrentModel.GetPropertyName(UIModelZahlFilteredAttribute.ColumnHeaderName)
            Dim uimodel As Object = obj
            Dim pInfo As PropertyInfo = uimodel.GetValidationProperty(PropertyName, obj.GetType())
            Dim pValue As Double = pInfo.GetValue(obj, Nothing)

            Select Case UIModelZahlFilteredOperator
                Case "="
                    If pValue.Equals(UIModelZahlFilteredValue) Then
                        FilteredColumns.AddFilterString(UIModelZahlFilteredAttribute.ColumnHeaderName, "", PropertyName)
                        Return True
                    End If
                Case ">"
                    If pValue > UIModelZahlFilteredValue Then
                        FilteredColumns.AddFilterString(UIModelZahlFilteredAttribute.ColumnHeaderName, "", PropertyName)
                        Return True
                    End If
                Case ">="
                    If pValue >= UIModelZahlFilteredValue Then
                        FilteredColumns.AddFilterString(UIModelZahlFilteredAttribute.ColumnHeaderName, "", PropertyName)
                        Return True
                    End If
                Case "<"
                    If pValue < UIModelZahlFilteredValue Then
                        FilteredColumns.AddFilterString(UIModelZahlFilteredAttribute.ColumnHeaderName, "", PropertyName)
                        Return True
                    End If
                Case "<="
                    If pValue <= UIModelZahlFilteredValue Then
                        FilteredColumns.AddFilterString(UIModelZahlFilteredAttribute.ColumnHeaderName, "", PropertyName)
                        Return True
                    End If
                Case "≠"
                    If pValue <> UIModelZahlFilteredValue Then
                        FilteredColumns.AddFilterString(UIModelZahlFilteredAttribute.ColumnHeaderName, "", PropertyName)
                        Return True
                    End If
            End Select

        Catch ex As Exception
            ' Any failure, such as no current cell, an unknown property or a value that does not
            ' convert to Double, removes all filters, and this row is then dropped.
            DeleteAllFilter()
        End Try

        Return False

    End Function
    ' Fuer die boolean werte
    Private Function CheckedFilerMenuItem(_FilterColumn As EvrovanColumnFilterCheckClass) As MenuItem

        ' Builds the entry for a yes/no column: a label, a ComboBox with the checked states the
        ' column allows, and a trailing " filtern" text. Clicks go to FilterCheckedClicked.
        Dim mi As New MenuItem

        Dim ColFilters As EvrovanColumnBilderUCheckFilter = _FilterColumn.ColumnFilterMöglichkeit

        Dim StackPanel As New StackPanel With {.Orientation = Orientation.Horizontal}

        Dim tb As New TextBlock

        tb.Text = _FilterColumn.ColumnName

        tb.VerticalAlignment = VerticalAlignment.Center
        StackPanel.Children.Add(tb)

        Dim cb As New ComboBox

        ' "ist angehakt" is added before "ist nicht angehakt", so with both flags set index 0
        ' means checked and index 1 means unchecked.
        If (ColFilters And EvrovanColumnBilderUCheckFilter.gleich) <> 0 Then
            cb.Items.Add("ist angehakt")
        End If

        If (ColFilters And EvrovanColumnBilderUCheckFilter.ungleich) <> 0 Then
            cb.Items.Add("ist nicht angehakt")
        End If

        cb.Margin = New Thickness(4, 0, 0, 0)
        cb.MinWidth = 30
        cb.SelectedIndex = 0

        Select Case _FilterColumn.SourceType
            Case EvrovanColumnFilterSourceTyp.Datatable

            Case EvrovanColumnFilterSourceTyp.EvrovanUIModel

                ' For UI-model columns the choice is preset from the current cell's value: True
                ' selects the first entry and anything else the second.
                Dim CurrentModel As EvrovanUIModelBase = CurrentCell.Item
                Dim prposinfo As Object = CurrentModel.GetValidationProperty(_FilterColumn.TableColumnName, CurrentModel.GetType())

                ' If the property is not found, prposinfo stays Nothing and that Nothing goes to
                ' UtilBool.Convert.
                If (prposinfo IsNot Nothing) Then
                    prposinfo = prposinfo.GetValue(CurrentModel, Nothing)
                End If
                prposinfo = UtilBool.Convert(prposinfo)
                If prposinfo Then
                    cb.SelectedIndex = 0
                Else
                    cb.SelectedIndex = 1
                End If


        End Select

        cb.VerticalAlignment = VerticalAlignment.Center
        cb.VerticalContentAlignment = VerticalAlignment.Center

        ' The ComboBox must be child 1, which is the index FilterCheckedClicked reads.
        StackPanel.Children.Add(cb)

        tb = New TextBlock

        tb.Text = " filtern"

        tb.VerticalAlignment = VerticalAlignment.Center
        StackPanel.Children.Add(tb)

        mi.Header = StackPanel
        mi.Tag = _FilterColumn

        mi.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilterCheckedClicked))

        Return mi

    End Function

    ''' <summary>
    ''' Attribute-based counterpart of CheckedFilerMenuItem. Its preset always reads the current
    ''' cell's model, and clicks go to FilteredUICheckedClicked.
    ''' </summary>
    Private Function CheckedUIFilterMenuItem(_UIModelAttributes As EvrovanUIModelFilterAttribute) As MenuItem

        Dim mi As New MenuItem

        Dim ColFilters As EvrovanAlleFilter = _UIModelAttributes.FilterMöglichkeit

        Dim StackPanel As New StackPanel With {.Orientation = Orientation.Horizontal}

        Dim tb As New TextBlock

        tb.Text = _UIModelAttributes.ColumnHeaderName

        tb.VerticalAlignment = VerticalAlignment.Center
        StackPanel.Children.Add(tb)

        Dim cb As New ComboBox

        If (ColFilters And EvrovanAlleFilter.gleich) <> 0 Then
            cb.Items.Add("ist angehakt")
        End If

        If (ColFilters And EvrovanAlleFilter.ungleich) <> 0 Then
            cb.Items.Add("ist nicht angehakt")
        End If

        cb.Margin = New Thickness(4, 0, 0, 0)
        cb.MinWidth = 30
        cb.SelectedIndex = 0

        Dim uimodel As EvrovanUIModelFilterBase = CurrentCell.Item
        Try
            ' The header name is mapped to a property name, the value is read from the current
            ' cell's model and is converted to Boolean.
            Dim pValue As Boolean = UtilBool.Convert(uimodel.GetValidationProperty(uimodel.GetPropertyName(_UIModelAttributes.ColumnHeaderName), uimodel.GetType()).GetValue(uimodel, Nothing))

            If (pValue) Then
                cb.SelectedIndex = 0
            Else
                cb.SelectedIndex = 1
            End If

        Catch ex As Exception
            ' On any failure a message box is shown and the first entry stays selected.
            MsgBox("Value not found in current cell!")
        End Try


        cb.VerticalAlignment = VerticalAlignment.Center
        cb.VerticalContentAlignment = VerticalAlignment.Center

        ' A locked attribute disables the ComboBox, so the preset from the current cell cannot be
        ' changed.
        cb.IsEnabled = Not _UIModelAttributes.EingabeGesperrt

        StackPanel.Children.Add(cb)

        tb = New TextBlock

        tb.Text = " filtern"

        tb.VerticalAlignment = VerticalAlignment.Center
        StackPanel.Children.Add(tb)

        mi.Header = StackPanel
        mi.Tag = _UIModelAttributes

        mi.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilteredUICheckedClicked))

        Return mi

    End Function

    ''' <summary>
    ''' Applies a yes/no filter. DataTable columns get an expression through AddFilter; UI-model
    ''' columns get FilterCheckedPredicate.
    ''' </summary>
    Private Sub FilterCheckedClicked(sender As Object, e As RoutedEventArgs)

        Dim tmpMenuItem As MenuItem = CType(sender, MenuItem)
        Dim StackPanel As StackPanel = CType(tmpMenuItem.Header, StackPanel)
        Dim cbbox As ComboBox = CType(StackPanel.Children(1), ComboBox)
        ' Only the text "ist angehakt" (in any letter case, due to Option Compare Text) means
        ' True; any other selection means False.
        Dim Value As Boolean = (cbbox.SelectedValue = "ist angehakt")
        Dim Column As EvrovanColumnFilterCheckClass = TryCast(tmpMenuItem.Tag, EvrovanColumnFilterCheckClass)
        Dim dataView As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)

        If (Column IsNot Nothing) AndAlso dataView IsNot Nothing Then

            Select Case Column.SourceType

                Case EvrovanColumnFilterSourceTyp.Datatable
                    ' Checked becomes 1 and unchecked becomes 0, giving, for example,
                    ' "(TableColumnName = 0)".
                    Dim FilterString As String = " = 1"
                    If Value Then
                        FilterString = " = 1"
                    Else
                        FilterString = " = 0"
                    End If

                    AddFilter("(" & Column.TableColumnName & FilterString & ")", Column.ColumnName, Column.TableColumnName)

                Case EvrovanColumnFilterSourceTyp.EvrovanUIModel
                    UIModelCheckedFilteredColumn = Column
                    UIModelCheckedFilteredValue = Value
                    ' CancelEdit must come before the Filter assignment, for the same reason as in
                    ' FilterZahlClicked.
                    CancelEdit()
                    dataView.Filter = New Predicate(Of Object)(AddressOf FilterCheckedPredicate)

                    ' Both branches build the same text, so the description is the column name
                    ' followed by the chosen entry.
                    Dim Text As String = ""
                    If Value Then
                        Text = Column.TableColumnName & " " & cbbox.SelectedValue
                    Else
                        Text = Column.TableColumnName & " " & cbbox.SelectedValue
                    End If

                    Dim iText As String = Column.TableColumnName & " " & cbbox.SelectedValue
                    IsFilter(True, iText, Text)

            End Select

        End If


    End Sub

    ''' <summary>
    ''' Attribute-based counterpart. It stores the Boolean and the attribute for
    ''' FilterUICheckedPredicate and describes the filter by the header name.
    ''' </summary>
    Private Sub FilteredUICheckedClicked(sender As Object, e As RoutedEventArgs)

        Dim tmpMenuItem As MenuItem = CType(sender, MenuItem)
        Dim StackPanel As StackPanel = CType(tmpMenuItem.Header, StackPanel)
        Dim cbbox As ComboBox = CType(StackPanel.Children(1), ComboBox)
        Dim Value As Boolean = (cbbox.SelectedValue = "ist angehakt")
        Dim Column As EvrovanUIModelFilterAttribute = TryCast(tmpMenuItem.Tag, EvrovanUIModelFilterAttribute)
        Dim dataView As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)

        If (Column IsNot Nothing) AndAlso dataView IsNot Nothing Then
            UIModelCheckedFilteredValue = UtilBool.Convert(Value)
            UIModelCheckedFilteredAttribute = Column
            CancelEdit()
            dataView.Filter = New Predicate(Of Object)(AddressOf FilterUICheckedPredicate)
            Dim Text As String = Column.ColumnHeaderName & " " & cbbox.SelectedValue

            IsFilter(True, Text, Text)

        End If

    End Sub

    ''' <summary>
    ''' Keeps rows whose property, converted to Boolean, equals the stored value; each kept row
    ''' records its column in FilteredColumns. With no column set, every row is kept.
    ''' </summary>
    Private Function FilterCheckedPredicate(obj As Object) As Boolean

        If (UIModelCheckedFilteredColumn Is Nothing) Then Return True

        Dim uimodel As Object = obj
        Dim pInfo As PropertyInfo = uimodel.GetValidationProperty(UIModelCheckedFilteredColumn.TableColumnName, obj.GetType())
        Dim pValue As Boolean = pInfo.GetValue(obj, Nothing)

        If Not (pValue = UIModelCheckedFilteredValue) Then
            Return False
        Else
            FilteredColumns.AddFilterString(UIModelCheckedFilteredColumn.ColumnName, "", UIModelCheckedFilteredColumn.TableColumnName)
            Return True
        End If

    End Function

    ''' <summary>
    ''' Predicate installed by FilteredUICheckedClicked. It resolves the property name through the
    ''' current cell's model, as FilterUIZahlPredicate does, and compares each row's Boolean with
    ''' the stored value.
    ''' </summary>
    Private Function FilterUICheckedPredicate(obj As Object) As Boolean

        If ((UIModelCheckedFilteredAttribute Is Nothing)) Then Return True
        If ((UIModelStringFilteredOperator = "")) Then Return True

        Try
            Dim CurrentModel = CurrentCell.Item
            Dim PropertyName As String = CurrentModel.GetPropertyName(UIModelCheckedFilteredAttribute.ColumnHeaderName)
            Dim uimodel = obj
            Dim pInfo As PropertyInfo = uimodel.GetValidationProperty(PropertyName, obj.GetType())
            Dim pValue As Boolean = pInfo.GetValue(obj, Nothing)

            If Not (pValue = UIModelCheckedFilteredValue) Then
                Return False
            Else
                FilteredColumns.AddFilterString(UIModelCheckedFilteredAttribute.ColumnHeaderName, "", PropertyName)
                Return True
            End If

        Catch ex As Exception
            ' If the property cannot be resolved or read, all filters are removed and this row is
            ' dropped.
            DeleteAllFilter()
        End Try

        Return False

    End Function

#End Region

#Region "FilterDateAuswahlMenu"

    ''' <summary>
    ''' Builds a date filter entry: a label, a ComboBox of the comparisons the column allows, a
    ''' DatePicker and a trailing " filtern" text. The DatePicker is child 2 of the header.
    ''' </summary>
    Private Function DateFilterMenuItemAuswahl(_FilterColumn As EvrovanColumnFilterDateClass) As MenuItem

        Dim mi As New MenuItem
        Dim ColFilters As EvrovanColumnDateFilter = _FilterColumn.ColumnFilterMöglichkeit

        ' Horizontales Stackpanel erstellen
        Dim StackPanel As New StackPanel With {.Orientation = Orientation.Horizontal}

        ' Textblock fuer den Header
        Dim tb As New TextBlock

        tb.Text = _FilterColumn.ColumnName

        tb.VerticalAlignment = VerticalAlignment.Center
        StackPanel.Children.Add(tb)

        Dim cb As New ComboBox

        ' Options are added in a fixed order and only when their flag is set, so SelectedIndex 0
        ' selects the first allowed comparison, not necessarily "gleich".
        If (ColFilters And EvrovanColumnDateFilter.gleich) <> 0 Then
            cb.Items.Add("gleich")
        End If

        If (ColFilters And EvrovanColumnDateFilter.vorher) <> 0 Then
            cb.Items.Add("vor")
        End If

        If (ColFilters And EvrovanColumnDateFilter.vorherGleich) <> 0 Then
            cb.Items.Add("vor oder gleich")
        End If

        If (ColFilters And EvrovanColumnDateFilter.später) <> 0 Then
            cb.Items.Add("nach")
        End If

        If (ColFilters And EvrovanColumnDateFilter.späterGleich) <> 0 Then
            cb.Items.Add("nach oder gleich")
        End If

        If (ColFilters And EvrovanColumnDateFilter.ungleich) <> 0 Then
            cb.Items.Add("nicht")
        End If

        cb.Margin = New Thickness(4, 0, 0, 0)
        cb.MinWidth = 30
        cb.SelectedIndex = 0
        cb.VerticalAlignment = VerticalAlignment.Center
        cb.VerticalContentAlignment = VerticalAlignment.Center
        StackPanel.Children.Add(cb)

        ' Eine Datepicker 
        Dim dp As New DatePicker

        ' Today is the default date; DataTable columns keep it.
        Dim date1 As Date = Today()

        Select Case _FilterColumn.SourceType
            Case EvrovanColumnFilterSourceTyp.Datatable

            Case EvrovanColumnFilterSourceTyp.EvrovanUIModel

                ' For UI-model columns the date is preset from the current cell's value through
                ' UtilDate.NZ.
                Dim CurrentModel As EvrovanUIModelBase = CurrentCell.Item
                Dim prposinfo = CurrentModel.GetValidationProperty(_FilterColumn.TableColumnName, CurrentModel.GetType()).GetValue(CurrentModel, Nothing)

                date1 = UtilDate.NZ(prposinfo)

        End Select

        dp.SelectedDate = date1
        dp.MinWidth = 100
        dp.Margin = New Thickness(4, 0, 0, 0)
        dp.VerticalContentAlignment = VerticalAlignment.Center

        StackPanel.Children.Add(dp)

        tb = New TextBlock

        tb.Text = " filtern"

        tb.VerticalAlignment = VerticalAlignment.Center
        StackPanel.Children.Add(tb)

        mi.Header = StackPanel
        mi.Tag = _FilterColumn

        ' The Tag and the header layout are what FilterDateClicked receives through the sender.
        mi.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilterDateClicked))

        Return mi

    End Function
#End Region


End Class
