' STAND-IN: the Blend SDK's System.Windows.Interactivity (behaviours and event triggers for XAML),
' which can't be had here. Only what the project calls: Behavior(Of T), Interaction.Triggers,
' EventTrigger and InvokeCommandAction. An EventTrigger hooks the named CLR event of the element
' it is attached to and runs its actions when the event is raised.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Markup

<Assembly: XmlnsDefinition("http://schemas.microsoft.com/expression/2010/interactivity", "System.Windows.Interactivity")>

Namespace Global.System.Windows.Interactivity

    ''' <summary>Attaches to one element; derived classes hook its events in OnAttached.</summary>
    Public MustInherit Class Behavior(Of T As DependencyObject)
        Inherits Freezable

        ''' <summary>
        ''' Unlike the library, where a behaviour attached a second time raises an error, Attach
        ''' here just replaces the stored element; a wrong element type fails in DirectCast with
        ''' InvalidCastException.
        ''' </summary>
        Private objAssociated As T

        Protected ReadOnly Property AssociatedObject As T
            Get
                Return objAssociated
            End Get
        End Property

        Public Sub Attach(element As DependencyObject)
            objAssociated = DirectCast(element, T)
            OnAttached()
        End Sub

        Public Sub Detach()
            OnDetaching()
            objAssociated = Nothing
        End Sub

        Protected Overridable Sub OnAttached()
        End Sub

        Protected Overridable Sub OnDetaching()
        End Sub

        Protected Overrides Function CreateInstanceCore() As Freezable
            Return DirectCast(Activator.CreateInstance(Me.GetType()), Freezable)
        End Function
    End Class

    ''' <summary>
    ''' In the library TriggerAction is a Freezable (Animatable); here it is a FrameworkElement, so
    ''' that it has the DataContext and name scope that EventTrigger.Attach hands on to it.
    ''' </summary>
    Public MustInherit Class TriggerAction
        Inherits FrameworkElement

        Friend Sub CallInvoke(parameter As Object)
            Invoke(parameter)
        End Sub

        Protected MustOverride Sub Invoke(parameter As Object)
    End Class

    ''' <summary>Runs Command with CommandParameter when the trigger fires.</summary>
    Public Class InvokeCommandAction
        Inherits TriggerAction

        Public Shared ReadOnly CommandProperty As DependencyProperty = DependencyProperty.Register("Command", GetType(ICommand), GetType(InvokeCommandAction))
        Public Shared ReadOnly CommandParameterProperty As DependencyProperty = DependencyProperty.Register("CommandParameter", GetType(Object), GetType(InvokeCommandAction))

        Public Property Command As ICommand
            Get
                Return DirectCast(GetValue(CommandProperty), ICommand)
            End Get
            Set(value As ICommand)
                SetValue(CommandProperty, value)
            End Set
        End Property

        Public Property CommandParameter As Object
            Get
                Return GetValue(CommandParameterProperty)
            End Get
            Set(value As Object)
                SetValue(CommandParameterProperty, value)
            End Set
        End Property

        Protected Overrides Sub Invoke(parameter As Object)
            Dim cmd As ICommand = Command
            If cmd IsNot Nothing AndAlso cmd.CanExecute(CommandParameter) Then cmd.Execute(CommandParameter)
        End Sub
    End Class

    ''' <summary>Fires its actions when the element raises the event named EventName.</summary>
    <ContentProperty("Actions")>
    Public Class EventTrigger

        Public Property EventName As String
        Public ReadOnly Property Actions As New Collection(Of TriggerAction)

        Friend Sub Attach(element As DependencyObject)
            Dim fe As FrameworkElement = TryCast(element, FrameworkElement)
            For Each action As TriggerAction In Actions
                ' The actions live outside the visual tree: they take the element's data context
                ' so that their bindings ({Binding ...}, ElementName) resolve.
                If fe IsNot Nothing Then
                    action.DataContext = fe.DataContext
                    AddHandler fe.DataContextChanged, Sub(s, e) action.DataContext = e.NewValue
                    NameScope.SetNameScope(action, NameScope.GetNameScope(fe))
                End If
            Next
            Dim info = element.GetType().GetEvent(EventName)
            ' An EventName that the element has no event for makes the library raise an
            ' ArgumentException; here the trigger stays silently unhooked.
            If info Is Nothing Then Return
            Dim handler As [Delegate] = [Delegate].CreateDelegate(info.EventHandlerType, Me, GetType(EventTrigger).GetMethod("OnEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance))
            info.AddEventHandler(element, handler)
        End Sub

        Private Sub OnEvent(sender As Object, e As EventArgs)
            For Each action As TriggerAction In Actions
                action.CallInvoke(e)
            Next
        End Sub
    End Class

    Public Class TriggerCollection
        Inherits Collection(Of EventTrigger)

        Friend Owner As DependencyObject

        Protected Overrides Sub InsertItem(index As Integer, item As EventTrigger)
            MyBase.InsertItem(index, item)
            If Owner IsNot Nothing Then item.Attach(Owner)
        End Sub
    End Class

    Public NotInheritable Class Interaction

        Private Sub New()
        End Sub

        Private Shared ReadOnly TriggersProperty As DependencyProperty = DependencyProperty.RegisterAttached("ShadowTriggers", GetType(TriggerCollection), GetType(Interaction))

        Public Shared Function GetTriggers(element As DependencyObject) As TriggerCollection
            Dim col As TriggerCollection = DirectCast(element.GetValue(TriggersProperty), TriggerCollection)
            If col Is Nothing Then
                col = New TriggerCollection With {.Owner = element}
                element.SetValue(TriggersProperty, col)
            End If
            Return col
        End Function
    End Class

End Namespace
