' Renders a DataTable as an HTML table string, optionally preceded by a CSS block built from the
' three style objects. The constructor creates default styles, so GetStyleBlock can read their
' fonts right away. The CSS targets class tg, which GenerateTable puts on the table element. All
' header and cell text is HTML-encoded.
Imports Quatero.Basis.Datentypen

Public Class HtmlTableGenerator

    Public Property BorderStyle As TableBorderStyle
    Public Property HeaderStyle As TableHeaderStyle
    Public Property RowStyle As TableRowStyle

    Public Sub New()
        BorderStyle = New TableBorderStyle()
        HeaderStyle = New TableHeaderStyle()
        RowStyle = New TableRowStyle()
    End Sub


    Public Function GenerateTable(dt As DataTable, Optional MitStyle As Boolean = True) As String
        ' An empty string comes back when the table is missing or has no columns or no rows, so a
        ' table with columns but zero rows yields no header either.
        If dt Is Nothing OrElse dt.Columns.Count <= 0 OrElse dt.Rows.Count <= 0 Then Return ""
        Dim sLine, sHtml As String

        sHtml = ""

        If MitStyle Then
            sHtml = GetStyleBlock()
        End If

        sHtml = sHtml + "<table class=""tg"">" + vbCrLf

        ' The header row uses column captions; when HeaderStyle.Visible is False, only the data
        ' rows are written.
        If HeaderStyle.Visible Then
            sHtml = sHtml + "<tr>" + vbCrLf

            '' erste Zeile für header
            For Each dc As DataColumn In dt.Columns
                sLine = "<th class=""tg-header"">" + System.Net.WebUtility.HtmlEncode(NZ(dc.Caption)) + "</th>" + vbCrLf
                sHtml = sHtml + sLine
            Next
            sHtml = sHtml + "</tr>" + vbCrLf
        End If

        For Each Zeile As DataRow In dt.Rows
            sHtml = sHtml + "<tr>" + vbCrLf

            ' ItemArray follows column order, so each cell lines up under its header.
            For Each o In Zeile.ItemArray
                sLine = "<td class=""tg-row"">" + System.Net.WebUtility.HtmlEncode(NZ(o)) + "</td>" + vbCrLf
                sHtml = sHtml + sLine
            Next

            sHtml = sHtml + "</tr>" + vbCrLf
        Next

        sHtml = sHtml + "</table>"

        Return sHtml
    End Function

    Public Function GetStyleBlock() As String
        ' The border width is 1px only when BorderStyle.Visible is True; TableBorderStyle sets no
        ' default, so borders stay off until enabled. With the default Arial 10pt regular font,
        ' the header rule gets font-size:10pt and font-weight:normal.
        Return " <style type=""text/css"">  .tg  {border-collapse:collapse;border-spacing:0;empty-cells:show;}  .tg th{font-family:" &
               HeaderStyle.Font.FontFamily.Name & ";font-size:" & HeaderStyle.Font.Size & "pt;font-weight:" &
               IIf(HeaderStyle.Font.Bold, "bold", "normal") & ";" &
               "padding:5px 5px;border-style:solid;" &
               "border-width:" & IIf(Me.BorderStyle.Visible, "1", "0") & "px;overflow:hidden;word-break:normal;} " &
               " .tg td{font-family:" & RowStyle.Font.FontFamily.Name & ";font-size:" & RowStyle.Font.Size & "pt;" &
               "font-weight:" & IIf(RowStyle.Font.Bold, "bold", "normal") & ";" &
               "padding:5px 5px;border-style:solid;" &
               "border-width:" & IIf(Me.BorderStyle.Visible, "1", "0") &
               "px;overflow:hidden;word-break:normal;} " & " </style>" & vbCrLf
    End Function

    Public Function GetLeerzeile() As String
        Return "<br><br>"
    End Function

    Public Class TableBorderStyle
        Public Property Visible As Boolean
    End Class

    Public Class TableHeaderStyle
        Public Sub New()
            Visible = True
            ' Headers are visible by default.
            Font = New Font("Arial", 10.0, FontStyle.Regular, GraphicsUnit.Point)
        End Sub

        Public Property Visible As Boolean
        Public Property Font As Font
    End Class

    Public Class TableRowStyle
        Public Sub New()
            Font = New Font("Arial", 10.0, FontStyle.Regular, GraphicsUnit.Point)
        End Sub

        Public Property Font As Font
    End Class
End Class
