' Exposes the last backup as text and a command that starts a new backup through DbFunktionen.
' LetztesBackup is read only once, in the constructor.
Option Explicit On
Option Strict On
Option Compare Binary
Option Infer On

Imports System.ComponentModel
Imports System.Windows
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF

Public Class BackupViewModel
    Inherits ViewModelNotifyPropertyChanged

    Sub New()
        If DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return

        LetztesBackup = DbFunktionen.SQLBackup_GetLetzteSicherung
    End Sub

    Private _CmdBackup As UiDelegateCommand
    Public ReadOnly Property CmdBackup As Input.ICommand
        Get
            ' In the designer no command exists, so binding gets Nothing.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return Nothing
            If _CmdBackup Is Nothing Then
                ' Created lazily on first access and then reused; the command parameter is
                ' ignored.
                _CmdBackup = New UiDelegateCommand(Sub(paramValue) DbFunktionen.SQLBackup(False))
            End If
            Return _CmdBackup
        End Get
    End Property

    Private _LetztesBackup As String
    Public Property LetztesBackup As String
        Get
            Return _LetztesBackup
        End Get
        Set(value As String)
            If Not Object.Equals(_LetztesBackup, value) Then SetAndNotify(_LetztesBackup, value, Function() LetztesBackup)
        End Set
    End Property

End Class
