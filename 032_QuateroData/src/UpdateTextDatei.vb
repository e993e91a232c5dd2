' Brings single files under the data path in line with copies shipped in the application's update
' folder, either by deleting the target or by copying the bundled file over it. The caller sets
' Dateiname and Verzeichnis, plus Ueberschreiben and Loeschen if needed, then calls
' DateiAbgleichen. Both paths are built from the same two values.
Imports System.IO
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo

Public Class UpdateTextDatei
    Property Dateiname As String
    Property Verzeichnis As String
    ''' <summary>
    ''' When False, an existing target is kept and counts as success; when True, the bundled copy
    ''' replaces it.
    ''' </summary>
    Property Ueberschreiben As Boolean
    ''' <summary>
    ''' Takes precedence over Ueberschreiben: when True the target is only deleted and nothing is
    ''' copied.
    ''' </summary>
    Property Loeschen As Boolean

    Sub New()

    End Sub

    Sub New(nDateiname As String)
        Me.Dateiname = nDateiname
    End Sub

    ''' <summary>
    ''' Returns False when a name part is empty, the bundled source is missing, the folder cannot be
    ''' created, or deleting or copying throws; only delete and copy failures show a message box.
    ''' </summary>
    Public Function DateiAbgleichen() As Boolean
        If Not UtilString.IsStringLeer(Me.Dateiname) AndAlso Not UtilString.IsStringLeer(Me.Verzeichnis) Then
            Dim DateiPfad As String = GetFilePath()
            If Me.Loeschen Then
                If File.Exists(DateiPfad) Then
                    Try
                        File.Delete(DateiPfad)
                    Catch ex As Exception
                        MsgBox("Fehler beim löschen der Datei '" & DateiPfad & "'." & vbNewLine _
                                & vbNewLine _
                                & ex.Message _
                                , MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "UpdateTextDatei - DateiAbgleichen")
                        Return False
                    End Try
                Else
                    ' A target that is already absent counts as deleted.
                    Return True
                End If
            Else
                If Not Ueberschreiben Then
                    If File.Exists(DateiPfad) Then
                        Return True
                    End If
                End If
                Dim UpdateDateiPfad As String = GetLocalUpdateFilePath()
                ' Without a bundled source there is nothing to copy, so the call fails without a
                ' message.
                If Not File.Exists(UpdateDateiPfad) Then
                    Return False
                End If
                Dim VerzeichnisName As String = UtilDienst.GetPathName(UtilDienst.GetPathName(DateiPfad))
                If Not Directory.Exists(VerzeichnisName) Then
                    Try
                        Directory.CreateDirectory(VerzeichnisName)
                    Catch ex As Exception
                        Return False
                    End Try
                    ' Re-checks after creating, so a folder that still does not exist also fails.
                    If Not Directory.Exists(VerzeichnisName) Then
                        Return False
                    End If
                End If
                Try
                    ' Overwrite is True because reaching here means Ueberschreiben is set or the
                    ' target does not exist yet.
                    File.Copy(UpdateDateiPfad, DateiPfad, True)
                Catch ex As Exception
                    MsgBox("Fehler beim kopieren der Datei '" & UpdateDateiPfad & "' in den Pfad '" & DateiPfad & "'." & vbNewLine _
                            & vbNewLine _
                            & ex.Message _
                            , MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "UpdateTextDatei - DateiAbgleichen")
                    Return False
                End Try
            End If
            Return True
        Else
            Return False
        End If
    End Function

    Private Function GetLocalUpdateFilePath() As String
        ' Example: Verzeichnis "Vorlagen" and Dateiname "a.txt" give
        ' AnwendungsPfad\UpdateTextDateien\Vorlagen\a.txt.
        Return UtilString.NZ(ProgPfad.AnwendungsPfad & "\" & UpdateTextDateienProvider.UPDATE_TEXT_DATEIEN_FOLDER & "\" & Me.Verzeichnis & "\" & Me.Dateiname)
    End Function

    Private Function GetFilePath() As String
        ' Same two values under DatenPfad, e.g. DatenPfad\Vorlagen\a.txt, so source and target
        ' differ only in their root.
        Return UtilString.NZ(ProgPfad.DatenPfad & "\" & Me.Verzeichnis & "\" & Me.Dateiname)
    End Function

End Class
