' Provides a base for UI-bound models that works through reflection over the public properties
' marked with EvrovanUIModelAttribute. At construction it builds a per-instance table of that
' attribute metadata. From the current property values it collects primary keys, and it can set
' marked properties by name. Validation is delegated to a callback that callers assign. Property
' changes go through SetAndNotify, which wraps the base notification with a before event and an
' after event, and the whole path can be switched off with FireNotifiyPropertyChanged.
Option Compare Text

Imports System.Reflection
Imports System.Collections.ObjectModel
Imports System.Windows

''' <summary>
''' Basis-Klasse für ModelObjects die an der UI als einzelnes ModelObject oder als Listen angezeigt werden
''' Hier sind Funkrionen implementiert, die für Models, die an eine Form gebunden werden immer wieder
''' benötigt werden.
''' </summary>
Public Class EvrovanUIModelBase
    Inherits ViewModelNotifyPropertyChanged

#Region "Konstruktoren"
    Public Sub New()
        ' Me.GetType gives the runtime derived type, so the table holds the subclass's marked
        ' properties; only attribute data is read, never property values.
        _EvrovanUIModelAttributeFields = GetEvrovanUIModelAttributeFields()
    End Sub
#End Region

#Region "Methoden"
    Public Overridable Function GetValidationProperty(propertyName As String, t As Type) As PropertyInfo
        ' Hole alle PUBLIC Properties des Typs
        Dim propList = t.GetProperties().Where(Function(prop) prop.Name = propertyName AndAlso [Attribute].IsDefined(prop, GetType(EvrovanUIModelAttribute))).ToList()
        If Not propList Is Nothing Then
            If propList.Count > 0 Then
                Return propList(0)
            End If
        Else
            Return Nothing
        End If
        Return Nothing
    End Function
    Public Overridable Function GetValidationPropertys(t As Type) As List(Of PropertyInfo)
        ' Hole alle PUBLIC Properties des Typs
        Dim Properties() As PropertyInfo = t.GetProperties()
        Dim propList = Properties.Where(Function(prop) [Attribute].IsDefined(prop, GetType(EvrovanUIModelAttribute))).ToList()
        Return propList
    End Function
    ''' <summary>
    ''' Although the attributes come from t, the values are read from Me, so t should be this
    ''' instance's type or one of its base types.
    ''' </summary>
    Public Overridable Function GetPrimaryKeys(t As Type) As PrimaryKeyPropertyCollection

        Dim PrimaryKeys As New PrimaryKeyPropertyCollection
        Dim propList = GetValidationPropertys(t)
        For Each PropInf In propList
            If Not PropInf Is Nothing Then
                ' Only attributes declared directly on the property are read here; if the array is
                ' empty, the Count check skips the property.
                Dim att = DirectCast(PropInf.GetCustomAttributes(GetType(EvrovanUIModelAttribute), False), EvrovanUIModelAttribute())
                If att.Count > 0 Then
                    Dim uimodelatt = DirectCast(att(0), EvrovanUIModelAttribute)
                    If uimodelatt.PrimaryKey Then
                        ' Marked keys whose value is Nothing are left out; for example, with Id =
                        ' 5 and Code = Nothing both marked as PrimaryKey, the result holds one
                        ' entry, Id -> 5.
                        Dim ObjVal = PropInf.GetValue(Me, Nothing)
                        If Not ObjVal Is Nothing Then
                            Dim uimodelfield As New PrimaryKeyProperty
                            uimodelfield.PropertyName = PropInf.Name
                            uimodelfield.PropertyValue = ObjVal
                            PrimaryKeys.Add(uimodelfield)
                        End If
                    End If
                End If
            End If
        Next

        Return PrimaryKeys
    End Function

    ''' <summary>
    ''' Copies each marked property's attribute settings into a flat field list in GetProperties
    ''' order; it is called once, from the constructor.
    ''' </summary>
    Private Function GetEvrovanUIModelAttributeFields() As EvrovanUIModelAttributeFieldCollection
        Dim EvrovanUIModelAttributeFields As New EvrovanUIModelAttributeFieldCollection
        Dim propList = GetValidationPropertys(Me.GetType)
        For Each PropInf In propList
            If Not PropInf Is Nothing Then
                Dim att = DirectCast(PropInf.GetCustomAttributes(GetType(EvrovanUIModelAttribute), False), EvrovanUIModelAttribute())
                If att.Count > 0 Then
                    Dim uimodelatt = DirectCast(att(0), EvrovanUIModelAttribute)
                    Dim uimodelfield As New EvrovanUIModelAttributeField
                    uimodelfield.PropertyName = PropInf.Name
                    uimodelfield.DataField = uimodelatt.DataField
                    uimodelfield.PrimaryKey = uimodelatt.PrimaryKey
                    uimodelfield.NullAllowed = uimodelatt.NullAllowed
                    uimodelfield.EmptyStringAllowed = uimodelatt.EmptyStringAllowed
                    uimodelfield.MinStringLength = uimodelatt.MinStringLength
                    uimodelfield.MaxStringLength = uimodelatt.MaxStringLength
                    EvrovanUIModelAttributeFields.Add(uimodelfield)
                End If
            End If
        Next
        Return EvrovanUIModelAttributeFields
    End Function
    ''' <summary>
    ''' A name that matches no marked property only writes a debug line and nothing is set; a wrong
    ''' value type or a missing setter throws from SetValue.
    ''' </summary>
    Public Sub SetValidationPropertyValue(PropertyName As String, Value As Object)
        ' Only properties that carry EvrovanUIModelAttribute can be set by name.
        Dim PropInf = GetValidationProperty(PropertyName, Me.GetType)
        If PropInf IsNot Nothing Then
            PropInf.SetValue(Me, Value, Nothing)
        Else
            Debug.Print([String].Format("EvrovanUIModelBase.SetValidationPropertyValue Property '{0}' not found", PropertyName))
        End If
    End Sub
    ''' <summary>
    ''' With no callback assigned the model counts as not valid.
    ''' </summary>
    Public Function RunValidateModel() As Boolean
        If ValidateModelCallback IsNot Nothing Then
            Return _ValidateModelCallback()
        End If
        Return False
    End Function
    ''' <summary>
    ''' The expression must be a plain member access such as Function() Name, otherwise the
    ''' DirectCast to MemberExpression throws.
    ''' </summary>
    Protected Overrides Sub SetAndNotify(Of T)(ByRef field As T, value As T, [property] As System.Linq.Expressions.Expression(Of System.Func(Of T)))
        If FireNotifiyPropertyChanged Then
            ' Raised before the base setter runs, so handlers see the old field value next to the
            ' incoming value.
            RaiseEvent PropertyValueChanged(Me, DirectCast([property].Body, System.Linq.Expressions.MemberExpression).Member.Name, field, value)
            MyBase.SetAndNotify(field, value, [property])
            RaiseEvent PropertyValueChangedCompleted(Me, DirectCast([property].Body, System.Linq.Expressions.MemberExpression).Member.Name, field, value)
        Else
            ' Suppressed path: the value is assigned without raising any event; for value types,
            ' boxing makes ReferenceEquals false, so the field is always written.
            If Not Object.ReferenceEquals(field, value) Then
                field = value
            End If
        End If
    End Sub

