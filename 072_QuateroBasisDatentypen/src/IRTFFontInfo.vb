''' <summary>
''' Read-only font face, size, and bold, underline and italic flags for RTF output.
''' </summary>
Public Interface IRTFFontInfo
    ReadOnly Property RTF_Font() As String
    ReadOnly Property RTF_FontSize() As Integer
    ReadOnly Property RTF_FontBold() As Boolean
    ReadOnly Property RTF_FontUnderline() As Boolean
    ReadOnly Property RTF_FontItalic() As Boolean
End Interface
