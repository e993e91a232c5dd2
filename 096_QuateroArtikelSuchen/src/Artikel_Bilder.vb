' Form that lists, shows, adds and deletes the image files assigned to an article, which is
' identified by an HKZ and Bestellnummer pair. grdBilderSetzen loads the Artikel_Bilder rows for
' that pair into the grid through BS_Bilder and keeps the editable result in sqlRe, which
' BilderSpeichern later writes back. Adding a picture, by button, popup or clipboard paste, first
' saves pending grid edits, then inserts a row for the stored pair and reloads the grid. Deleting
' removes the selected row by ID and reloads. Clicks on a row show its file in picBild, and the
' right-click menus route to these same methods.
Imports Quatero.Controls
Imports Quatero.Artikel.Utilities
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Vorgaben

Partial Public Class Artikel_Bilder
    Inherits EvrovanForm

    Const DEFAULTCOLOR As Integer = &HFFFFFF ' Weiß
    ''' <summary>
    ''' Editable query result from the last grdBilderSetzen. It stays Nothing until the first load,
    ''' so BilderSpeichern does nothing before that.
    ''' </summary>
    Private sqlRe As SqlConnectResult

    'In dieses Modul wird Hkz und Bestellnr gesetzt, für weitere Bilder, wenn kein Artikel bekannt ist
    Dim Hkz_Global As String
    Dim BestellNr_Global As String
    ''' <summary>
    ''' File name of the row last clicked or right-clicked; popUp_BildAnzeigen opens this file.
    ''' </summary>
    Dim m_DateiName As String

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fülle die Bildtypen Liste

        Dim BildTypen As DataTable = Artikel_GlobalVar.SqlConnector.GetData("SELECT Id, BildTyp FROM Artikel_BildTypen")
        Dim combobox As DataGridViewComboBoxColumn = CType(grdBilder.Columns("BildTyp"), DataGridViewComboBoxColumn)

        combobox.DataSource = BildTypen
        combobox.ValueMember = "Id" 'Spalte welcher Wert übernommen wird
        combobox.DisplayMember = "Bildtyp"  'Spalte welcher anzeigt wird

    End Sub

    ''' <summary>
    ''' Reloads the grid for an article. Passing both values replaces the stored pair; calling
    ''' without arguments, as the add and delete paths do, reloads for the pair stored last.
    ''' </summary>
    Sub grdBilderSetzen(Optional ByVal HKZ As String = "", Optional ByVal BestellNr As String = "")

        Try
            If UtilString.IsStringLeer(HKZ) = False And UtilString.IsStringLeer(BestellNr) = False Then
                ''Wenn Hkz und Bestellnummer übergeben wird, werden die Werte gesetzt
                'Und sind später führend, da auch ohne gefüllten grdArtikel Bilder geändert werden können sollen
                Hkz_Global = HKZ
                BestellNr_Global = BestellNr
            Else
                'Die Werte aus der Variable werden verwendet
                HKZ = Hkz_Global
                BestellNr = BestellNr_Global

            End If
            ' Single quotes are doubled so a value such as A'1 becomes A''1 and stays inside the
            ' SQL string literal.
            Dim BilderSql As String = "SELECT ID, DateiName, BildTyp, Bestellnummer, HKZ FROM Artikel_Bilder WHERE HKZ='" & Replace(HKZ, "'", "''") & "' AND Bestellnummer='" & Replace(BestellNr, "'", "''") & "'"
            ' GetDataEdit returns a result that can write changes back; it is kept in sqlRe for
            ' BilderSpeichern.
            sqlRe = Artikel_GlobalVar.SqlConnector.GetDataEdit(BilderSql)
            BS_Bilder.DataSource = sqlRe.DataTable
            grdBilder.DataSource = BS_Bilder.DataSource
            grdBilder.AutoGenerateColumns = False
            ' The file name is only set by adding a picture, so its grid cell is read-only.
            grdBilder.Columns("Dateiname").ReadOnly = True

            ' The first row's picture is shown right after loading.
            BilderAnzeigen(UtilString.NZ(grdBilder.Rows(0).Cells("Dateiname").Value, ""))
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Assigns a file to the current article. With MitFrage the user confirms first; without a
    ''' Dateiname an open-file dialog supplies it. BildGleichAnzeigen decides whether the grid is
    ''' reloaded afterwards.
    ''' </summary>
    Private Sub BildDazu(Optional ByVal Dateiname As String = "", Optional ByVal MitFrage As Boolean = True, Optional ByVal BildGleichAnzeigen As Boolean = True)
        Dim Soll As Boolean
        If MitFrage = True Then
            ' The dialog result is converted with CBool; only True continues.
            Soll = CBool(EvrovanMsgBox.Show("Neues Bild Artikel zuweisen", EvrovanMsgBoxStyle.ButtonYesNo, "Neues Bild", "Kein Bild", "Artikel_Bilder", "Suchen"))
        Else
            Soll = True
        End If
        If Soll = True Then
            Dim ofd As OpenFileDialog
            Dim SI As SqlShortInsert
            If UtilString.IsStringLeer(Dateiname) = True Then
                ofd = New OpenFileDialog()
                ofd.ShowDialog()
                Dateiname = Trim(UtilString.NZ(ofd.FileName))
            End If

            SI = New SqlShortInsert("Artikel_Bilder")

            ' Pending grid edits are written before the insert, because the reload below replaces
            ' the grid's data source and would otherwise drop unsaved changes.
            BilderSpeichern()
            ' The insert uses the stored pair from grdBilderSetzen, not the grid rows, so it works
            ' even when the grid is empty.
            SI.AddFeldWithValue("HKZ", Hkz_Global)
            SI.AddFeldWithValue("Bestellnummer", BestellNr_Global)
            SI.AddFeldWithValue("Dateiname", Dateiname)
            SI.Execute()


            If BildGleichAnzeigen = True Then
                grdBilderSetzen()
            End If
        End If
    End Sub

    Protected Sub popUp_BildSuchen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BildDazu()
    End Sub

    ''' <summary>
    ''' Deletes the first selected grid row by its ID after confirmation; nothing happens when no
    ''' row is selected.
    ''' </summary>
    Private Sub BildLöschen()
        Dim SoLöschen As Boolean
        SoLöschen = CBool(EvrovanMsgBox.Show("Aktuelles Bild löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "Artikel_Bilder", "löschen"))
        If SoLöschen = True Then
            If grdBilder.SelectedRows.Count > 0 Then
                ' A null ID cell becomes 0 before the empty check.
                Dim ID As Long = UtilInt.NZ(grdBilder.SelectedRows(0).Cells("ID").Value, 0)
                If UtilInt.NumLeer(ID) = False Then
                    Dim strSQL As String = "DELETE Artikel_Bilder WHERE ID=" & ID
                    Artikel_GlobalVar.SqlConnector.RunSql(strSQL)
                    grdBilderSetzen()
                Else
                    EvrovanMsgBox.Show("Es wurde kein Bild ausgewählt", EvrovanMsgBoxStyle.ButtonOKOnly, "löschen nicht möglich")
                End If
            End If

        End If

    End Sub

    Protected Sub popUp_BildLöschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BildLöschen()
    End Sub

    ''' <summary>
    ''' Klick in der Tabelle, um das Bild anzuzeigen
    ''' </summary>
    Private Sub grdBilder_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdBilder.CellContentClick

        Try

            ' Stored so the context menu's Anzeigen item opens the same file.
            m_DateiName = UtilString.NZ(grdBilder.Rows(e.RowIndex).Cells("Dateiname").Value, "")
            BilderAnzeigen(m_DateiName)
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Bild aus der Datei anzeigen
    ''' </summary>
    Private Sub BilderAnzeigen(ByVal Dateiname As String)
        ' The image is cleared first, so an empty name, a missing file or a PDF leaves the picture
        ' box blank. Example: C:\Bilder\A1.pdf ends in pdf and is not loaded, while
        ' C:\Bilder\A1.jpg is loaded into a Bitmap.
        Dateiname = Trim(Dateiname)
        picBild.Image = Nothing
        If UtilString.IsStringLeer(Dateiname) = False Then

            If UtilSystem.FileExist(Dateiname) = True Then

                If UtilString.Right(Dateiname, 3) <> "pdf" Then

                    Dim BildDa As New Bitmap(Dateiname)
                    picBild.Image = BildDa
                    picBild.Refresh()

                End If

            End If

        End If

    End Sub

    'Bilder wegschreiben, bevor Neue zugewiesen werden
    Private Sub BilderSpeichern()
        ' EndEdit commits the edit in progress to the bound table so that SaveChanges sees it.
        BS_Bilder.EndEdit()
        If sqlRe IsNot Nothing Then
            ' The binding's current table is handed back to sqlRe before saving.
            sqlRe.DataTable = BS_Bilder.DataSource
            sqlRe.SaveChanges()
        End If
    End Sub

    Private Sub grdBilder_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdBilder.CellValidated

        ' Every validated cell, such as a changed BildTyp, is saved at once.
        BilderSpeichern()
    End Sub

    Private Sub grdBilder_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdBilder.MouseDown
        ' HitTest gives -1 for a click outside the rows, which both branches ignore.
        Dim selRow As Integer = grdBilder.HitTest(e.X, e.Y).RowIndex
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim MeinPop As PopUp = New PopUp(Me)
            If selRow >= 0 Then
                ' The row is selected so that the menu actions, notably BildLöschen, act on the
                ' clicked row.
                grdBilder.Rows(selRow).Selected = True
                m_DateiName = UtilString.NZ(grdBilder.Rows(selRow).Cells("Dateiname").Value, "")

                MeinPop.AddItem("Bild suchen", "suchen", AddressOf popUp_BildSuchen_Click)
                MeinPop.AddItem("Löschen", "loeschen", AddressOf popUp_BildLöschen_Click)
                MeinPop.AddItem("Anzeigen", AddressOf popUp_BildAnzeigen_Click)

                MeinPop.Show()
            End If

        Else
            ' Any other button shows the clicked row's picture.
            If selRow >= 0 Then
                BilderAnzeigen(UtilString.NZ(grdBilder.Rows(selRow).Cells("Dateiname").Value, ""))
            End If

        End If
    End Sub

    Private Sub BildPlus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BildPlus.Click
        BildDazu()
    End Sub

    Private Sub BildMinus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BildMinus.Click
        BildLöschen()
    End Sub

    Protected Sub popUp_BildAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If UtilString.IsStringLeer(m_DateiName) = False Then
            If UtilSystem.FileExist(m_DateiName) = True Then

                ' Opens the file with the program registered for its type, so PDFs that picBild
                ' skips can still be viewed.
                Process.Start(m_DateiName)

            End If
        End If

    End Sub

    Protected Sub popUp_BildEinfügen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If My.Computer.Clipboard.ContainsImage Then
            picBild.Image = My.Computer.Clipboard.GetImage()
            Dim Pfad As String
            Dim DH_Tools As New Datenhandling_Tools
            Pfad = VorgabenVerwalten.globalVorgaben.PfadFürBilder
            If UtilString.Right(Pfad, 1) <> "\" Then
                Pfad = Pfad & "\"
            End If
            ' Example: the path D:\Bilder without a trailing backslash, HKZ AB and BestellNr 123
            ' give D:\Bilder\AB_123.jpg.
            Pfad = Pfad & Hkz_Global & "_" & BestellNr_Global & ".jpg"
            ' The file is written and assigned only when SchonDaUndWeiter returns True.
            If DH_Tools.SchonDaUndWeiter(Pfad, False) = True Then

                picBild.Image.Save(Pfad)
                ' No confirmation is asked, since the user chose to paste; the grid is reloaded
                ' afterwards.
                BildDazu(Pfad, False)

            End If
        Else
            MessageBox.Show("Keine Bildaten in der Zwischenablage gefunden")
        End If

    End Sub

    Private Sub picBild_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picBild.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim MeinPop As PopUp = New PopUp(Me)

            ' The picture box menu only offers pasting from the clipboard.
            MeinPop.AddItem("Bild einfügen", "suchen", AddressOf popUp_BildEinfügen_Click)
            MeinPop.AddItemSeperator()
            MeinPop.Show()
        End If
    End Sub

End Class
