' Base user control for the options navigator that turns a selected tree item into the content
' view shown beside it. Setting TreeViewNavigator_SelectedItem raises a change notification. For a
' TreeViewItem it then creates an instance of the type stored in its Tag, or a DefaultView when
' the Tag is empty, and assigns it to the CurrentContentView dependency property. The other
' properties decide visibility from whether a debugger is attached, the developer-PC flag and the
' registration data in GlobalVar.
Imports Quatero.Basis.WPF
Imports System.ComponentModel
Imports Belletra.Basis.WPF.UtilProperty
Imports System.Windows.Controls
Imports System.Windows
Imports Belletra.Basis.Variables

Public Class NavigatorControlBase
    Inherits UserControl
    Implements INotifyPropertyChanged, IContentController

    ''' <summary>
    ''' Registered as a dependency property with default Nothing, so XAML can bind the content area
    ''' to whatever view the selection created.
    ''' </summary>
    Public Shared ReadOnly CurrentContentViewProperty As DependencyProperty = DependencyProperty.Register("CurrentContentView", GetType(Object), GetType(NavigatorControlBase), New PropertyMetadata(Nothing))

    Public Property CurrentContentView() As Object Implements IContentController.CurrentContentView
        Get
            Return GetValue(CurrentContentViewProperty)
        End Get
        Set(ByVal value As Object)
            SetValue(CurrentContentViewProperty, value)
        End Set
    End Property

    Public Shared ReadOnly CurrentNavigatorTreeProperty As DependencyProperty = DependencyProperty.Register("CurrentNavigatorTree", GetType(EvrovanTreeView), GetType(NavigatorControlBase), New PropertyMetadata(Nothing))
    Public Property CurrentNavigatorTree As Quatero.Basis.WPF.EvrovanTreeView
        Get
            Return GetValue(NavigatorControlBase.CurrentNavigatorTreeProperty)
        End Get
        Set(value As Quatero.Basis.WPF.EvrovanTreeView)
            SetValue(CurrentNavigatorTreeProperty, value)
        End Set
    End Property

    Private _TreeViewNavigator_SelectedItem As Object
    Public Property TreeViewNavigator_SelectedItem As Object
        Get
            Return _TreeViewNavigator_SelectedItem
        End Get
        Set(value As Object)
            ' This is a reference comparison, so selecting the same item again creates no new view
            ' instance.
            If Me._TreeViewNavigator_SelectedItem IsNot value Then
                Me._TreeViewNavigator_SelectedItem = value
                PropertyChanged("TreeViewNavigator_SelectedItem")
                ' Selections that are not TreeViewItems are stored and notified, but the current
                ' view stays as it is.
                Dim item As TreeViewItem = TryCast(_TreeViewNavigator_SelectedItem, TreeViewItem)
                If item IsNot Nothing Then
                    If item.Tag IsNot Nothing Then
                        ' Tag is read late-bound and passed to Activator.CreateInstance, so it
                        ' must hold a Type with a public parameterless constructor. The
                        ' call-center view is blocked without the module unless a debugger is
                        ' attached.
                        If item.Tag.Name = "CallCenterView" AndAlso GlobalVar.LiBraSRegistierung.CallCenter = False AndAlso Not System.Diagnostics.Debugger.IsAttached Then
                            Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("Vorgaben", "CallCenter", "In die Einstellungen kommen Sie nur, wenn Sie das Call Center Modul erworben haben", "CallCenter nicht erworben", "OK")
                            ' The new selection is already stored and notified at this point, but
                            ' CurrentContentView keeps showing the previous view.
                            Return
                        End If
                        Me.CurrentContentView = Activator.CreateInstance(item.Tag)
                    Else
                        Me.CurrentContentView = New DefaultView()

                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sichtbar im Debug-Modus
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property IsDebugVisibility As Boolean
        Get
            ' True on any machine with an attached debugger, or on a machine flagged as a
            ' developer PC.
            If System.Diagnostics.Debugger.IsAttached Then Return True
            If GlobalVar.isEntwicklerPC Then Return True
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Sichtbar nur für eine bestimmte Firma
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property DalberelVisibility As Visibility
        Get
            If System.Diagnostics.Debugger.IsAttached Then Return Visibility.Visible
            ' Besides the debugger case, it is visible only when the registration exists and
            ' FirmaOnline matches this exact uppercase string.
            If GlobalVar.LiBraSRegistierung IsNot Nothing AndAlso GlobalVar.LiBraSRegistierung.FirmaOnline = "DALBEREL" Then Return Visibility.Visible
            Return Visibility.Collapsed
        End Get
    End Property
    Public ReadOnly Property WarengruppenZuordnungVisibility As Visibility
        Get
            If GlobalVar.isEntwicklerPC Then Return Visibility.Visible
            Return Visibility.Collapsed

        End Get
    End Property
    ''' <summary>
    ''' The event is private but implements the interface event, so bindings reach it through
    ''' INotifyPropertyChanged. The Friend sub below raises it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


End Class
