' Wraps a personnel selector whose XAML binds to the control's own properties, because the
' constructor makes the control its own DataContext. Init loads the personnel collection from the
' global defaults, and selection changes in cboPersonalNr mark Nummer_Geändert. When Nummer
' changes, the collection is searched and the matching entry's SuchName is copied into SuchName.
' FocusSetzen moves keyboard focus into the inner combo box. The plain colPersonal property and
' the wrapper setters raise change notifications through the PropertyChanged helper.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class cboPersonal
    Inherits System.Windows.Controls.UserControl
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Backing store for colPersonal, which NummerChanged scans; Init fills it from the global
    ''' defaults.
    ''' </summary>
    Private m_colPersonal As Collection

#Region "Dependency Properties"

#Region "Nummer Dependency Property"

    ''' <summary>
    ''' Defaults to 1. WPF calls NummerChanged only when the value really changes, so the default
    ''' alone never fills SuchName.
    ''' </summary>
    Public Shared ReadOnly NummerProperty As DependencyProperty = DependencyProperty.
      Register("Nummer",
               GetType(Integer),
               GetType(cboPersonal),
               New PropertyMetadata(1, New PropertyChangedCallback(AddressOf NummerChanged)))

    Private Shared Sub NummerChanged(
  ByVal d As System.Windows.DependencyObject, _
  ByVal e As System.Windows.DependencyPropertyChangedEventArgs)

        System.Diagnostics.Debug.Print("NummerDefaultProperty ausgelöst")

        Try

            Dim MeinSteuerElement As cboPersonal = TryCast(d, cboPersonal)

            If Not (MeinSteuerElement Is Nothing) Then

                ' The scan is linear and checks every entry, so if several share a number the last
                ' match wins, and if none match SuchName keeps its old value. For example, a new
                ' value of 7 copies the SuchName of the entry whose Nummer is 7.
                For Each objPersonal As Daten.Personal_Struct_cbo In MeinSteuerElement.colPersonal
                    If objPersonal.Nummer = e.NewValue Then
                        MeinSteuerElement.SuchName = objPersonal.SuchName

                    End If
                Next

            End If

        Catch dt As Exception
            ' Any failure, such as colPersonal being Nothing or an entry that is not a
            ' Personal_Struct_cbo, is shown in a message box and does not propagate to the caller.
            MsgBox("Prosnalnummer geändert: " & dt.ToString)

        End Try

    End Sub
    Public Property Nummer() As Integer
        Get
            Return GetValue(NummerProperty)
        End Get
        Set(value As Integer)
            SetValue(NummerProperty, value)
        End Set
    End Property

#End Region

