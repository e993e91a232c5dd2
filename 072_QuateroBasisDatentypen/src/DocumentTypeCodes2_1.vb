' A list of the three referenced-document type codes 50, 130 and 916 with their descriptions,
' filled when an instance is constructed; clsZUGFeRD_Dateianhang.ValidTypeCode accepts the same
' three codes.
Imports System.Collections.Generic

''' <summary>
''' Document Type Codes for REFERENCED_DOCUMENT
''' </summary>
Public Class DocumentTypeCodes2_1
    Inherits List(Of clsZUGFeRD_Codelisten.clsCodeElement)

    Public Sub New()
        Me.Add(New clsZUGFeRD_Codelisten.clsCodeElement("50", "Validated priced tender", ""))
        Me.Add(New clsZUGFeRD_Codelisten.clsCodeElement("130", "Rechnungsdatenblatt", ""))
        Me.Add(New clsZUGFeRD_Codelisten.clsCodeElement("916", "Referenzpapier", ""))
    End Sub
End Class
