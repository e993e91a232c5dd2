' Builds context-menu items that let the user filter the grid by a date or an image column, then
' applies the chosen filter to the grid's default collection view. Each builder lays out a
' horizontal StackPanel with a caption, an operator ComboBox, a value editor and a suffix, seeds
' the value from the current cell's item, and wires the item's Click to a matching handler. The
' handlers read the operator and value back by child position. For DataTable sources they pass a
' filter expression to AddFilter; for model sources they store operator, value and column in
' instance members and install a predicate. The predicates read those members for each item the
' view evaluates, so the members are set before Filter is assigned. Option Compare Text makes the
' string comparisons on operator captions case-insensitive.
Option Compare Text
Option Explicit On
Imports System.IO
Imports System.ComponentModel
Imports System.Data
Imports System.Reflection
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Imaging
Imports System.Windows.Threading
Imports System.Windows.Data
Imports Xceed.Wpf.Toolkit
Imports DevExpress.Xpf

Partial Public Class EvrovanDataGrid
   Inherits DataGrid

#Region  "Fields"


#End Region

#Region  "Methods"

 'Von EvrovanDataTable kopiert
 Private Function DateUIFilterMenuItem(ByVal _UIModelAttributes As EvrovanUIModelFilterAttribute) As MenuItem
   ' Builds the date filter item for a column described by a UI-model filter attribute. The
   ' panel's child order is fixed: caption at index 0, operator ComboBox at 1, DatePicker at 2 and
   ' suffix at 3. FilteredUIDateClicked reads indexes 1 and 2, so inserting or reordering children
   ' breaks it.
   Dim mMenuItem As New MenuItem
   Dim mFilterMöglichkeit As EvrovanAlleFilter

   mFilterMöglichkeit = _UIModelAttributes.FilterMöglichkeit

   Dim mPanel As New StackPanel
   mPanel.Orientation = Orientation.Horizontal

   'Prefix
   Dim mFilterName As New TextBlock
   mFilterName.Text = _UIModelAttributes.ColumnHeaderName
   mFilterName.VerticalAlignment = VerticalAlignment.Center
   mPanel.Children.Add(mFilterName)

   'Liste der Operatoren - in Abhängigkeit von den Parametern
   Dim mOperators As New ComboBox
   ' Each operator appears only when its flag bit is set in FilterMöglichkeit. The German captions
   ' added here are the exact strings the handlers and predicates match on, so renaming one needs
   ' the same change there. For example, flags with only gleich and ungleich set give a two-entry
   ' list: gleich, then nicht.
   If ((mFilterMöglichkeit And EvrovanAlleFilter.gleich) <> 0) Then
     mOperators.Items.Add("gleich")
   End If

   If ((mFilterMöglichkeit And EvrovanAlleFilter.vorher) <> 0) Then
     mOperators.Items.Add("vor")
   End If

   If ((mFilterMöglichkeit And EvrovanAlleFilter.vorherGleich) <> 0) Then
     mOperators.Items.Add("vor oder gleich")
   End If

   If ((mFilterMöglichkeit And EvrovanAlleFilter.später) <> 0) Then
     mOperators.Items.Add("nach")
   End If

   If ((mFilterMöglichkeit And EvrovanAlleFilter.späterGleich) <> 0) Then
     mOperators.Items.Add("nach oder gleich")
   End If

   If ((mFilterMöglichkeit And EvrovanAlleFilter.ungleich) <> 0) Then
     mOperators.Items.Add("nicht")
   End If

   mOperators.Margin = New Thickness(4, 0, 0, 0)
   mOperators.MinWidth = 30
   ' Preselects the first offered operator, so a click without touching the list uses it.
   mOperators.SelectedIndex = 0
   mOperators.VerticalAlignment = VerticalAlignment.Center
   mOperators.VerticalContentAlignment = VerticalAlignment.Center

   mPanel.Children.Add(mOperators)

   'Die Zeit, die es immer gibt, soll auch immer einen Wert besitzen
   Dim mValue As New DatePicker
   ' Today stays the value when the current item's date can't be read or converted.
   Dim mFilterDateValue As DateTime = Today
   ' The current cell's item must be an EvrovanUIModelFilterBase. This cast is outside the Try,
   ' so another item type throws here instead of showing the message.
   Dim oEvrovanUIModelFilterBase As EvrovanUIModelFilterBase = DirectCast(Me.CurrentCell.Item, EvrovanUIModelFilterBase)

   Try
     ' Maps the column header to a property name on the current item, fetches that property
     ' through GetValidationProperty and reads it by reflection. A failure anywhere in this chain
     ' lands in the Catch, which shows a message and leaves the picker at today.
     Dim oObject As Object = oEvrovanUIModelFilterBase.GetValidationProperty(oEvrovanUIModelFilterBase.GetPropertyName(_UIModelAttributes.ColumnHeaderName), oEvrovanUIModelFilterBase.GetType).GetValue(oEvrovanUIModelFilterBase, Nothing)
     Dim mDate As Date = Datentypen.UtilDate.Convert(oObject)
     mFilterDateValue = mDate
   Catch ex As Exception
     MsgBox("Value not found in current cell!")
   End Try

   mValue.SelectedDate = mFilterDateValue
   mValue.MinWidth = 100
   mValue.Margin = New Thickness(4, 0, 0, 0)
   mValue.VerticalContentAlignment = VerticalAlignment.Center
   ' A locked column still shows the current item's date, but the user can't pick another one.
   mValue.IsEnabled = Not _UIModelAttributes.EingabeGesperrt

   mPanel.Children.Add(mValue)

   'Suffix
   mFilterName = New TextBlock
   mFilterName.Text = " filtern"
   mFilterName.VerticalAlignment = VerticalAlignment.Center
   mPanel.Children.Add(mFilterName)

   mMenuItem.Header = mPanel
   ' The attribute travels in Tag so the click handler knows which column to filter.
   mMenuItem.Tag = _UIModelAttributes

   ' Attached to the routed Click event, so the handler receives this MenuItem as sender.
   mMenuItem.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilteredUIDateClicked))

   Return mMenuItem
 End Function

 ''' <summary>
 ''' Handles items whose Tag is an EvrovanColumnFilterDateClass. A Datatable source gets a filter
 ''' expression, a model source gets a row predicate.
 ''' </summary>
 Private Sub FilterDateClicked(ByVal sender As Object, ByVal e As RoutedEventArgs)
   ' Reads the controls back by child position, which assumes the date builders' layout: ComboBox
   ' at index 1, DatePicker at index 2.
   Dim oMenuItem As MenuItem = DirectCast(sender, MenuItem)
   Dim oPanel As StackPanel = DirectCast(oMenuItem.Header, StackPanel)
   Dim oOperator As ComboBox = DirectCast(oPanel.Children(1), ComboBox)
   Dim oValue As DatePicker = DirectCast(oPanel.Children(2), DatePicker)

   ' With no date picked, GetValueOrDefault yields the default Date, which equals Nothing in the
   ' check below, so the click does nothing.
   Dim oFilter As Date = oValue.SelectedDate.GetValueOrDefault()
   Dim oFilterColumn As EvrovanColumnFilterDateClass = TryCast(oMenuItem.Tag, EvrovanColumnFilterDateClass)

   If oFilter = Nothing Then
     Exit Sub
   End If

   ' The default view of ItemsSource is the view the grid displays, so setting its Filter hides
   ' rows in the grid.
   Dim oView As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)

   If oFilterColumn IsNot Nothing AndAlso oView IsNot Nothing Then
     Select Case oFilterColumn.SourceType

       Case EvrovanColumnFilterSourceTyp.Datatable
         ' Equality is the fallback if the selected operator matches no case. The date text comes
         ' from ToShortDateString and follows the current culture; operator vor gives ' < '<short
         ' date>' ', wrapped below into '(CONVERT(datetime,<TableColumnName>,104) < '<short date>'
         ' )'.
         Dim mOperator As String = " = '" & oFilter.ToShortDateString & "' "

         Select Case oOperator.SelectedValue
           Case "gleich"
             mOperator = " = '" & oFilter.ToShortDateString & "' "
           Case "vor"
             mOperator = " < '" & oFilter.ToShortDateString & "' "
           Case "vor oder gleich"
             mOperator = " <= '" & oFilter.ToShortDateString & "' "
           Case "nach"
             mOperator = " > '" & oFilter.ToShortDateString & "' "
           Case "nach oder gleich"
             mOperator = " >= '" & oFilter.ToShortDateString & "' "
           Case "nicht"
             mOperator = " <> '" & oFilter.ToShortDateString & "' "
         End Select

         AddFilter("(CONVERT(datetime," & oFilterColumn.TableColumnName & ",104)" & mOperator & ")", oFilterColumn.ColumnName, oFilterColumn.TableColumnName)

       Case EvrovanColumnFilterSourceTyp.EvrovanUIModel
         ' Operator, value and column are stored before the predicate is installed, because
         ' FilterDatePredicate reads these members for every item it evaluates.
         UIModelDateFilteredOperator = CStr(oOperator.SelectedValue)
         UIModelDateFilteredValue = oFilter
         UIModelDateFilteredColumn = oFilterColumn

         ' Ends any pending row edit first; a WPF collection view refuses a Filter change during
         ' an AddNew or EditItem transaction.
         CancelEdit()

         ' Assigning Filter makes the view re-evaluate its items with the predicate.
         oView.Filter = AddressOf Me.FilterDatePredicate

         ' Text such as '<TableColumnName> vor <short date>' is passed to IsFilter in both text
         ' arguments.
         Dim oDTextList As String = oFilterColumn.TableColumnName & " " & oOperator.SelectedValue & " " & oFilter.ToShortDateString
         IsFilter(True, oDTextList, oDTextList)

     End Select

   End If
 End Sub

 ''' <summary>
 ''' Handles items built by DateUIFilterMenuItem, whose Tag is an EvrovanUIModelFilterAttribute.
 ''' </summary>
 Private Sub FilteredUIDateClicked(ByVal sender As Object, ByVal e As RoutedEventArgs)
   Dim oMenuItem As MenuItem = DirectCast(sender, MenuItem)
   Dim oPanel As StackPanel = DirectCast(oMenuItem.Header, StackPanel)
   Dim oOperator As ComboBox = DirectCast(oPanel.Children(1), ComboBox)
   Dim oValue As DatePicker = DirectCast(oPanel.Children(2), DatePicker)

   ' Unlike FilterDateClicked, the nullable SelectedDate goes through Datentypen.UtilDate.Convert.
   ' A result equal to the default Date ends the click.
   Dim oFilter As Date = Datentypen.UtilDate.Convert(oValue.SelectedDate)
   Dim oFilterAttributes As EvrovanUIModelFilterAttribute = TryCast(oMenuItem.Tag, EvrovanUIModelFilterAttribute)

   If oFilter = Nothing Then
     Exit Sub
   End If

   Dim oView As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)

   ' A Tag of another type makes TryCast return Nothing, and the click is ignored.
   If oFilterAttributes IsNot Nothing AndAlso oView IsNot Nothing Then

     ' The attribute, not a column class, is stored here, and FilterUIDatePredicate checks it.
     ' FilterDatePredicate uses the separate column member, so the two date filters share only the
     ' operator and value members.
     UIModelDateFilteredOperator = CStr(oOperator.SelectedValue)
     UIModelDateFilteredValue = Datentypen.UtilDate.Convert(oFilter)
     UIModelDateFilteredAttribute = oFilterAttributes

     CancelEdit()

     oView.Filter = AddressOf Me.FilterUIDatePredicate

     ' Produces a label such as '<ColumnHeaderName> nach <short date>'.
     Dim oDTextList As String = oFilterAttributes.ColumnHeaderName & " " & UIModelDateFilteredOperator & " " & UIModelDateFilteredValue.ToShortDateString
     IsFilter(True, oDTextList, oDTextList)

   End If
 End Sub

 ''' <summary>
 ''' Row predicate for model sources filtered through a column class. While the column, a
 ''' date-valued UIModelDateFilteredValue and a non-empty operator are all present, it keeps only
 ''' rows whose date passes the operator. Otherwise it returns True and shows every row.
 ''' </summary>
 Private Function FilterDatePredicate(ByVal obj As Object) As Boolean
   If UIModelDateFilteredColumn IsNot Nothing AndAlso IsDate(UIModelDateFilteredValue) AndAlso
UIModelDateFilteredOperator <> String.Empty Then

     ' Reads the row's property named by TableColumnName by reflection and converts it with CDate.
     ' Nothing here catches an exception, so a missing property or an unconvertible value
     ' propagates out of the predicate.
     Dim oProperty As PropertyInfo = obj.GetValidationProperty(UIModelDateFilteredColumn.TableColumnName, obj.GetType)
     Dim mFilterColumn As Date = CDate(oProperty.GetValue(obj, Nothing))

     Select Case UIModelDateFilteredOperator
       Case "gleich"
         ' Only the row's calendar day is compared, because .Date drops the time. With a picked
         ' value at midnight, a row stamped 14:30 on that day matches gleich, and vor means
         ' strictly earlier days.
         If mFilterColumn.Date.Equals(UIModelDateFilteredValue) Then
           ' AddFilterString runs once for each accepted row on every evaluation, always with the
           ' same column names.
           Me.FilteredColumns.AddFilterString(UIModelDateFilteredColumn.ColumnName, "", UIModelDateFilteredColumn.TableColumnName)
           Return True
         End If

       Case "vor"
         If mFilterColumn.Date < UIModelDateFilteredValue Then
           Me.FilteredColumns.AddFilterString(UIModelDateFilteredColumn.ColumnName, "", UIModelDateFilteredColumn.TableColumnName)
           Return True
         End If

       Case "vor oder gleich"
         If mFilterColumn.Date <= UIModelDateFilteredValue Then
           Me.FilteredColumns.AddFilterString(UIModelDateFilteredColumn.ColumnName, "", UIModelDateFilteredColumn.TableColumnName)
           Return True
         End If

       Case "nach"
         If mFilterColumn.Date > UIModelDateFilteredValue Then
           Me.FilteredColumns.AddFilterString(UIModelDateFilteredColumn.ColumnName, "", UIModelDateFilteredColumn.TableColumnName)
           Return True
         End If

       Case "nach oder gleich"
         If mFilterColumn.Date >= UIModelDateFilteredValue Then
           Me.FilteredColumns.AddFilterString(UIModelDateFilteredColumn.ColumnName, "", UIModelDateFilteredColumn.TableColumnName)
           Return True
         End If

       Case "nicht"
         If Not mFilterColumn.Date.Equals(UIModelDateFilteredValue) Then
           Me.FilteredColumns.AddFilterString(UIModelDateFilteredColumn.ColumnName, "", UIModelDateFilteredColumn.TableColumnName)
           Return True
         End If

     End Select

     ' Reached when the comparison fails or when the operator is none of the six captions.
     Return False
   End If

   ' Without complete filter state, nothing is hidden.
   Return True
 End Function

 ''' <summary>
 ''' Row predicate for the attribute-based date filter. The property name comes from the grid's
 ''' current cell item, not from obj, so CurrentCell.Item must be a model item whenever the view
 ''' evaluates. That call is late-bound because Item is typed Object.
 ''' </summary>
 Private Function FilterUIDatePredicate(ByVal obj As Object) As Boolean
   If UIModelDateFilteredAttribute IsNot Nothing AndAlso UIModelDateFilteredOperator <> String.Empty Then

     ' Any exception while resolving the property, reading or converting the value, or comparing
     ' clears all filters via DeleteAllFilter and rejects this row.
     Try
       Dim oProperty As String = CStr(Me.CurrentCell.Item.GetPropertyName(UIModelDateFilteredAttribute.ColumnHeaderName))
       Dim oObject As PropertyInfo = obj.GetValidationProperty(oProperty, obj.GetType)
       Dim mFilterColumn As Date = Datentypen.UtilDate.Convert(oObject.GetValue(obj, Nothing))

       Select Case UIModelDateFilteredOperator
         Case "gleich"
           If mFilterColumn.Date.Equals(UIModelDateFilteredValue) Then
             ' Records the header name and the resolved property name for each accepted row.
             Me.FilteredColumns.AddFilterString(UIModelDateFilteredAttribute.ColumnHeaderName, "", oProperty)
             Return True
           End If

         Case "vor"
           If mFilterColumn.Date < UIModelDateFilteredValue Then
             Me.FilteredColumns.AddFilterString(UIModelDateFilteredAttribute.ColumnHeaderName, "", oProperty)
             Return True
           End If

         Case "vor oder gleich"
           If mFilterColumn.Date <= UIModelDateFilteredValue Then
             Me.FilteredColumns.AddFilterString(UIModelDateFilteredAttribute.ColumnHeaderName, "", oProperty)
             Return True
           End If

         Case "nach"
           If mFilterColumn.Date > UIModelDateFilteredValue Then
             Me.FilteredColumns.AddFilterString(UIModelDateFilteredAttribute.ColumnHeaderName, "", oProperty)
             Return True
           End If

         Case "nach oder gleich"
           If mFilterColumn.Date >= UIModelDateFilteredValue Then
             Me.FilteredColumns.AddFilterString(UIModelDateFilteredAttribute.ColumnHeaderName, "", oProperty)
             Return True
           End If

         Case "nicht"
           If Not mFilterColumn.Date.Equals(UIModelDateFilteredValue) Then
             Me.FilteredColumns.AddFilterString(UIModelDateFilteredAttribute.ColumnHeaderName, "", oProperty)
             Return True
           End If

       End Select

     Catch ex As Exception
       DeleteAllFilter()
     End Try

     ' The operator matched no case or the comparison failed.
     Return False
   End If

   Return True
 End Function

 ''' <summary>
 ''' Builds the image filter item for a column class. The layout matches the date builders, with an
 ''' ImageEdit at index 2 that FilterBildClicked reads back.
 ''' </summary>
 Private Function BildFilterMenuItemAuswahl(ByVal _FilterColumn As EvrovanColumnFilterBildClass) As MenuItem
   Dim oMenuItem As New MenuItem
   Dim oFilterMöglichkeit As EvrovanColumnBilderUCheckFilter

   oFilterMöglichkeit = _FilterColumn.ColumnFilterMöglichkeit

   Dim oPanel As New StackPanel
   oPanel.Orientation = Orientation.Horizontal

   'Prefix
   Dim oFilterName As New TextBlock
   oFilterName.Text = _FilterColumn.ColumnName
   oFilterName.VerticalAlignment = VerticalAlignment.Center
   oPanel.Children.Add(oFilterName)

   'Liste der Operatoren - in Abhängigkeit von den Parametern
   Dim oOperators As New ComboBox
   ' Images offer only equality and inequality, and the inequality caption here is ungleich, not
   ' nicht as in the date lists.
   If ((oFilterMöglichkeit And EvrovanColumnBilderUCheckFilter.gleich) <> 0) Then
     oOperators.Items.Add("gleich")
   End If

   If ((oFilterMöglichkeit And EvrovanColumnBilderUCheckFilter.ungleich) <> 0) Then
     oOperators.Items.Add("ungleich")
   End If

   oOperators.Margin = New Thickness(4, 0, 0, 0)
   oOperators.MinWidth = 30
   oOperators.SelectedIndex = 0
   oOperators.VerticalAlignment = VerticalAlignment.Center
   oOperators.VerticalContentAlignment = VerticalAlignment.Center
   oPanel.Children.Add(oOperators)

   'Der Wert, in Abhängigkeit vom Wertetyp des Filters
   Dim oValue As New Editors.ImageEdit
   ' The editor's menu gets a template whose visual tree is only an empty horizontal StackPanel.
   ' The editor is also disabled, so it just displays the image.
   Dim mcustomTemplate As New ControlTemplate
   Dim mcustomTemplateFactory As New FrameworkElementFactory(GetType(StackPanel))
   mcustomTemplateFactory.SetValue(StackPanel.OrientationProperty, Orientation.Horizontal)
   mcustomTemplate.VisualTree = mcustomTemplateFactory
   oValue.MenuTemplate = mcustomTemplate
   oValue.Height = 30
   oValue.IsEnabled = False
   Dim oBildArray As Byte() = {}

   ' DataTable sources take no value from the current row, so the array stays empty. Model sources
   ' read the current item's TableColumnName property, and anything that isn't a byte array
   ' becomes empty.
   Select Case _FilterColumn.SourceType
     Case EvrovanColumnFilterSourceTyp.Datatable
     Case EvrovanColumnFilterSourceTyp.EvrovanUIModel
       Dim oEvrovanUIModelBase As EvrovanUIModelBase = DirectCast(Me.CurrentCell.Item, EvrovanUIModelBase)
       Dim oObject As Object = oEvrovanUIModelBase.GetValidationProperty(_FilterColumn.TableColumnName, oEvrovanUIModelBase.GetType).GetValue(oEvrovanUIModelBase, Nothing)
       oBildArray = TryCast(oObject, Byte())

       If oBildArray Is Nothing Then
         oBildArray = {}
       End If

   End Select

   ' The bytes are kept in an instance member at build time, and neither click handler writes this
   ' member. The model filter therefore compares against the image shown when the menu was built.
   UIModelBildFilteredValue = oBildArray

   'Bild aus dem Array erzeugen
   Dim oBitmapImage As New BitmapImage
   ' OnLoad decodes the whole stream during EndInit, so the stream isn't needed afterwards. Freeze
   ' makes the bitmap read-only and usable across threads.
   Dim myStream As New MemoryStream(oBildArray)
   myStream.Position = 0
   oBitmapImage.BeginInit()
   oBitmapImage.CreateOptions = BitmapCreateOptions.PreservePixelFormat
   oBitmapImage.CacheOption = BitmapCacheOption.OnLoad
   'Das wurde dann doch zum Problem
   oBitmapImage.UriSource = Nothing
   oBitmapImage.StreamSource = myStream
   oBitmapImage.EndInit()
   oBitmapImage.Freeze()

   'Jetzt dem Bild zuweisen
   oValue.Source = oBitmapImage

   oPanel.Children.Add(oValue)

   'Suffix
   oFilterName = New TextBlock
   oFilterName.Text = " filtern"
   oFilterName.VerticalAlignment = VerticalAlignment.Center
   oPanel.Children.Add(oFilterName)

   oMenuItem.Header = oPanel
   oMenuItem.Tag = _FilterColumn

   oMenuItem.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilterBildClicked))

   Return oMenuItem
 End Function

 'Von EvrovanDatatable kopiert
 Private Function BildUIFilterMenuItem(ByVal _UIModelAttributes As EvrovanUIModelFilterAttribute) As MenuItem
   ' Attribute-based counterpart of BildFilterMenuItemAuswahl. The image comes from the property
   ' the current item maps ColumnHeaderName to; a read failure shows a message and keeps the empty
   ' array. The click goes to FilteredUIBildClicked.
   Dim oMenuItem As New MenuItem
   Dim oFilterMöglichkeit As EvrovanAlleFilter

   oFilterMöglichkeit = _UIModelAttributes.FilterMöglichkeit

   Dim oPanel As New StackPanel
   oPanel.Orientation = Orientation.Horizontal

   'Prefix
   Dim oFilterName As New TextBlock
   oFilterName.Text = _UIModelAttributes.ColumnHeaderName
   oFilterName.VerticalAlignment = VerticalAlignment.Center
   oPanel.Children.Add(oFilterName)

   'Liste der Operatoren - in Abhängigkeit von den Parametern
   Dim oOperators As New ComboBox
   If ((oFilterMöglichkeit And EvrovanAlleFilter.gleich) <> 0) Then
     oOperators.Items.Add("gleich")
   End If

   If ((oFilterMöglichkeit And EvrovanAlleFilter.ungleich) <> 0) Then
     oOperators.Items.Add("ungleich")
   End If

   oOperators.Margin = New Thickness(4, 0, 0, 0)
   oOperators.MinWidth = 30
   oOperators.SelectedIndex = 0
   oOperators.VerticalAlignment = VerticalAlignment.Center
   oOperators.VerticalContentAlignment = VerticalAlignment.Center
   oPanel.Children.Add(oOperators)

   'Der Wert, in Abhängigkeit vom Wertetyp des Filters
   Dim oValue As New Editors.ImageEdit
   Dim mcustomTemplate As New ControlTemplate
   Dim mcustomTemplateFactory As New FrameworkElementFactory(GetType(StackPanel))
   mcustomTemplateFactory.SetValue(StackPanel.OrientationProperty, Orientation.Horizontal)
   mcustomTemplate.VisualTree = mcustomTemplateFactory
   oValue.MenuTemplate = mcustomTemplate
   oValue.Height = 30
   oValue.IsEnabled = False
   Dim oBildArray As Byte() = {}

   'Den aktuellen Datensatz ist im Control EvrovanDataGridCell enthalten
   'Das hat aber das Problem, dass wenn sich die Breite verändern lässt, 
   'immer getestet werden muss, ob das überhaupt funktioniert
   Dim oEvrovanUIModelFilterBase As EvrovanUIModelFilterBase = DirectCast(Me.CurrentCell.Item, EvrovanUIModelFilterBase)

   Try
     ' Same lookup chain as the date builder: header to property name, then GetValidationProperty,
     ' then a reflective read. A value that isn't a byte array becomes empty.
     Dim oObject As Object = oEvrovanUIModelFilterBase.GetValidationProperty(oEvrovanUIModelFilterBase.GetPropertyName(_UIModelAttributes.ColumnHeaderName), oEvrovanUIModelFilterBase.GetType).GetValue(oEvrovanUIModelFilterBase, Nothing)
     oBildArray = TryCast(oObject, Byte())

     If oBildArray Is Nothing Then
       oBildArray = {}
     End If
   Catch ex As Exception
     MsgBox("Value not found in current cell!")
   End Try

   UIModelBildFilteredValue = oBildArray

   'Bild aus dem Array erzeugen
   Dim oBitmapImage As New BitmapImage
   Dim myStream As New MemoryStream(oBildArray)
   myStream.Position = 0
   oBitmapImage.BeginInit()
   oBitmapImage.CreateOptions = BitmapCreateOptions.PreservePixelFormat
   oBitmapImage.CacheOption = BitmapCacheOption.OnLoad
   'Das wurde dann doch zum Problem
   oBitmapImage.UriSource = Nothing
   oBitmapImage.StreamSource = myStream
   oBitmapImage.EndInit()
   oBitmapImage.Freeze()

   'Jetzt dem Bild zuweisen
   oValue.Source = oBitmapImage
   ' The editor starts disabled and is enabled here, after the image is set, unless the column is
   ' locked for input.
   oValue.IsEnabled = Not _UIModelAttributes.EingabeGesperrt

   oPanel.Children.Add(oValue)

   'Suffix
   oFilterName = New TextBlock
   oFilterName.Text = " filtern"
   oFilterName.VerticalAlignment = VerticalAlignment.Center
   oPanel.Children.Add(oFilterName)

   oMenuItem.Header = oPanel
   oMenuItem.Tag = _UIModelAttributes

   oMenuItem.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilteredUIBildClicked))

   Return oMenuItem
 End Function

 ''' <summary>
 ''' Handles items whose Tag is an image column class. The displayed bitmap is re-encoded as JPEG to
 ''' get bytes. A DataTable source gets an expression, and a model source gets FilterBildPredicate
 ''' on the default view.
 ''' </summary>
 Private Sub FilterBildClicked(ByVal sender As Object, ByVal e As RoutedEventArgs)
   Dim oMenuItem As MenuItem = DirectCast(sender, MenuItem)
   Dim oPanel As StackPanel = DirectCast(oMenuItem.Header, StackPanel)
   Dim oOperator As ComboBox = DirectCast(oPanel.Children(1), ComboBox)
   Dim oValue As Editors.ImageEdit = DirectCast(oPanel.Children(2), Editors.ImageEdit)

   Dim oFilter As Byte() = {}

   'Umweg über Stream
   Dim mJpgEncoder As JpegBitmapEncoder = New JpegBitmapEncoder
   ' The DirectCast needs ImageEdit.Source to be a BitmapSource; both builders assign a frozen
   ' BitmapImage there.
   mJpgEncoder.Frames.Add(BitmapFrame.Create(DirectCast(oValue.Source, BitmapSource)))

   Dim mStream As System.IO.MemoryStream = New System.IO.MemoryStream()
   mJpgEncoder.Save(mStream)

   oFilter = mStream.ToArray()

   If oFilter Is Nothing Then
     oFilter = {}
   End If

   Dim oFilterColumn As EvrovanColumnFilterBildClass = TryCast(oMenuItem.Tag, EvrovanColumnFilterBildClass)

   Dim oView As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)

   If oFilterColumn IsNot Nothing AndAlso oView IsNot Nothing Then
     Select Case oFilterColumn.SourceType

       Case EvrovanColumnFilterSourceTyp.Datatable
         'Hier konnte ich nur nach Leerinhalt filtern

         Dim mOperator As String = " = " & oFilter.ToString

         ' Equality is the default, and ungleich switches it to <>. The result is wrapped as
         ' '(<TableColumnName> <operator> <text>)' for AddFilter.
         Select Case oOperator.SelectedValue
           Case "gleich"
             mOperator = " = " & oFilter.ToString
           Case "ungleich"
             mOperator = " <> " & oFilter.ToString
         End Select

         AddFilter("(" & oFilterColumn.TableColumnName & mOperator & ")", oFilterColumn.ColumnName, oFilterColumn.TableColumnName)

       Case EvrovanColumnFilterSourceTyp.EvrovanUIModel
         ' Only operator and column are stored here. The encoded bytes in oFilter feed only the
         ' DataTable branch, while UIModelBildFilteredValue still holds the bytes from the menu
         ' build.
         UIModelBildFilteredOperator = CStr(oOperator.SelectedValue)
         UIModelBildFilteredColumn = oFilterColumn

         ' Ends any pending row edit, since the view rejects a Filter change during an edit
         ' transaction.
         CancelEdit()

         oView.Filter = AddressOf Me.FilterBildPredicate

         ' The label names only the column, as '<TableColumnName> gefiltert', without operator or
         ' value.
         Dim oDTextList As String = oFilterColumn.TableColumnName & " gefiltert"
         IsFilter(True, oDTextList, oDTextList)

     End Select

   End If
 End Sub

 'Kopiert von EvrovanDataTable
 Private Sub FilteredUIBildClicked(ByVal sender As Object, ByVal e As RoutedEventArgs)
   ' Attribute-based image click. It relies on the same panel layout, stores the operator and
   ' attribute, ends any row edit, then installs FilterUIBildPredicate on the default view.
   Dim oMenuItem As MenuItem = DirectCast(sender, MenuItem)
   Dim oPanel As StackPanel = DirectCast(oMenuItem.Header, StackPanel)
   Dim oOperator As ComboBox = DirectCast(oPanel.Children(1), ComboBox)
   Dim oValue As Editors.ImageEdit = DirectCast(oPanel.Children(2), Editors.ImageEdit)

   Dim oFilter As Byte() = {}

   'Umweg über Stream
   Dim mJpgEncoder As JpegBitmapEncoder = New JpegBitmapEncoder
   mJpgEncoder.Frames.Add(BitmapFrame.Create(DirectCast(oValue.Source, BitmapSource)))

   Dim mStream As System.IO.MemoryStream = New System.IO.MemoryStream()
   mJpgEncoder.Save(mStream)

   oFilter = mStream.ToArray()

   ' ToArray gives the encoded JPEG bytes; these are not stored in any member by this handler.
   If oFilter Is Nothing Then
     oFilter = {}
   End If

   Dim oFilterAttributes As EvrovanUIModelFilterAttribute = TryCast(oMenuItem.Tag, EvrovanUIModelFilterAttribute)

   Dim oView As ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)

   If oFilterAttributes IsNot Nothing AndAlso oView IsNot Nothing Then
     ' The attribute is stored before Filter is assigned, because the view evaluates the predicate
     ' as soon as it is set.
     UIModelBildFilteredOperator = CStr(oOperator.SelectedValue)
     UIModelBildFilteredAttribute = oFilterAttributes

     CancelEdit()

     oView.Filter = AddressOf Me.FilterUIBildPredicate

     ' The label reads '<ColumnHeaderName> <operator>', without a value.
     Dim oDTextList As String = oFilterAttributes.ColumnHeaderName & " " & UIModelBildFilteredOperator
     IsFilter(True, oDTextList, oDTextList)

   End If
 End Sub

#End Region

End Class
