' Builds the "Filter" context-menu entries for the grid's current cell and applies the chosen text
' filter. ShowUIFilterSubMenu reads the filter attribute of the current column from the row object
' and hands it to a type-specific builder. Each builder returns a MenuItem whose header is a
' horizontal StackPanel (label, operator ComboBox, value TextBox, trailing text) and whose Tag
' carries the column or attribute description. The click handlers read that panel back by child
' position. For UI-model sources they store operator, value and column in shared fields and
' install a predicate on the default collection view, while DataTable sources get a row-filter
' expression string passed to AddFilter. Option Compare Text makes string "=" and Select Case
' comparisons case-insensitive, including the operator matching in the predicates.
Option Compare Text

Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Media.Imaging
Imports System.Windows.Controls.Primitives
Imports System.Diagnostics.CodeAnalysis
Imports System.Windows.Media.Animation

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

Partial Public Class EvrovanDataGrid : Inherits DataGrid


#Region " Filter Variabeln "

    ' Eigenschaften für StringFilter

#End Region 'Filter Variabeln

#Region " Sub-PopupMenu "


    ''' <summary>
    ''' Needs a current cell whose item derives from EvrovanUIModelFilterBase, or the cast or the
    ''' attribute lookup fails. The attribute is looked up by the column header text, and Nothing is
    ''' returned when the column has no filter attribute, so callers must cope with a missing
    ''' submenu.
    ''' </summary>
    Private Function ShowUIFilterSubMenu() As MenuItem
        Dim SubMenu As MenuItem = New MenuItem
        Dim mi As MenuItem

        SubMenu.Header = "Filter"
        SubMenu.Tag = cMenuItemTag
        ' Mitgegebenes Objekt ist vom Typ
        Dim ui As EvrovanUIModelFilterBase = CType(CurrentCell.Item, EvrovanUIModelFilterBase)
        Dim UIFilterAttribute As EvrovanUIModelFilterAttribute = ui.GetPropertyAttributes(CStr(CurrentCell.Column.Header))
        If UIFilterAttribute Is Nothing Then Return Nothing
        ' Adds at most one type-specific entry, chosen by FilterTyp; if the builder returns
        ' Nothing or FilterTyp matches no case, the submenu holds only the delete entry added
        ' below.
        Select Case UIFilterAttribute.FilterTyp
            Case EvrovanFilterHauptTypen.Text ' EvrovanFilterTyp
                mi = StringUIFilterMenuItem(UIFilterAttribute)
                If mi IsNot Nothing Then SubMenu.Items.Add(mi)
            Case EvrovanFilterHauptTypen.Zahl
                mi = ZahlenUIFilterMenuItem(UIFilterAttribute)
                If mi IsNot Nothing Then SubMenu.Items.Add(mi)

            Case EvrovanFilterHauptTypen.Check
                mi = CheckedUIFilterMenuItem(UIFilterAttribute)
                If mi IsNot Nothing Then SubMenu.Items.Add(mi)

            Case EvrovanFilterHauptTypen.Datum
                mi = DateUIFilterMenuItem(UIFilterAttribute)
                If mi IsNot Nothing Then SubMenu.Items.Add(mi)
            Case EvrovanFilterHauptTypen.Bild
                mi = BildUIFilterMenuItem(UIFilterAttribute)
                If mi IsNot Nothing Then SubMenu.Items.Add(mi)
        End Select


        ' The "Filter löschen" entry is always appended after the type-specific entry.
        Dim ltem As New MenuItem()
        ltem.Header = "Filter löschen"

        Dim img As EvrovanAusgrauImage = New EvrovanAusgrauImage
        Dim bimg As New BitmapImage()
        bimg.BeginInit()
        ' UriSource must be set between BeginInit and EndInit. The pack URI depends on the
        ' Quatero.Basis.WPF assembly name and the image path.
        bimg.UriSource = New Uri("pack://application:,,,/Quatero.Basis.WPF;component/Images/Allg/FilterLoeschen16.png")
        bimg.EndInit()

        img.Source = bimg
        img.Width = 16
        img.Height = 16

        ' The Tag records that the filter came from the UI-model path, for the delete handler to
        ' read.
        ltem.Tag = EvrovanColumnFilterSourceTyp.EvrovanUIModel
        Dim view = CollectionViewSource.GetDefaultView(ItemsSource)
        ' Enabled only while the default view has a Filter predicate installed; the greyed image
        ' copies this state so the icon also looks disabled.
        ltem.IsEnabled = IIf(view.Filter Is Nothing, False, True)
        img.IsEnabled = ltem.IsEnabled
        ltem.Icon = img
        ltem.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilterUILoeschenClicked))
        SubMenu.Items.Add(ltem)

        ' The image and bitmap variables are reused to build the submenu's own icon; the delete
        ' entry keeps its own image instance.
        img = New EvrovanAusgrauImage
        bimg = New BitmapImage()
        bimg.BeginInit()
        bimg.UriSource = New Uri("pack://application:,,,/Quatero.Basis.WPF;component/Images/Allg/Filter16.png")
        bimg.EndInit()

        img.Source = bimg
        img.Width = 16
        img.Height = 16

        SubMenu.Icon = img

        Return SubMenu

    End Function
    ''' <summary>
    ''' Builds the text-filter entry for a column filter class, used for both DataTable and UI-model
    ''' sources. The ComboBox lists only operators whose flag bit is set. For example, flags
    ''' gleich|endetMit give the items "gleich" and "endet mit", and index 0 preselects "gleich".
    ''' The item strings must match the Case labels in FilterStringClicked and FilterStringPredicate
    ''' exactly.
    ''' </summary>
    Private Function StringFilterMenuItem(ByVal _FilterColum As EvrovanColumnFilterStringClass) As MenuItem
        Dim Filterstringliste As New Collections.ObjectModel.Collection(Of String)
        Dim miContext As MenuItem = New MenuItem()

        Dim StringFilterMöglichkeit As EvrovanColumnStringFilter = _FilterColum.ColumnFilterMöglichkeit

        ' Aufbau des Menu Items 
        ' Grid zeichnen
        Dim sp As StackPanel = New StackPanel
        sp.Orientation = Orientation.Horizontal


        Dim tbHead As TextBlock = New TextBlock
        tbHead.Text = _FilterColum.ColumnName
        tbHead.VerticalAlignment = VerticalAlignment.Center
        sp.Children.Add(tbHead)

        Dim cb As ComboBox = New ComboBox
        ' "And" on the flag value yields a nonzero number when the bit is set, which VB treats as
        ' True.
        If StringFilterMöglichkeit And EvrovanColumnStringFilter.gleich Then
            cb.Items.Add("gleich")
        End If
        If StringFilterMöglichkeit And EvrovanColumnStringFilter.enthält Then
            cb.Items.Add("enthält")
        End If
        If StringFilterMöglichkeit And EvrovanColumnStringFilter.fängtanMit Then
            cb.Items.Add("beginnt mit")
        End If
        If StringFilterMöglichkeit And EvrovanColumnStringFilter.endetMit Then
            cb.Items.Add("endet mit")
        End If
        cb.Margin = New Thickness(4, 0, 0, 0)
        cb.MinWidth = 30
        cb.SelectedIndex = 0
        cb.VerticalAlignment = VerticalAlignment.Center
        cb.VerticalContentAlignment = VerticalAlignment.Center

        sp.Children.Add(cb)

        ' Das Suchfeld aufbauen
        Dim sytb As New EvrovanTextBox
        Dim Anfangswert As String = ""

        ' DataTable sources start with an empty search field; UI-model sources prefill it with the
        ' current row's property named by TableColumnName.
        Select Case _FilterColum.SourceType
            Case EvrovanColumnFilterSourceTyp.Datatable
            Case EvrovanColumnFilterSourceTyp.EvrovanUIModel
                Dim ui As EvrovanUIModelBase = CType(CurrentCell.Item, EvrovanUIModelBase)
                Dim o As Object = ui.GetValidationProperty(_FilterColum.TableColumnName, ui.GetType)
                ' The value is only read when the property lookup returned something.
                If o IsNot Nothing Then
                    o = o.GetValue(ui, Nothing)
                End If

                Anfangswert = UtilString.NZ(o)
        End Select


        ' Bindung abkoppeln
        sytb.Text = Anfangswert
        ' Selecting the prefilled text lets the user overwrite it by typing.
        sytb.SelectAll()
        sytb.MinWidth = 100
        sytb.Margin = New Thickness(4, 0, 0, 0)
        sytb.VerticalContentAlignment = VerticalAlignment.Center

        ' The list is created empty here and nothing in this method fills it.
        sytb.EvrovanAutoCompleteCollection = Filterstringliste
        sp.Children.Add(sytb)

        tbHead = New TextBlock
        tbHead.Text = " filtern"
        tbHead.VerticalAlignment = VerticalAlignment.Center

        sp.Children.Add(tbHead)
        ' Grid 
        miContext.Header = sp
        ' The Tag hands the column description to FilterStringClicked, which tells DataTable and
        ' UI-model sources apart by its SourceType.
        miContext.Tag = _FilterColum
        miContext.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilterStringClicked))

        Return miContext
    End Function
#End Region

#Region "Eingabetyp UIModel "
    ''' <summary>
    ''' Attribute-driven variant of the text entry. The label is ColumnHeaderName and the operators
    ''' come from the EvrovanAlleFilter flags. The prefill is read from the property that
    ''' GetPropertyName maps the header to. If the lookup or read throws, a message box is shown and
    ''' the field stays empty, but the item is still returned.
    ''' </summary>
    Private Function StringUIFilterMenuItem(ByVal _UIModelAttributes As EvrovanUIModelFilterAttribute) As MenuItem
        Dim miContext As MenuItem = New MenuItem()
        Dim StringFilterMöglichkeit As EvrovanAlleFilter = _UIModelAttributes.FilterMöglichkeit

        '' Aufbau des Menu Items 
        '' Grid zeichnen
        Dim sp As StackPanel = New StackPanel
        sp.Orientation = Orientation.Horizontal

        Dim tbHead As TextBlock = New TextBlock
        tbHead.Text = _UIModelAttributes.ColumnHeaderName
        tbHead.VerticalAlignment = VerticalAlignment.Center
        sp.Children.Add(tbHead)

        Dim cb As ComboBox = New ComboBox

        If StringFilterMöglichkeit And EvrovanAlleFilter.gleich Then
            cb.Items.Add("gleich")
        End If
        If StringFilterMöglichkeit And EvrovanAlleFilter.enthält Then
            cb.Items.Add("enthält")
        End If
        If StringFilterMöglichkeit And EvrovanAlleFilter.fängtanMit Then
            cb.Items.Add("beginnt mit")
        End If
        If StringFilterMöglichkeit And EvrovanAlleFilter.endetMit Then
            cb.Items.Add("endet mit")
        End If

        cb.Margin = New Thickness(4, 0, 0, 0)
        cb.MinWidth = 30
        cb.SelectedIndex = 0
        cb.VerticalAlignment = VerticalAlignment.Center
        cb.VerticalContentAlignment = VerticalAlignment.Center

        sp.Children.Add(cb)

        ' Das Suchfeld aufbauen
        Dim sytb As New EvrovanTextBox
        Dim Anfangswert As String = ""

        Dim ui As EvrovanUIModelFilterBase = CType(CurrentCell.Item, EvrovanUIModelFilterBase)
        Try
            Dim o = ui.GetValidationProperty(ui.GetPropertyName(_UIModelAttributes.ColumnHeaderName), ui.GetType).GetValue(ui, Nothing)
            Dim AnfangsText As String = UtilString.Convert(o)
            Anfangswert = AnfangsText
        Catch ex As Exception
            MsgBox("Value not found in current cell!")
        End Try
        ' Bindung abkoppeln
        sytb.Text = Anfangswert
        sytb.MinWidth = 100
        sytb.Margin = New Thickness(4, 0, 0, 0)
        sytb.VerticalContentAlignment = VerticalAlignment.Center
        ' When EingabeGesperrt is set the text box is disabled, so the filter can only use the
        ' prefilled value.
        sytb.IsEnabled = Not _UIModelAttributes.EingabeGesperrt
        sp.Children.Add(sytb)


        tbHead = New TextBlock
        tbHead.Text = " filtern"
        tbHead.VerticalAlignment = VerticalAlignment.Center

        sp.Children.Add(tbHead)
        '' Grid 
        miContext.Header = sp
        ' FilteredUIStringClicked reads this attribute back from the Tag.
        miContext.Tag = _UIModelAttributes
        miContext.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilteredUIStringClicked))

        Return miContext
    End Function


#End Region '


#Region "Filter Click Streifen"


    ''' <summary>
    ''' Relies on the header layout built by StringFilterMenuItem: child 1 is the operator ComboBox
    ''' and child 2 the value TextBox. Reordering the panel children breaks these casts.
    ''' </summary>
    Private Sub FilterStringClicked(ByVal sender As Object, ByVal e As RoutedEventArgs)

        ' Iteminformationen auslesen
        Dim DropObjekt As MenuItem = CType(sender, MenuItem)
        Dim sp As StackPanel = CType(DropObjekt.Header, StackPanel)
        Dim cbox As ComboBox = CType(sp.Children(1), ComboBox)
        Dim Textbox As TextBox = CType(sp.Children(2), TextBox)
        Dim Wert As String = Textbox.Text


        ' Filter hinzufügen
        Dim FilterColum As EvrovanColumnFilterStringClass = TryCast(DropObjekt.Tag, EvrovanColumnFilterStringClass)
        Dim view = CollectionViewSource.GetDefaultView(ItemsSource)
        If Not FilterColum Is Nothing AndAlso Not view Is Nothing Then

            ' For DataTable sources a row-filter expression is built. Single quotes in the value
            ' are doubled so it stays one string literal; for example, column Name, "enthält" and
            ' O'Neil give "(Name LIKE '%O''Neil%' )".
            Select Case FilterColum.SourceType
                Case EvrovanColumnFilterSourceTyp.Datatable
                    Dim op As String = " = "
                    ' With no SelectedValuePath, SelectedValue is the selected item itself, so the
                    ' operator label string is matched here.
                    Select Case cbox.SelectedValue
                        Case "gleich" : op = " = '" & Wert.Replace("'", "''") & "' "
                        Case "enthält" : op = " LIKE '%" & Wert.Replace("'", "''") & "%' "
                        Case "beginnt mit" : op = " LIKE '" & Wert.Replace("'", "''") & "*' "
                        Case "endet mit" : op = " LIKE '*" & Wert.Replace("'", "''") & "' "
                    End Select

                    AddFilter("(" & FilterColum.TableColumnName & op & ")", FilterColum.ColumnName, FilterColum.TableColumnName)
                Case EvrovanColumnFilterSourceTyp.EvrovanUIModel
                    ' The operator, value and column must be stored before the predicate is
                    ' installed, because the view calls FilterStringPredicate for every item using
                    ' these fields.
                    UIModelStringFilteredOperator = cbox.SelectedValue
                    UIModelStringFilteredValue = Wert
                    Me.UIModelStringFilteredColumn = FilterColum
                    ' Any pending row edit is cancelled first, because a collection view refuses a
                    ' new Filter while an edit transaction is open.
                    CancelEdit()
                    view.Filter = AddressOf Me.FilterStringPredicate
                    Dim BarText As String = FilterColum.TableColumnName & " " & cbox.SelectedValue & " "
                    Dim bartext2 As String = ""
                    ' Two texts are passed to IsFilter: the full value, and a copy shortened to 15
                    ' characters. For example, the 20-character value abcdefghijklmnopqrst becomes
                    ' "abcdefghijklmno(...)", while BarText keeps the whole value.
                    If Wert.Length > 15 Then bartext2 = bartext2 & """" & Wert.Substring(0, 15) & "(...)" & """" Else bartext2 = bartext2 & """" & Wert & """"
                    BarText = BarText & """" & Wert & """"
                    IsFilter(True, BarText, bartext2)
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Same flow as FilterStringClicked for attribute-based entries, which only have the UI-model
    ''' path. It stores the attribute instead of a column class and installs
    ''' FilterUIStringPredicate.
    ''' </summary>
    Private Sub FilteredUIStringClicked(ByVal sender As Object, ByVal e As RoutedEventArgs)

        ' Iteminformationen auslesen
        Dim DropObjekt As MenuItem = CType(sender, MenuItem)
        Dim sp As StackPanel = CType(DropObjekt.Header, StackPanel)
        Dim cbox As ComboBox = CType(sp.Children(1), ComboBox)
        Dim Textbox As TextBox = CType(sp.Children(2), TextBox)
        Dim Wert As String = Textbox.Text


        ' Filter hinzufügen
        Dim UIModelAttributes As EvrovanUIModelFilterAttribute = TryCast(DropObjekt.Tag, EvrovanUIModelFilterAttribute)
        Dim view = CollectionViewSource.GetDefaultView(ItemsSource)
        If Not UIModelAttributes Is Nothing AndAlso Not view Is Nothing Then

            UIModelStringFilteredOperator = cbox.SelectedValue
            UIModelStringFilteredValue = Wert
            Me.UIModelStringFilteredAttribute = UIModelAttributes
            CancelEdit()
            ' The current edit is cancelled on the line above for the same reason as in
            ' FilterStringClicked, so the new predicate can be set.
            view.Filter = AddressOf Me.FilterUIStringPredicate
            Dim BarText As String = UIModelAttributes.ColumnHeaderName & " " & UIModelStringFilteredOperator & " "
            Dim bartext2 As String = ""
            If Wert.Length > 15 Then bartext2 = bartext2 & """" & Wert.Substring(0, 15) & "(...)" & """" Else bartext2 = bartext2 & """" & Wert & """"
            BarText = BarText & """" & Wert & """"
            IsFilter(True, BarText, bartext2)
        End If
    End Sub

    ''' <summary>
    ''' Called by the collection view once per item. With no column or no operator stored it returns
    ''' True, so every row stays visible. Both sides are lowercased before comparing. For example,
    ''' the value "Müller" with "beginnt mit" and the filter text "MÜ" compares "müller" with "mü"
    ''' and matches.
    ''' </summary>
    Private Function FilterStringPredicate(ByVal obj As Object) As Boolean
        If UIModelStringFilteredColumn Is Nothing Then Return True
        If UIModelStringFilteredOperator = "" Then Return True

        ' Property Info

        Dim o = obj.GetValidationProperty(UIModelStringFilteredColumn.TableColumnName, obj.GetType())
        Dim Info As System.Reflection.PropertyInfo = CType(o, System.Reflection.PropertyInfo)

        Dim Wert As String
        Wert = UtilString.Convert(Info.GetValue((obj), Nothing)).ToLower()

        Select Case UIModelStringFilteredOperator
            Case "gleich"
                If Wert.Equals(UIModelStringFilteredValue.ToLower) Then
                    ' Every matching item also registers the column in FilteredColumns, so this
                    ' call runs once per visible row on each refresh.
                    FilteredColumns.AddFilterString(UIModelStringFilteredColumn.ColumnName,, UIModelStringFilteredColumn.TableColumnName)
                    Return True
                End If
            Case "enthält"
                If Wert.Contains(UIModelStringFilteredValue.ToLower) Then
                    FilteredColumns.AddFilterString(UIModelStringFilteredColumn.ColumnName,, UIModelStringFilteredColumn.TableColumnName)
                    Return True
                End If
            Case "beginnt mit"
                If Wert.StartsWith(UIModelStringFilteredValue.ToLower) Then
                    FilteredColumns.AddFilterString(UIModelStringFilteredColumn.ColumnName,, UIModelStringFilteredColumn.TableColumnName)

                    Return True
                End If
            Case "endet mit"
                If Wert.EndsWith(UIModelStringFilteredValue.ToLower) Then
                    FilteredColumns.AddFilterString(UIModelStringFilteredColumn.ColumnName,, UIModelStringFilteredColumn.TableColumnName)
                    Return True
                End If
        End Select
        ' Items that fail the comparison, or an operator string that matches no case, are hidden.
        Return False
    End Function

    ''' <summary>
    ''' Attribute-based predicate. The property name is resolved from the header through
    ''' CurrentCell.Item on every call, so it depends on a current cell still being set while the
    ''' view refreshes. Any exception clears all filters through DeleteAllFilter and hides the item
    ''' being tested.
    ''' </summary>
    Private Function FilterUIStringPredicate(ByVal obj As Object) As Boolean
        If UIModelStringFilteredAttribute Is Nothing Then Return True
        If UIModelStringFilteredOperator = "" Then Return True
        Try

            ' The current cell's item, not obj, maps the header to a property name; the same name
            ' is then looked up on each item.
            Dim Bezeichnung As String = CType(CurrentCell.Item.GetPropertyName(UIModelStringFilteredAttribute.ColumnHeaderName), String)
            ' Property Info
            Dim Info As System.Reflection.PropertyInfo = CType(obj.GetValidationProperty(Bezeichnung, obj.GetType()), System.Reflection.PropertyInfo)
            Dim Wert As String
            Wert = UtilString.Convert(Info.GetValue((obj), Nothing)).ToLower()

            Select Case UIModelStringFilteredOperator
                Case "gleich"
                    If Wert.Equals(UIModelStringFilteredValue.ToLower) Then
                        ' The header name and the resolved property name are both passed, so
                        ' FilteredColumns records the column the same way as FilterStringPredicate
                        ' does.
                        FilteredColumns.AddFilterString(UIModelStringFilteredAttribute.ColumnHeaderName,, Bezeichnung)
                        Return True
                    End If
                Case "enthält"
                    If Wert.Contains(UIModelStringFilteredValue.ToLower) Then
                        FilteredColumns.AddFilterString(UIModelStringFilteredAttribute.ColumnHeaderName,, Bezeichnung)
                        Return True
                    End If
                Case "beginnt mit"
                    If Wert.StartsWith(UIModelStringFilteredValue.ToLower) Then
                        FilteredColumns.AddFilterString(UIModelStringFilteredAttribute.ColumnHeaderName,, Bezeichnung)

                        Return True
                    End If
                Case "endet mit"
                    If Wert.EndsWith(UIModelStringFilteredValue.ToLower) Then
                        FilteredColumns.AddFilterString(UIModelStringFilteredAttribute.ColumnHeaderName,, Bezeichnung)
                        Return True
                    End If
            End Select

        Catch ex As Exception
            ' DeleteAllFilter runs from inside the predicate, so an item whose property cannot be
            ' read ends all filtering rather than only being skipped.
            DeleteAllFilter()
        End Try
        Return False
    End Function
