''' <summary>
''' Holds one property's name, value and declared type in read-write fields; ObjectGenerator fills
''' it by reflection, while ObjectStringGenerator fills it from parsed text with the value still a
''' String and the type as String.
''' </summary>
Public Class ObjectProperty

    Public Sub New(ByVal Name As String, ByVal Value As Object, ByVal ValueType As Type)
        m_Name = Name
        m_Value = Value
        m_ValueType = ValueType
    End Sub

    Private m_Name As String
    Public Property Name() As String
        Get
            Return m_Name
        End Get
        Set(ByVal value As String)
            m_Name = value
        End Set
    End Property

    Private m_Value As Object
    Public Property Value() As Object
        Get
            Return m_Value
        End Get
        Set(ByVal value As Object)
            m_Value = value
        End Set
    End Property

    Private m_ValueType As Type
    Public Property ValueType() As Type
        Get
            Return m_ValueType
        End Get
        Set(ByVal value As Type)
            m_ValueType = value
        End Set
    End Property

End Class
