' Hides WPF controls and DataGrid text columns whose SetHidden attached property names an access
' right that ZugriffRecht.Berechtigt rejects. Setting the property runs
' TextBox_ZugriffRechteChanged, which chooses a branch by the element's type and collapses the
' element. For controls it also hooks IsVisibleChanged, so later attempts to show them are undone
' until the control unloads. A value of 0 (the default) or any negative value leaves the element
' as it is. Exceptions inside each branch are swallowed, so a failing element keeps its current
' state.
Imports System.Windows
Imports System.Windows.Controls

Public Class EvrovanZugriffRechtBehavior

    ' This array contains types supported by this behavior
    ' You may add additional types here to use by default in your project.
    Private Shared Types As Type() = New Type() {GetType(TextBox), GetType(System.Windows.Controls.ComboBox), GetType(DataGridTextColumn), GetType(EvrovanTextBox), GetType(EvrovanComboBox), _
                                                    GetType(EvrovanGroupBox), GetType(Label), GetType(TextBlock), GetType(Expander)}


    ''' <summary>
    ''' Attached Int32 whose value is cast to ZugriffRecht.ZurgriffsRechtTyp. The callback runs only
    ''' when the value changes, so assigning 0 over the default does nothing. Lowering a value back
    ''' to 0 does not restore an element that was already collapsed.
    ''' </summary>
    Public Shared ReadOnly SetHiddenProperty As DependencyProperty = _
        DependencyProperty.RegisterAttached("SetHidden", GetType(Int32), GetType(EvrovanZugriffRechtBehavior), _
                                                New FrameworkPropertyMetadata(0, New PropertyChangedCallback(AddressOf TextBox_ZugriffRechteChanged)))

    ''' <summary>
    ''' The stored Object is converted to Int32 implicitly; an element where the property was never
    ''' set returns the registered default 0.
    ''' </summary>
    Public Shared Function GetSetHidden(ByVal element As DependencyObject) As Int32

        Return element.GetValue(SetHiddenProperty)

    End Function

    Public Shared Sub SetSetHidden(ByVal element As DependencyObject, ByVal value As Int32)

        element.SetValue(SetHiddenProperty, value)

    End Sub

    ''' <summary>
    ''' Throws for Nothing, and for any type not listed exactly in Types. Contains compares exact
    ''' runtime types, so a class derived from a listed type is rejected.
    ''' </summary>
    Private Shared Sub ValidateElement(ByVal element As DependencyObject)

        If element Is Nothing Then
            Throw New ArgumentNullException("element")
        End If

        If Not Types.Contains(element.[GetType]()) Then
            Throw New NotSupportedException("The TextBoxBehavior is not supported for the given element")
        End If
    End Sub


    ''' <summary>
    ''' Runs whenever IsVisible changes on a hidden control and forces Visibility back to Collapsed.
    ''' The check skips the assignment when the control is already collapsed. Example: a binding
    ''' sets Visible, IsVisible turns True, and this handler collapses the control again.
    ''' </summary>
    Private Shared Sub VisibilityChanged(ByVal sender As [Object], ByVal e As DependencyPropertyChangedEventArgs)

        Dim Uie As UIElement = DirectCast(sender, UIElement)
        If Not Uie.Visibility = Visibility.Collapsed Then
            Uie.Visibility = Visibility.Collapsed
        End If

    End Sub

    ''' <summary>
    ''' Detaches both hooks added by the property callback. After unloading, the control's
    ''' visibility is no longer forced. A later load does not reattach the hooks, because the
    ''' callback runs only on value changes.
    ''' </summary>
    Private Shared Sub ControlUnloaded(ByVal sender As [Object], ByVal e As EventArgs)

        Dim frm As FrameworkElement = DirectCast(sender, FrameworkElement)
        RemoveHandler frm.IsVisibleChanged, New DependencyPropertyChangedEventHandler(AddressOf VisibilityChanged)
        RemoveHandler frm.Unloaded, New RoutedEventHandler(AddressOf ControlUnloaded)

    End Sub


    ''' <summary>
    ''' Dispatches on the runtime type, and the first match wins: ComboBox, then DataGridTextColumn,
    ''' TextBox, GroupBox, Label, TextBlock and Expander; other types are ignored. Every branch
    ''' applies the same test: a value above 0 and Berechtigt returning False. The value is read
    ''' back through GetSetHidden, which after a change equals e.NewValue.
    ''' </summary>
    Private Shared Sub TextBox_ZugriffRechteChanged(ByVal sender As [Object], ByVal e As DependencyPropertyChangedEventArgs)

        If sender Is Nothing Then
            Exit Sub
        End If

        If TypeOf sender Is EvrovanComboBox OrElse TypeOf sender Is ComboBox Then
            Try
                Dim intRechtInt As Integer = GetSetHidden(sender)
                If intRechtInt > 0 Then
                    Dim ZugrRecht As ZugriffRecht.ZurgriffsRechtTyp = CType(intRechtInt, ZugriffRecht.ZurgriffsRechtTyp)
                    If Not ZugriffRecht.Berechtigt(ZugrRecht) Then
                        ' This cast succeeds for EvrovanComboBox only if it derives from
                        ' ComboBox. Otherwise the exception is swallowed and the control stays
                        ' visible.
                        Dim comboSender As Windows.Controls.ComboBox = DirectCast(sender, Windows.Controls.ComboBox)
                        comboSender.Visibility = Visibility.Collapsed
                        ' The control is collapsed first, then IsVisibleChanged is hooked so later
                        ' attempts to show it are reverted; the Unloaded hook removes both again.
                        AddHandler comboSender.IsVisibleChanged, New DependencyPropertyChangedEventHandler(AddressOf VisibilityChanged)
                        AddHandler comboSender.Unloaded, New RoutedEventHandler(AddressOf ControlUnloaded)
                    End If
                End If
            Catch ex As Exception

            End Try
        Else

            ' A column is not a UIElement, so it is hidden through cell styles and its own
            ' Visibility rather than through visibility hooks.
            If TypeOf sender Is DataGridTextColumn Then
                Try
                    Dim DgTc As DataGridTextColumn = DirectCast(sender, DataGridTextColumn)
                    Dim intRechtInt As Integer = GetSetHidden(DgTc)
                    If intRechtInt > 0 Then
                        Dim ZugrRecht As ZugriffRecht.ZurgriffsRechtTyp = CType(intRechtInt, ZugriffRecht.ZurgriffsRechtTyp)
                        If Not ZugriffRecht.Berechtigt(ZugrRecht) Then

                            Dim objSetter As Setter
                            Dim objSetterCollection As SetterBaseCollection
                            Dim objStyleElement As Style

                            ' The new TextBlock style is BasedOn the column's current ElementStyle
                            ' and adds only a Collapsed setter, so display cells keep their other
                            ' styling but render nothing.
                            objStyleElement = New Style(GetType(TextBlock), DgTc.ElementStyle)

                            objSetterCollection = objStyleElement.Setters

                            objSetter = New Setter(TextBlock.VisibilityProperty, Visibility.Collapsed)

                            objSetterCollection.Add(objSetter)

                            DgTc.ElementStyle = objStyleElement

                            ' Sealing makes the style read-only, so no further setters can be
                            ' added to it.
                            objStyleElement.Seal()

                            ' The same is done for the edit-mode TextBox, so cells stay hidden
                            ' when a row enters editing.
                            objStyleElement = New Style(GetType(TextBox), DgTc.EditingElementStyle)

                            objSetterCollection = objStyleElement.Setters

                            objSetter = New Setter(TextBox.VisibilityProperty, Visibility.Collapsed)

                            objSetterCollection.Add(objSetter)

                            DgTc.EditingElementStyle = objStyleElement

                            objStyleElement.Seal()


                        End If
                    End If
                    ' The access test is repeated for the header and the column. Header content is
                    ' hooked only when it is a TextBlock, Label or TextBox element; a plain string
                    ' header gets no hook, and a hooked header is not collapsed here directly.
                    If intRechtInt > 0 Then
                        Dim ZugrRecht As ZugriffRecht.ZurgriffsRechtTyp = CType(intRechtInt, ZugriffRecht.ZurgriffsRechtTyp)
                        If Not ZugriffRecht.Berechtigt(ZugrRecht) Then
                            If TypeOf DgTc.Header Is TextBlock Then
                                Dim dgTextBoxHeader As TextBlock = DirectCast(DgTc.Header, TextBlock)
                                AddHandler dgTextBoxHeader.IsVisibleChanged, New DependencyPropertyChangedEventHandler(AddressOf VisibilityChanged)
                                AddHandler dgTextBoxHeader.Unloaded, New RoutedEventHandler(AddressOf ControlUnloaded)
                            ElseIf TypeOf DgTc.Header Is Label Then
                                Dim dgLabelHeader As Label = DirectCast(DgTc.Header, Label)
                                AddHandler dgLabelHeader.IsVisibleChanged, New DependencyPropertyChangedEventHandler(AddressOf VisibilityChanged)
                                AddHandler dgLabelHeader.Unloaded, New RoutedEventHandler(AddressOf ControlUnloaded)
                            ElseIf TypeOf DgTc.Header Is TextBox Then
                                Dim dgTextBoxHeader As TextBox = DirectCast(DgTc.Header, TextBox)
                                AddHandler dgTextBoxHeader.IsVisibleChanged, New DependencyPropertyChangedEventHandler(AddressOf VisibilityChanged)
                                AddHandler dgTextBoxHeader.Unloaded, New RoutedEventHandler(AddressOf ControlUnloaded)
                            End If
                            ' Collapsing the column removes both its header and its cells from the
                            ' grid.
                            DgTc.Visibility = Visibility.Collapsed
                        End If
                    End If
                Catch ex As Exception

                End Try
            Else
                ' As with the combo box, EvrovanTextBox is cast to TextBox, so this works only
                ' if it derives from TextBox.
                If TypeOf sender Is EvrovanTextBox OrElse TypeOf sender Is TextBox Then
                    Try
                        Dim intRechtInt As Integer = GetSetHidden(sender)
                        If intRechtInt > 0 Then
                            Dim ZugrRecht As ZugriffRecht.ZurgriffsRechtTyp = CType(intRechtInt, ZugriffRecht.ZurgriffsRechtTyp)
                            If Not ZugriffRecht.Berechtigt(ZugrRecht) Then
                                Dim TbSender As TextBox = DirectCast(sender, TextBox)
                                TbSender.Visibility = Visibility.Collapsed
                                AddHandler TbSender.IsVisibleChanged, New DependencyPropertyChangedEventHandler(AddressOf VisibilityChanged)
                                AddHandler TbSender.Unloaded, New RoutedEventHandler(AddressOf ControlUnloaded)
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                ElseIf TypeOf sender Is EvrovanGroupBox OrElse TypeOf sender Is System.Windows.Controls.GroupBox Then
                    ' EvrovanGroupBox is cast to GroupBox under the same condition.
                    Try
                        Dim intRechtInt As Integer = GetSetHidden(sender)
                        If intRechtInt > 0 Then
                            Dim ZugrRecht As ZugriffRecht.ZurgriffsRechtTyp = CType(intRechtInt, ZugriffRecht.ZurgriffsRechtTyp)
                            If Not ZugriffRecht.Berechtigt(ZugrRecht) Then
                                Dim TbSender As System.Windows.Controls.GroupBox = DirectCast(sender, System.Windows.Controls.GroupBox)
                                TbSender.Visibility = Visibility.Collapsed
                                AddHandler TbSender.IsVisibleChanged, New DependencyPropertyChangedEventHandler(AddressOf VisibilityChanged)
                                AddHandler TbSender.Unloaded, New RoutedEventHandler(AddressOf ControlUnloaded)
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                Else
                    If TypeOf sender Is Label Then
                        ' The cast happens outside the Try, but the TypeOf test just before it
                        ' guarantees it succeeds; the TextBlock and Expander branches below follow
                        ' the same pattern.
                        Dim LabelSender As Windows.Controls.Label = DirectCast(sender, Label)
                        Try
                            Dim intRechtInt As Integer = GetSetHidden(sender)
                            If intRechtInt > 0 Then
                                Dim ZugrRecht As ZugriffRecht.ZurgriffsRechtTyp = CType(intRechtInt, ZugriffRecht.ZurgriffsRechtTyp)
                                If Not ZugriffRecht.Berechtigt(ZugrRecht) Then
                                    LabelSender.Visibility = Visibility.Collapsed
                                    AddHandler LabelSender.IsVisibleChanged, New DependencyPropertyChangedEventHandler(AddressOf VisibilityChanged)
                                    AddHandler LabelSender.Unloaded, New RoutedEventHandler(AddressOf ControlUnloaded)
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    Else
                        If TypeOf sender Is TextBlock Then
                            Dim TbSender As TextBlock = DirectCast(sender, TextBlock)
                            Try
                                Dim intRechtInt As Integer = GetSetHidden(sender)
                                If intRechtInt > 0 Then
                                    Dim ZugrRecht As ZugriffRecht.ZurgriffsRechtTyp = CType(intRechtInt, ZugriffRecht.ZurgriffsRechtTyp)
                                    If Not ZugriffRecht.Berechtigt(ZugrRecht) Then
                                        TbSender.Visibility = Visibility.Collapsed
                                        AddHandler TbSender.IsVisibleChanged, New DependencyPropertyChangedEventHandler(AddressOf VisibilityChanged)
                                        AddHandler TbSender.Unloaded, New RoutedEventHandler(AddressOf ControlUnloaded)
                                    End If
                                End If

                            Catch ex As Exception

                            End Try
                        ElseIf TypeOf sender Is Expander Then
                            Dim eSender As Expander = DirectCast(sender, Expander)
                            Try
                                Dim intRechtInt As Integer = GetSetHidden(sender)
                                If intRechtInt > 0 Then

                                    Dim ZugrRecht As ZugriffRecht.ZurgriffsRechtTyp = CType(intRechtInt, ZugriffRecht.ZurgriffsRechtTyp)

                                    If Not ZugriffRecht.Berechtigt(ZugrRecht) Then
                                        eSender.Visibility = Visibility.Collapsed
                                        AddHandler eSender.IsVisibleChanged, New DependencyPropertyChangedEventHandler(AddressOf VisibilityChanged)
                                        AddHandler eSender.Unloaded, New RoutedEventHandler(AddressOf ControlUnloaded)
                                    End If

                                End If

                            Catch ex As Exception

                            End Try
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Shared Function GetIsZugriffRechteSet(ByVal style As Style) As Setter

        If style Is Nothing Then
            Return Nothing
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' One-shot Loaded handler. It detaches itself before checking, so later loads do not run it
    ''' again. It then collapses the element under the same rule, without adding visibility hooks.
    ''' </summary>
    Private Shared Sub Element_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs)

        Dim Uie As UIElement = DirectCast(sender, UIElement)
        Dim intRechtInt As Integer = GetSetHidden(sender)
        sender.RemoveHandler(Control.LoadedEvent, New RoutedEventHandler(AddressOf Element_Loaded))

        If intRechtInt > 0 Then

            Dim ZugrRecht As ZugriffRecht.ZurgriffsRechtTyp = CType(intRechtInt, ZugriffRecht.ZurgriffsRechtTyp)

            If Not ZugriffRecht.Berechtigt(ZugrRecht) Then

                Uie.Visibility = Visibility.Collapsed

            End If
        End If

    End Sub

End Class
