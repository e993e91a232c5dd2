' Checks how ExcelCon writes a DataTable into a new workbook. Columns listed in InvisibleColsColl
' are skipped and the remaining ones move left, and each column named in FeldFormatColl is written
' in its format. Each test first requires CheckExcel to succeed and opens a workbook on a temp
' file. It sets hidden columns and formats before Export reads them, then saves and compares the
' file line by line, with fields separated by semicolons.
Imports System.IO
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Xunit

''' <summary>ExcelCon's export of a table into a new workbook (Excel through its stand-in).</summary>
Public Class ExcelConTests

    <Fact>
    Public Sub ExportWritesHeadersAndVisibleColumnsPackedLeft()
        Dim dt As New DataTable
        dt.Columns.Add("Nr", GetType(Integer))
        dt.Columns.Add("Geheim")
        dt.Columns.Add("Name")
        dt.Rows.Add(1, "x", "Müller")
        dt.Rows.Add(2, "y", Nothing)

        Dim xl As New ExcelCon
        Assert.True(xl.CheckExcel())
        Dim datei = Path.GetTempFileName()
        xl.NewWorkbook(datei)
        xl.InvisibleColsColl.Add("Geheim")
        xl.FeldFormatColl = New ExcelConFeldFormatCollection From {New ExcelConFeldFormat("Nr", "0", UtilDatentyp.TypInteger)}
        xl.Export(dt)
        xl.ExcelApp.ActiveWorkbook.SaveAs(datei)

        ' Geheim is dropped and Name moves into the second column; the null name in row two leaves
        ' an empty field after the separator.
        Assert.Equal({"Nr;Name", "1;Müller", "2;"}, File.ReadAllLines(datei))
        File.Delete(datei)
    End Sub

    <Fact>
    Public Sub ADateColumnKeepsItsDateInItsFormat()
        Dim dt As New DataTable
        dt.Columns.Add("AnlageDatum", GetType(Date))
        dt.Rows.Add(#12/15/2026#)

        Dim xl As New ExcelCon
        Assert.True(xl.CheckExcel())
        Dim datei = Path.GetTempFileName()
        xl.NewWorkbook(datei)
        xl.FeldFormatColl = New ExcelConFeldFormatCollection From {New ExcelConFeldFormat("AnlageDatum", "dd.MM.yyyy", UtilDatentyp.TypDate)}
        xl.Export(dt)
        xl.ExcelApp.ActiveWorkbook.SaveAs(datei)

        ' The date value comes out in the dd.MM.yyyy format given for its column.
        Assert.Equal({"AnlageDatum", "15.12.2026"}, File.ReadAllLines(datei))
        File.Delete(datei)
    End Sub

End Class
