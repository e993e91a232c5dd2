''' <summary>
''' Pairs a net and a gross amount with a label and a VAT rate. The rate setter treats magnitudes
''' below 1 as fractions, so 0.19 is stored as 19, while 19 stays 19 and 1 stays 1.
''' </summary>
Public Class clsBruttoNettoBetrag
    Public Property Art As String
    Public Property Netto As Double
    Public Property Brutto As Double
    Private dblMWSTProzent As Double
    Public Property MWSTProzent As Double
        Get
            Return dblMWSTProzent
        End Get
        Set(value As Double)
            If Math.Abs(value) < 1 Then
                'prozent als anteil
                dblMWSTProzent = value * 100
            Else
                dblMWSTProzent = value
            End If
        End Set
    End Property
    Public Sub New(Art As String, NettoBetrag As Double, BruttoBetrag As Double, MWSTProzent As Double)
        Me.Netto = NettoBetrag
        Me.Brutto = BruttoBetrag
        Me.MWSTProzent = MWSTProzent
        Me.Art = Art
    End Sub

End Class
