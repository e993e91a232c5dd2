''' <summary>
''' Reads single fields of the current row of a BindingSource and turns them into plain values.
''' Every typed getter goes through GetPropertyObject and maps a missing row, an unknown field or a
''' value that cannot be cast, such as DBNull, to a default: "", 0 or False. Callers therefore
''' cannot tell a real 0 or empty text from a missing value.
''' </summary>
Public Class UtilControlsCore

#Region " BindingSource "

	Public Shared Function GetProperty(ByVal bs As BindingSource, ByVal PropertyName As String) As String
        Dim obj As Object

		obj = GetPropertyObject(bs, PropertyName)

        If obj Is Nothing Then
            Return ""
        End If

        Try
            ' Only InvalidCastException is caught; VB's CType converts compatible values, so a
            ' numeric column yields its text.
            Return CType(obj, String)
        Catch Ex As InvalidCastException
            Return ""
        End Try
    End Function

	Public Shared Function GetPropertyInt(ByVal bs As BindingSource, ByVal PropertyName As String) As Integer
        Dim obj As Object

		obj = GetPropertyObject(bs, PropertyName)

        If obj Is Nothing Then
            Return 0
        End If

        Try
            ' A Double is rounded with banker's rounding, e.g. 2.5 becomes 2 and 3.5 becomes 4.
            Return CType(obj, Integer)
        Catch Ex As InvalidCastException
            Return 0
        End Try
    End Function

	Public Shared Function GetPropertyDouble(ByVal bs As BindingSource, ByVal PropertyName As String) As Double
        Dim obj As Object

		obj = GetPropertyObject(bs, PropertyName)

        If obj Is Nothing Then
            Return 0
        End If

        Try
            Return CType(obj, Double)
        Catch Ex As InvalidCastException
            Return 0
        End Try
    End Function

	Public Shared Function GetPropertyBool(ByVal bs As BindingSource, ByVal PropertyName As String) As Boolean
        Dim obj As Object

		obj = GetPropertyObject(bs, PropertyName)

        If obj Is Nothing Then
            Return False
        End If

        Try
            Return CType(obj, Boolean)
        Catch Ex As InvalidCastException
            Return False
        End Try
    End Function

	''' <summary>
	''' Returns the raw column value, which may be DBNull, or Nothing when there is no current row
	''' or the field does not exist.
	''' </summary>
	Public Shared Function GetPropertyObject(ByVal bs As BindingSource, ByVal PropertyName As String) As Object
        Dim drv As DataRowView

        If bs.Current IsNot Nothing Then
            ' The BindingSource must list DataRowView items, i.e. be bound to a DataTable or
            ' DataView; other item types fail this cast and the exception reaches the caller.
            drv = CType(bs.Current, DataRowView)

            Try
                Return drv.Item(PropertyName)
            Catch Ex As ArgumentException
                ' An unknown field name shows a message box on every call, then the typed getters
                ' fall back to their default.
                MsgBox("Feld [" & PropertyName & "] wurde nicht gefunden!")
                Return Nothing
            End Try
        Else
            Return Nothing
        End If
    End Function

#End Region

End Class
