' A settings form that gathers the local and server folder paths used for imports. When it loads,
' any relative folder is prefixed with the drive typed beside it, and doubled backslashes are
' collapsed. Each browse button writes the chosen folder into its text box. Changing the local
' folder also sets both ZIP folders to it. The path test writes a file through the client path,
' then has SQL Server check that file and write its own. DatumTestDatei is set only when that
' round trip succeeds. A reset button empties the price history table and can switch history
' recording off for every dealer.
Imports System.IO
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.DataSets
Imports System.ComponentModel

Public Class Artikel_Datanorm
    ''' <summary>
    ''' Fills the combo box with the root of each logical drive, such as "C:\". The box is cleared
    ''' first, so repeated calls do not add duplicate entries.
    ''' </summary>
    Private Sub LaufwerkeLesen(ByVal cboBox As System.Windows.Forms.ComboBox)

        Dim Laufwerke() As String = Directory.GetLogicalDrives()
        Dim Laufwerk As System.Collections.IEnumerator = Laufwerke.GetEnumerator()
        If cboBox.Items.Count > 0 Then
            cboBox.Items.Clear()
        End If
        While Laufwerk.MoveNext()
            cboBox.Items.Add(CStr(Laufwerk.Current))
        End While

    End Sub

    Private Sub OrdnerChecken()
        ' For each of the three folder/drive pairs, a non-empty drive box is merged into its
        ' folder and then blanked. This means the prefix is applied only once, even if the method
        ' runs again.
        If Not IsStringLeer(OrdnerLW.Text) Then
            Festplatte_Pfad.Text = OrdnerReorg(Festplatte_Pfad.Text, OrdnerLW.Text)
            OrdnerLW.Text = ""
        End If

        If Not IsStringLeer(ZipLW.Text) Then
            ZIP_Quell_Pfad.Text = OrdnerReorg(ZIP_Quell_Pfad.Text, ZipLW.Text)
            ZipLW.Text = ""
        End If

        If Not IsStringLeer(ZipZielLw.Text) Then
            ZIP_Ziel_Pfad.Text = OrdnerReorg(ZIP_Ziel_Pfad.Text, ZipZielLw.Text)
            ZipZielLw.Text = ""
        End If

        ' A folder already starting with "\" combined with drive "D:\" gives "D:\\Daten".
        ' Replacing ":\\" with ":\" turns this into "D:\Daten".
        If InStr(UtilString.NZ(Festplatte_Pfad.Text), ":\\") <> 0 Then
            Festplatte_Pfad.Text = Replace(Festplatte_Pfad.Text, ":\\", ":\")
        End If
        If InStr(UtilString.NZ(ClientServerPfad.Text), ":\\") <> 0 Then
            ClientServerPfad.Text = Replace(ClientServerPfad.Text, ":\\", ":\")
        End If
        If InStr(UtilString.NZ(ServerPfad.Text), ":\\") <> 0 Then
            ServerPfad.Text = Replace(ServerPfad.Text, ":\\", ":\")
        End If
    End Sub

    ''' <summary>
    ''' Runs the path cleanup before the form is shown, so the fields start out normalized.
    ''' </summary>
    Private Sub Artikel_Datanorm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        OrdnerChecken()
    End Sub

    ''' <summary>
    ''' Splits a full file path into drive, folder and file name. For "C:\Daten\a.txt", the last
    ''' backslash is at position 9. This gives Lw "C:\", Pfad "\Daten\" (from position 3, length
    ''' 9-2) and DateiName "a.txt" (the last 14-9 characters). A UNC prefix "\\" is returned as Lw
    ''' without an added backslash.
    ''' </summary>
    Private Sub LauferkPfadTrennen(ByVal Source As String, ByRef Lw As String, ByRef Pfad As String, ByRef DateiName As String)
        Dim c As Integer
        Dim i As Integer
        Dim Left As Integer

        Lw = UtilString.Left(Source, 2)
        Left = Len(Source)
        If Lw <> "\\" Then
            Lw = Lw & "\"
        End If

        ' Scans backwards from the end and stops at position 3, so the separator after a drive
        ' letter still counts as the last backslash.
        For c = Left To 3 Step -1
            If Mid(Source, c, 1) = "\" Then
                i = c
                Exit For
            End If
        Next c
        Pfad = Mid(Source, 3, i - 2)
        DateiName = UtilString.Right(Source, Len(Source) - i)
    End Sub

    ''' <summary>
    ''' Returns the folder picked in the dialog, or the empty string if the dialog is not confirmed.
    ''' Callers assign the result straight to their text box.
    ''' </summary>
    Private Function OrdnerWählen() As String
        Dim Lw As String = ""
        Dim Ordner As String = ""
        Dim Dateiname As String = ""
        Dim DlgResult As DialogResult

        DlgResult = OrdnerSuchen.ShowDialog()
        If DlgResult = DialogResult.OK Then
            Lw = OrdnerSuchen.SelectedPath
        End If

        Return Lw
    End Function

    ''' <summary>
    ''' Leaves the folder unchanged when it is empty, or when it is already absolute (a drive letter
    ''' at position 2, or a leading "\\"). Otherwise the drive is put in front of it. Example:
    ''' "Daten" with "D:" gives "D:\Daten". A drive that already begins or ends with "\" gets no
    ''' separator added.
    ''' </summary>
    Private Function OrdnerReorg(ByVal Ordner As String, ByVal Laufwerk As String) As String
        Dim x As String
        x = Ordner
        If IsStringLeer(Ordner) Then
            'Egal
        Else
            If Mid(Ordner, 2, 1) = ":" Or Mid(Ordner, 1, 2) = "\\" Then
                'Nix
            Else
                If UtilString.Right(Laufwerk, 1) <> "\" And UtilString.Left(Laufwerk, 1) <> "\" Then
                    Laufwerk = Laufwerk & "\"
                End If
                x = Laufwerk & Ordner
            End If
        End If
        Return x
    End Function


    Private Sub CD_Pfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Festplatte_Pfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Festplatte_Pfad_Suchen.Click
        Festplatte_Pfad.Text = OrdnerWählen()
    End Sub

    Private Sub Zip_Quell_Pfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zip_Quell_Pfad_Suchen.Click
        ZIP_Quell_Pfad.Text = OrdnerWählen()
    End Sub

    Private Sub Zip_Ziel_Pfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zip_Ziel_Pfad_Suchen.Click
        ZIP_Ziel_Pfad.Text = OrdnerWählen()
    End Sub

    Private Sub ClientServerPfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientServerPfad_Suchen.Click
        ClientServerPfad.Text = OrdnerWählen()
    End Sub

    Private Sub ServerPfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerPfad_Suchen.Click
        ServerPfad.Text = OrdnerWählen()
    End Sub


    ''' <summary>
    ''' Holds the server-side last-change time of the test file, set only when DatanormPfadTesten
    ''' succeeds. Until then it is Date's default value.
    ''' </summary>
    Public Property DatumTestDatei As Date = Nothing
    ''' <summary>
    ''' Runs the stored procedure with a folder and file name and reads back a return code and an
    ''' error text. Returns False only when the return code is non-zero.
    ''' </summary>
    Public Function EvrovanService_Download_Test(ByVal Directory As String, ByVal Dateiname As String) As Boolean
        Dim conn As New SqlConnector
        Dim cmd As New SqlCommand
        Dim FehlerTxt As String
        Dim rc As Integer


        ' Pre-filling 500 spaces gives the InputOutput parameter enough size, since AddWithValue
        ' takes the size from the value. Without this, the returned error text could be cut short.
        FehlerTxt = Space(500)
        Try
            EvrovanService_Download_Test = True

            cmd.Connection = conn.GetSqlCon
            cmd.CommandTimeout = 180
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "EvrovanService_Download_Test"

            cmd.Parameters.AddWithValue("@Directory", Directory)
            cmd.Parameters.AddWithValue("@Dateiname", Dateiname)
            cmd.Parameters.AddWithValue("@rc", rc)
            cmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
            cmd.Parameters.AddWithValue("@FehlerTxt", FehlerTxt)
            cmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
            cmd.ExecuteNonQuery()
            rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
            FehlerTxt = UtilString.NZ(cmd.Parameters("@FehlerTxt").Value)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' A non-zero return code shows the server's error text and makes the function return
        ' False.
        If rc <> 0 Then
            EvrovanMsgBox.Show(FehlerTxt, EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureCritical, "Fehler beim Schreiben vom SQL-Server auf Server-Laufwerk")
            EvrovanService_Download_Test = False
        Else

        End If
    End Function

    ''' <summary>
    ''' Tests that the client path and the server path reach the same folder. First the client
    ''' writes DataTest.ttt, and the server must see it with today's date. Then the server writes
    ''' DataTest.sss, and that file must also carry today's date. Any runtime error jumps to ErrLoc
    ''' and returns False.
    ''' </summary>
    Public Function DatanormPfadTesten(ByVal ClientServerPfad As String, ByVal ServerPfad As String, Optional ByVal MitMeldung As Boolean = True) As Boolean
        Dim FileNummer As Integer
        Dim ClientFileName As String
        Dim ServerFileName As String
        Dim LastChange As Date
        Dim FSize As Long

        DatanormPfadTesten = False
        On Error GoTo ErrLoc
        ' A trailing backslash is added so the file name can simply be appended. For example,
        ' "X:\Transfer" becomes "X:\Transfer\DataTest.ttt".
        If UtilString.Right(ClientServerPfad, 1) <> "\" Then
            ClientServerPfad = ClientServerPfad & "\"
        End If
        If UtilString.Right(ServerPfad, 1) <> "\" Then
            ServerPfad = ServerPfad & "\"
        End If


        FileNummer = FreeFile()
        ClientFileName = ClientServerPfad & "DataTest.ttt"
        ' An old test file is deleted and the file is written again, so its timestamp is fresh for
        ' the date check below.
        If FileExist(ClientFileName) Then
            Kill(ClientFileName)
        End If

        FileOpen(FileNummer, ClientFileName, OpenMode.Output)
        Print(FileNummer, "Dies ist die Testdatei. Wenn die da ist, ist alles OK")
        FileClose(FileNummer)

        'erst mal kontrollieren, ob die Text-Datei vorliegt. 
        If Not FileExist(ClientFileName) Then
            MsgBox("Die Testdatei " & ClientFileName & " konnte nicht erzeugt werden", MsgBoxStyle.Critical, "Zwischenpfad auf dem Server")
            Exit Function
        End If

        ServerFileName = ServerPfad & "DataTest.ttt"
        sql_GetFileInfo(ServerFileName, LastChange, FSize)
        'Datei jetzt laden, um zu sehen, ob die schon da ist
        If DateDiff(DateInterval.Day, LastChange, Now) <> 0 Then
            DatanormPfadTesten = False
            MsgBox("Der SQL Server konnte die Dateieigenschaften von " & ServerFileName & " nicht bestimmen. Eventuell liegt ein Problem mit den Benutzerrechten vor, oder das Datum von Server / Client ist unterschiedlich.", MsgBoxStyle.Critical, "Zwischenpfad auf dem Server")
            Exit Function
        Else
            ' Success is judged by the date of the .sss file, not by this function's return value.
            Call EvrovanService_Download_Test(ServerPfad, "DataTest.sss")
            ServerFileName = ServerPfad & "DataTest.sss"
            sql_GetFileInfo(ServerFileName, LastChange, FSize)
            'Datei jetzt laden, um zu sehen, ob die schon da ist
            If DateDiff(DateInterval.Day, LastChange, Now) <> 0 Then
                DatanormPfadTesten = False
                MsgBox("Der SQL Server konnte die Datei nicht auf das Server Laufwerk schreiben. Eventuell liegt ein Problem mit den Benutzerrechten vor, oder das Datum von Server / Client ist unterschiedlich.", MsgBoxStyle.Critical, "SQL Server Test")
                Exit Function
            Else
                DatanormPfadTesten = True
                If MitMeldung Then
                    MsgBox("Test erfolgreich")
                End If
                DatumTestDatei = LastChange
            End If
            Exit Function

        End If

ExitLoc:
        Exit Function
' Also reached for errors after the file was written, such as inside sql_GetFileInfo. Those errors
' show the same client-directory message. Resume ExitLoc clears the error and leaves the function.
ErrLoc:
        DatanormPfadTesten = False
        MsgBox("Die Testdatei " & ClientFileName & " konnte nicht erzeugt werden. Das Verzeichnis 'vom Arbeitsplatz' ist nicht vorhanden oder schreibgeschützt", MsgBoxStyle.Critical, "Zwischenpfad auf dem Server")
        Resume ExitLoc
    End Function

    Private Sub btnPfadtesten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPfadtesten.Click
        DatanormPfadTesten(ClientServerPfad.Text, ServerPfad.Text, True)
    End Sub


    ''' <summary>
    ''' If the folder does not exist, the user can have it created. Any other answer leaves the ZIP
    ''' folders unchanged. Otherwise both ZIP folders take the local folder's value.
    ''' </summary>
    Private Sub Festplatte_Pfad_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles Festplatte_Pfad.TextWurdeGeaendert
        If My.Computer.FileSystem.DirectoryExists(UtilString.NZ(Festplatte_Pfad.Text, "")) Then
            'OK
        Else
            If EvrovanMsgBox.Show("Das angegeben Verzeichnis existiert nicht", EvrovanMsgBoxStyle.ButtonYesNoCustum,
                               "Verzeichnis anlegen",
                               "anderes Verzeichnis",
                               "Verzeichnis nicht angelegt") = MsgBoxResult.Yes Then
                My.Computer.FileSystem.CreateDirectory(Festplatte_Pfad.Text)
            Else
                Exit Sub
            End If
        End If
        ZIP_Quell_Pfad.Text = UtilString.NZ(Festplatte_Pfad.Text, "")
        ZIP_Ziel_Pfad.Text = UtilString.NZ(Festplatte_Pfad.Text, "")
    End Sub

    Private Sub tbxDataAutozeit_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbxDataAutozeit.Validating
        ' Input that IsDate rejects, such as "25:00", cancels validation, so focus stays in the
        ' box. Input like "07:30" passes.
        If Not IsDate(tbxDataAutozeit.Text) Then
            EvrovanMsgBox.Show("Bitte geben Sie die Uhrzeit im Format hh:mm ein", EvrovanMsgBoxStyle.ButtonOKOnly)
            tbxDataAutozeit.Focus()
            e.Cancel = True
        End If
    End Sub

    Private Sub chkData_AutomatikModus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkData_AutomatikModus.CheckedChanged
        If chkData_AutomatikModus.Checked Then
            ' The local-machine registry flag pm_TickerStarten is read with a default of True, so
            ' an absent entry does not trigger the prompt.
            Dim MyReg As New RegistryBool(RegistrySection.LocalMaschineRegistry)

            If Not MyReg.GetSetting("pm_TickerStarten", True) Then
                ' Any non-zero answer from the custom box saves the flag as True.
                If EvrovanMsgBox.Show("Damit diese Option funktionsfähig ist, muss der globale Ticker " & _
                                   "gestartet sein", EvrovanMsgBoxStyle.ButtonYesNoCustum, _
                                   "Ticker einschalten", "nicht einschalten", _
                                   "Ticker nicht gestartet") <> 0 Then
                    MyReg.SaveSetting("pm_TickerStarten", True)
                    Call EvrovanMsgBox.Show("Der Ticker wurde eingschaltet. Bitte vergeben Sie jetzt noch die " & _
                                         "gewünschte Uhrzeit und starten Sie dann das " & _
                                         "quatero Programm neu", EvrovanMsgBoxStyle.ButtonOKOnly)
                End If
            End If
        End If
    End Sub

    Private Sub btnZuruecksetzen_Click(sender As Object, e As EventArgs) Handles btnZuruecksetzen.Click
        ' After confirmation, the whole price history table is truncated, with a timeout of 3600
        ' seconds. The second question is asked even if the truncate failed.
        If EvrovanMsgBox.Show("Die Preishistorie ALLER Händler löschen",
                            EvrovanMsgBoxStyle.PictureExclamation Or EvrovanMsgBoxStyle.ButtonYesNoCustum,
                            "Ja - Historie löschen",
                            "Abbrechen",
                            "Preishistorie löschen") <> 0 Then
            Dim conn As New SqlConnector
            Dim cmd2 As New SqlCommand

            Try
                cmd2.Connection = conn.GetSqlCon
                cmd2.CommandTimeout = 3600
                cmd2.CommandType = CommandType.Text
                cmd2.CommandText = "Truncate Table Artikel_PreisHistorie"
                cmd2.ExecuteNonQuery()

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            If EvrovanMsgBox.Show("Soll die Erfassung der Preishistorie, bei allen Händlern, für die Zukunft ausgeschaltet werden",
                              EvrovanMsgBoxStyle.PictureExclamation Or EvrovanMsgBoxStyle.ButtonYesNoCustum,
                              "Ja - ohne Preishistorie arbeiten",
                              "Abbrechen",
                              "Preishistorie ausschalten") <> 0 Then
                Try
                    ' Reuses the same command and connection to clear DATA_MitHistorie on every
                    ' dealer row. The MitHistorie check box is unticked only if that update
                    ' succeeds.
                    cmd2.CommandText = "UPDATE HÄndler SET DATA_MitHistorie=0"
                    cmd2.ExecuteNonQuery()
                    MitHistorie.Checked = False
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If

        End If

    End Sub
End Class
