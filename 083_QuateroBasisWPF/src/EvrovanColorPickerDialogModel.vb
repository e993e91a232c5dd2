' Backs the color picker dialog as its data context, holding the chosen and default colors and two
' commands that close the hosting window. Both color properties raise change notification only
' when the new value differs, so bindings refresh once per real change. The commands take the
' dialog window as their parameter and set its DialogResult to True for accept or False for cancel
' before closing it, so a caller that showed the dialog modally can decide whether to read
' SelectedColor.
Imports System.Windows
Imports System.Drawing.Color
Imports System.ComponentModel
Imports System.Windows.Media

Public Class EvrovanColorPickerDialogModel
    Inherits ViewModelNotifyPropertyChanged

#Region "Membervariables"

    Private _CmdÜbernehmen As UiDelegateCommand
    Public ReadOnly Property CmdÜbernehmen() As System.Windows.Input.ICommand
        Get
            ' In the designer no command is built and bindings receive Nothing.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then
                Return Nothing
            End If
            ' Built on first read and then cached, so every binding shares one command instance.
            If _CmdÜbernehmen Is Nothing Then
                _CmdÜbernehmen = New UiDelegateCommand(Sub(o)
                                                           Dim CloseWindow = Sub(window As Window)
                                                                                 If window IsNot Nothing Then
                                                                                     window.DialogResult = True
                                                                                     window.Close()
                                                                                 End If
                                                                             End Sub
                                                           ' The parameter is cast to Window; a null parameter
                                                           ' makes the command do nothing.
                                                           CloseWindow(CType(o, Window))
                                                       End Sub)
            End If
            Return _CmdÜbernehmen
        End Get
    End Property

    Private _CmdAbbrechen As UiDelegateCommand
    Public ReadOnly Property CmdAbbrechen() As System.Windows.Input.ICommand
        Get
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then
                Return Nothing
            End If
            If _CmdAbbrechen Is Nothing Then
                ' Same pattern as the accept command, but DialogResult False tells the caller to
                ' ignore the color.
                _CmdAbbrechen = New UiDelegateCommand(Sub(o)
                                                          Dim CloseWindow = Sub(window As Window)
                                                                                If window IsNot Nothing Then
                                                                                    window.DialogResult = False
                                                                                    window.Close()
                                                                                End If
                                                                            End Sub
                                                          CloseWindow(CType(o, Window))
                                                      End Sub)
            End If
            Return _CmdAbbrechen
        End Get
    End Property

    Private _SelectedColor As System.Windows.Media.Color
    Public Property SelectedColor() As System.Windows.Media.Color
        Get
            Return _SelectedColor
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            ' Equal colors skip SetAndNotify, so a binding writing back the same value raises no
            ' PropertyChanged.
            If Not Equals(_SelectedColor, value) Then
                SetAndNotify(_SelectedColor, value, Function() SelectedColor)
            End If
        End Set
    End Property

    Private _DefaultColor As System.Windows.Media.Color
    Public Property DefaultColor() As System.Windows.Media.Color
        Get
            Return _DefaultColor
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            ' Same guard as SelectedColor.
            If Not Equals(_DefaultColor, value) Then
                SetAndNotify(_DefaultColor, value, Function() DefaultColor)
            End If
        End Set
    End Property

#End Region

End Class
