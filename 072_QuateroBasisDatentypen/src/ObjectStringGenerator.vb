''' <summary>
''' Turns an object into text and back using an assignment character and a separator character.
''' GetStringToObject writes each property as name, assignment sign, value and trailing separator;
''' GetObjectToString parses such text into a new instance of a type. ObjectGenerator lists the
''' target's properties and sets their values, and the type needs a parameterless constructor for
''' Activator.CreateInstance.
''' </summary>
Public Class ObjectStringGenerator

    Private m_objectType As Type
    Private m_Trennzeichen As String = "¿"
    Private m_Zuweiszeichen As String = "ə"


    Public Sub New()

    End Sub

    Public Sub New(ByVal objectType As Type)
        m_objectType = objectType
    End Sub

    Public Function GetStringToObject(ByVal obj As Object) As String

        Dim str As String = ""

        Dim list As List(Of ObjectProperty) = ObjectGenerator.GetPropertysOfObject(obj)

        For Each oProp As ObjectProperty In list
            ' Values are joined with &, so each is written in its string form and a Nothing value
            ' gives empty text.
            str &= oProp.Name & m_Zuweiszeichen & oProp.Value & m_Trennzeichen
        Next

        Return str
    End Function


    Public Function GetObjectToString(ByVal objString As String) As Object
        ' Needs ObjectType set beforehand, either through the constructor or the property.
        Return GetObjectToString(objString, m_objectType)
    End Function

    Public Function GetObjectToString(ByVal objString As String, ByVal objectType As Type) As Object
        Return GenerateObjectInctance(objectType, objString)
    End Function

    ''' <summary>
    ''' Generiert eine Objektinstanz(Zeile) auf zugrunde liegender Struktur  
    ''' </summary>
    ''' <param name="typeStruktur"></param>
    ''' <param name="strValues"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GenerateObjectInctance(ByVal typeStruktur As Type, ByVal strValues As String) As Object
        Dim oObject As Object = Activator.CreateInstance(typeStruktur)

        Dim oProp As ObjectProperty
        Dim propcol As New ObjectPropertyCollection

        Dim tmp() As String
        ' CChar keeps only the first character of each separator; the empty piece after the
        ' trailing separator has no assignment sign and is skipped by the Count check.
        Dim elem() As String = strValues.Split(CChar(m_Trennzeichen))

        For Each e As String In elem
            tmp = e.Split(CChar(m_Zuweiszeichen))

            If tmp.Count > 1 Then
                oProp = New ObjectProperty(tmp(0), tmp(1), GetType(System.String))
                ' A name repeated in the text throws here, because the collection keys items by
                ' Name.
                propcol.Add(oProp)
            End If

        Next


        Dim value As Object
        For Each oo As ObjectProperty In ObjectGenerator.GetPropertysOfObject(oObject)

            If oo.ValueType.IsEnum Then
                ' Enum values are parsed from their text; all other types go through
                ' Convert.ChangeType, and a property name absent from the text makes propcol
                ' throw.
                value = [Enum].Parse(oo.ValueType, propcol(oo.Name).Value)
            Else
                value = Convert.ChangeType(propcol(oo.Name).Value, oo.ValueType)
            End If

            ObjectGenerator.SetPropertyValue(oObject, oo.Name, value, typeStruktur)
        Next

        Return oObject
    End Function


#Region "Properties"

    Public Property ObjectType() As Type
        Get
            Return m_objectType
        End Get
        Set(ByVal value As Type)
            m_objectType = value
        End Set
    End Property

    Public Property Zuweiszeichen() As String
        Get
            Return m_Zuweiszeichen
        End Get
        Set(ByVal value As String)
            m_Zuweiszeichen = value
        End Set
    End Property

    Public Property Trennzeichen() As String
        Get
            Return m_Trennzeichen
        End Get
        Set(ByVal value As String)
            m_Trennzeichen = value
        End Set
    End Property

#End Region


End Class
