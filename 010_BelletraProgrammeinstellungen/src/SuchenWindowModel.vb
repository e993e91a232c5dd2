' View model for the settings search dialog. It holds the search term, the result list, the grid's
' selected rows and, after confirmation, a copy of the chosen definitions. The search command
' calls Suchen. SelectAndClose copies GridErgebnisseSelectedItems into SelectedVorgabeDefinitionen
' and closes the window with DialogResult True. The commands are built lazily on first read and
' cached, and in the designer they are Nothing. Cancel closes the window with DialogResult False
' and leaves SelectedVorgabeDefinitionen untouched.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF

Partial Public Class SuchenWindowModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Default = Nothing.
    ''' </summary>
    ''' <returns></returns>
    Public Property SelectedVorgabeDefinitionen As VorgabeDefinitionCollection


    Public Sub New()

    End Sub

#Region "delegate commands"
    Private _CmdOK As UiDelegateCommand

    Public ReadOnly Property CmdOK() As System.Windows.Input.ICommand
        Get
            ' In the XAML designer no command is built, so the designer never runs dialog logic.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then Return Nothing
            If _CmdOK Is Nothing Then
                ' The command hands its parameter to SelectAndClose, so the binding must pass the
                ' window as CommandParameter.
                _CmdOK = New UiDelegateCommand(AddressOf SelectAndClose)
            End If

            Return _CmdOK
        End Get
    End Property

    Private _CmdAbbrechen As UiDelegateCommand

    Public ReadOnly Property CmdAbbrechen() As System.Windows.Input.ICommand
        Get
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then Return Nothing
            If _CmdAbbrechen Is Nothing Then
                ' WPF allows setting DialogResult only on a window opened with ShowDialog;
                ' otherwise it throws InvalidOperationException.
                _CmdAbbrechen = New UiDelegateCommand(Sub(window As System.Windows.Window)
                                                          If window IsNot Nothing Then
                                                              window.DialogResult = False
                                                              window.Close()

                                                          End If
                                                      End Sub)

            End If
            Return _CmdAbbrechen
        End Get
    End Property

    Private _CmdSuchen As UiDelegateCommand

    Public ReadOnly Property CmdSuchen() As System.Windows.Input.ICommand
        Get
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then Return Nothing
            If _CmdSuchen Is Nothing Then
                _CmdSuchen = New UiDelegateCommand(Sub()
                                                       ' Sets the busy state first, then runs the search
                                                       ' synchronously on the calling thread.
                                                       Quatero.Basis.WPF.EvrovanUIWaitService.SetBusyState()
                                                       Suchen()
                                                   End Sub)

            End If
            Return _CmdSuchen
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Setzt den Dialogresult und schliesst das Fenster
    ''' </summary>
    ''' <param name="window"></param>
    Public Sub SelectAndClose(window As System.Windows.Window)
        If window IsNot Nothing Then
            ' With no selection the window stays open and any earlier SelectedVorgabeDefinitionen
            ' stays as it was.
            If GridErgebnisseSelectedItems Is Nothing OrElse GridErgebnisseSelectedItems.Count = 0 Then
                MsgBox("Bitte wählen Sie eine Einstellung aus.", vbExclamation, "Belletra Einstellung finden - Hinweis")
                Return
            End If

            ' A new collection each time, so a second confirmation replaces the earlier result
            ' instead of adding to it.
            SelectedVorgabeDefinitionen = New VorgabeDefinitionCollection
            ' Each selected row is cast to VorgabeDefinition. A row of any other type throws
            ' InvalidCastException here.
            For Each item As VorgabeDefinition In GridErgebnisseSelectedItems
                SelectedVorgabeDefinitionen.Add(item)
            Next
            window.DialogResult = True
            window.Close()

        End If
    End Sub

    Private _VorgabeDefinitionenList As New ObservableCollection(Of VorgabeDefinition)

    Public Property VorgabeDefinitionenList As ObservableCollection(Of VorgabeDefinition)
        Get
            Return _VorgabeDefinitionenList
        End Get
        Set(value As ObservableCollection(Of VorgabeDefinition))
            ' Only a different instance triggers SetAndNotify. Changes inside the same collection
            ' raise no property notification here.
            If Me._VorgabeDefinitionenList IsNot value Then
                SetAndNotify(Of ObservableCollection(Of VorgabeDefinition))(Me._VorgabeDefinitionenList, value, Function() VorgabeDefinitionenList)
            End If
        End Set
    End Property

    Private _GridErgebnisseSelectedItems As System.Collections.IList

    Public Property GridErgebnisseSelectedItems As System.Collections.IList
        Get
            Return _GridErgebnisseSelectedItems
        End Get
        Set(value As System.Collections.IList)
            If Me._GridErgebnisseSelectedItems IsNot value Then
                SetAndNotify(Of System.Collections.IList)(Me._GridErgebnisseSelectedItems, value, Function() GridErgebnisseSelectedItems)
            End If
        End Set
    End Property


    Private _SuchBegriff As String

    Public Property SuchBegriff() As String
        Get
            Return _SuchBegriff
        End Get

        Set(ByVal value As String)
            ' Object.Equals handles Nothing on either side and compares strings by value. Setting
            ' the same text again raises no notification.
            If Not Object.Equals(Me._SuchBegriff, value) Then
                SetAndNotify(Of String)(Me._SuchBegriff, value, Function() SuchBegriff)
            End If
        End Set
    End Property

End Class
