' Manages the picture records attached to one article, keyed by an HKZ and an order number, in a
' grid bound to the Artikel_Bilder table with a picture box preview. grdBilderSetzen loads the
' rows for the stored key into an editable result, and BilderSpeichern writes grid edits back
' through it. Adding and deleting go straight to the database and then reload the grid. The key
' pair must first be set by calling grdBilderSetzen with both values, because later reloads and
' inserts use the stored fields. Text comparison mode makes string checks such as the pdf test
' ignore case.
Option Compare Text

Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank

Public Class Artikel_Bilder
    Private Const DEFAULTCOLOR As Integer = 16777215
    ''' <summary>
    ''' Editable result of the last load; BilderSpeichern saves through it and does nothing while no
    ''' load has happened.
    ''' </summary>
    Private sqlRe As SqlConnectResult
    ''' <summary>
    ''' Article key remembered from the last full call to grdBilderSetzen and reused by reloads,
    ''' inserts and the clipboard file name.
    ''' </summary>
    Private Hkz_Global As String
    Private BestellNr_Global As String

    ''' <summary>
    ''' File name of the row last clicked or right-clicked, read later by the Anzeigen popup item.
    ''' </summary>
    Private m_DateiName As String

    Public Sub New()
        InitializeComponent()
        Dim BildTypTab As DataTable
        ' The combo column stores the Id and shows the BildTyp text, so the grid's BildTyp value
        ' is the type's Id.
        BildTypTab = DatenHandling_Tools.SqlConnector.GetData("SELECT Id, BildTyp FROM Artikel_BildTypen")
        Dim dgvCol As DataGridViewComboBoxColumn = grdBilder.Columns("BildTyp")
        dgvCol.DataSource = BildTypTab
        dgvCol.ValueMember = "Id"
        dgvCol.DisplayMember = "Bildtyp"
    End Sub

    Public Sub grdBilderSetzen(Optional ByVal HKZ As String = "", Optional ByVal BestellNr As String = "")
        Try
            ' The stored key is replaced only when both values are non-empty, so grdBilderSetzen()
            ' with no arguments reloads the same article. For example, HKZ "A" with an empty
            ' BestellNr ignores both and uses the stored pair.
            If Not UtilString.IsStringLeer(HKZ) And Not UtilString.IsStringLeer(BestellNr) Then
                Hkz_Global = HKZ
                BestellNr_Global = BestellNr
            Else
                HKZ = Hkz_Global
                BestellNr = BestellNr_Global
            End If

            ' Single quotes are doubled so that a value containing a quote stays inside its SQL
            ' literal.
            sqlRe = DatenHandling_Tools.SqlConnector.GetDataEdit("SELECT ID, " & _
                                                      "DateiName, " & _
                                                      "BildTyp, " & _
                                                      "Bestellnummer, " & _
                                                      "HKZ " & _
                                              "FROM Artikel_Bilder " & _
                                              "WHERE HKZ='" & Replace(HKZ, "'", "''") & "' " & _
                                              "AND Bestellnummer='" & Replace(BestellNr, "'", "''") & "'")

            BS_Bilder.DataSource = sqlRe.DataTable
            grdBilder.DataSource = BS_Bilder.DataSource
            grdBilder.AutoGenerateColumns = False

            ' Previews the first row's file; any exception here, including on a grid without a
            ' first row, is caught and shown as a message.
            BilderAnzeigen(UtilString.NZ(grdBilder.Rows(0).Cells("Dateiname").Value, ""))
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub BildDazu(Optional ByVal Dateiname As String = "", _
                         Optional ByVal MitFrage As Boolean = True, _
                         Optional ByVal BildGleichAnzeigen As Boolean = True)
        ' OrElse skips the question when MitFrage is False, as for the clipboard path.
        If MitFrage = False OrElse EvrovanMsgBox.Show("Neues Bild Artikel zuweisen", _
                    EvrovanMsgBoxStyle.ButtonYesNo, _
                    "Neues Bild", _
                    "Kein Bild", _
                    "Artikel_Bilder", _
                    "Suchen") Then
            ' The file dialog supplies a name only when none is passed in; its FileName is empty
            ' when nothing was chosen.
            If UtilString.IsStringLeer(Dateiname) Then
                Dim dateiDialog As New OpenFileDialog
                dateiDialog.ShowDialog()

                Dateiname = Trim(UtilString.NZ(dateiDialog.FileName))

                'Datei suchen Pfad ermitteln
            End If
            Dim sql As New SqlShortInsert("Artikel_Bilder")
            ' Pending grid edits are saved before the insert so the reload that follows does not
            ' drop them.
            BilderSpeichern()
            sql.AddFeldWithValue("HKZ", Hkz_Global)
            sql.AddFeldWithValue("Bestellnummer", BestellNr_Global)
            sql.AddFeldWithValue("Dateiname", Dateiname)
            sql.Execute()

            If BildGleichAnzeigen Then
                grdBilderSetzen()
            End If
        End If

    End Sub

    Protected Sub popUp_BildSuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        BildDazu()
    End Sub

    Private Sub BildLöschen()

        If EvrovanMsgBox.Show("Aktuelles Bild löschen", _
                    EvrovanMsgBoxStyle.DefaultButtonNo, _
                    "Löschen", _
                    "Nicht löschen", _
                    "Artikel_Bilder", _
                    "löschen") Then

            Dim BildId As Long
            Dim strSql As String
            ' Only the first selected row is used; with no selected row nothing happens after the
            ' question.
            If grdBilder.SelectedRows.Count > 0 Then
                BildId = UtilInt.NZ(grdBilder.SelectedRows(0).Cells("ID").Value, 0)
                ' A missing or null ID becomes 0 through NZ and counts as no picture chosen.
                If Not UtilInt.NumLeer(BildId) Then
                    strSql = "DELETE Artikel_Bilder WHERE ID=" & BildId
                    DatenHandling_Tools.SqlConnector.RunSql(strSql)
                    ' Reloads so the deleted row leaves the grid and the preview shows the new
                    ' first row.
                    grdBilderSetzen()
                Else
                    EvrovanMsgBox.Show("Es wurde kein Bild ausgewählt", EvrovanMsgBoxStyle.ButtonOKOnly, "löschen nicht möglich")
                End If
            End If

        End If
    End Sub

    Protected Sub popUp_BildLöschen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        BildLöschen()
    End Sub

    Private Sub grdBilder_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdBilder.CellContentClick
        Try
            m_DateiName = UtilString.NZ(grdBilder.Rows(e.RowIndex).Cells("Dateiname").Value, "")
            BilderAnzeigen(m_DateiName)
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub BilderAnzeigen(ByVal Dateiname As String)
        Dateiname = Trim(Dateiname)

        ' The preview is cleared first, so a missing, empty or pdf name leaves the box blank.
        picBild.Image = Nothing
        ' Files ending in pdf are not loaded as bitmaps. Because comparison ignores case, "PDF" is
        ' skipped as well.
        If Not UtilString.IsStringLeer(Dateiname) AndAlso UtilSystem.FileExist(Dateiname) AndAlso UtilString.Right(Dateiname, 3) <> "pdf" Then
            Dim bmp As New Drawing.Bitmap(Dateiname)
            picBild.Image = bmp
            picBild.Refresh()
        End If

    End Sub

    Private Sub BilderSpeichern()
        ' EndEdit commits the cell being edited into the DataTable so SaveChanges sees it.
        BS_Bilder.EndEdit()

        If sqlRe IsNot Nothing Then
            sqlRe.DataTable = BS_Bilder.DataSource
            sqlRe.SaveChanges()
        End If
    End Sub

    ''' <summary>
    ''' Each validated cell is written to the database at once rather than on closing.
    ''' </summary>
    Private Sub grdBilder_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdBilder.CellValidated
        BilderSpeichern()
    End Sub

    Private Sub grdBilder_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdBilder.MouseDown
        Dim pop As PopUp

        ' HitTest gives -1 outside a data row, so neither branch acts there.
        Dim Row As Integer = grdBilder.HitTest(e.X, e.Y).RowIndex
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            pop = New PopUp(Me)

            If Row >= 0 Then
                ' Selecting the clicked row makes BildLöschen, which reads SelectedRows, target
                ' the row the menu was opened on.
                grdBilder.Rows(Row).Selected = True
                m_DateiName = UtilString.NZ(grdBilder.Rows(Row).Cells("Dateiname").Value, "")

                pop.AddItem("Bild suchen", "suchen", AddressOf popUp_BildSuchen_Click)
                pop.AddItem("Löschen", "loeschen", AddressOf popUp_BildLöschen_Click)
                pop.AddItem("Anzeigen", AddressOf popUp_BildAnzeigen_Click)

                pop.Show()
            End If
        Else
            If Row >= 0 Then
                BilderAnzeigen(UtilString.NZ(grdBilder.Rows(Row).Cells("Dateiname").Value, ""))
            End If
        End If

    End Sub

    Private Sub BildPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BildPlus.Click
        BildDazu()
    End Sub

    Private Sub BildMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BildMinus.Click
        BildLöschen()
    End Sub

    Protected Sub popUp_BildAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Not UtilString.IsStringLeer(m_DateiName) AndAlso UtilSystem.FileExist(m_DateiName) Then
            ' The file is opened with its associated program, which also covers pdfs the preview
            ' skips.
            Process.Start(m_DateiName)
        End If
    End Sub

    Protected Sub popUp_BildEinfügen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If My.Computer.Clipboard.ContainsImage() Then
            picBild.Image = My.Computer.Clipboard.GetImage()

            Dim dhTools As New DatenHandling_Tools
            Dim Dateiname As String = VorgabenVerwalten.globalVorgaben().PfadFürBilder
            ' A trailing backslash is ensured before appending the name. For example, path
            ' "Bilder" with HKZ "A" and number "17" gives "Bilder\A_17.jpg".
            If UtilString.Right(Dateiname, 1) <> "\" Then Dateiname += "\"
            ' The name depends only on the article key, so a second paste for the same article
            ' targets the same file.
            Dateiname += Hkz_Global & "_" & BestellNr_Global & ".jpg"

            ' The image is written and recorded only when SchonDaUndWeiter returns True.
            If dhTools.SchonDaUndWeiter(Dateiname) Then
                picBild.Image.Save(Dateiname)
                ' MitFrage is False because pasting already expresses the choice; the new row is
                ' then shown by reloading.
                BildDazu(Dateiname, False, True)
            End If
        Else
            MessageBox.Show("Keine Bildaten in der Zwischenablage gefunden")
        End If
    End Sub

    Private Sub picBild_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBild.MouseClick
        Dim pop As PopUp

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            pop = New PopUp(Me)

            ' The picture box menu offers only pasting from the clipboard.
            pop.AddItem("Bild einfügen", "suchen", AddressOf popUp_BildEinfügen_Click)

            pop.AddItemSeperator()

            pop.Show()

        End If

    End Sub

End Class
