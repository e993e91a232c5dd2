' Syncs the GC_Dateien table with the files in the configured download directory, and reads a
' short info text from the file named in Dateiname. GCDateienEinlesen checks the directory path
' kept by Vorgaben, offers to create the directory if it is missing, and passes its files to
' DatenInTabelleSchreiben. That method works as a mark-and-sweep: it flags every row, then
' re-saves one unflagged row per file found, and deletes the rows still flagged. Option Compare
' Text makes the string = and <> tests here case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten

Public Class Daten
    Private m_Vorgaben As Vorgaben
    Private m_ProgID As String

    Public Property Dateiname() As String
    Public Property DateiOnlineGeladen() As String
    Public Property URL() As String

    Private Sub DatenInTabelleSchreiben(ByVal oFiles() As System.IO.FileInfo)
        ' Marks every existing row as stale. Rows for files that the loop does not touch stay
        ' marked and are removed at the end.
        Artikel_SqlConnector.SqlConnector.RunSql("UPDATE GC_Dateien SET Einspielen=1")
        For Each oFile As System.IO.FileInfo In oFiles
            Dim shortSql
            ' Looks the file up by full path, with single quotes doubled for the SQL literal. An
            ' empty result means there is no row yet, so it inserts; otherwise it updates that
            ' row.
            If UtilString.IsStringLeer(Artikel_SqlConnector.SqlConnector.DLookUp("Dateiname", "GC_Dateien", "Dateiname='" & Replace(UtilString.NZ(oFile.FullName), "'", "''") & "'")) Then
                shortSql = New Quatero.Basis.Datenbank.SqlShortInsert("GC_Dateien")
            Else
                shortSql = New Quatero.Basis.Datenbank.SqlShortUpdate("GC_Dateien", "Dateiname='" & Replace(UtilString.NZ(oFile.FullName), "'", "''") & "'")
            End If

            shortSql.AddFeldWithValue("ProgID", m_ProgID)
            shortSql.AddFeldWithValue("Dateiname", oFile.FullName)
            shortSql.AddFeldWithValue("Groesse", oFile.Length)
            ' The file's last-write date is stored as text in the description column.
            shortSql.AddFeldWithValue("Beschreibung", Format(oFile.LastWriteTime, "yyyy-MM-dd"))
            shortSql.AddFeldWithValue("Einspielen", False)
            ' Only the file whose full path equals DateiOnlineGeladen gets the URL value.
            If Not UtilString.IsStringLeer(DateiOnlineGeladen) Then
                If UtilString.NZ(DateiOnlineGeladen, "") = oFile.FullName Then
                    shortSql.AddFeldWithValue("URL", URL)
                End If
            End If
            shortSql.Execute()
        Next
        ' Deletes the rows still marked from the first statement, which are the files no longer in
        ' the directory.
        Artikel_SqlConnector.SqlConnector.RunSql("DELETE FROM GC_Dateien WHERE Einspielen<>0")
    End Sub

    ''' <summary>
    ''' Checks the last four characters of Dateiname, so the match is case-insensitive: "SETUP.EXE"
    ''' is rejected.
    ''' </summary>
    Private Function EndungenOK() As Boolean
        Return UtilString.Right(Dateiname, 4) <> ".exe" AndAlso UtilString.Right(Dateiname, 4) <> ".zip" AndAlso UtilString.Right(Dateiname, 4) <> ".rar" AndAlso UtilString.Right(Dateiname, 4) <> ".com" AndAlso UtilString.Right(Dateiname, 4) <> ".dll"
    End Function

    ''' <summary>
    ''' Returns "" for an empty name or on any exception. It returns "" too when the file is missing
    ''' or its extension is rejected. Otherwise it reads with code page 1252.
    ''' </summary>
    Public Function GetUGLInfoText() As String
        Try
            If UtilString.IsStringLeer(Dateiname) Then Return ""
            Dim strInfoText As String = ""
            If FileIO.FileSystem.FileExists(Dateiname) AndAlso EndungenOK() Then
                Dim srUGL As New System.IO.StreamReader(Dateiname, System.Text.Encoding.GetEncoding(1252))
                Dim strLine As String
                strInfoText = "Kein Vorlaufsatz gefunden"
                If Not srUGL.EndOfStream Then
                    strLine = srUGL.ReadLine
                    ' For a "KOP" line, Mid is 1-based, so the first 23 characters are skipped.
                    ' For any other first line, the second line is returned. An empty file keeps
                    ' the default text, and so does a file with one non-KOP line.
                    If strLine.StartsWith("KOP") Then
                        strInfoText = Mid(strLine, 24)
                    Else
                        If Not srUGL.EndOfStream Then
                            strLine = srUGL.ReadLine
                            strInfoText = strLine
                        End If
                    End If
                End If
                srUGL.Close()
            End If
            Return strInfoText
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Sub GCDateienEinlesen()
        If UtilString.IsStringLeer(m_Vorgaben.GC_UGL_Pfad_Down) Then
            EvrovanMsgBox.Show("Es wurde kein Verzeichnis gewählt")
            Exit Sub
        End If

        If Not System.IO.Directory.Exists(m_Vorgaben.GC_UGL_Pfad_Down) Then
            If EvrovanMsgBox.Show("Das Verzeichnis ist nicht angelegt: " & m_Vorgaben.GC_UGL_Pfad_Down, EvrovanMsgBoxStyle.ButtonYesNo, "Pfad anlegen", "Abbrechen", "Pfad nicht vorhanden") = EvrovanMsgBoxResult.EvrovanYes Then
                MkDir(m_Vorgaben.GC_UGL_Pfad_Down)
            Else
                Exit Sub
            End If
        End If

        ' Removes a trailing backslash unless the path is a drive root such as "C:\" (length 3).
        ' Example: "D:\Down\" becomes "D:\Down". The assignment goes through the Vorgaben setter,
        ' which saves it again.
        If m_Vorgaben.GC_UGL_Pfad_Down.EndsWith("\") And m_Vorgaben.GC_UGL_Pfad_Down.Length > 3 Then
            m_Vorgaben.GC_UGL_Pfad_Down = m_Vorgaben.GC_UGL_Pfad_Down.Substring(0, m_Vorgaben.GC_UGL_Pfad_Down.Length - 1)
        End If

        Dim di As New System.IO.DirectoryInfo(m_Vorgaben.GC_UGL_Pfad_Down)
        Dim oDateien() As System.IO.FileInfo

        ' GetFiles with a pattern lists the top directory only, without subdirectories.
        oDateien = di.GetFiles("*.*")

        DatenInTabelleSchreiben(oDateien)
    End Sub

    ''' <summary>
    ''' Creating Vorgaben loads the stored paths at once, so m_Vorgaben is ready before
    ''' GCDateienEinlesen runs.
    ''' </summary>
    Public Sub New()
        m_Vorgaben = New Vorgaben
        m_ProgID = SharedFunktionen.GetProgId
    End Sub
End Class