#End Region


#Region "Filter Zahlen - klassisch"

    ''' <summary>
    ''' Numeric counterpart of StringFilterMenuItem. The operator items are "=", "&gt;", "&gt;=",
    ''' "&lt;", "&lt;=" and "≠", added only when their flag bit is set and always in that order, so
    ''' index 0 selects the first allowed one. The Tag carries the column class for
    ''' FilterZahlClicked.
    ''' </summary>
    Private Function ZahlenFilterMenuItem(ByVal _FilterColumn As EvrovanColumnFilterZahlClass) As MenuItem
        Dim miContext As MenuItem = New MenuItem()
        Dim NumFilterMöglichkeit As EvrovanColumnZahlFilter = _FilterColumn.ColumnFilterMöglichkeit
        ' Aufbau des Menu Items 
        ' Grid zeichnen
        Dim sp As StackPanel = New StackPanel
        sp.Orientation = Orientation.Horizontal

        Dim tbHead As TextBlock = New TextBlock
        tbHead.Text = _FilterColumn.ColumnName
        tbHead.VerticalAlignment = VerticalAlignment.Center
        sp.Children.Add(tbHead)
        Dim cb As ComboBox = New ComboBox
        If NumFilterMöglichkeit And EvrovanColumnZahlFilter.gleich Then
            cb.Items.Add("=")
        End If
        If NumFilterMöglichkeit And EvrovanColumnZahlFilter.größer Then
            cb.Items.Add(">")
        End If

        If NumFilterMöglichkeit And EvrovanColumnZahlFilter.größerGleich Then
            cb.Items.Add(">=")
        End If
        If NumFilterMöglichkeit And EvrovanColumnZahlFilter.kleiner Then
            cb.Items.Add("<")
        End If

        If NumFilterMöglichkeit And EvrovanColumnZahlFilter.kleinerGleich Then
            cb.Items.Add("<=")
        End If
        If NumFilterMöglichkeit And EvrovanColumnZahlFilter.ungleich Then
            cb.Items.Add("≠")
        End If
        cb.Margin = New Thickness(4, 0, 0, 0)
        cb.MinWidth = 30
        cb.SelectedIndex = 0
        cb.VerticalAlignment = VerticalAlignment.Center
        cb.VerticalContentAlignment = VerticalAlignment.Center

        sp.Children.Add(cb)
        ' Das Suchfeld aufbauen
        Dim sytb As New EvrovanTextBox
        Dim Anfangswert As String = ""

        Select Case _FilterColumn.SourceType
            Case EvrovanColumnFilterSourceTyp.Datatable
            Case EvrovanColumnFilterSourceTyp.EvrovanUIModel
                Dim ui As EvrovanUIModelBase = CType(CurrentCell.Item, EvrovanUIModelBase)
                ' For UI-model sources the current row's value goes through UtilInt.NZ and then
                ' UtilString.NZ to become the prefill text.
                Dim o = ui.GetValidationProperty(_FilterColumn.TableColumnName, ui.GetType).GetValue(ui, Nothing)
                Dim AnfangsText As String = UtilString.NZ(UtilInt.NZ(o))
                Anfangswert = AnfangsText
        End Select


        ' Bindung abkoppeln
        sytb.Text = Anfangswert
        sytb.MinWidth = 100
        sytb.Margin = New Thickness(4, 0, 0, 0)
        sytb.VerticalContentAlignment = VerticalAlignment.Center

        ' The number-only flag is set on this field; the text entries do not set it.
        sytb.EvrovanNurZahlen = True
        sp.Children.Add(sytb)

        tbHead = New TextBlock
        tbHead.Text = " filtern"
        tbHead.VerticalAlignment = VerticalAlignment.Center

        sp.Children.Add(tbHead)
        ' Grid 
        miContext.Header = sp
        miContext.Tag = _FilterColumn
        miContext.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilterZahlClicked))
        Return miContext
    End Function

