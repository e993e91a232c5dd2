' Copies the files of the standard documents of one program part into a local temp folder. The
' constructor fixes that folder under the local program path. ProgrammTeil must be set before
' DokumenteZusammenStellen is called, because that method builds the document collection for it
' and then copies each file.
Imports Sätze
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.App

Public Class DokumenteTempZusammenStellen
    Property TempVerzeichnis As String
    Property ProgrammTeil As Sätze.Dokumente.Programmteile


    Private Sub TempVerzeichznisBestimmen()
        Dim pfad As String = ProgPfad.LokalerPfad

        pfad = pfad & "TempABADoks\"
        TempVerzeichnis = pfad
    End Sub

    Public Function DokumenteZusammenStellen() As Boolean
        'Kopiert alle Dokument-Dateien des Projektes in 1 Verzeichniss
        Try
            Dim stdDoku As New Standard_Dokumente_Verarbeiten
            stdDoku.Programmteil = ProgrammTeil
            stdDoku.StandardDokumenteColErzeugen()

            If Not System.IO.Directory.Exists(TempVerzeichnis) Then
                System.IO.Directory.CreateDirectory(TempVerzeichnis)
            End If

            For Each item In stdDoku.colDokumenteEinesProgTeils
                ' Entries whose source file does not exist are skipped silently, as are entries
                ' with an empty file name.
                If System.IO.File.Exists(UtilString.NZ(item.PfadMitDatei)) Then
                    If Not IsStringLeer(item.Datei) Then
                        ' The target name is only the bare file name. If two documents share the
                        ' same Datei, the later one in the collection overwrites the earlier copy.
                        Dim zielDatei As String = TempVerzeichnis & UtilString.NZ(item.Datei)

                        If System.IO.File.Exists(zielDatei) Then
                            System.IO.File.Delete(zielDatei)
                        End If

                        FileCopy(item.PfadMitDatei, zielDatei)
                    End If
                End If
            Next

            ' On any error the loop stops and False is returned. Files copied before the error
            ' stay in the folder.
            Return True
        Catch ex As Exception
            MsgBox("DokumenteZusammenStellen: " & ex.ToString())
            Return False
        End Try
    End Function

    Private Sub Init()
        TempVerzeichznisBestimmen()
    End Sub

    Public Sub New()
        Init()
    End Sub
End Class
