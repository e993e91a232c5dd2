Imports System

''' <summary>
''' Helferklasse für Boolean-Funktionen
''' </summary>
Public Class UtilBool
    ''' <summary>
    ''' Wechselt einen Boolean-Wert
    ''' </summary>
    ''' <param name="value">Wert der gewechselt werden soll</param>
    ''' <returns>Gewechselter Wert</returns>
    Public Shared Function Change(ByVal value As Boolean) As Boolean
        ' Same result as Not value. IIf returns Object, which is converted back to Boolean.
        Return IIf(value, False, True)
    End Function

    ''' <summary>
    ''' Konvertiert ein Objekt sicher in Boolean, falls nicht möglich
    ''' wird False zurückgegeben
    ''' </summary>
    ''' <param name="value">Zu wandelnde Wert</param>
    ''' <returns>Konvertierter Wert</returns>
    Public Shared Function NZ(value As Object) As Boolean
        Return NZ(value, False)
    End Function

    ''' <summary>
    ''' Konvertiert ein Objekt sicher in Boolean, falls nicht möglich
    ''' wird der DefaultValue ausgegeben
    ''' </summary>
    ''' <param name="value">Zu wandelnde Wert</param>
    ''' <param name="DefaultValue">DefaultValue</param>
    ''' <returns>Konvertierter Wert oder Default</returns>
    Public Shared Function NZ(value As Object, DefaultValue As Object) As Boolean
        Try
            If value Is Nothing Then Return CBool(DefaultValue)
            If IsDBNull(value) Then Return CBool(DefaultValue)

            ' CBool accepts numbers (non-zero is True) and strings such as "True" or "1". Other
            ' text throws and is caught.
            Return CBool(value)
        Catch e As Exception
            ' A DefaultValue that CBool cannot convert raises its exception from here to the
            ' caller.
            Return CBool(DefaultValue)
        End Try
    End Function

    ''' <summary>
    ''' Konvertiert ein Objekt sicher in Boolean, falls nicht möglich
    ''' wird False zurückgegeben
    ''' </summary>
    ''' <param name="value">Zu wandelnde Wert</param>
    ''' <returns>Konvertierter Wert</returns>
    Public Shared Function Convert(value As Object) As Boolean
        Return UtilBool.NZ(value)
    End Function

    ''' <summary>
    ''' Konvertiert ein Objekt sicher in Boolean, falls nicht möglich
    ''' wird der DefaultValue ausgegeben
    ''' </summary>
    ''' <param name="value">Zu wandelnde Wert</param>
    ''' <param name="DefaultValue">DefaultValue</param>
    ''' <returns>Konvertierter Wert oder Default</returns>
    Public Shared Function Convert(value As Object, DefaultValue As Boolean) As Boolean
        ' A Boolean default always converts, so this overload never throws because of the default.
        Return UtilBool.NZ(value, DefaultValue)
    End Function
End Class