#Region "Name Dependency Property"
    ''' <summary>
    ''' Defaults to "Nummer"; the callback only writes a debug message.
    ''' </summary>
    Public Shared ReadOnly AnzeigeFeldProperty As DependencyProperty = DependencyProperty.Register("AnzeigeFeld", GetType(String), GetType(cboPersonal), New PropertyMetadata("Nummer", New PropertyChangedCallback(AddressOf AnzeigeFeldChanged)))
    Private Shared Sub AnzeigeFeldChanged(ByVal d As System.Windows.DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        System.Diagnostics.Debug.Print("AnzeigeFeld ausgelöst")
    End Sub
    Public Property AnzeigeFeld() As String
        Get
            Return CStr(GetValue(AnzeigeFeldProperty))
        End Get
        Set(value As String)
            ' Bindings and XAML call SetValue directly and skip this wrapper, so this extra
            ' notification fires only when code assigns through the property.
            SetValue(AnzeigeFeldProperty, value)
            PropertyChanged("AnzeigeFeld")

        End Set
    End Property
#End Region

#Region "BlinkGeschwindigkeit Dependency Properties"
    ''' <summary>
    ''' The default string has TimeSpan form, meaning half a second.
    ''' </summary>
    Public Shared ReadOnly BlinkGeschwindigkeitProperty As DependencyProperty = DependencyProperty.Register("BlinkGeschwindigkeit", GetType(String), GetType(cboPersonal), New PropertyMetadata("0:0:0.5", New PropertyChangedCallback(AddressOf BlinkGeschwindigkeitChanged)))
    Private Shared Sub BlinkGeschwindigkeitChanged(ByVal d As System.Windows.DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        System.Diagnostics.Debug.Print("BlinkGeschwindigkeitChanged ausgelöst")

    End Sub
    Public Property BlinkGeschwindigkeit() As String
        Get
            Return CStr(GetValue(BlinkGeschwindigkeitProperty))
        End Get
        Set(value As String)
            SetValue(BlinkGeschwindigkeitProperty, value)
            PropertyChanged("BlinkGeschwindigkeit")

        End Set
    End Property
#End Region

#Region "SuchName Dependency Property"

    Public Shared ReadOnly SuchNameProperty As DependencyProperty = DependencyProperty.Register("SuchName", GetType(String), GetType(cboPersonal), New PropertyMetadata(String.Empty, New PropertyChangedCallback(AddressOf SuchNameChanged)))

    Private Shared Sub SuchNameChanged(ByVal d As System.Windows.DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        System.Diagnostics.Debug.Print("SuchNameChanged Property ausgelöst")
    End Sub

    Public Property SuchName() As String
        Get
            Return GetValue(SuchNameProperty)
        End Get
        Set(value As String)
            SetValue(SuchNameProperty, value)
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Defaults to False; the callback acts only when the new value is True.
    ''' </summary>
    Public Shared ReadOnly FocusSetzenProperty As DependencyProperty = DependencyProperty.Register("FocusSetzen", GetType(Boolean), GetType(cboPersonal), New PropertyMetadata(False, New PropertyChangedCallback(AddressOf FocusChanged)))

    Private Shared Sub FocusChanged(ByVal d As System.Windows.DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        System.Diagnostics.Debug.Print("FocusChanged ausgelöst")
        System.Diagnostics.Debug.Print(e.NewValue)

        Dim MeinSteuerElement As cboPersonal = TryCast(d, cboPersonal)

        ' Focus is set only on a change to True, because assigning True again raises no callback.
        ' To refocus, set the property to False and then back to True.
        If (e.NewValue = True) Then
            MeinSteuerElement.cboPersonalNr.Focus()
        End If

    End Sub

    Public Property FocusSetzen() As Boolean
        Get
            Return GetValue(FocusSetzenProperty)
        End Get
        Set(value As Boolean)
            SetValue(FocusSetzenProperty, value)

        End Set
    End Property

    ''' <summary>
    ''' Becomes True on any selection change in cboPersonalNr and stays True until something sets it
    ''' to False; in this class only Init resets it.
    ''' </summary>
    Public Shared ReadOnly Nummer_GeändertProperty As DependencyProperty = DependencyProperty.Register("Nummer_Geändert", GetType(Boolean), GetType(cboPersonal), New PropertyMetadata(False, New PropertyChangedCallback(AddressOf Nummer_GeändertChanged)))

    Private Shared Sub Nummer_GeändertChanged(ByVal d As System.Windows.DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        System.Diagnostics.Debug.Print("NummerGeäandertProperty ausgelöst")
    End Sub

    Public Property Nummer_Geändert() As Boolean
        Get
            Return GetValue(Nummer_GeändertProperty)
        End Get
        Set(value As Boolean)
            SetValue(Nummer_GeändertProperty, value)
        End Set
    End Property

#End Region

#Region "Normale Properties"

    ''' <summary>
    ''' The setter raises a notification so bound controls reload their items when the collection is
    ''' replaced.
    ''' </summary>
    Public Property colPersonal() As Collection
        Get
            Return Me.m_colPersonal
        End Get
        Set(ByVal value As Collection)

            Me.m_colPersonal = value
            Me.PropertyChanged("colPersonal")
        End Set
    End Property
#End Region

    Private Sub Init()
        ' Assigning through the property instead of the field raises the notification for the
        ' bindings that read colPersonal.
        colPersonal = Daten.VorgabenVerwalten.globalVorgaben.GetPersonalCollection

        Nummer_Geändert = False


    End Sub

#Region "Konstruktor"
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' diese Anweisung nach dem InitializeComponent() hinzufügen.
        Me.DataContext = Me
        ' Init runs after DataContext is set, so the colPersonal notification it raises reaches
        ' bindings that already point at this control.
        Init()

    End Sub

#End Region

    ''' <summary>
    ''' The event is private, so listeners attach to it only through the INotifyPropertyChanged
    ''' interface.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub


    ''' <summary>
    ''' Sets the flag on every selection change, including changes made from code.
    ''' </summary>
    Private Sub cboPersonalNr_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        Me.Nummer_Geändert = True
    End Sub
End Class
