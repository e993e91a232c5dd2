' Deletes a credit note from a project order, optionally asking first whether to drop the matching
' receivables entry as well. The module level from EvrovanModul_Debitoren decides whether lookup
' and removal go through a Debitor object or through SQL on Auftrag_Debitoren. The inherited
' three-argument DeleteGutschrift is called at the end, whatever was decided.
Option Compare Text
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms

Public Class evrovanProjektauftragGutschriften
    Inherits Datenzugriff.evrovanProjektauftragGutschriften

    ''' <summary>
    ''' Returns True when the configured level is 12 or higher; the value 10 is passed as the second
    ''' argument to the lookup.
    ''' </summary>
    Private Shared Function NeueFinanzmoduleAktiviert() As Boolean
        Return (VorgabeInt.GetVorgabewert("EvrovanModul_Debitoren", 10) >= 12)
    End Function

    Public Overloads Shared Sub DeleteGutschrift(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal GutschriftNr As String, ByVal DebitorPrüfen As Boolean)
        Dim ds As System.Data.DataSet
        Dim Treffer As Boolean = False

        ' With DebitorPrüfen False, nothing in the receivables data is read or changed.
        If DebitorPrüfen = True Then
            Dim Deb As New Quatero.Debitoren.Debitor(GutschriftNr)
            If NeueFinanzmoduleAktiviert() = True Then
                Deb.Nachlesen()
                ' The credit note counts as found only if its receivables record names the same
                ' order; Option Compare Text makes this comparison case-insensitive.
                Treffer = (Deb.VorgNr = AuftragNr)
            Else
                ' Single quotes are doubled before being embedded in the literal query; any
                ' returned row is a hit.
                ds = Datenzugriff.evrovanProjektauftrag.OpenDataset(Con, "SELECT * FROM Auftrag_Debitoren WHERE AufNr='" & Replace(AuftragNr, "'", "''") & "' AND RechNr='" & Replace(GutschriftNr, "'", "''") & "'")
                Treffer = (ds.Tables(0).Rows.Count >= 1)
            End If

            ' The user is prompted only when a matching receivables entry exists.
            If Treffer = True Then
                If EvrovanMsgBox.Show("Die Gutschrift '" & GutschriftNr & "' auch aus den Debitoren löschen?", EvrovanMsgBoxStyle.DialogLoeschen) = EvrovanMsgBoxResult.EvrovanYes Then
                    If NeueFinanzmoduleAktiviert() = True Then
                        Deb.Löschen()
                    Else
                        Dim cmd As New System.Data.SqlClient.SqlCommand
                        cmd.Connection = Con
                        cmd.CommandType = CommandType.Text
                        cmd.CommandText = "DELETE FROM Auftrag_Debitoren WHERE AufNr=@AufNr AND RechNr=@RechNr"
                        ' Nothing becomes an empty string, so the DELETE always gets both
                        ' parameters.
                        cmd.Parameters.AddWithValue("@AufNr", If(AuftragNr, ""))
                        cmd.Parameters.AddWithValue("@RechNr", If(GutschriftNr, ""))
                        cmd.ExecuteNonQuery()
                    End If
                End If
            End If
        End If

        ' The credit note itself is removed through the base overload, even if the user declined
        ' the receivables deletion.
        DeleteGutschrift(Con, AuftragNr, GutschriftNr)
    End Sub

End Class
