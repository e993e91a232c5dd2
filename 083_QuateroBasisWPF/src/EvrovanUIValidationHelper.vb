Imports Quatero.Basis.Datentypen
Imports System.Text
Imports System.Collections.ObjectModel
Imports System.Windows.Controls
Imports System.Windows
Imports System.Windows.Media

''' <summary>
''' Helper class that allows getting validation failures for specified UIElement
''' </summary>
Public Class EvrovanUIValidationHelper
    ''' <summary>
    ''' Prüft ein Control oder eine Formularansicht auf ungültige Eingaben.
    ''' Sind alle numerischen Eingaben und Datumseingaben gültig, dann ist dem Parent.DataContext auch zuweisbar.
    ''' </summary>
    ''' <param name="control">WPF-Element, dessen Child-Objekte auf Validation-Rules geprüft werden soll</param>
    Public Shared Function IsInvalid_ShowValidationMsgBox(control As DependencyObject) As Boolean
        ' Returns True when an error was shown, meaning the input is invalid. Only the first
        ' error's message is shown.
        Dim validationError As ValidationError = GetValidationError(control)

        If Not validationError Is Nothing Then
            MsgBox("Eingabe kann nicht gespeichert werden!" & vbCrLf & vbCrLf & UtilTypen.NZ(validationError.ErrorContent), MsgBoxStyle.Exclamation, "Hinweis")
            Return True
        End If

        Return False
    End Function

    Public Shared Function IsInvalid_ShowValidationMsgBoxErrorsList(control As DependencyObject) As Boolean
        Dim validationErrors As List(Of ValidationError) = GetValidationErrors(control)

        ' When there are no errors, no message appears and False is returned.
        If validationErrors.Count > 0 Then
            Dim sbMsg As New StringBuilder

            sbMsg.AppendLine("Eingaben können nicht gespeichert werden!")
            sbMsg.AppendLine("")
            sbMsg.AppendLine("Ursachen:")
            For Each ve As ValidationError In validationErrors
                sbMsg.AppendLine("-> " & UtilTypen.NZ(ve.ErrorContent))

            Next

            MsgBox(sbMsg.ToString, MsgBoxStyle.Exclamation, "Hinweis")
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Gets first validation error for specified control
    ''' </summary>
    ''' <param name="control">Control, that is in invalid state by attached validation rule</param>
    ''' <returns>First instance of ValidationError, if the control is invalid. Otherwise, null.</returns>
    Public Shared Function GetValidationError(control As DependencyObject) As ValidationError
        ' The element itself is checked before its children, so an error on an outer element wins
        ' over errors on inner ones.
        If Validation.GetHasError(control) Then
            Dim validationErrors As ReadOnlyObservableCollection(Of ValidationError) = Validation.GetErrors(control)

            If validationErrors.Count > 0 Then
                Return validationErrors(0)
            End If
        End If

        ' The visual tree is walked depth-first, so template parts are searched too and the first
        ' error found is returned. Returns Nothing when no element in the tree has an error.
        For i As Integer = 0 To VisualTreeHelper.GetChildrenCount(control) - 1
            Dim childError As ValidationError = GetValidationError(VisualTreeHelper.GetChild(control, i))

            If childError IsNot Nothing Then
                Return childError
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Gets all validation errors for specified control
    ''' </summary>
    ''' <param name="control">Control, that might be in invalid state by attached validation rule</param>
    ''' <returns>List, containing all ValidationError instances on specified control and child controls</returns>
    Public Shared Function GetValidationErrors(control As DependencyObject) As List(Of ValidationError)
        Dim errors As New List(Of ValidationError)()
        CheckValidationErrors(control, errors)

        Return errors
    End Function

    Private Shared Sub CheckValidationErrors(control As DependencyObject, errors As List(Of ValidationError))
        ' Errors of every node are added in depth-first order, so an element with several errors
        ' contributes all of them.
        Dim validationErrors As ReadOnlyObservableCollection(Of ValidationError) = Validation.GetErrors(control)
        If validationErrors.Count > 0 Then
            errors.AddRange(validationErrors)
        End If

        For i As Integer = 0 To VisualTreeHelper.GetChildrenCount(control) - 1
            CheckValidationErrors(VisualTreeHelper.GetChild(control, i), errors)
        Next
    End Sub
End Class
