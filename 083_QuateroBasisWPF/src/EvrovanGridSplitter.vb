' GridSplitter that keeps its split position between sessions through RegistryDouble, under
' evrovanRegistrySection and evrovanRegistryKey. When the splitter loses focus, it saves the size
' of the row or column before it as a fraction of the parent Grid. Loading the control, or
' changing the key or the default value, reads that fraction back and resizes the same row or
' column. Nothing is read or written while the key is empty, and only a splitter whose Parent is a
' Grid has any effect.
Option Compare Text
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis.Registry

Public Class EvrovanGridSplitter
    Inherits GridSplitter

    ''' <summary>
    ''' Fallback value passed to RegistryDouble.GetSetting; changing it reruns the restore.
    ''' </summary>
    Public Shared ReadOnly evrovanDefaultValueProperty As DependencyProperty = _
       DependencyProperty.Register("evrovanDefaultValue", GetType(Double), GetType(EvrovanGridSplitter), New FrameworkPropertyMetadata(0.0, New PropertyChangedCallback(AddressOf evrovanDefaultValueChanged)))
    Public Shared ReadOnly evrovanRegistryKeyProperty As DependencyProperty = _
       DependencyProperty.Register("evrovanRegistryKey", GetType(String), GetType(EvrovanGridSplitter), New FrameworkPropertyMetadata("", New PropertyChangedCallback(AddressOf evrovanRegistryKeyChanged)))
    Public Shared ReadOnly evrovanRegistrySectionProperty As DependencyProperty = _
       DependencyProperty.Register("evrovanRegistrySection", GetType(RegistrySection), GetType(EvrovanGridSplitter))

    Public Property evrovanDefaultValue As Double
        Get
            Return GetValue(evrovanDefaultValueProperty)
        End Get
        Set(value As Double)
            SetValue(evrovanDefaultValueProperty, value)

        End Set
    End Property

    ''' <summary>
    ''' Reruns the restore; before layout the parent's ActualWidth is 0, so a column is left alone
    ''' here and the Loaded event applies it later.
    ''' </summary>
    Private Shared Sub evrovanDefaultValueChanged(sender As Object, e As DependencyPropertyChangedEventArgs)

        If sender Is Nothing Then Exit Sub
        Dim obj As EvrovanGridSplitter = CType(sender, EvrovanGridSplitter)
        obj.EvrovanGridSplitter_Loaded(sender, Nothing)

    End Sub

    Public Property evrovanRegistrySection As RegistrySection
        Get
            Return GetValue(evrovanRegistrySectionProperty)
        End Get
        Set(value As RegistrySection)
            SetValue(evrovanRegistrySectionProperty, value)
        End Set
    End Property
    Public Property evrovanRegistryKey As String
        Get
            Return GetValue(evrovanRegistryKeyProperty)
        End Get
        Set(value As String)
            SetValue(evrovanRegistryKeyProperty, value)
            If value <> "" Then If IsLoaded Then EvrovanGridSplitter_Loaded(Me, Nothing)
        End Set
    End Property

    Private Shared Sub evrovanRegistryKeyChanged(sender As Object, e As DependencyPropertyChangedEventArgs)

        If sender Is Nothing Then Exit Sub
        Dim obj As EvrovanGridSplitter = CType(sender, EvrovanGridSplitter)
        obj.EvrovanGridSplitter_Loaded(sender, Nothing)

    End Sub

    ''' <summary>
    ''' Resizes by ResizeDirection: for columns, the column left of the splitter gets fraction ×
    ''' ActualWidth, e.g. 0.3 × 1000 gives 300 pixels; fractions outside the open range 0 to 1 are
    ''' ignored.
    ''' </summary>
    Private Sub EvrovanGridSplitter_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        If IsEnabled AndAlso evrovanRegistryKey IsNot Nothing AndAlso evrovanRegistryKey.ToString <> "" Then
            Try
                Dim mainGrid As Grid = TryCast(Parent, Grid)
                Dim GridSplitterWerte As Double = RegistryDouble.GetSetting(evrovanRegistrySection, evrovanRegistryKey, evrovanDefaultValue)
                If ResizeDirection = GridResizeDirection.Columns Then
                    If GridSplitterWerte > 0D AndAlso GridSplitterWerte < 1D AndAlso mainGrid.ActualWidth > 0D Then mainGrid.ColumnDefinitions(CInt(GetValue(Grid.ColumnProperty) - 1)).Width = New GridLength(GridSplitterWerte * mainGrid.ActualWidth)
                ElseIf ResizeDirection = GridResizeDirection.Rows Then
                    ' Sums all rows except the one above, the splitter's own row and the one
                    ' below, so the fraction applies only to the space those three share; e.g.
                    ' Grid 600 high, other rows 100, fraction 0.4 gives the upper row 0.4 × 500 =
                    ' 200.
                    Dim FixedHeight As Double = 0D
                    For Each rowD As RowDefinition In mainGrid.RowDefinitions
                        If Not rowD.Equals(mainGrid.RowDefinitions(CInt(GetValue(Grid.RowProperty) - 1))) _
                           AndAlso Not rowD.Equals(mainGrid.RowDefinitions(CInt(GetValue(Grid.RowProperty)))) _
                           AndAlso Not rowD.Equals(mainGrid.RowDefinitions(CInt(GetValue(Grid.RowProperty) + 1))) Then
                            FixedHeight += rowD.ActualHeight
                        End If
                    Next
                    mainGrid.RowDefinitions(CInt(GetValue(Grid.RowProperty) - 1)).Height = New GridLength(GridSplitterWerte * (mainGrid.ActualHeight - FixedHeight))
                End If
            Catch ex As Exception

            End Try
        End If

    End Sub


    ''' <summary>
    ''' Saves the size of the row or column before the splitter divided by the Grid's full
    ''' ActualWidth or ActualHeight; a Grid of size zero skips saving, so no division by zero
    ''' occurs.
    ''' </summary>
    Private Sub EvrovanGridSplitter_LostFocus(sender As Object, e As RoutedEventArgs) Handles Me.LostFocus
        If evrovanRegistryKey IsNot Nothing AndAlso evrovanRegistryKey <> "" Then
            Dim mainGrid As Grid = TryCast(Parent, Grid)
            If Not mainGrid Is Nothing Then
                If ResizeDirection = GridResizeDirection.Columns Then
                    If mainGrid.ActualWidth > 0D Then
                        RegistryDouble.SaveSetting(evrovanRegistrySection, evrovanRegistryKey, mainGrid.ColumnDefinitions(CInt(GetValue(Grid.ColumnProperty) - 1)).Width.Value / mainGrid.ActualWidth)
                    End If
                ElseIf ResizeDirection = GridResizeDirection.Rows Then
                    If mainGrid.ActualHeight > 0D Then
                        RegistryDouble.SaveSetting(evrovanRegistrySection, evrovanRegistryKey, mainGrid.RowDefinitions(CInt(GetValue(Grid.RowProperty) - 1)).Height.Value / mainGrid.ActualHeight)
                    End If
                End If
            End If
        End If
    End Sub

End Class