#Region "Eingabetyp UIModel "
    ''' <summary>
    ''' Attribute-driven numeric entry, built like StringUIFilterMenuItem but with the numeric
    ''' operator symbols. The result is wired to FilteredUIZahlenClicked, which reads the same panel
    ''' layout by child position.
    ''' </summary>
    Private Function ZahlenUIFilterMenuItem(ByVal _UIModelAttributes As EvrovanUIModelFilterAttribute) As MenuItem
        Dim miContext As MenuItem = New MenuItem()
        ' Aufbau des Menu Items 

        Dim NumFilterMöglichkeit As EvrovanAlleFilter = _UIModelAttributes.FilterMöglichkeit
        ' Grid zeichnen
        Dim sp As StackPanel = New StackPanel
        sp.Orientation = Orientation.Horizontal
        ' Label Bezeichnung
        Dim tbHead As TextBlock = New TextBlock
        tbHead.Text = _UIModelAttributes.ColumnHeaderName
        tbHead.VerticalAlignment = VerticalAlignment.Center
        sp.Children.Add(tbHead)


        Dim cb As ComboBox = New ComboBox
        If NumFilterMöglichkeit And EvrovanAlleFilter.gleich Then
            cb.Items.Add("=")
        End If
        If NumFilterMöglichkeit And EvrovanAlleFilter.größer Then
            cb.Items.Add(">")
        End If

        If NumFilterMöglichkeit And EvrovanAlleFilter.größerGleich Then
            cb.Items.Add(">=")
        End If
        If NumFilterMöglichkeit And EvrovanAlleFilter.kleiner Then
            cb.Items.Add("<")
        End If

        If NumFilterMöglichkeit And EvrovanAlleFilter.kleinerGleich Then
            cb.Items.Add("<=")
        End If
        If NumFilterMöglichkeit And EvrovanAlleFilter.ungleich Then
            cb.Items.Add("≠")
        End If
        cb.Margin = New Thickness(4, 0, 0, 0)
        cb.MinWidth = 30
        cb.SelectedIndex = 0
        cb.VerticalAlignment = VerticalAlignment.Center
        cb.VerticalContentAlignment = VerticalAlignment.Center

        sp.Children.Add(cb)
        ' Das Suchfeld aufbauen
        Dim sytb As New EvrovanTextBox
        Dim Anfangswert As String = ""
        Dim ui As EvrovanUIModelFilterBase = CType(CurrentCell.Item, EvrovanUIModelFilterBase)
        Try
            ' The value is read through the property that GetPropertyName maps the header to. It
            ' is turned into text through UtilInt.Convert, so the prefill shows the converted
            ' number rather than the raw value. A failed lookup or read shows a message box and
            ' leaves the field empty.
            Dim Wert = ui.GetValidationProperty(ui.GetPropertyName(_UIModelAttributes.ColumnHeaderName), ui.GetType).GetValue(ui, Nothing)
            Dim AnfangsText As String = CStr(UtilInt.Convert(Wert))
            Anfangswert = AnfangsText
        Catch ex As Exception
            MsgBox("Value not found in current cell!")
        End Try


        ' Bindung abkoppeln
        sytb.Text = Anfangswert
        sytb.MinWidth = 100
        sytb.Margin = New Thickness(4, 0, 0, 0)
        sytb.VerticalContentAlignment = VerticalAlignment.Center
        ' As in the text variant, EingabeGesperrt disables the field so only the prefilled number
        ' can be used.
        sytb.IsEnabled = Not _UIModelAttributes.EingabeGesperrt
        sp.Children.Add(sytb)

        tbHead = New TextBlock
        tbHead.Text = " filtern"
        tbHead.VerticalAlignment = VerticalAlignment.Center

        sp.Children.Add(tbHead)
        ' Grid 
        miContext.Header = sp
        ' FilteredUIZahlenClicked gets the attribute back from the Tag.
        miContext.Tag = _UIModelAttributes
        miContext.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilteredUIZahlenClicked))

        Return miContext
    End Function
#End Region


#End Region '"Filter Zahlen - klassisch"


End Class
