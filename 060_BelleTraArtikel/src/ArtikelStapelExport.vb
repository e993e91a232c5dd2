' A button opens a save dialog, and the chosen path goes to Schreiben, whose returned count is
' shown in a message box. Schreiben first has the batch parent store the preview's ticks, then
' reads the ticked articles of this computer sorted by Matchcode. It writes a header line and one
' line per article.
Imports System.IO
Imports System.Text

''' <summary>
''' Batch function: writes the articles picked in the preview (ArtikelAuswahlStapel of this
''' computer, Auswahl=1) to a text file, one line per article, fields separated by semicolons.
''' </summary>
Public Class ArtikelStapelExport
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelStapelFOrm

    Public Sub New()
        Dim btn As New Button With {.Text = "Exportieren", .AutoSize = True, .Location = New Point(12, 12)}
        AddHandler btn.Click, AddressOf Exportieren
        Controls.Add(btn)
    End Sub

    Public Sub SetAnsicht(ByVal nArtikelStapelOption As ArtikelStapelOption) Implements IArtikelStapelFOrm.SetAnsicht
        ArtikelStapelOption = nArtikelStapelOption
    End Sub

    Public Property ArtikelStapelOption As ArtikelStapelOption Implements IArtikelStapelFOrm.ArtikelStapelOption

    Private Sub Exportieren(sender As Object, e As EventArgs)
        Using dlg As New SaveFileDialog With {.Filter = "CSV-Datei (*.csv)|*.csv", .FileName = "Artikel.csv"}
            If dlg.ShowDialog() <> DialogResult.OK Then Return
            MsgBox(Schreiben(dlg.FileName) & " Artikel exportiert.", MsgBoxStyle.Information, "Export")
        End Using
    End Sub

    ''' <summary>Stores the preview's choice first; returns the number of articles written.</summary>
    Public Function Schreiben(ByVal Datei As String) As Integer
        ' Without this, the query would read the ticks last saved rather than those now shown; it
        ' is skipped when no option or parent is set.
        If ArtikelStapelOption IsNot Nothing AndAlso ArtikelStapelOption.FormStapelParent IsNot Nothing Then ArtikelStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()
        Dim cmd As SqlClient.SqlCommand = ArtikelConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT a.Artikelident, a.Artikelnummer, a.ISBN, a.Matchcode, a.Bezeichnung, a.Autor, a.Verlag, a.EK, a.VK, a.Bestand " &
                          "FROM Artikel a INNER JOIN ArtikelAuswahlStapel s ON s.Artikelident=a.Artikelident WHERE s.Auswahl=1 AND s.RechnerId=@RechnerId ORDER BY a.Matchcode"
        cmd.Parameters.AddWithValue("@RechnerId", ArtikelConnect.SqlConnector.GetSqlComputerId)
        Dim dt As DataTable = ArtikelConnect.SqlConnector.GetData(cmd)
        Dim Zeilen As New List(Of String) From {String.Join(";", dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))}
        For Each r As DataRow In dt.Rows
            ' NULL becomes an empty field, semicolons become commas and CR/LF become spaces, so
            ' every line keeps ten fields; "Band 1; Teil 2" is written as "Band 1, Teil 2".
            Zeilen.Add(String.Join(";", r.ItemArray.Select(Function(v) If(IsDBNull(v), "", CStr(v).Replace(";", ",").Replace(vbCr, " ").Replace(vbLf, " ")))))
        Next
        ' An existing file is overwritten.
        File.WriteAllLines(Datei, Zeilen, Encoding.UTF8)
        ' The header line is not counted, so an empty selection returns 0.
        Return dt.Rows.Count
    End Function
End Class
