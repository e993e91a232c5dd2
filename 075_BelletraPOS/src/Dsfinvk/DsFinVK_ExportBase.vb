' Provides the shared base for the CSV export classes. Each subclass names its target file through
' Dateiname and turns one record into a semicolon-separated line through GetLine. This class
' supplies the formatting helpers and the file handling. CreateExportFile must run before
' WriteExportData, because it sets FilePath and leaves an empty file, and WriteExportData then
' appends chunks in UTF-8. Numbers are formatted with German culture, so the decimal separator is
' a comma.
Imports System.Globalization
Imports Quatero.Basis.Datentypen
Imports System.IO
Imports System.Text

Namespace Dsfinvk
Public MustInherit Class DsFinVK_ExportBase
    ''' <summary>
    ''' Copied from DSFinVK_DataHandler.ExportFolder when the instance is constructed. A change made
    ''' after CreateExportFile does not affect FilePath.
    ''' </summary>
    Public ExportFolder As String = DSFinVK_DataHandler.ExportFolder
    ''' <summary>
    ''' Stays empty until CreateExportFile runs. An append to the empty path throws, so
    ''' WriteExportData returns False.
    ''' </summary>
    Private FilePath As String = ""
    Public MustOverride Property Dateiname As String
    Public MustOverride Function GetLine() As String

    ''' <summary>
    ''' German culture writes a comma as the decimal separator. The formats used here have no
    ''' grouping, so no thousands separator appears.
    ''' </summary>
    Private Shared ReadOnly CsvCulture As CultureInfo = CultureInfo.GetCultureInfo("de-DE")

    ''' <summary>
    ''' With the default format, 1234.5 gives "1234,5" and 0.123456 gives "0,12346". With "0.##", 3
    ''' gives "3".
    ''' </summary>
    Protected Shared Function FormatCsvNumber(value As Double, Optional format As String = "0.#####") As String
        Return value.ToString(format, CsvCulture)
    End Function

    Protected Shared Function FormatCsvText(value As String, Optional maxLength As Integer = Integer.MaxValue) As String
        ' Nothing becomes an empty string. Each line break becomes a space so that a record stays
        ' on one CSV line, and CRLF is replaced first so it yields one space, not two.
        Dim result As String = If(value, String.Empty)
        result = result.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        ' Truncation happens before quoting, so maxLength counts raw characters. The added quotes
        ' and doubled quotes can make the result longer.
        result = Left(result, maxLength)

        ' A value of Ab;"C" becomes "Ab;""C""" so that the semicolon and the quotes survive as
        ' field content.
        If result.Contains("""") OrElse result.Contains(";") Then
            Return $"""{result.Replace("""", """""")}"""
        End If

        Return result
    End Function

    ''' <summary>
    ''' The digits are joined with no separator, so register 1 and receipt 23 give "123".
    ''' </summary>
    Friend Shared Function ExportBonId(kassenNr As Integer, belegNr As Integer) As String
        Return kassenNr.ToString() & belegNr.ToString()
    End Function

    ''' <summary>
    ''' A BelegDatum that yields year 1900, including the 1900-01-01 default passed to UtilDate.NZ,
    ''' falls back to LetzteÄnderung, whose default is Date.MinValue.
    ''' </summary>
    Protected Shared Function AbschlussDatum(abschluss As DataRow) As Date
        Dim result = UtilDate.NZ(abschluss("BelegDatum"), New Date(1900, 1, 1))
        If result.Year = 1900 Then
            result = UtilDate.NZ(abschluss("LetzteÄnderung"), Date.MinValue)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns False after showing a message box if either the folder or the file cannot be
    ''' created.
    ''' </summary>
    Public Function CreateExportFile() As Boolean
        FilePath = Path.Combine(ExportFolder, Dateiname)
        If Not Directory.Exists(ExportFolder) Then
            Try
                Directory.CreateDirectory(ExportFolder)
            Catch ex As Exception
                MsgBox("Der Exportpfad " & ExportFolder & " konnte nicht erstellt werden!")
                Return False
            End Try
        End If

        Try
            ' File.Create truncates an existing file, so each export starts empty. Close releases
            ' the handle so that later appends can open the file.
            File.Create(Path.Combine(ExportFolder, Dateiname)).Close()
        Catch ex As Exception
            MsgBox("Die Exportdatei " & Path.Combine(ExportFolder, Dateiname) & " konnte nicht erstellt werden!")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Each call opens, appends and closes the file. Any exception is swallowed and reported only
    ''' as False.
    ''' </summary>
    Public Function WriteExportData(Content As String) As Boolean
        Try
            File.AppendAllText(FilePath, Content, Encoding.UTF8)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Schreibt probleme in eine log Datei</summary>
    Public Sub WriteExportLog(Beschreibung As String, Optional ex As System.Exception = Nothing)
        ' The log is kept in the export folder itself, so it must be created here when missing.
        Dim Logdatei As String = IO.Path.Combine(ExportFolder, "ExportLog.txt")
        If Not Directory.Exists(ExportFolder) Then Directory.CreateDirectory(ExportFolder)
        ' With an exception, the timestamped description is followed by the message and, when
        ' present, the stack trace.
        If ex IsNot Nothing Then
            File.AppendAllText(Logdatei, Now.ToString & " - " & Beschreibung)
            File.AppendAllText(Logdatei, ("Exception: " & ex.Message))
            If ex.StackTrace IsNot Nothing And ex.StackTrace <> "" Then File.AppendAllText(Logdatei, ("StackTrace: " & ex.StackTrace & vbCrLf))
        Else
            File.AppendAllText(Logdatei, Now.ToString & " - " & Beschreibung)
        End If
    End Sub
End Class
End Namespace
