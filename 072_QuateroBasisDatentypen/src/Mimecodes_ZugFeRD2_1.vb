' Lists the six MIME types allowed for invoice attachments as code elements with short labels. The
' shared array feeds both the constructor, which adds one element per entry by index, and
' ValidMimeCode, so the list and the check stay in step.
Imports System.Collections.Generic

''' <summary>
''' Mimecodes für ZugFeRD 2.1
''' </summary>
Public Class Mimecodes_ZUGFeRD2_1
    Inherits List(Of clsZUGFeRD_Codelisten.clsCodeElement)

    Private Shared MimeCodes() As String = {"application/pdf", _
                                            "image/png", _
                                            "image/jpeg", _
                                            "text/csv", _
                                            "application/vnd.openxmlformats-officedocument.spreadsheetml.sheet", _
                                            "application/vnd.oasis.opendocument.spreadsheet"}

    ''' <summary>
    ''' Exact, case-sensitive match against the array, so "application/PDF" or an empty string
    ''' fails.
    ''' </summary>
    Public Shared Function ValidMimeCode(ByVal C As String) As Boolean
        Return MimeCodes.Contains(C)
    End Function

    Public Sub New()
        Me.Add(New clsZUGFeRD_Codelisten.clsCodeElement(MimeCodes(0), "pdf", ""))
        Me.Add(New clsZUGFeRD_Codelisten.clsCodeElement(MimeCodes(1), "png", ""))
        Me.Add(New clsZUGFeRD_Codelisten.clsCodeElement(MimeCodes(2), "jpeg", ""))
        Me.Add(New clsZUGFeRD_Codelisten.clsCodeElement(MimeCodes(3), "csv", ""))
        Me.Add(New clsZUGFeRD_Codelisten.clsCodeElement(MimeCodes(4), "Open XML", ""))
        Me.Add(New clsZUGFeRD_Codelisten.clsCodeElement(MimeCodes(5), "Open Document", ""))
    End Sub
End Class
