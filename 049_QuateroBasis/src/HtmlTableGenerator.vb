' Builds an HTML table string from a DataTable, with an optional embedded CSS block derived from
' the header, row and border style objects. GenerateTable optionally prepends GetStyleBlock, then
' writes a header row from column captions and one row per DataRow, passing every cell text
' through HtmlText. The three style properties are shared state that both GenerateTable and
' GetStyleBlock read at call time, so set them before generating.
Imports System.Net
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString

Public Class HtmlTableGenerator

    Public Class TableBorderStyle
        Public Property Visible As Boolean
    End Class

    Public Class TableHeaderStyle
        Public Property Visible As Boolean = True
        Public Property Font As Drawing.Font = New Drawing.Font("Arial", 10, GraphicsUnit.Point)
    End Class

    Public Class TableRowStyle
        Public Property Font As Drawing.Font = New Drawing.Font("Arial", 10, GraphicsUnit.Point)
    End Class

    Public Class TableColWidth
        Public Property ColumnName As String
        Public Property ColumnWidth As Integer
    End Class

    Public Class TableColWidthCollection
        Inherits ObjectModel.ObservableCollection(Of TableColWidth)

        ''' <summary>
        ''' Linear search that returns the first entry whose ColumnName equals the given name, so
        ''' later duplicates are never used; returns Nothing when no entry matches.
        ''' </summary>
        Public Function GetItemByColumnName(_Name As String) As TableColWidth
            For Each o In Me.Items
                If o.ColumnName = _Name Then
                    Return o
                End If
            Next
            Return Nothing
        End Function
    End Class

    Public Property BorderStyle As New TableBorderStyle
    Public Property HeaderStyle As New TableHeaderStyle
    Public Property RowStyle As New TableRowStyle

    Public Function GenerateTable(dt As DataTable, Optional MitStyle As Boolean = True, Optional TableWidth As Integer = 0, Optional ColWidth As TableColWidthCollection = Nothing) As String
        ' A missing table, a table without columns or one without rows yields an empty string, so
        ' a schema-only table produces no header either.
        If dt IsNot Nothing AndAlso dt.Columns.Count > 0 AndAlso dt.Rows.Count > 0 Then
            Dim Tabelle As String = ""

            If MitStyle Then
                Tabelle = GetStyleBlock()
            End If

            ' The width is a percentage clamped to 100: 150 becomes width="100%", while 0 or a
            ' negative value omits the attribute entirely.
            If TableWidth > 0 Then
                If TableWidth > 100 Then
                    TableWidth = 100
                End If
                Tabelle &= "<table class=""tg"" width=""" & TableWidth & "%"">" & vbCrLf
            Else
                Tabelle &= "<table class=""tg"">" & vbCrLf
            End If


            If HeaderStyle.Visible Then
                Tabelle &= "<tr>" & vbCrLf

                For Each dc As DataColumn In dt.Columns
                    If ColWidth Is Nothing Then
                        Tabelle &= "<th class=""tg-header"">" & HtmlText(dc.Caption) & "</th>" & vbCrLf
                    Else
                        ' Widths are looked up by caption, which defaults to the column name when
                        ' no caption is set, and the matched width is written as a percent without
                        ' clamping.
                        Dim w As TableColWidth = ColWidth.GetItemByColumnName(dc.Caption)

                        If w IsNot Nothing Then
                            Tabelle &= "<th class=""tg-header"" width=""" & w.ColumnWidth & "%"">" & HtmlText(dc.Caption) & "</th>" & vbCrLf
                        Else
                            Tabelle &= "<th class=""tg-header"">" & HtmlText(dc.Caption) & "</th>" & vbCrLf
                        End If
                    End If
                Next

                Tabelle &= "</tr>" & vbCrLf
            End If

            For Each dr As DataRow In dt.Rows
                Tabelle &= "<tr>" & vbCrLf

                ' ItemArray follows the order of dt.Columns, so data cells line up with the header
                ' cells; rows are written even when the header is hidden.
                For Each o As Object In dr.ItemArray
                    Tabelle &= "<td class=""tg-row"">" & HtmlText(o) & "</td>" & vbCrLf
                Next

                Tabelle &= "</tr>" & vbCrLf
            Next

            Tabelle &= "</table>"
            Return Tabelle
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Font family, point size and bold flag come from each style's Font, and the border is 1px or
    ''' 0px depending on BorderStyle.Visible, applied to both th and td.
    ''' </summary>
    Public Function GetStyleBlock() As String
        Dim Style As String = (" <style type=""text/css""> " &
                               " .tg  {border-collapse:collapse;border-spacing:0;empty-cells:show;} " &
                               " .tg th{font-family:" & HeaderStyle.Font.FontFamily.Name & ";font-size:" & HeaderStyle.Font.Size & "pt;font-weight:" & IIf(HeaderStyle.Font.Bold, "bold", "normal") & ";" &
                                  "padding:5px 5px;border-style:solid;" &
                                  "border-width:" & IIf(BorderStyle.Visible, "1", "0") & "px;overflow:hidden;word-break:normal;} " &
                               " .tg td{font-family:" & RowStyle.Font.FontFamily.Name & ";font-size:" & RowStyle.Font.Size & "pt;" &
                                  "font-weight:" & IIf(RowStyle.Font.Bold, "bold", "normal") & ";" &
                                  "padding:5px 5px;border-style:solid;" &
                                  "border-width:" & IIf(BorderStyle.Visible, "1", "0") & "px;overflow:hidden;word-break:normal;} " &
                               " </style>" & vbCrLf)
        Return Style
    End Function

    ''' <summary>
    ''' Two line breaks, usable as spacing between consecutive generated tables.
    ''' </summary>
    Public Function GetLeerzeile() As String
        Return "<br><br>"
    End Function

    ''' <summary>
    ''' Every caption and cell value goes through here, so characters such as &lt; and &amp; are
    ''' written as HTML entities instead of markup.
    ''' </summary>
    Private Function HtmlText(value As Object) As String
        Return WebUtility.HtmlEncode(CStr(NZ(value)))
    End Function
End Class
