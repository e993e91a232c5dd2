' A directory list view that looks up the database record for the first selected file each time
' the selection changes, and keeps the result in DokumentInfos. The Tools helpers convert the
' displayed path before the existence check and again before the query.
Imports System.Windows.Forms
Imports Quatero.Controls
Imports System.IO
Imports Quatero.Dokumente.Auswahlen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Dokumente.Daten.Textverzeichnis

Public Class VerzeichnisListe
    Inherits EvrovanDirectoryListView

    ''' <summary>
    ''' Set to the record read for the current selection, or Nothing if there is no match.
    ''' </summary>
    Public DokumentInfos As Daten.Sätze.Dokumente_Verarbeiten

    Private Sub DateiInfosLesen()

        Try

            If SelectedItems.Count > 0 Then

                Dim Dokumente As New Daten.Sätze.Dokumente_Verarbeiten

                Dim Pfad = Daten.Tools.GetPfad_FromDollarDaten(NZ(SelectedItems(0).SubItems("FullName").Text))
                ' Cleared first, so a missing file or an unsuccessful read leaves Nothing here
                ' rather than the previous file's record.
                DokumentInfos = Nothing
                If File.Exists(Pfad) Then

                    Dim PfadMitDatei = Daten.Tools.SetPfad_ToDollarDaten(Pfad)

                    ' Single quotes are doubled so the path can sit inside the SQL string literal.
                    Dokumente.IN_IndividuellesWHERE = "PfadMitDatei='" & Replace(PfadMitDatei, "'", "''") & "'"
                    If Dokumente.Lesen Then
                        DokumentInfos = Dokumente
                    End If

                End If
            End If


        Catch ex As Exception
            MsgBox("DateiInfosLesen:" & ex.ToString)
        End Try

    End Sub

    Private Sub VerzeichnisListe_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick

    End Sub

    Private Sub VerzeichnisListe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Me.SelectedIndexChanged

        DateiInfosLesen()

    End Sub
End Class
