' Watches the model object exposed by a configured property of the DataContext and validates the
' child controls bound into it. On Loaded, or when the DataContext raises PropertyChanged for that
' property name, LoadUIModel reads the model by reflection. It then walks the child's logical tree
' and collects each binding whose path contains the name, keyed by the rest of the path. Model
' PropertyChanged events revalidate the one matching binding, and a callback installed on the
' model validates all of them. Option Compare Text makes the = comparison of property names
' case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Reflection
Imports System.Windows.Interactivity
Imports System.Collections.ObjectModel

''' <summary>
''' Dieser Validator überwacht EvrovanUIModel-Eigenschaften auf ungültige Eingaben.
''' Dabei prüft der Validator die TextBox.Text Bindings anhand aller Validation-Rules im gesamten DataContext Bereich.
''' </summary>
Public Class EvrovanUIModelValidationProvider
    Inherits Decorator

    Private _backupStyles As New Dictionary(Of DependencyObject, Style)

    ''' <summary>
    ''' Das DataContext-Objekt is kein INotifyPropertyChanged, wenn nur neue Instanzen zugewiesen werden.
    ''' Daher zwischenspeichern.
    ''' </summary>
    Private _DataContextPropertyChangedHandler As PropertyChangedEventHandler = New PropertyChangedEventHandler(AddressOf DataContext_PropertyChanged)

    ''' <summary>
    ''' UIModel
    ''' </summary>
    Private _UIModelPropertyChangedHandler As PropertyChangedEventHandler = New PropertyChangedEventHandler(AddressOf UIModel_PropertyChanged)
    ''' <summary>
    ''' Backing field for UIModel; only the UIModel setter changes it, so the model's
    ''' PropertyChanged handler is always detached before a new model is assigned.
    ''' </summary>
    Private _UIModel As EvrovanUIModelBase

#Region "EvrovanUIModelPropertyName AttachedProperty"
    ''' <summary>
    ''' Gibt den Namen des EvrovanUIModel-Eigenschaft an, welcher binding-Eigenschaften besitzt.
    ''' </summary>
    Public Shared ReadOnly EvrovanUIModelPropertyNameProperty As DependencyProperty = DependencyProperty.Register("EvrovanUIModelPropertyName", GetType(String), GetType(EvrovanUIModelValidationProvider), New PropertyMetadata(Nothing))

    ''' <summary>
    ''' Registered with a Nothing default; while it is Nothing, LoadUIModel returns at once and
    ''' nothing is validated.
    ''' </summary>
    Public Property EvrovanUIModelPropertyName As String
        Get
            Return GetValue(EvrovanUIModelPropertyNameProperty)
        End Get
        Set(value As String)
            SetValue(EvrovanUIModelPropertyNameProperty, value)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Cached list of dependency properties, that were found in the control tree
    ''' </summary>
    Private _UIModelBindings As UIBindingsCollection

    ''' <summary>
    ''' Cached validator
    ''' </summary>
    Private _UIModelValidator As EvrovanUIModelValidation

    ''' <summary>
    ''' Set once the named property is found on the DataContext; after that Loaded no longer
    ''' reloads, and only DataContext_PropertyChanged triggers LoadUIModel again.
    ''' </summary>
    Private _IsUIModelInitialized As Boolean = False

    ''' <summary>
    ''' Setzt den entsprechenden PropertyChangedEventHander zum DataContext Objekt.
    ''' </summary>
    Private Sub EvrovanUIModelValidationProvider_DataContextChanged(sender As Object, e As DependencyPropertyChangedEventArgs) Handles Me.DataContextChanged
        ' Detaches the stored delegate instance from the old context so that a replaced
        ' DataContext can no longer cause reloads.
        If (e.OldValue IsNot Nothing) AndAlso (TypeOf e.OldValue Is INotifyPropertyChanged) Then
            RemoveHandler CType(e.OldValue, INotifyPropertyChanged).PropertyChanged, _DataContextPropertyChangedHandler
        End If
        If (e.NewValue IsNot Nothing) AndAlso (TypeOf e.NewValue Is INotifyPropertyChanged) Then
            AddHandler CType(e.NewValue, INotifyPropertyChanged).PropertyChanged, _DataContextPropertyChangedHandler
        End If
    End Sub

    Private Sub EvrovanUIModelValidationProvider_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Skips all reflection and tree walking in the designer.
        If DesignerProperties.GetIsInDesignMode(New DependencyObject) Then
            Return
        End If

        If Not _IsUIModelInitialized Then
            LoadUIModel()
        End If
    End Sub

    ''' <summary>
    ''' Order matters: the validator is rebuilt first, then the model is resolved and hooked, and
    ''' only then are the bindings collected from the child tree.
    ''' </summary>
    Private Sub LoadUIModel()
        If Me.DataContext Is Nothing OrElse EvrovanUIModelPropertyName Is Nothing Then
            Return
        End If
        ' A new validator is built on every load so that it carries the current
        ' EvrovanUIModelPropertyName.
        LoadValidator()

        Dim dType As Type = Me.DataContext.GetType()
        ' Type.GetProperty by name finds only a public property, and the name match is
        ' case-sensitive; on Nothing the flag stays False, so the next Loaded tries again.
        Dim property_info As PropertyInfo = dType.GetProperty(Me.EvrovanUIModelPropertyName)
        If property_info Is Nothing Then
            System.Diagnostics.Debug.Print("EvrovanUIModelValidationProvider.LoadCurrentModel '" & Me.EvrovanUIModelPropertyName & "' not found!")
            Return
        End If

        ' Set before the value is read, so a property holding Nothing or a non-model object still
        ' counts as initialized.
        _IsUIModelInitialized = True

        ' Assigning through UIModel moves the PropertyChanged handler to the new model; a Nothing
        ' or non-model value detaches it from the old one.
        UIModel = TryCast(property_info.GetValue(Me.DataContext, Nothing), EvrovanUIModelBase)
        If UIModel IsNot Nothing Then
            ' The model calls this to ask whether all bound inputs are valid; it returns False and
            ' shows a message box when any binding fails.
            UIModel.ValidateModelCallback = New EvrovanUIModelBase.DelValidateModel(Function()
                                                                                     Dim result As ValidateResult = Validate()
                                                                                     If Not result.IsValid Then
                                                                                         If result.InvalidBinding IsNot Nothing Then
                                                                                             ' InvalidBinding is the last failing binding in
                                                                                             ' collection order, and the message shown is the
                                                                                             ' first error found on that element or its visual
                                                                                             ' descendants, which ValidateElement has just
                                                                                             ' marked.
                                                                                             EvrovanUIValidationHelper.IsInvalid_ShowValidationMsgBox(result.InvalidBinding.Element)
                                                                                         End If
                                                                                         Return False
                                                                                     Else
                                                                                         Return True
                                                                                     End If
                                                                                 End Function)

            If Me.EvrovanUIModelPropertyName IsNot Nothing Then
                ' When there is no Child, _UIModelBindings keeps whatever collection an earlier
                ' load left in it.
                If UIModel IsNot Nothing AndAlso Me.Child IsNot Nothing Then
                    Dim bindings As New UIBindingsCollection

                    Me.FindBindingsRecursively(Me.Child, Sub(element As FrameworkElement, binding As Binding, dp As DependencyProperty)
                                                             Dim bindingExpression As BindingExpression = element.GetBindingExpression(dp)

                                                             If bindingExpression Is Nothing Then
                                                                 Return
                                                             End If

                                                             ' Example: with EvrovanUIModelPropertyName "Model",
                                                             ' the path "Model.Name" passes the check below and
                                                             ' is stored under the key "Name".
                                                             Dim sPath As String = bindingExpression.ParentBinding.Path.Path
                                                             If sPath Is Nothing Then
                                                                 Return
                                                             End If

                                                             If sPath.IndexOf(Me.EvrovanUIModelPropertyName) < 0 Then
                                                                 Return
                                                             End If

                                                             sPath = sPath.Replace(Me.EvrovanUIModelPropertyName & ".", "")

                                                             ' The first binding found for a path wins; adding a
                                                             ' second item with the same key would make the
                                                             ' KeyedCollection throw.
                                                             If bindings.Contains(sPath) Then
                                                                 Return

                                                             End If

                                                             bindings.Add(New UIBinding With {.PropertyName = sPath, .Element = element, .Binding = binding, .DependencyProperty = dp})
                                                         End Sub)

                    ' Replaces the previous collection as a whole, so bindings of an earlier model
                    ' are no longer validated.
                    Me._UIModelBindings = bindings
                Else
                    System.Diagnostics.Debug.Print("EvrovanUIModelValidationProvider.LoadCurrentModel '" & Me.EvrovanUIModelPropertyName & "' is not type of EvrovanUIModelBase!")
                End If
            Else
                System.Diagnostics.Debug.Print("EvrovanUIModelValidationProvider.LoadCurrentModel 'EvrovanUIModelPropertyName' Property is not set!")
            End If
        Else
            ' Only a non-Nothing value of the wrong type is reported; a property that is still
            ' Nothing stays silent.
            Dim objTmp As Object = property_info.GetValue(Me.DataContext, Nothing)
            If IsNothing(objTmp) Then
            Else
                System.Diagnostics.Debug.Print("EvrovanUIModelValidationProvider.LoadCurrentModel 'EvrovanUIModelPropertyName' Property is not set or '" & Me.EvrovanUIModelPropertyName & "' is not type of EvrovanUIModelBase!")
            End If
        End If

    End Sub

    Private Sub LoadValidator()
        ' A new instance each time so the validator carries the current property name.
        _UIModelValidator = New EvrovanUIModelValidation With {.EvrovanUIModelPropertyName = Me.EvrovanUIModelPropertyName}
    End Sub

    ''' <summary>
    ''' Prüft, ob die gesetzte Eigenschaft zur Validierungsklasse gehört.
    ''' </summary>
    Private Sub DataContext_PropertyChanged(sender As Object, e As PropertyChangedEventArgs)
        ' Reacts only to the configured property, which fires when the DataContext assigns a new
        ' model instance.
        If e.PropertyName IsNot Nothing AndAlso e.PropertyName = Me.EvrovanUIModelPropertyName Then
            LoadUIModel()
        End If
    End Sub

    ''' <summary>
    ''' Prüft ob die gesetzte Eigenschaft eine Binding-Eigenschaft hat.
    ''' </summary>
    ''' <remarks>
    ''' Es werden nur vorher gefundene Bindings geprüft.
    ''' </remarks>
    Private Sub UIModel_PropertyChanged(sender As Object, e As PropertyChangedEventArgs)
        ' A Nothing PropertyName validates every collected binding; names without a collected
        ' binding are treated as valid.
        Validate(e.PropertyName)
    End Sub

    Private Function Validate() As ValidateResult
        Return Me.Validate(Nothing)
    End Function

    ''' <summary>
    ''' Validiert die gesamte Element-Gruppe oder nur die gesetzte Eigenschaft.
    ''' </summary>
    ''' <param name="PropertyName">Name der DataContext-Eigenschaft</param>
    ''' <returns>Validierungs-Ergebnis</returns>
    Private Function Validate(PropertyName As String) As ValidateResult
        ' Starts as valid, so an empty or not yet collected binding list yields a valid result.
        Dim result As New ValidateResult With {.IsValid = True, .InvalidBinding = Nothing}

        If _UIModelBindings Is Nothing OrElse _UIModelBindings.Count = 0 Then
            Return result
        End If

        If PropertyName Is Nothing Then
            ' Every binding is validated even after a failure, so each one is marked or cleared;
            ' InvalidBinding ends up as the last failing one.
            For Each binding In _UIModelBindings
                If Not ValidateElement(binding.Element, binding.Binding, binding.DependencyProperty) Then
                    result.IsValid = False
                    result.InvalidBinding = binding
                End If
            Next

        Else
            ' Lookup by key, that is, the binding path with the model prefix removed.
            If Not _UIModelBindings.Contains(PropertyName) Then
                System.Diagnostics.Debug.Print("EvrovanUIModelValidationProvider.Validate PropertyName '" & PropertyName & "' not found!")
                Return result
            End If

            Dim binding = _UIModelBindings(PropertyName)
            ' This path never sets InvalidBinding, and its caller UIModel_PropertyChanged ignores
            ' the result; only the marking on the element has an effect.
            result.IsValid = ValidateElement(binding.Element, binding.Binding, binding.DependencyProperty)
        End If

        Return result
    End Function

    Private Function ValidateElement(element As FrameworkElement, binding As Binding, dp As DependencyProperty) As Boolean
        Dim bindingExpression As BindingExpression = element.GetBindingExpression(dp)
        ' The validator gets the BindingExpression itself as the value; a Nothing result counts as
        ' valid.
        Dim validationResult As ValidationResult = _UIModelValidator.Validate(bindingExpression, System.Globalization.CultureInfo.CurrentCulture)

        If validationResult IsNot Nothing AndAlso Not validationResult.IsValid Then
            ' MarkInvalid attaches this error to the binding, which sets Validation.HasError on
            ' the element and lets GetValidationError find it later; ClearInvalid below removes it
            ' again once the value is valid.
            Dim validationError As New ValidationError(New EvrovanUIModelValidation, bindingExpression, validationResult.ErrorContent, Nothing)
            Validation.MarkInvalid(bindingExpression, validationError)

            Return False
        Else
            Validation.ClearInvalid(bindingExpression)
            Return True
        End If
    End Function

    ''' <summary>
    ''' Finds the element's dependency properties through public static fields and properties,
    ''' inherited ones included through FlattenHierarchy, e.g. TextProperty on a TextBox.
    ''' </summary>
    Private Sub FindBindingsRecursively(element As DependencyObject, callbackDelegate As FoundBindingCallbackDelegate)
        If element Is Nothing Then
            Return
        End If

        ' Call on element
        Dim dependencyPropertyMembers = element.[GetType]().GetMembers(BindingFlags.[Static] Or BindingFlags.[Public] Or BindingFlags.FlattenHierarchy)
        For Each member As MemberInfo In dependencyPropertyMembers
            Dim dependencyProperty As DependencyProperty = Nothing
            If member.MemberType = MemberTypes.Field Then
                Dim fieldInfo As FieldInfo = TryCast(member, FieldInfo)
                If GetType(DependencyProperty).IsAssignableFrom(fieldInfo.FieldType) Then
                    ' The field is static, so the element passed to GetValue is not used to read
                    ' it.
                    dependencyProperty = TryCast(fieldInfo.GetValue(element), DependencyProperty)
                End If
            ElseIf member.MemberType = MemberTypes.[Property] Then
                Dim propertyInfo As PropertyInfo = TryCast(member, PropertyInfo)
                If (GetType(DependencyProperty).IsAssignableFrom(propertyInfo.PropertyType)) Then
                    dependencyProperty = TryCast(propertyInfo.GetValue(element, Nothing), DependencyProperty)
                End If
            End If

            If dependencyProperty IsNot Nothing Then
                Dim binding = BindingOperations.GetBinding(element, dependencyProperty)

                If binding IsNot Nothing AndAlso TypeOf element Is FrameworkElement Then
                    ' Reference comparison: controls with a DataContext of their own are skipped,
                    ' but their children are still visited.
                    If (CType(element, FrameworkElement)).DataContext Is Me.DataContext Then
                        callbackDelegate(element, binding, dependencyProperty)
                    End If
                End If
            End If
        Next

        ' Traverse child elements by logical tree
        If TypeOf element Is System.Windows.FrameworkElement OrElse TypeOf element Is System.Windows.FrameworkContentElement Then
            ' Walks the logical tree only, so parts created by control templates are not visited;
            ' children that are not DependencyObjects, such as plain strings, are skipped.
            For Each child As Object In LogicalTreeHelper.GetChildren(element)
                If TypeOf child Is System.Windows.DependencyObject Then
                    FindBindingsRecursively(child, callbackDelegate)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Called once for each bound dependency property found whose element shares this provider's
    ''' DataContext.
    ''' </summary>
    Private Delegate Sub FoundBindingCallbackDelegate(element As FrameworkElement, binding As Binding, dp As DependencyProperty)

    ''' <summary>
    ''' Class that implements container for bindings found in the object tree
    ''' </summary>
    Private Class UIBinding
        ''' <summary>
        ''' Key of the collection: the binding path without the model property name and its dot.
        ''' </summary>
        Public Property PropertyName As String
        Public Property Element As FrameworkElement
        Public Property Binding As Binding
        Public Property DependencyProperty As DependencyProperty
    End Class

    ''' <summary>
    ''' Lookup by PropertyName uses the default string comparer, so keys are case-sensitive.
    ''' </summary>
    Private Class UIBindingsCollection
        Inherits KeyedCollection(Of String, UIBinding)

        Protected Overrides Function GetKeyForItem(item As UIBinding) As String
            Return item.PropertyName
        End Function
    End Class

    ''' <summary>
    ''' Validation result
    ''' </summary>
    Private Class ValidateResult
        Public Property IsValid As Boolean
        ''' <summary>
        ''' Set only by full validation; Nothing when everything is valid or a single property was
        ''' checked.
        ''' </summary>
        Public Property InvalidBinding As UIBinding
    End Class

#Region "UIModel AttachProperty"
    Private Property UIModel As EvrovanUIModelBase
        Get
            Return _UIModel
        End Get
        Set(value As EvrovanUIModelBase)
            ' Reference check, so assigning the same model again never attaches the handler a
            ' second time.
            If Not value Is Me._UIModel Then

                Dim bHasUIModel As Boolean = Not Me._UIModel Is Nothing
                If bHasUIModel Then
                    RemoveHandler Me._UIModel.PropertyChanged, Me._UIModelPropertyChangedHandler
                End If

                Me._UIModel = value

                bHasUIModel = Not Me._UIModel Is Nothing
                If bHasUIModel Then
                    AddHandler Me._UIModel.PropertyChanged, Me._UIModelPropertyChangedHandler
                End If

            End If
        End Set
    End Property

#End Region

End Class
