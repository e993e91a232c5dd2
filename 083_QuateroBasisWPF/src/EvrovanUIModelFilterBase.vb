' Filter-aware model base. While an instance is constructed, it reflects over the runtime type and
' collects every property marked with EvrovanUIModelFilterAttribute into a collection keyed by
' property name. Lookups by column header are then answered from that snapshot. The overrides for
' validation properties and primary keys limit reflection to the same filter attribute, so
' properties with only other attributes are ignored here. Option Compare Text makes every string =
' comparison in the file case-insensitive, including header and property-name matches.
Option Compare Text

Public Class EvrovanUIModelFilterBase
    Inherits EvrovanUIModelBase

    ''' <summary>
    ''' The initializer calls the overridable GetValidationPropertys with the runtime type, so
    ''' derived-class properties are included; it is built once per instance.
    ''' </summary>
    Private _EvrovanUIModelFilterAttributeFields As EvrovanUIModelFilterAttributeFieldCollection = GetEvrovanUIModelFilterAttributeFields()

    Public Function GetPropertyAttributes(ColumnName As String) As EvrovanUIModelFilterAttribute

        ' Returns the first match in collection order. Since ColumnHeaderName defaults to empty,
        ' passing an empty string returns the first attribute that never set a header.
        Dim attributes = _EvrovanUIModelFilterAttributeFields.Where(Function(attrib) attrib.ColumnHeaderName = ColumnName).ToList()

        If attributes IsNot Nothing AndAlso attributes.Count > 0 Then
            Return attributes(0)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Liefert den Namen einer Property zurück, die in dem EvrovanUIModelFilterAttribute als ColumnHeaderName definiert ist.Keine Datafield!
    ''' </summary>
    ''' <param name="_ColumnHeaderName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetPropertyName(_ColumnHeaderName As Object) As String

        ' When no header matches, the result is an empty string rather than Nothing.
        Dim attributes = _EvrovanUIModelFilterAttributeFields.Where(Function(attrib) attrib.ColumnHeaderName = _ColumnHeaderName).ToList()

        If attributes IsNot Nothing AndAlso attributes.Count > 0 Then
            Return attributes(0).PropertyName
        End If
        Return ""
    End Function


    Public Overloads Overrides Function GetValidationProperty(propertyName As String, t As Type) As Reflection.PropertyInfo

        ' Only properties carrying EvrovanUIModelFilterAttribute or a subclass count. Otherwise a
        ' same-named property returns Nothing.
        Dim properties = t.GetProperties().Where(Function(prop) prop.Name = propertyName AndAlso Attribute.IsDefined(prop, GetType(EvrovanUIModelFilterAttribute))).ToList()

        If properties IsNot Nothing AndAlso properties.Count > 0 Then
            Return properties(0)
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Attribute.IsDefined also matches derived attribute types, so properties marked with a
    ''' subclass of the filter attribute are returned as well.
    ''' </summary>
    Public Overloads Overrides Function GetValidationPropertys(t As Type) As List(Of Reflection.PropertyInfo)

        Return t.GetProperties().Where(Function(prop) Attribute.IsDefined(prop, GetType(EvrovanUIModelFilterAttribute))).ToList()
    End Function


    Public Overloads Overrides Function GetPrimaryKeys(t As Type) As PrimaryKeyPropertyCollection
        Dim primaryKeys As New PrimaryKeyPropertyCollection()

        Dim properties = GetValidationPropertys(t)

        For Each prop In properties

            If prop Is Nothing Then
                Continue For
            End If

            ' GetCustomAttributes with a type argument returns an array of that type, so the
            ' DirectCast holds; AllowMultiple is False, so the first element is the only one.
            Dim attributes = DirectCast(prop.GetCustomAttributes(GetType(EvrovanUIModelFilterAttribute), False), EvrovanUIModelFilterAttribute())

            If attributes.Count() <= 0 Then
                Continue For
            End If

            Dim attrib = attributes(0)

            If Not attrib.PrimaryKey Then
                Continue For
            End If

            ' Values are read from this instance. Properties whose value is Nothing are left out,
            ' so an unset key yields fewer entries.
            Dim _value = prop.GetValue(Me, Nothing)

            If _value Is Nothing Then
                Continue For
            End If

            Dim primaryKey As New PrimaryKeyProperty()
            primaryKey.PropertyName = prop.Name
            primaryKey.PropertyValue = _value

            primaryKeys.Add(primaryKey)
        Next

        Return primaryKeys
    End Function

    Private Function GetEvrovanUIModelFilterAttributeFields() As EvrovanUIModelFilterAttributeFieldCollection

        Dim attributesFields As New EvrovanUIModelFilterAttributeFieldCollection()

        Dim properties = GetValidationPropertys(Me.[GetType]())

        For Each prop In properties

            If prop Is Nothing Then
                Continue For
            End If

            Dim attributes = DirectCast(prop.GetCustomAttributes(GetType(EvrovanUIModelFilterAttribute), False), EvrovanUIModelFilterAttribute())

            If attributes.Count() <= 0 Then
                Continue For
            End If

            Dim attrib = attributes(0)

            ' Copies the rule values together with the property name, which becomes the collection
            ' key.
            Dim attributeField = New EvrovanUIModelFilterAttributeField() With { _
                .PropertyName = prop.Name, _
                .DataField = attrib.DataField, _
                .PrimaryKey = attrib.PrimaryKey, _
                .NullAllowed = attrib.NullAllowed, _
                .EmptyStringAllowed = attrib.EmptyStringAllowed, _
                .MinStringLength = attrib.MinStringLength, _
                .MaxStringLength = attrib.MaxStringLength, _
                .ColumnHeaderName = attrib.ColumnHeaderName, _
                .FilterTyp = attrib.FilterTyp, _
                .FilterMöglichkeit = attrib.FilterMöglichkeit, _
                .EingabeGesperrt = attrib.EingabeGesperrt}

            ' Add throws ArgumentException if two reflected properties share a name.
            attributesFields.Add(attributeField)
        Next

        Return attributesFields
    End Function

End Class
