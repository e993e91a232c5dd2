' Provides a self-contained combo control for picking a KassenNr entry. Its dependency properties
' hold the number, the selected entry, an enabled flag and a changed flag, and its item list comes
' from the global defaults at construction. The constructor makes the control its own DataContext,
' loads the list and then clears the changed flag. Every later selection change sets the flag
' again, so a host can tell whether the selection changed since loading. The dependency property
' callbacks only write debug output.
Imports System
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Diagnostics
Imports System.Windows
Imports System.Windows.Controls

Imports Quatero.Basis.WPF
Imports Quatero.Kasse
Imports Quatero.Kasse.Daten

Partial Public Class cboKassenNr
    Implements INotifyPropertyChanged

    Private m_colKassenNr As ObservableCollection(Of Kassen_Struct_cbo)


    ''' <summary>
    ''' Defaults to 1; the change callback only prints a debug line.
    ''' </summary>
    Public Shared ReadOnly KassenNrProperty As DependencyProperty = DependencyProperty.Register("KassenNr", GetType(Integer), GetType(cboKassenNr), New PropertyMetadata(1, New PropertyChangedCallback(AddressOf KassenNrChanged)))
    Private Shared Sub KassenNrChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)

        Debug.Print("KassenNrDefaultProperty ausgelöst")

    End Sub
    ''' <summary>
    ''' Bindings set a dependency property through SetValue directly, bypassing this wrapper, so no
    ''' logic should be added to these setters.
    ''' </summary>
    Public Property KassenNr As Integer
        Get
            Return GetValue(KassenNrProperty)
        End Get
        Set(value As Integer)
            SetValue(KassenNrProperty, value)
        End Set
    End Property

    Public Shared ReadOnly objItemSelectedProperty As DependencyProperty = DependencyProperty.Register("objItemSelected", GetType(Kassen_Struct_cbo), GetType(cboKassenNr), New PropertyMetadata(Nothing, New PropertyChangedCallback(AddressOf objItemChanged)))
    Private Shared Sub objItemChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)

        Debug.Print("objItemChanged ausgelöst")

    End Sub
    Public Property objItemSelected As Kassen_Struct_cbo
        Get
            Return GetValue(objItemSelectedProperty)
        End Get
        Set(value As Kassen_Struct_cbo)
            SetValue(objItemSelectedProperty, value)
        End Set
    End Property


    ''' <summary>
    ''' Starts True, is cleared by Init after the list is loaded, and is set again by every
    ''' selection change.
    ''' </summary>
    Public Shared ReadOnly KassenNr_GeändertProperty As DependencyProperty = DependencyProperty.Register("KassenNr_Geändert", GetType(Boolean), GetType(cboKassenNr), New PropertyMetadata(True, New PropertyChangedCallback(AddressOf KassenNr_GeändertChanged)))
    Private Shared Sub KassenNr_GeändertChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)

        Debug.Print("KassenNrDefaultProperty ausgelöst")


    End Sub
    Public Property KassenNr_Geändert As Boolean
        Get
            Return GetValue(KassenNr_GeändertProperty)
        End Get
        Set(value As Boolean)
            SetValue(KassenNr_GeändertProperty, value)
        End Set
    End Property


    Public Shared ReadOnly KassenNrEnabledProperty As DependencyProperty = DependencyProperty.Register("KassenNrEnabled", GetType(Boolean), GetType(cboKassenNr), New PropertyMetadata(True, New PropertyChangedCallback(AddressOf KassenNrEnabledChanged)))
    Private Shared Sub KassenNrEnabledChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)

        Debug.Print("KassenNrEnabled ausgelöst")


    End Sub
    Public Property KassenNrEnabled As Boolean
        Get
            Return GetValue(KassenNrEnabledProperty)
        End Get
        Set(value As Boolean)

            SetValue(KassenNrEnabledProperty, value)

            ' Runs only when code assigns through this wrapper; a binding that changes
            ' KassenNrEnabled goes through SetValue alone and raises no PropertyChanged here.
            PropertyChanged("KassenNrEnabled")
        End Set
    End Property

    Public Property colKassenNr As ObservableCollection(Of Kassen_Struct_cbo)
        Get
            Return m_colKassenNr
        End Get
        Set(value As ObservableCollection(Of Kassen_Struct_cbo))
            m_colKassenNr = value
            PropertyChanged("colKassenNr")
        End Set
    End Property

Private Sub Init()
    ' Cast is lazy, but the ObservableCollection constructor enumerates it at once, so an element
    ' that is not a Kassen_Struct_cbo throws InvalidCastException here, inside the control's
    ' constructor.
    colKassenNr = New ObservableCollection(Of Kassen_Struct_cbo)(Quatero.Kasse.Daten.VorgabenVerwalten.globalVorgaben.GetKassenCollection().Cast(Of Kassen_Struct_cbo))
    KassenNr_Geändert = False

End Sub

Public Sub New()
InitializeComponent()
    ' With the control as its own DataContext, its markup binds to these properties. A binding
    ' placed on this control from outside without an explicit source also resolves against the
    ' control, not the parent's context.
    Me.DataContext = Me
    KassenNrEnabled = True
    ' Init runs last so that clearing KassenNr_Geändert comes after the list is assigned.
    Init()


End Sub
    ''' <summary>
    ''' The event gets a different name because the raising helper below is already called
    ''' PropertyChanged.
    ''' </summary>
    Public Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Sets the flag on every selection change, including ones made by code. Only Init, which runs
    ''' once from the constructor, clears it again.
    ''' </summary>
    Private Sub cboKasseNr_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        Me.KassenNr_Geändert = True
    End Sub

End Class
