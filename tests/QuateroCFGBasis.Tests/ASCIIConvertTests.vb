Imports Quatero.CFG.Basis
Imports Xunit

Public Class ASCIIConvertTests

    <Fact>
    Public Sub ASC_GibtJeZeichenDasWindows1252Byte()
        Assert.Equal(New Byte() {77, 252, 108, 108, 101, 114, 32, 38, 32, 83, 246, 104, 110, 101, 58, 32, 53, 32, 128, 32, 150, 32, 223},
                     ASCIIConvert.ASC("Müller & Söhne: 5 € – ß"))

        ' The whole table against code page 1252, except the bytes the table leaves out on purpose
        ' (127, no-break space 160, soft hyphen 173) and those 1252 does not define.
        Dim cp1252 = System.Text.Encoding.GetEncoding(1252)
        For b = 32 To 255
            If {127, 129, 141, 143, 144, 157, 160, 173}.Contains(b) Then Continue For
            Dim c = cp1252.GetString(New Byte() {CByte(b)})
            Assert.True(ASCIIConvert.ASC(c)(0) = b, $"U+{AscW(c(0)):X4} gives {ASCIIConvert.ASC(c)(0)}, not {b}")
        Next
    End Sub

    <Fact>
    Public Sub ASC_ZeichenOhneTabelleneintragWerdenNullUndDieLängeBleibt()
        Assert.Equal(New Byte() {65, 0, 0, 0, 0, 0, 66}, ASCIIConvert.ASC("A" & vbTab & vbCr & vbLf & ChrW(160) & ChrW(173) & "B"))
        ' Other scripts, a combining accent and a character outside the BMP (two UTF-16 units).
        Assert.Equal(New Byte() {0, 0, 101, 0, 0, 0}, ASCIIConvert.ASC(ChrW(&H100) & "中e" & ChrW(&H301) & Char.ConvertFromUtf32(&H1F600)))
        Assert.Empty(ASCIIConvert.ASC(""))
    End Sub

End Class
