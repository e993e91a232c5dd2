''' <summary>
''' One price of an article: purchase price, discount, selling price, VAT type and currency.
''' </summary>
<Serializable>
Public Class clsPreisInfo
    Public Property EKNetto As Double
    Public Property Rabatt As Double
    Public Property VK As Double
    Public Property MWST As Byte
    Public Property WKZ As String

    Public Sub New(ByVal EKNetto As Double, ByVal Rabatt As Double, ByVal VK As Double, ByVal MWST As Byte, ByVal WKZ As String)
        Me.EKNetto = EKNetto
        Me.Rabatt = Rabatt
        Me.VK = VK
        Me.MWST = MWST
        Me.WKZ = WKZ
    End Sub

    ''' <summary>
    ''' VK with a decimal point, for a number literal in SQL text (12,5 gives "12.5").
    ''' </summary>
    Public ReadOnly Property VKFürSQLString As String
        Get
            Return VK.ToString(Globalization.CultureInfo.InvariantCulture)
        End Get
    End Property
End Class
