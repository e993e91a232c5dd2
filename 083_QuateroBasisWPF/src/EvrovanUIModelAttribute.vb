' Describes per-property data rules as an attribute, plus a keyed store of them.
' EvrovanUIModelAttributeField copies the rule values together with the name of the property they
' belong to. The collection indexes those copies by property name.
Imports System.Collections.ObjectModel

<AttributeUsage(AttributeTargets.[Property], Inherited:=False, AllowMultiple:=False)> _
Public Class EvrovanUIModelAttribute
    Inherits Attribute

    Public Property DataField() As String

    Public Property PrimaryKey() As Boolean

    Public Property UniqueField() As Boolean

    Public Property NullAllowed() As Boolean

    Public Property EmptyStringAllowed() As Boolean

    Public Property MinStringLength() As Integer

    Public Property MaxStringLength() As Integer

    Public Sub New()
        PrimaryKey = False
        UniqueField = False
        ' Without explicit settings, a property allows null and empty strings and is neither a key
        ' nor unique.
        NullAllowed = True
        EmptyStringAllowed = True
        MinStringLength = -1
        MaxStringLength = -1
    End Sub
End Class

Public Class EvrovanUIModelAttributeField
    Inherits EvrovanUIModelAttribute

    Public Property PropertyName As String


    Public Function GetDataField() As String
        ' A set DataField wins; otherwise the property name serves as the field name, so an unset
        ' DataField on a property Name yields Name.
        If DataField Is Nothing OrElse String.IsNullOrEmpty(DataField) Then
            Return PropertyName
        Else
            Return DataField
        End If
    End Function
End Class


Public Class EvrovanUIModelAttributeFieldCollection
    Inherits KeyedCollection(Of String, EvrovanUIModelAttributeField)

    Protected Overrides Function GetKeyForItem(item As EvrovanUIModelAttributeField) As String
        ' Keys are property names, so adding two fields for the same property throws
        ' ArgumentException.
        Return item.PropertyName
    End Function
End Class
