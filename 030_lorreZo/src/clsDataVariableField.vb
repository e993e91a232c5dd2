' Holds one named value as a string with an integer type code; the four-argument constructor also
' sets an alternative placeholder, which the three-argument one leaves as Nothing.
Imports LL = combit.ListLabel25


Public Class clsDataVariableField
    Public Property FieldName As String
    Public Property Wert As String
    Public Property Typ As Integer
    Public Property PlatzhalterAbweichend As String

    Public Sub New(Fieldname As String, Wert As String, Typ As Integer)
        Me.FieldName = Fieldname
        Me.Wert = Wert
        Me.Typ = Typ
    End Sub
    Public Sub New(Fieldname As String, Wert As String, Typ As Integer, PlatzhalterAbweichend As String)
        Me.FieldName = Fieldname
        Me.Wert = Wert
        Me.Typ = Typ
        Me.PlatzhalterAbweichend = PlatzhalterAbweichend
    End Sub


End Class
