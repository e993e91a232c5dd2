' Three plain data classes with parameterless constructors and auto-properties: a payment kind
' code with its label, a number with its label, and a single remark string.
Option Explicit On
Option Strict On

Public Class ZahlungsArten_Struct

    Public Property Art As Integer
    Public Property Bezeichnung As String

    Public Sub New()

    End Sub

End Class

Public Class Display_Struct_cbo

    Public Property Nummer As Integer
    Public Property Bezeichnung As String

    Public Sub New()

    End Sub

End Class

Public Class Kassen_AbschlussBemerkung_Struct_cbo

    Public Property Bemerkung As String

    Public Sub New()

    End Sub

End Class
