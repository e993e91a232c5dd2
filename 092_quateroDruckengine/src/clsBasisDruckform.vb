''' <summary>
''' The kinds of output a form template's export rows (Auftrag_Formular_Export.ExportTyp) stand
''' for, and the range of form numbers that share one format file (the same range of 10 to 120
''' that ufrmFormatdatei copies to).
''' </summary>
Public Class clsBasisDruckform

    Public Enum DruckausgabeTyp
        Drucker = 0
        ''' <summary>The Excel export: the print engine reads its format file with ExportTyp 1.</summary>
        ExcelExport = 1
        Listenanzeige = 2
    End Enum

    Public Enum DruckForm
        Rechnung = 10
        Störung = 120
    End Enum

End Class
