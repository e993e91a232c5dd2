' Writes the addresses picked in the batch preview to a semicolon-separated text file. The
' constructor adds one button; its handler asks for a target file through a save dialog and hands
' the name to Schreiben. The number Schreiben returns is shown to the user and counts data rows
' only, not the header line.
Imports System.IO
Imports System.Text

''' <summary>Writes the picked addresses to a text file, one line per address, fields separated by semicolons.</summary>
Public Class AdrStapelExport
    Inherits AdrStapelFunktion

    Public Sub New()
        MyBase.New()
        NeuerButton("Exportieren", AddressOf Exportieren)
    End Sub

    Private Sub Exportieren()
        Using dlg As New SaveFileDialog With {.Filter = "CSV-Datei (*.csv)|*.csv", .FileName = "Adressen.csv"}
            If dlg.ShowDialog() <> DialogResult.OK Then Return
            MsgBox(Schreiben(dlg.FileName) & " Adresse/n exportiert.", MsgBoxStyle.Information, "Export")
        End Using
    End Sub

    ''' <summary>Returns the number of addresses written.</summary>
    Public Function Schreiben(ByVal Datei As String) As Integer
        ' The returned table is not used. The call matters because it stores the preview's current
        ' choice before the join below reads AdrAuswahlStapel.
        GewaehlteAdressen()
        Dim cmd As SqlClient.SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT a.Nummer, a.SuchName, a.Anrede, a.Name1, a.Name2, a.Name3, a.Strasse, a.PLZ, a.Ort, a.Land, a.Telefon, a.Fax, a.eMail, a.Handy " &
                          "FROM Adressen a INNER JOIN AdrAuswahlStapel s ON s.Nummer=a.Nummer AND s.Gruppe=a.Gruppe WHERE s.Auswahl=1 AND s.RechnerId=@RechnerId ORDER BY a.Nummer"
        cmd.Parameters.AddWithValue("@RechnerId", AdrConnect.SqlConnector.GetSqlComputerId)
        Dim dt As DataTable = AdrConnect.SqlConnector.GetData(cmd)
        ' The header comes from the column names in SELECT order, so the first line is
        ' Nummer;SuchName;…;Handy and always matches the data columns.
        Dim Zeilen As New List(Of String) From {String.Join(";", dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))}
        For Each r As DataRow In dt.Rows
            ' Each value is flattened to one field. A semicolon becomes a comma, CR and LF each
            ' become a space, and DBNull becomes an empty field, so "Hof;" + CRLF + "links" is
            ' written as "Hof,  links".
            Zeilen.Add(String.Join(";", r.ItemArray.Select(Function(v) If(IsDBNull(v), "", CStr(v).Replace(";", ",").Replace(vbCr, " ").Replace(vbLf, " ")))))
        Next
        ' An existing file is overwritten, and Encoding.UTF8 writes a byte order mark at the
        ' start.
        File.WriteAllLines(Datei, Zeilen, Encoding.UTF8)
        Return dt.Rows.Count
    End Function
End Class
