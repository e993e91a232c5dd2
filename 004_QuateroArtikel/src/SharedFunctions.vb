' Shared helpers for article screens that keep no state between calls. One runs a long stored
' procedure that deletes articles for a given HKZ. One shows an article's note in a non-modal
' form, depending on a global setting and a per-article flag. Others pass an order number to an
' Access routine, open the article finder modally, or widen grid padding so that rows and headers
' grow taller.
Imports System.Windows.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar

Public Class SharedFunctions

    Public Shared Sub ArtikelLöschen_Waregruppen_NichtÜbernehmen(ByVal HKZ As String)
Try
    ' The notice comes before the command so the user is warned that the procedure may run for a
    ' long time.
    EvrovanMsgBox.Show("Die nicht mehr benötigten Artikel werden gelöscht, die Artikelsuche wird neu aufgebaut und die Datenbank komprimierte - dieser Vorgang kann längere Zeit benötigen", EvrovanMsgBoxStyle.ButtonOKOnly)
    Dim Cmd As New SqlClient.SqlCommand
    Cmd.Connection = SqlConnector.GetSqlCon
    Cmd.CommandType = CommandType.StoredProcedure
    Cmd.CommandText = "ArtikelLöschen_Waregruppen_NichtÜbernehmen"
    ' 10800 seconds lets the procedure run for up to three hours before it times out.
    Cmd.CommandTimeout = 10800
    Cmd.Parameters.AddWithValue("@HKZ", NZ(HKZ))
    Cmd.ExecuteNonQuery()
Catch ex As Exception
    ' Errors are only shown in a message box and not rethrown, so callers cannot tell whether the
    ' deletion succeeded.
    MsgBox("#ArtikelLöschen_Waregruppen_NichtÜbernehmen:# " & vbCrLf & ex.Message, MsgBoxStyle.Critical)
End Try
End Sub

    Public Shared Function ArtikelNotizAnzeigen(ByVal Nummer As Integer) As Form
        'Notiz anzeigen
        If VorgabenVerwalten.globalVorgaben.ArtikelInfoBeiAufrufAnzeigen Then
            Dim Memo As String = ""
            ' The filter Notiz_Anzeigen<>0 returns a memo only for flagged articles.
            Memo = NZ(SqlConnector.DLookUp("ArtikelMemo", "Artikel", "Nummer=" & Nummer & " AND Notiz_Anzeigen<>0"))
            If IsStringLeer(Memo) = False Then
                Dim Test As New Artikel_NotizAnzeigen(Memo)
                Test.Show()
                ' The form is returned so the caller can keep a reference to it or close it.
                Return Test
            Else

            End If
        Else

        End If
        ' Nothing is returned when the setting is off, the article is not flagged or the memo is
        ' empty.
        Return Nothing
    End Function

    Public Shared Sub BestellVorgangAnzeigen(ByVal BestellungNummer As String)

        ' Empty order numbers are skipped, so the Access routine never runs without a key.
        If Not IsStringLeer(BestellungNummer) Then

            Call App.AccessApplication.Run("BestellungAnzeigen", BestellungNummer)
        End If
    End Sub
    Public Shared Sub OpenArtikelFinder(SuchHkz As String, SuchBestellnummer As String)

        Dim ArtikelFinder As New Artikel_Finder(SuchHkz, SuchBestellnummer, ArtikelMaskenModus.Finder_Artikelbearbeitung)
        ArtikelFinder.ShowDialog()

    End Sub

    Public Shared Sub MakeWurstFingerGrid(ByRef grd As Controls.EvrovanDataGridView)
        ' Padding of 20 above and below each cell makes the rows taller once AutoResizeRows runs
        ' below.
        Dim p As Padding = New System.Windows.Forms.Padding(2, 20, 2, 20)

        grd.DefaultCellStyle.Padding = p
        grd.ColumnHeadersDefaultCellStyle.Padding = New System.Windows.Forms.Padding(2, 5, 2, 5)


        grd.AutoResizeColumnHeadersHeight()
        grd.AllowUserToResizeColumns = True
        grd.AutoResizeRows()
        grd.Refresh()
    End Sub

End Class
