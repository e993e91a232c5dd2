''' <summary>
''' Holds per-field formatting rules and applies them to text values. Each ExcelConFeldFormat pairs
''' a field name with a format string and a value type, and GetFormattetText turns a raw string into
''' output text according to that type. ExcelConFeldFormatCollection indexes these rules by
''' FeldName, so callers look up a field's rule by name. Adding two rules with the same FeldName
''' raises an ArgumentException from the KeyedCollection base.
''' </summary>
Public Class ExcelConFeldFormat
    Private m_FeldName, m_FormatString As String
    Private m_FormatType As Datentypen.UtilDatentyp

    Sub New(ByVal nFeldName As String, Optional ByVal nFormatString As String = "", Optional ByVal nFormatType As Datentypen.UtilDatentyp = Datentypen.UtilDatentyp.TypString)
        m_FeldName = nFeldName
        m_FormatString = nFormatString
        m_FormatType = nFormatType
    End Sub

    ''' <summary>
    ''' There is no As clause, so the result is typed Object. Double-typed numeric text is
    ''' reformatted through CDbl, empty text becomes a formatted zero, and other text comes back
    ''' unchanged. Date-typed text passes through CDate only if IsDate accepts it. Any other type
    ''' returns the formatted text with a leading apostrophe.
    ''' </summary>
    Public Function GetFormattetText(ByVal Value As String)
        If m_FormatType = Datentypen.UtilDatentyp.TypDouble Then
            If IsNumeric(Value) Then
                Return Format(CDbl(Value), m_FormatString)
            ElseIf Datentypen.UtilString.IsStringLeer(Value) Then
                Return Format(0, m_FormatString)
            End If
            Return Value

        ElseIf m_FormatType = Datentypen.UtilDatentyp.TypDate Then
            If IsDate(Value) Then
                Return Format(CDate(Value), m_FormatString)
            End If
        Else
            Return "'" & Format(Value, m_FormatString)
        End If
        Return Value

    End Function

    Public Property FeldName As String
        Get
            Return m_FeldName
        End Get
        Set(ByVal value As String)
            m_FeldName = value
        End Set
    End Property

    Public Property FormatString As String
        Get
            Return m_FormatString
        End Get
        Set(ByVal value As String)
            m_FormatString = value
        End Set
    End Property

    Public Property FormatType As Datentypen.UtilDatentyp
        Get
            Return m_FormatType
        End Get
        Set(ByVal value As Datentypen.UtilDatentyp)
            m_FormatType = value
        End Set
    End Property
End Class

Public Class ExcelConFeldFormatCollection
    Inherits ObjectModel.KeyedCollection(Of String, ExcelConFeldFormat)

    ''' <summary>
    ''' The key is taken when the item is inserted. Changing FeldName on an item already in the
    ''' collection does not move it to a new key.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(ByVal item As ExcelConFeldFormat) As String
        Return item.FeldName
    End Function
End Class
