' Switches visibility depending on whether the bound value exceeds a threshold. The threshold and
' behaviour come from an IsBiggerThenValueVisParameter passed as the converter parameter.
' IsBiggerReturnVisible chooses which side of the threshold is visible, and ReturnCollapsed
' chooses Collapsed or Hidden for the other side.
Option Compare Text

Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Public Class IsBiggerThenValueVisConverter
    Implements IValueConverter
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Dim objIBTVPar As IsBiggerThenValueVisParameter
        ' The parameter must be an IsBiggerThenValueVisParameter; this cast sits outside the Try,
        ' so any other type throws to the caller.
        objIBTVPar = CType(parameter, IsBiggerThenValueVisParameter)

        Try
            ' AndAlso binds tighter than OrElse, so the test reads as two complete alternatives.
            ' Example with threshold 5 and IsBiggerReturnVisible True: value 7 gives Visible, and
            ' value 3 gives Hidden or Collapsed.
            If (value > objIBTVPar.BiggerThenNumber) AndAlso objIBTVPar.IsBiggerReturnVisible = True OrElse
                value <= objIBTVPar.BiggerThenNumber AndAlso objIBTVPar.IsBiggerReturnVisible = False Then
                Return System.Windows.Visibility.Visible
            Else
                Return ReturnCollapsedCheck(objIBTVPar.ReturnCollapsed)
            End If
        Catch ex As Exception
            ' Errors show a message box and return False rather than a Visibility value.
            MsgBox("Fehler: " & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function

    ''' <summary>
    ''' Collapsed removes the element from layout, while Hidden keeps its space.
    ''' </summary>
    Private Function ReturnCollapsedCheck(ByVal _ReturnCollapsed As Boolean) As Visibility
        If _ReturnCollapsed Then
            Return Visibility.Collapsed
        Else
            Return Visibility.Hidden
        End If
    End Function
End Class

''' <summary>
''' Settings for IsBiggerThenValueVisConverter; its three properties are read on every Convert call.
''' </summary>
Public Class IsBiggerThenValueVisParameter
    Public Property BiggerThenNumber As Integer
    Public Property IsBiggerReturnVisible As Boolean
    Public Property ReturnCollapsed As Boolean
End Class
