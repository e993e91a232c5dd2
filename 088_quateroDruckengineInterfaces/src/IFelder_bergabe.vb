' Contract for passing named field values, with one SetField overload per value type
' (System.Drawing supplies Image), plus InitFelder and a FieldUsed name check.
Imports System.Drawing

Public Interface IFelderÜbergabe

    Sub SetField(Fieldname As String, Wert As String)
    Sub SetField(Fieldname As String, Wert As Double)
    Sub SetField(Fieldname As String, Wert As Date)
    Sub SetField(Fieldname As String, Wert As Integer)
    Sub SetField(Fieldname As String, Wert As Boolean)
    Sub SetField(Fieldname As String, Wert As Image)
    Sub InitFelder()
    Function FieldUsed(Fieldname$) As Boolean
End Interface
