' Code-behind for a cash-closing window that lets the user step through result boxes for each coin
' and note denomination, from 1 cent up to 200 euro, by pressing Enter or Tab. On construction the
' window registers itself in the global settings object so other code can reach it. Each key
' handler moves focus one denomination forward, turns off tab stops on that denomination's input
' boxes and turns on the tab stop of its result box. A double-click copies the expected
' card-payment amount into the actual field. The class also raises property-change notifications
' for data binding.
Option Explicit On

Imports System.Windows.Input
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten


Partial Public Class Abschluss_Dalberel
Inherits EvrovanWindow
Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Implemented as a private event, so subscribers such as WPF bindings attach to it only
    ''' through the INotifyPropertyChanged interface.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Bindings refresh only when Name matches the bound property's name exactly; a misspelled name
    ''' raises the event but updates nothing.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub


    Public Sub New()
        InitializeComponent()

        ' Any exception during registration is swallowed, so the window still opens, but
        ' objAbschlussFenster then does not point to it.
        Try
            VorgabenVerwalten.globalVorgaben.objAbschlussFenster = Me
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies the expected amount into the actual field only when UtilDouble.NumLeer reports the
    ''' expected text as not empty; otherwise the actual field keeps its text.
    ''' </summary>
    Private Sub tbxTelecashIst_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs)
        If Not UtilDouble.NumLeer(tbxTelecashSoll.Text) Then
            tbxTelecashIst.Text = tbxTelecashSoll.Text
        End If

    End Sub


#Region "Zählfunktion"

    ''' <summary>
    ''' First link of a chain: each result box's handler jumps to the next higher denomination's
    ''' result box, so the user can enter results in order with Enter or Tab.
    ''' </summary>
    Private Sub tbxErg01Cent_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            ' Clearing IsTabStop on the next denomination's count and roll boxes keeps later Tab
            ' presses from landing on them, so Tab moves only between result boxes.
            tbx02Cent.IsTabStop = False
            tbx02Cent_Rolle.IsTabStop = False

            tbxErg02Cent.IsTabStop = True

            ' Marking the key as handled stops WPF from running its own Tab navigation, which
            ' would otherwise move focus again after the explicit Focus call.
            e.Handled = True

            tbxErg02Cent.Focus()
            ' Selecting all text lets a new value replace the old one without deleting it first.
            tbxErg02Cent.SelectAll()
            Return
        End If

    End Sub

    Private Sub tbxErg02Cent_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            tbx05Cent.IsTabStop = False
            tbx05Cent_Rolle.IsTabStop = False

            tbxErg05Cent.IsTabStop = True

            e.Handled = True

            tbxErg05Cent.Focus()
            tbxErg05Cent.SelectAll()
            Return
        End If

    End Sub

    Private Sub tbxErg05Cent_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            tbx10Cent.IsTabStop = False
            tbx10Cent_Rolle.IsTabStop = False

            tbxErg10Cent.IsTabStop = True

            e.Handled = True

            tbxErg10Cent.Focus()
            tbxErg10Cent.SelectAll()
            Return
        End If

    End Sub

    Private Sub tbxErg10Cent_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            tbx20Cent.IsTabStop = False
            tbx20Cent_Rolle.IsTabStop = False

            tbxErg20Cent.IsTabStop = True

            e.Handled = True

            tbxErg20Cent.Focus()
            tbxErg20Cent.SelectAll()
            Return
        End If

    End Sub

    Private Sub tbxErg20Cent_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            tbx50Cent.IsTabStop = False
            tbx50Cent_Rolle.IsTabStop = False

            tbxErg50Cent.IsTabStop = True

            e.Handled = True

            tbxErg50Cent.Focus()
            tbxErg50Cent.SelectAll()
            Return
        End If

    End Sub

    ''' <summary>
    ''' Moves from the last cent denomination to 1 euro; the count and roll boxes for 1 euro are
    ''' switched off the same way as for the coins before it.
    ''' </summary>
    Private Sub tbxErg50Cent_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then

            tbx01Eur.IsTabStop = False
            tbx01Eur_Rolle.IsTabStop = False

            tbxErg01Eur.IsTabStop = True

            e.Handled = True

            tbxErg01Eur.Focus()
            tbxErg01Eur.SelectAll()
            Return
        End If

    End Sub

    Private Sub tbxErg01Eur_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            tbx02Eur.IsTabStop = False
            tbx02Eur_Rolle.IsTabStop = False

            tbxErg02Eur.IsTabStop = True

            e.Handled = True

            tbxErg02Eur.Focus()
            tbxErg02Eur.SelectAll()
            Return
        End If

    End Sub

    ''' <summary>
    ''' From here on only the count box of the next denomination loses its tab stop; no roll box is
    ''' changed for 5 euro and above.
    ''' </summary>
    Private Sub tbxErg02Eur_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            tbx05Eur.IsTabStop = False

            tbxErg05Eur.IsTabStop = True

            e.Handled = True

            tbxErg05Eur.Focus()
            tbxErg05Eur.SelectAll()
            Return
        End If

    End Sub

    Private Sub tbxErg05Eur_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            tbx10Eur.IsTabStop = False

            tbxErg10Eur.IsTabStop = True

            e.Handled = True

            tbxErg10Eur.Focus()
            tbxErg10Eur.SelectAll()
            Return
        End If

    End Sub

    Private Sub tbxErg10Eur_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            tbx20Eur.IsTabStop = False

            tbxErg20Eur.IsTabStop = True

            e.Handled = True

            tbxErg20Eur.Focus()
            tbxErg20Eur.SelectAll()
            Return
        End If

    End Sub

    Private Sub tbxErg20Eur_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            tbx50Eur.IsTabStop = False

            tbxErg50Eur.IsTabStop = True

            e.Handled = True

            tbxErg50Eur.Focus()
            tbxErg50Eur.SelectAll()
            Return
        End If

    End Sub

    Private Sub tbxErg50Eur_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            tbx100Eur.IsTabStop = False

            tbxErg100Eur.IsTabStop = True

            e.Handled = True

            tbxErg100Eur.Focus()
            tbxErg100Eur.SelectAll()
            Return
        End If

    End Sub

    ''' <summary>
    ''' Last step shown: 100 euro moves to the 200 euro result box; with no handler for that box,
    ''' Enter and Tab there get the default WPF behaviour.
    ''' </summary>
    Private Sub tbxErg100Eur_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter OrElse e.Key = Key.Tab Then
            tbx200Eur.IsTabStop = False

            tbxErg200Eur.IsTabStop = True

            e.Handled = True

            tbxErg200Eur.Focus()
            tbxErg200Eur.SelectAll()
            Return
        End If

    End Sub

#End Region

End Class
