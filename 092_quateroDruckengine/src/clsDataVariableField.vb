''' <summary>
''' Carries one named value for a print variable: a field name, a string value, an integer type code
''' and an optional differing placeholder, which stays Nothing when the three-argument constructor
''' is used.
''' </summary>
Public Class clsDataVariableField

  Public Property FieldName() As String

  Public Property Wert() As String

  Public Property Typ() As Integer

  Public Property PlatzhalterAbweichend() As String

  Public Sub New(ByVal Fieldname As String, ByVal Wert As String, ByVal Typ As Integer)
    Me.FieldName = Fieldname
    Me.Wert = Wert
    Me.Typ = Typ
  End Sub

  Public Sub New(ByVal Fieldname As String, ByVal Wert As String, ByVal Typ As Integer, ByVal PlatzhalterAbweichend As String)
    Me.FieldName = Fieldname
    Me.Wert = Wert
    Me.Typ = Typ
    Me.PlatzhalterAbweichend = PlatzhalterAbweichend
  End Sub
End Class
