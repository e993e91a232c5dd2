' Settings form for a text configuration file and for an ordered list of cost centres. On load it
' reads the file at the path box into the editor, then fills one grid with every cost centre and a
' second with those listed in MZeitKostenstellen, ordered by Rang. Double-clicking the first grid
' appends an entry with the next Rang. The delete and up/down buttons change that table, reload
' the second grid and, after a move, reselect the moved entry. The checkbox handlers keep
' VorgabeCheckBox1 and vcbDigizeitImportAnz opposite to each other, and VorgabeCheckBox3 follows
' them.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Imports System.Data.SqlClient

Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank

Public Class VorgabeEchtzeit

    Private Property SqlReLog As SqlConnectResult

    ''' <summary>
    ''' Runs once when the form opens, so the editor shows the file at the initial path and both
    ''' grids are filled before the user acts.
    ''' </summary>
    Private Sub VorgabeEchtzeit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        getConfigFile()
        loadDgvKst()
        loadDgvMZKst()
    End Sub

    ''' <summary>
    ''' Only sets the path box; the editor is not reloaded, so a later save writes the current
    ''' editor text to the newly chosen file.
    ''' </summary>
    Private Sub cmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigPathButton.Click
        Dim FileDialog As New OpenFileDialog()

        If FileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then EchtzeitConfigPfad.Text = FileDialog.FileName



    End Sub

    ''' <summary>
    ''' If no file exists at the path, the editor keeps whatever text it already had; otherwise the
    ''' whole file replaces it.
    ''' </summary>
    Private Sub getConfigFile()
        If System.IO.File.Exists(EchtzeitConfigPfad.Text) Then
            Dim stream As New System.IO.StreamReader(EchtzeitConfigPfad.Text)
            Dim ConfigText As String = ""

            ConfigText = stream.ReadToEnd()
            stream.Close()
            stream = Nothing
            txtEchtzeitConfig.Text = ConfigText
        End If
    End Sub

    ''' <summary>
    ''' Source for the picker grid: every cost centre, in no fixed order.
    ''' </summary>
    Private Sub loadDgvKst()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = GetSqlCon()
        cmd.CommandText = "SELECT k.KostenStelle,k.Bezeichnung FROM Kostenstellen as k"
        dgvKst.DataSource = GetData(cmd)
    End Sub
    ''' <summary>
    ''' The inner join keeps only cost centres that have a row in MZeitKostenstellen, and ORDER BY
    ''' Rang makes grid order match rank order, which the up/down buttons rely on.
    ''' </summary>
    Private Sub loadDgvMZKst()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = GetSqlCon()
        cmd.CommandText = "SELECT k.KostenStelle,k.Bezeichnung FROM Kostenstellen as k" _
        & " JOIN MZeitKostenstellen as m ON (k.KostenStelle = m.KostenStelle)" _
        & " ORDER BY Rang"
        dgvMZKst.DataSource = GetData(cmd)
    End Sub
    ''' <summary>
    ''' StreamWriter on a path creates or overwrites that file with the editor text, and a log entry
    ''' is then written as uncritical.
    ''' </summary>
    Private Sub saveConfigFile()
        Dim stream As New System.IO.StreamWriter(EchtzeitConfigPfad.Text)

        stream.Write(txtEchtzeitConfig.Text)
        stream.Close()
        stream = Nothing
        ProgLog.Anlegen(ProgLog.EvrovanModul.MobZeitErf, "Echtzeit config wurde verändert!", ProgLog.Wichtigkeit.unkritisch)
    End Sub

    Private Sub cmdSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveSettings.Click
        saveConfigFile()
    End Sub

    Private Sub cmEZProgPfadDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmEZProgPfadDO.Click
        Dim FileDia As New OpenFileDialog()

        If FileDia.ShowDialog = Windows.Forms.DialogResult.OK Then EZProgPfad.Text = FileDia.FileName
    End Sub

    Private Sub cmdEZReportsDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEZReportsDO.Click
        Dim FoldDialog As New FolderBrowserDialog()
        If FoldDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then EZPfad.Text = FoldDialog.SelectedPath
    End Sub

    ''' <summary>
    ''' A left double-click on a data row adds the selected cost centre to the ordered list; HitTest
    ''' gives -1 for the header, which the rnum check excludes.
    ''' </summary>
    Private Sub dgvKst_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvKst.MouseDoubleClick
        Dim rnum As Integer = Nothing
        Dim cmd As SqlClient.SqlCommand
        rnum = dgvKst.HitTest(e.X, e.Y).RowIndex
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If rnum >= 0 Then
                Dim KstEintrag As String = CStr(dgvKst.SelectedRows(0).Cells("KostenStelle").Value) 'Holen der Kostenstelle
                cmd = New SqlClient.SqlCommand
                cmd.Connection = GetSqlCon()
                cmd.CommandText = "SELECT * FROM MZeitKostenstellen WHERE Kostenstelle = @KostenStelle"
                cmd.Parameters.AddWithValue("@KostenStelle", If(KstEintrag, String.Empty))

                ' For a SELECT, ExecuteNonQuery returns -1, which converts to True, so this block
                ' runs whenever the command does not throw.
                If cmd.ExecuteNonQuery Then
                    Dim dtK As New DataTable
                    dtK = GetData(cmd)

                    ' One matching row means the cost centre is already listed, so nothing is
                    ' inserted and duplicates are avoided.
                    If dtK.Rows.Count = 1 Then
                        Exit Sub
                    End If

                    cmd = New SqlClient.SqlCommand
                    cmd.Connection = GetSqlCon()
                    cmd.CommandText = "SELECT MAX(Rang) as MaxRang FROM MZeitKostenstellen"
                    Dim dtMaxKst As New DataTable
                    Dim MaxKst As Integer
                    dtMaxKst = GetData(cmd)
                    ' MAX over an empty table is NULL, so the first entry gets Rang 0; otherwise
                    ' the new entry goes after the last, e.g. ranks 0,1,2 give MaxRang 2 and a new
                    ' Rang of 3.
                    If IsDBNull(dtMaxKst.Rows(0)("MaxRang")) Then
                        MaxKst = 0
                    Else
                        MaxKst = CInt(dtMaxKst.Rows(0)("MaxRang"))
                        MaxKst += 1
                    End If

                    Dim cmdInsert As New Quatero.Basis.Datenbank.SqlShortInsert
                    cmdInsert.TableName = "MZeitKostenstellen"
                    cmdInsert.AddFeldWithValue("KostenStelle", KstEintrag)
                    cmdInsert.AddFeldWithValue("Rang", MaxKst)
                    cmdInsert.Execute()

                    ' Reloads so the appended entry appears at the bottom of the ordered grid.
                    loadDgvMZKst()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Removes the selected entry from the ordered list; the other entries keep their Rang values.
    ''' </summary>
    Private Sub dgvMZKstDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvMZKstDelete.Click
        Dim cmd As SqlClient.SqlCommand
        Dim KstEintrag As String
        KstEintrag = CStr(dgvMZKst.SelectedRows(0).Cells("KostenStelle").Value)
        cmd = New SqlClient.SqlCommand
        cmd.Connection = GetSqlCon()
        cmd.CommandText = "DELETE FROM MZeitKostenstellen WHERE KostenStelle = @KostenStelle"
        cmd.Parameters.AddWithValue("@KostenStelle", If(KstEintrag, String.Empty))
        cmd.ExecuteNonQuery()
        loadDgvMZKst()

    End Sub

    ''' <summary>
    ''' Moves the selected entry one place up by swapping its Rang with the entry at Rang - 1; rank
    ''' 0 is the top, so KNr &gt; 0 stops the move there.
    ''' </summary>
    Private Sub dgvMZKstSortHoch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvMZKstSortHoch.Click
        Dim VertauschKst As String

        Dim K As String
        K = CStr(dgvMZKst.SelectedRows(0).Cells("KostenStelle").Value)
        ' Single quotes are doubled so the cost centre can sit inside a SQL string literal.
        Dim KNr As Integer = SqlConnect.DLookUp("Rang", "MZeitKostenstellen", "KostenStelle = '" & Replace(K, "'", "''") & "'")

        If KNr > 0 Then
            Dim dtVorKst As New DataTable
            Dim cmdSelectVor As New SqlClient.SqlCommand
            cmdSelectVor.Connection = GetSqlCon()
            cmdSelectVor.CommandText = "SELECT * FROM MZeitKostenstellen WHERE Rang = " & KNr - 1
            dtVorKst = GetData(cmdSelectVor)

            'Holen der Kst Nr welche getaucht wird
            VertauschKst = SqlConnect.DLookUp("KostenStelle", "MZeitKostenstellen", "Rang = " & KNr - 1)
            'NEwe Reihenfolge festlegen
            Dim cmdUpdateDir As New SqlClient.SqlCommand
            ' The neighbour is looked up by rank before this update, because afterwards both
            ' entries would hold Rang KNr - 1. Example: K at 3 becomes 2, then the former holder
            ' of 2 becomes 3.
            cmdUpdateDir.Connection = GetSqlCon
            cmdUpdateDir.CommandText = "UPDATE MZeitKostenstellen" _
            & " SET Rang = " & KNr - 1 _
            & " WHERE KostenStelle = @KostenStelle"
            cmdUpdateDir.Parameters.AddWithValue("@KostenStelle", If(K, String.Empty))
            cmdUpdateDir.ExecuteNonQuery()

            'Vertauscht Kst nach unten schieben
            Dim cmdUpdateVert As New SqlClient.SqlCommand
            cmdUpdateVert.Connection = GetSqlCon
            cmdUpdateVert.CommandText = "UPDATE MZeitKostenstellen" _
            & " SET Rang = " & KNr _
            & " WHERE KostenStelle = @KostenStelle"
            cmdUpdateVert.Parameters.AddWithValue("@KostenStelle", If(VertauschKst, String.Empty))
            cmdUpdateVert.ExecuteNonQuery()
            loadDgvMZKst()
            ' Rebinding the grid resets the selection, so the moved entry is selected again and
            ' scrolled into view, allowing repeated clicks.
            ZeileMarkierenNachKst(K)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the up move: swaps Rang with the entry at Rang + 1, and only while the entry is
    ''' below the highest rank from DMax. Example: K at 1 with a maximum of 4 swaps with the entry
    ''' at 2.
    ''' </summary>
    Private Sub dgvMZKstSortRunter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvMZKstSortRunter.Click
        Dim VertauschKst As String

        Dim K As String
        K = CStr(dgvMZKst.SelectedRows(0).Cells("KostenStelle").Value)
        Dim KNr As Integer = SqlConnect.DLookUp("Rang", "MZeitKostenstellen", "KostenStelle = '" & Replace(K, "'", "''") & "'")
        Dim maxKstNr As Integer = DMax("Rang", "MZeitKostenstellen", "")

        If KNr < maxKstNr Then
            Dim dtVorKst As New DataTable
            Dim cmdSelectVor As New SqlClient.SqlCommand
            cmdSelectVor.Connection = GetSqlCon()
            cmdSelectVor.CommandText = "SELECT * FROM MZeitKostenstellen WHERE Rang = " & KNr + 1
            dtVorKst = GetData(cmdSelectVor)

            'Holen der Kst Nr welche getaucht wird
            VertauschKst = SqlConnect.DLookUp("KostenStelle", "MZeitKostenstellen", "Rang = " & KNr + 1)
            'Neue Reihenfolge festlegen
            Dim cmdUpdateDir As New SqlClient.SqlCommand
            ' As in the up move, the neighbour at KNr + 1 was found before this update, while its
            ' rank was still unique.
            cmdUpdateDir.Connection = GetSqlCon
            cmdUpdateDir.CommandText = "UPDATE MZeitKostenstellen" _
            & " SET Rang = " & KNr + 1 _
            & " WHERE KostenStelle = @KostenStelle"
            cmdUpdateDir.Parameters.AddWithValue("@KostenStelle", If(K, String.Empty))
            cmdUpdateDir.ExecuteNonQuery()

            'Vertauscht Kst nach oben schieben
            Dim cmdUpdateVert As New SqlClient.SqlCommand
            cmdUpdateVert.Connection = GetSqlCon
            cmdUpdateVert.CommandText = "UPDATE MZeitKostenstellen" _
            & " SET Rang = " & KNr _
            & " WHERE KostenStelle = @KostenStelle"
            cmdUpdateVert.Parameters.AddWithValue("@KostenStelle", If(VertauschKst, String.Empty))
            cmdUpdateVert.ExecuteNonQuery()
            loadDgvMZKst()
            ZeileMarkierenNachKst(K)
        End If
    End Sub

    ''' <summary>
    ''' Compares each row's KostenStelle text with Kst, selects the matching row and scrolls it to
    ''' the top; any exception, such as a Nothing cell value, is shown in a message box rather than
    ''' thrown.
    ''' </summary>
    Private Sub ZeileMarkierenNachKst(ByVal Kst As String)
        Try
            For i = 0 To dgvMZKst.Rows.Count - 1
                If dgvMZKst.Rows(i).Cells.Item("KostenStelle").Value.ToString = Kst Then
                    dgvMZKst.Rows(i).Selected = True
                    dgvMZKst.FirstDisplayedScrollingRowIndex = i
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Checking VorgabeCheckBox1 unchecks and disables VorgabeCheckBox3 and unchecks
    ''' vcbDigizeitImportAnz; unchecking it does the reverse. Setting vcbDigizeitImportAnz fires its
    ''' handler, which sets the same values back, and the calls stop because CheckedChanged fires
    ''' only when a value actually changes.
    ''' </summary>
    Private Sub VorgabeCheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorgabeCheckBox1.CheckedChanged
        If VorgabeCheckBox1.Checked = True Then
            VorgabeCheckBox3.Checked = False
            vcbDigizeitImportAnz.Checked = False
            VorgabeCheckBox3.Enabled = False
        ElseIf VorgabeCheckBox1.Checked = False Then
            vcbDigizeitImportAnz.Checked = True
            VorgabeCheckBox3.Checked = True
            VorgabeCheckBox3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Counterpart of the handler above: vcbDigizeitImportAnz and VorgabeCheckBox1 always end up
    ''' opposite, and VorgabeCheckBox3 is checked and enabled only together with
    ''' vcbDigizeitImportAnz.
    ''' </summary>
    Private Sub vcbDigizeitImportAnz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vcbDigizeitImportAnz.CheckedChanged
        If vcbDigizeitImportAnz.Checked = True Then
            VorgabeCheckBox3.Checked = True
            VorgabeCheckBox3.Enabled = True
            VorgabeCheckBox1.Checked = False
        ElseIf vcbDigizeitImportAnz.Checked = False Then
            VorgabeCheckBox1.Checked = True
            VorgabeCheckBox3.Checked = False
            VorgabeCheckBox3.Enabled = False
        End If
    End Sub

End Class
