Imports System.ComponentModel

''' <summary>
''' Texts for enum values.
''' </summary>
Public Class UtilEnum

    ''' <summary>
    ''' The Description attribute of the value's field, or the value's name when it has none.
    ''' </summary>
    Public Shared Function GetEnumDescription(value As [Enum]) As String
        Dim field = value.GetType.GetField(value.ToString)
        If field Is Nothing Then Return value.ToString
        Dim attr = CType(Attribute.GetCustomAttribute(field, GetType(DescriptionAttribute)), DescriptionAttribute)
        Return If(attr Is Nothing, value.ToString, attr.Description)
    End Function

End Class
