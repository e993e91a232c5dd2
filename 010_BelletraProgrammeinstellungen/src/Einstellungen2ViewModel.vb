' Exposes four WPF commands, each built lazily, that call one routine on an access helper to
' create or drop the change triggers for articles and vouchers. Each command's delegate builds a
' new WPF.EvrovanWpfAccessAufruf and calls RunFunctionWithArgs with a routine name, a Boolean and
' the same run of trailing string arguments. The routine name picks the table
' (ArtikelGeändertTrigger or GutscheineGeändertTrigger), and the Boolean picks the action: True
' creates and False deletes. The view model holds no other state, so the commands can run in any
' order and any number of times.
Option Compare Binary
Option Explicit On
Option Strict On
Option Infer Off

Imports Quatero.Basis.WPF
Imports System.Windows.Input
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis


''' <summary>
''' Four commands that create or remove the article and voucher change triggers through
''' BelletraWpfAccessAufruf. Trigger1 is for articles and Trigger2 is for vouchers.
''' </summary>
Public Class Einstellungen2ViewModel
    Inherits ViewModelNotifyPropertyChanged

    '***** Event Codes
    '*****NOTE: Artikel Geändert Code Update

#Region "xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxGutschein geändert Trigger"
    '*****  Gutschein geändert Trigger


    '''' <summary>Gets the command for CmdGutscheineGeändertTriggerCreate event.</summary>
    Private _CmdCreateTrigger2 As UiDelegateCommand
    '''' <summary>CmdGutscheineGeändertTriggerCreate event.</summary>
    Public ReadOnly Property CmdCreateTrigger2() As ICommand
        Get
            ' The command is built on the first read of the property and cached in the field, so a
            ' binding that reads it again gets the same instance.
            If (_CmdCreateTrigger2 Is Nothing) Then
                _CmdCreateTrigger2 = New UiDelegateCommand(
                                    Sub(ByVal a As Object)
                                        ' A fresh access object is made on every execution, so
                                        ' nothing carries over between clicks; the command
                                        ' parameter is ignored.
                                        Dim aPa As New WPF.EvrovanWpfAccessAufruf()
                                        ' True asks the voucher trigger routine to create the
                                        ' trigger; the trailing arguments are identical in all
                                        ' four commands.
                                        aPa.RunFunctionWithArgs("GutscheineGeändertTrigger", True, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
                                    End Sub)
            End If
            Return _CmdCreateTrigger2
        End Get
    End Property


    ''' <summary>Gets the command for CmdGutscheineGeändertTriggerDelete event.</summary>
    Private _CmdDeleteTrigger2 As UiDelegateCommand

    ''' <summary>CmdGutscheineGeändertTriggerDelete event.</summary>
    Public ReadOnly Property CmdDeleteTrigger2() As ICommand
        Get
            If (_CmdDeleteTrigger2 Is Nothing) Then
                _CmdDeleteTrigger2 = New UiDelegateCommand(
                                   Sub(ByVal a As Object)
                                       Dim aPa As New WPF.EvrovanWpfAccessAufruf()
                                       ' This is the same call as the create command, but False
                                       ' makes the routine delete the voucher trigger.
                                       aPa.RunFunctionWithArgs("GutscheineGeändertTrigger", False, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
                                   End Sub)
            End If
            Return _CmdDeleteTrigger2
        End Get
    End Property

    ''' <summary>Gets the command for CmdArtikelGeändertTriggerCreate event.</summary>
    Private _CmdCreateTrigger1 As UiDelegateCommand

    ''' <summary>CmdArtikelGeändertTriggerCreate event.</summary>
    Public ReadOnly Property CmdCreateTrigger1() As ICommand
        Get
            If (_CmdCreateTrigger1 Is Nothing) Then
                _CmdCreateTrigger1 = New UiDelegateCommand(
                                    Sub(ByVal a As Object)
                                        Dim aPa As New WPF.EvrovanWpfAccessAufruf()
                                        ' This is the article counterpart of the voucher create
                                        ' call: the routine name switches to
                                        ' ArtikelGeändertTrigger, still with True.
                                        aPa.RunFunctionWithArgs("ArtikelGeändertTrigger", True, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
                                    End Sub)
            End If
            Return _CmdCreateTrigger1
        End Get
    End Property

    ''' <summary>Gets the command for CmdArtikelGeändertTriggerDelete event.</summary>
    Private _CmdDeleteTrigger1 As UiDelegateCommand

    ''' <summary>CmdArtikelGeändertTriggerDelete event.</summary>
    Public ReadOnly Property CmdDeleteTrigger1() As ICommand
        Get
            If (_CmdDeleteTrigger1 Is Nothing) Then
                _CmdDeleteTrigger1 = New UiDelegateCommand(
                                   Sub(ByVal a As Object)
                                       Dim aPa As New WPF.EvrovanWpfAccessAufruf()
                                       ' False with the article routine name removes the article
                                       ' trigger.
                                       aPa.RunFunctionWithArgs("ArtikelGeändertTrigger", False, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
                                   End Sub)
            End If
            Return _CmdDeleteTrigger1
        End Get
    End Property


#End Region

End Class