#End Region

#Region "Properties"
    ''' <summary>
    ''' Defaults to True, so every SetAndNotify call raises events unless a caller turns this off,
    ''' for example during bulk loading.
    ''' </summary>
    Public Property FireNotifiyPropertyChanged As Boolean = True
    Public Property EvrovanUIModelList As Object
    ''' <summary>
    ''' A snapshot taken in the constructor; it does not change for the life of the instance.
    ''' </summary>
    Public ReadOnly Property EvrovanUIModelAttributeFields As EvrovanUIModelAttributeFieldCollection
        Get
            Return _EvrovanUIModelAttributeFields
        End Get
    End Property
    Public Property ValidateModelCallback As DelValidateModel
        Get
            Return _ValidateModelCallback
        End Get
        Set(value As DelValidateModel)
            _ValidateModelCallback = value
        End Set
    End Property
#End Region

#Region "Deligates"
    Public Delegate Sub PropertyValueChangedEventHandler(item As Object, propertyName As String, propertyOldValue As Object, propertyNewValue As Object)
    Public Delegate Sub PropertyValueChangedCompletedEventHandler(item As Object, propertyName As String, propertyOldValue As Object, propertyNewValue As Object)
    ''' <summary>
    ''' Signature of the validation callback run by RunValidateModel.
    ''' </summary>
    Public Delegate Function DelValidateModel() As Boolean
#End Region

#Region "Felder"

    Public Event PropertyValueChanged As PropertyValueChangedEventHandler
    Public Event PropertyValueChangedCompleted As PropertyValueChangedCompletedEventHandler

    Private _EvrovanUIModelAttributeFields As EvrovanUIModelAttributeFieldCollection

    Private _ValidateModelCallback As DelValidateModel

#End Region

#Region "Klassen"

    Public Class PrimaryKeyProperty
        Public Property PropertyName As String
        Public Property PropertyValue As Object
    End Class
    ''' <summary>
    ''' Keyed by property name, so keys can be looked up by name; adding a second item with the same
    ''' name throws ArgumentException.
    ''' </summary>
    Public Class PrimaryKeyPropertyCollection
        Inherits KeyedCollection(Of String, PrimaryKeyProperty)

        Protected Overrides Function GetKeyForItem(item As PrimaryKeyProperty) As String
            Return item.PropertyName
        End Function
    End Class
#End Region

End Class
