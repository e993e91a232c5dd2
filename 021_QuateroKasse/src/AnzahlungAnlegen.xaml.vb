' Code-behind for a WPF entry form for a deposit amount and description. Text changes, Escape and
' the OK button are forwarded to the object held in the late-bound DataContext's
' objAnzahlung_Anlegen member. Focus moves between the form's fields are handled here.
Imports System.Windows
Imports System.Windows.Markup
Imports System.Windows.Controls
Imports System.Windows.Input

Public Class AnzahlungAnlegen

    Public Sub tbx_AnzahlungBetrag_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)
        ' DataContext is typed as Object, so this member call is resolved at run time. Nothing is
        ' forwarded while no data context is set.
        If Me.DataContext IsNot Nothing Then Me.DataContext.objAnzahlung_Anlegen.tbx_Anzahlung_Betrag_TextChanged(sender, e)
    End Sub

    Public Sub tbx_Anzahlung_Bezeichnung_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)
        If Me.DataContext.objAnzahlung_Anlegen IsNot Nothing Then Me.DataContext.objAnzahlung_Anlegen.tbx_Anzahlung_Bezeichnung_TextChanged(sender, e)
    End Sub

    Public Sub do_Anzahlung_Betrag_KeyDown(sender As Object, e As KeyEventArgs)

    End Sub

    Public Sub do_Anzahlung_Bezeichnung_KeyDown(sender As Object, e As KeyEventArgs)
        ' Return and Tab skip straight to the OK button. Both the plain Focus call and the helper
        ' call are made.
        If e.Key = Key.Return Or e.Key = Key.Tab Then
            Me.btnAnzahlung_OK.Focus()
            Basis.WPF.VisualTools.Focus(Me.btnAnzahlung_OK)
        End If
    End Sub


    Private Sub Init()

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()

    End Sub

    Private Sub StackAnzahlung_KeyDown(sender As Object, e As KeyEventArgs)
        ' Escape cancels the deposit entry and is marked handled so it stops routing. Other keys
        ' are left unhandled so child controls still receive them.
        If e.Key = Key.Escape Then
            If Me.DataContext IsNot Nothing Then Me.DataContext.objAnzahlung_Anlegen.AnzahlungAnlageAbbrechen()
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub btnAnzahlung_OK_PreviewKeyDown(sender As Object, e As KeyEventArgs)
        ' Handled is set first, so every key pressed while OK has focus, Tab included, is
        ' swallowed and runs the OK command.
        e.Handled = True
        If Me.DataContext IsNot Nothing Then Me.DataContext.objAnzahlung_Anlegen.ExecCmdAnzahlung_OK()
    End Sub
End Class
