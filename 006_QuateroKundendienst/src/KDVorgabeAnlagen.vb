' Edits the records of KD_MakrosKopf together with each record's rows in KD_MakrosZeilen and
' columns in KD_MakrosSpalten, and writes all pending changes when the form closes with saving
' enabled. Header rows are bound through bs to the number, description and icon controls. Row and
' column tables for a MakroID are loaded the first time that ID is shown and are cached in a keyed
' collection, so switching between entries keeps unsaved grid edits. Column create, edit and
' delete actions are also recorded as ordered operations in KDMakrosSpaltenColl, which Speichern
' applies after saving the tables and then, outside test mode, uses to relink each affected table.
Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Vorgaben
Imports System.Collections.ObjectModel
Imports Quatero.Kundendienst.Allgemein

Public Class KDVorgabeAnlagen

    ''' <summary>
    ''' Editable result holding every header row. LoadData assigns it, bs is bound to its table, and
    ''' Speichern saves it before the row and column tables.
    ''' </summary>
    Private KDMakrosSqlRe As SqlConnectResult

    ''' <summary>
    ''' Pairs the editable row and column results of one MakroID so they can be cached and saved
    ''' together.
    ''' </summary>
    Private Class MakroSqlRe

        Public Property MakroID As Integer

        Public Property MakroSpaltenSqlRe As SqlConnectResult

        Public Property MakroZeilenSqlRe As SqlConnectResult

        Public Sub New(ByVal nMakroID As Integer)

            Me.MakroID = nMakroID

        End Sub

    End Class

    ''' <summary>
    ''' Cache keyed by MakroID, so Contains, the indexer and Remove all work by ID. As a
    ''' KeyedCollection it rejects a second entry with the same key, and Remove of an absent ID only
    ''' returns False.
    ''' </summary>
    Private Class MakroSqlReCollection
        Inherits KeyedCollection(Of Integer, MakroSqlRe)

        Public Sub New()

        End Sub

        Protected Overrides Function GetKeyForItem(ByVal item As MakroSqlRe) As Integer

            Return item.MakroID

        End Function

        ''' <summary>
        ''' Saves the columns and then the rows of each cached entry. An entry missing either result
        ''' is skipped completely, so neither of its tables is saved.
        ''' </summary>
        Public Sub SaveSqlRes()

            For Each MakroSqlRe As MakroSqlRe In Me

                If MakroSqlRe IsNot Nothing AndAlso MakroSqlRe.MakroSpaltenSqlRe IsNot Nothing AndAlso MakroSqlRe.MakroZeilenSqlRe IsNot Nothing Then

                    MakroSqlRe.MakroSpaltenSqlRe.SaveChanges()
                    MakroSqlRe.MakroZeilenSqlRe.SaveChanges()

                End If

            Next

        End Sub

    End Class

    ''' <summary>
    ''' Filled lazily by GetMakroSqlRe and cleared per ID by btnMinus_Click; it lives as long as the
    ''' form, so its edits survive reloads through LoadAll.
    ''' </summary>
    Private KDMakrosSqlReColl As New MakroSqlReCollection

    ''' <summary>
    ''' Pending column-structure operations, each tagged with a DBOp and an OperationOrderID from
    ''' GetNextOperationOrderID. Speichern hands them to StrukturSpeichern and then uses their
    ''' MakroIDs for relinking.
    ''' </summary>
    Private KDMakrosSpaltenColl As New KDMakroSpalteCollection

    ''' <summary>
    ''' Fallback preview shown by ShowAnlagenPicture when no icon file exists.
    ''' </summary>
    Private KDHeizungImage As Image

    ''' <summary>
    ''' The fallback image is fetched before LoadAll because ShowAnlagenPicture may need it during
    ''' the first load. AnlageBearbeitungStatus runs last, so any locking applies to controls that
    ''' are already bound.
    ''' </summary>
    Private Sub KDVorgabeAnlagen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        KDHeizungImage = App.Bilder.GetMenueImage("Heizung")
      
        LoadAll()

        cmbAuswahl.Focus()

        AnlageBearbeitungStatus()

    End Sub

    Private Sub KDVorgabeAnlagen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        ' Änderungen speichern, ausser bei Escape (Abgebrochen)
        If VorgabeFormSaveValues Then
            Speichern()
        End If

    End Sub

    ''' <summary>
    ''' The order matters. LoadFormular fills cmbAuswahl, whose SelectedValue ShowData reads.
    ''' LoadData binds cmbIcon.Text, which ShowAnlagenPicture reads. This runs again after a record
    ''' is created or deleted.
    ''' </summary>
    Private Sub LoadAll()
        LoadFormular()
        LoadData()
        ShowData()
        ShowAnlagenPicture()
    End Sub

    Private Sub LoadFormular()

        ' The combo gets its own read-only query, separate from the editable one in LoadData, so a
        ' description edited in txtAnlagenbezeichnung appears in the combo only after the next
        ' LoadAll.
        cmbAuswahl.DataSource = KDConnect.SqlConnector.GetData("SELECT [MakroID], [Bezeichnung] FROM [KD_MakrosKopf] ORDER BY [MakroID]")

        ' Und anzeigen
        cmbAuswahl.DisplayMember = "Bezeichnung"
        ' With MakroID as ValueMember, SelectedValue gives the ID that ShowData, btnMinus_Click
        ' and btnSpalteAnlegen_Click work with.
        cmbAuswahl.ValueMember = "MakroID"

        ' Combo mit Icons belegen
        cmbIcon.DataSource = GetIconNames()

    End Sub


    Private Sub LoadData()

        '' Kopf Daten
        KDMakrosSqlRe = KDConnect.SqlConnector.GetDataEdit("SELECT [MakroID], [Bezeichnung], [Icon] FROM [KD_MakrosKopf] ORDER BY [MakroID]")
        ' The bindings are created only when the header query returns at least one row. With an
        ' empty table bs keeps its previous source and the text controls stay unbound.
        If KDMakrosSqlRe IsNot Nothing AndAlso KDMakrosSqlRe.DataTable IsNot Nothing AndAlso KDMakrosSqlRe.DataTable.Rows.Count > 0 Then

            bs.DataSource = KDMakrosSqlRe.DataTable

            ' DataBinding initiieren, sonst wird Position im BindingSource nicht ausgewertet
            If txtAnlagenbezeichnung.DataBindings.Count <= 0 Then
                ' Guarded because LoadAll runs again after btnPlus and btnMinus. Adding a second
                ' binding for the same property would throw, while the existing bindings follow bs
                ' anyway once its DataSource is replaced.
                txtNummer.DataBindings.Add("Text", bs, "MakroID")
                txtAnlagenbezeichnung.DataBindings.Add("Text", bs, "Bezeichnung")
                ' Binding cmbIcon through Text writes the selected icon file name into the Icon
                ' column of the current header row.
                cmbIcon.DataBindings.Add("Text", bs, "Icon")
            End If

        End If

    End Sub


    Private Sub ShowData()

        ' Pending cell edits are committed into the tables shown now, before both grids are
        ' switched to another MakroID's tables. Without this an open edit could be dropped or
        ' applied to the wrong table.
        bsZeilen.EndEdit()
        grdZeilen.EndEdit()
        bsSpalten.EndEdit()
        grdSpalten.EndEdit()

        ' The result is either the cached entry for the selected MakroID, unsaved edits included,
        ' or a newly loaded one. The local name matches the field name but holds a single entry.
        Dim KDMakrosSqlReColl As MakroSqlRe = GetMakroSqlRe(UtilInt.NZ(cmbAuswahl.SelectedValue))

        bsZeilen.DataSource = KDMakrosSqlReColl.MakroZeilenSqlRe.DataTable
        bNavZeilen.BindingSource = bsZeilen
        ' Clearing the source first makes the grid drop its generated columns and rebuild them
        ' from the new table, even though the same bsZeilen object is assigned again.
        grdZeilen.DataSource = Nothing
        grdZeilen.DataSource = bsZeilen

        ' MakroID is hidden because GetMakroSqlRe gives new rows this ID as their default value.
        grdZeilen.Columns("MakroID").Visible = False

        bsSpalten.DataSource = KDMakrosSqlReColl.MakroSpaltenSqlRe.DataTable
        bNavSpalten.BindingSource = bsSpalten
        grdSpalten.DataSource = Nothing
        grdSpalten.DataSource = bsSpalten

        ' Breite is hidden and gets -1 by default. SpaltenNr is read-only because
        ' btnSpalteAnlegen_Click assigns it, and grdSpalten_CellPainting shades it grey.
        grdSpalten.Columns("MakroID").Visible = False
        grdSpalten.Columns("Breite").Visible = False
        grdSpalten.Columns("SpaltenNr").ReadOnly = True

        ' The delete button's state depends on the selected grid row, so it is checked again after
        ' rebinding.
        CheckLastFeldAndEnableColumnDeleteButton()

    End Sub


    ''' <summary>
    ''' On the first request for an ID this loads both tables and sets their defaults. Every later
    ''' request returns the cached entry, so the database is queried once per ID for the life of the
    ''' form.
    ''' </summary>
    Private Function GetMakroSqlRe(ByVal nMakroID As Integer)

        If KDMakrosSqlReColl.Contains(nMakroID) Then

            Return KDMakrosSqlReColl(nMakroID)

        Else

            Dim Makro As New MakroSqlRe(nMakroID)

            ' Zeilen
            Makro.MakroZeilenSqlRe = KDConnect.SqlConnector.GetDataEdit("SELECT [MakroID], [ZeilenNr], [Bezeichnung], [Feld1] FROM [KD_MakrosZeilen] WHERE [MakroID]=" & Makro.MakroID)
            ' Standard Werte
            Makro.MakroZeilenSqlRe.DataTable.Columns("MakroID").DefaultValue = Makro.MakroID
            ' AutoSequenz Wert
            Makro.MakroZeilenSqlRe.DataTable.Columns("ZeilenNr").AutoIncrement = True
            ' New rows continue the stored numbering. If the largest ZeilenNr stored for this
            ' MakroID is 4, the first row added gets 5 and the next gets 6 (step 1).
            Makro.MakroZeilenSqlRe.DataTable.Columns("ZeilenNr").AutoIncrementSeed = UtilInt.NZ(KDConnect.SqlConnector.DMax("ZeilenNr", "KD_MakrosZeilen", "MakroID = " & Makro.MakroID) + 1)
            Makro.MakroZeilenSqlRe.DataTable.Columns("ZeilenNr").AutoIncrementStep = 1

            ' Spalten
            Makro.MakroSpaltenSqlRe = KDConnect.SqlConnector.GetDataEdit("SELECT [MakroID], [SpaltenNr], [Bezeichnung] As Überschrift, [Breite] FROM [KD_MakrosSpalten] WHERE [SpaltenNr] > 0 AND [MakroID]=" & Makro.MakroID)
            ' Standard Werte
            Makro.MakroSpaltenSqlRe.DataTable.Columns("MakroID").DefaultValue = Makro.MakroID
            ' The column query keeps only SpaltenNr > 0 and renames Bezeichnung to Überschrift,
            ' the name all other methods use. Columns added through bsSpalten.AddNew get this
            ' MakroID and a Breite of -1.
            Makro.MakroSpaltenSqlRe.DataTable.Columns("Breite").DefaultValue = -1

            ' Cached before returning, so the next call for the same ID returns this object and
            ' its edits.
            KDMakrosSqlReColl.Add(Makro)
            Return Makro

        End If

    End Function


    ''' <summary>
    ''' The path is the icons folder plus the selected file name. An empty cmbIcon text leaves only
    ''' the folder path, File.Exists is false for a folder, and the fallback image is shown.
    ''' </summary>
    Private Sub ShowAnlagenPicture()

        Dim strImageName As String = KDMakroKopfProvider.GetMakroIconsDir & "\" &
            IIf(IsStringLeer(cmbIcon.Text), "", UtilString.NZ(cmbIcon.SelectedValue))

        If System.IO.File.Exists(strImageName) Then

            Dim bm As New Bitmap(strImageName)
            picBoxIconVorschau.Image = bm

        Else

            picBoxIconVorschau.Image = KDHeizungImage

        End If

    End Sub


    ''' <summary>
    ''' Moves to the first row whose column equals Value, compared loosely. SelectMakroKopf passes
    ''' MakroID 7 as "7", which matches a row holding the number 7. If no row matches, the position
    ''' stays where it was.
    ''' </summary>
    Private Sub FindRecordInBindingSourceAndMoveToIt(BindingSource As BindingSource, ColumnName As String, Value As String)

        For i As Integer = 0 To BindingSource.Count - 1
            Dim dataRow As DataRowView = BindingSource(i)
            If dataRow(ColumnName) = Value Then
                BindingSource.Position = i
                Exit For
            End If
        Next

    End Sub


    ''' <summary>
    ''' The combo is set first because ShowData reads its SelectedValue. Moving bs next makes the
    ''' bound number, description and icon show the same record, and the picture is drawn last from
    ''' the icon text that move produced.
    ''' </summary>
    Private Sub SelectMakroKopf(ByVal nMakroID As Integer)

        cmbAuswahl.SelectedValue = nMakroID
        ShowData()
        FindRecordInBindingSourceAndMoveToIt(bs, "MakroID", nMakroID)
        ShowAnlagenPicture()

    End Sub

    ''' <summary>
    ''' Saves in a fixed order: header rows, then the cached row and column tables after committing
    ''' grid edits, then the recorded column-structure operations.
    ''' </summary>
    Private Sub Speichern()

        If KDMakrosSqlRe IsNot Nothing Then
            bs.EndEdit()
            KDMakrosSqlRe.SaveChanges()
        End If

        If KDMakrosSqlReColl IsNot Nothing Then
            bsSpalten.EndEdit()
            grdSpalten.EndEdit()
            bsZeilen.EndEdit()
            grdZeilen.EndEdit()
            KDMakrosSqlReColl.SaveSqlRes()
        End If

        If KDMakrosSpaltenColl IsNot Nothing Then
            KDMakrosSpaltenColl.StrukturSpeichern()

            ' Relinking is skipped in test mode. It runs once per recorded operation with MakroID
            ' > 0, so several operations for one MakroID relink that table several times.
            If Not App.IsTest Then
                For Each KDMakroSpalte As KDMakroSpalte In KDMakrosSpaltenColl
                    If KDMakroSpalte IsNot Nothing AndAlso KDMakroSpalte.MakroID > 0 Then

                        ' Bei Löschoperation sind keine Infos außer MakroID und SpaltenNr belegt. Tabellenname also nur anhand
                        ' des Namens auslesen und nicht die Werte aus der Spalte verwenden.
                        Dim ATableName = KDAusstattungProvider.GetAusstattungsTableName(KDMakroSpalte.MakroID)

                        ' Each relink call passes the fixed argument 2 and the table name for the
                        ' operation's MakroID.
                        App.AccessApplication.Run("kd_SQLLinkTabelle", 2, ATableName)

                    End If
                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on user selection, not when SelectMakroKopf sets
    ''' SelectedValue in code, so this does not call itself again.
    ''' </summary>
    Private Sub cmbAuswahl_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbAuswahl.SelectionChangeCommitted
        SelectMakroKopf(UtilInt.NZ(cmbAuswahl.SelectedValue))
    End Sub

    Private Sub cmbIcon_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbIcon.SelectionChangeCommitted
        ShowAnlagenPicture()
    End Sub

    ''' <summary>
    ''' Also refreshes the preview on this control's own text-change event, not only after a
    ''' committed selection.
    ''' </summary>
    Private Sub cmbIcon_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cmbIcon.TextWurdeGeaendert
        ShowAnlagenPicture()
    End Sub


    ''' <summary>
    ''' Returns the names of the *.Ico files directly in the icons folder, with no subfolders. If
    ''' the folder does not exist the list is empty and cmbIcon offers nothing.
    ''' </summary>
    Private Function GetIconNames() As ArrayList
        '-----------------------------------------------------------------------------------
        '  Verzeichnisinhalt und Dateien ausgeben und in ArrayList zurückgeben
        Dim arL As New ArrayList
        Dim strDir As String = KDMakroKopfProvider.GetMakroIconsDir()

        If System.IO.Directory.Exists(strDir) Then
            Dim files As String() = System.IO.Directory.GetFiles(strDir, "*.Ico", System.IO.SearchOption.TopDirectoryOnly)
            ' Wenn in dem Verzeichnis Dateien vorhanden sind
            If files IsNot Nothing Then
                'Dateien durchlaufen
                For Each f As String In files
                    arL.Add(IxmeTo.UtilDienst.GetFileName((f)))
                Next f
            End If

        End If

        Return arL

    End Function

    ''' <summary>
    ''' Does nothing when the folder is missing. Otherwise the shell opens the folder, and any error
    ''' is shown in a message box instead of being thrown.
    ''' </summary>
    Private Sub btnOpenIconFolder_Click(sender As Object, e As EventArgs) Handles btnOpenIconFolder.Click

        Try
            Dim strDir As String = KDMakroKopfProvider.GetMakroIconsDir()

            If Not System.IO.Directory.Exists(strDir) Then
                Exit Sub
            End If

            ' Verzeichnis öffnen
            Process.Start(strDir)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Achtung")
        End Try

    End Sub

    ''' <summary>
    ''' Only removes the current row from the cached table. The deletion reaches the database
    ''' through SaveSqlRes when the form is saved.
    ''' </summary>
    Private Sub btnZeileLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZeileLöschen.Click
        If EvrovanMsgBox.Show("Zeile wirklich löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "KDVorgabeAnlage", "ZeileLöschen", "Achtung") = EvrovanMsgBoxResult.EvrovanYes Then
            bsZeilen.RemoveCurrent()
        End If
    End Sub


    ''' <summary>
    ''' A new column is numbered one above the last grid row. If the last SpaltenNr is 3, the new
    ''' one gets 4; with an empty grid it gets 1. The grid row and a recorded Anlegen operation are
    ''' created together.
    ''' </summary>
    Private Sub btnSpalteAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpalteAnlegen.Click

        Dim frmNeueSpalte As KDVorgabeAnlagenNeueSpalte = New KDVorgabeAnlagenNeueSpalte(GetCurrentColumns(), KDVorgabeAnlagenNeueSpalte.AnsichtArtOption.Anlegen)


        If frmNeueSpalte.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim nMakroSpalte As KDMakroSpalte = frmNeueSpalte.NeueMakroSpalte

            'Hier auch die SpaltenNr setzen.
            If grdSpalten.Rows.Count > 0 Then grdSpalten.CurrentCell = grdSpalten("SpaltenNr", grdSpalten.Rows.Count - 1)
            ' The number is read before AddNew. After AddNew the current row is the new, still
            ' empty row.
            Dim LetzteSpaltennummer As Integer = 0
            bsSpalten.MoveLast()
            If grdSpalten.CurrentRow IsNot Nothing Then LetzteSpaltennummer = UtilInt.NZ(grdSpalten.CurrentRow.Cells("SpaltenNr").Value)
            bsSpalten.AddNew()
            nMakroSpalte.SpaltenNr = LetzteSpaltennummer + 1

            ' Both values go into the row just added, and EndEdit commits it to the cached column
            ' table.
            UtilControls.SetPropertyBindingSource(bsSpalten, "SpaltenNr", nMakroSpalte.SpaltenNr)
            UtilControls.SetPropertyBindingSource(bsSpalten, "Überschrift", nMakroSpalte.Bezeichnung)
            bsSpalten.EndEdit()
            ' MakroID muss noch gesetzt werden, da das MakroID Feld disabled ist. Beim Anlegen über BindingSource sind MakroID und SpaltenNr automatisch gesetzt. 
            nMakroSpalte.MakroID = UtilInt.NZ(cmbAuswahl.SelectedValue)

            ' Recorded as a create, with the next order ID so StrukturSpeichern can apply it in
            ' sequence with other operations.
            nMakroSpalte.DBOp = KDMakroSpalte.DBOperation.Anlegen
            nMakroSpalte.OperationOrderID = KDMakrosSpaltenColl.GetNextOperationOrderID()
            KDMakrosSpaltenColl.Add(nMakroSpalte)

        End If

    End Sub


    ''' <summary>
    ''' Deletion is enabled only on the last grid row (see
    ''' CheckLastFeldAndEnableColumnDeleteButton), so only the highest-numbered column can be
    ''' removed.
    ''' </summary>
    Private Sub btnSpalteLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpalteLöschen.Click


        If EvrovanMsgBox.Show("Das löschen der Spalte könnte zu Datenverlust führen! " & vbNewLine & "Spalte wirklich löschen?", _
                           EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "KDVorgabeAnlage", "SpalteLöschen", "Achtung") = EvrovanMsgBoxResult.EvrovanYes Then

            Dim ANurLöschenMakroSpalte As New KDMakroSpalte

            bsSpalten.EndEdit()

            ' MakroID and SpaltenNr are read before RemoveCurrent because another row becomes
            ' current after the removal. These two values are all the delete operation carries.
            ANurLöschenMakroSpalte.MakroID = UtilControlsCore.GetPropertyInt(bsSpalten, "MakroID")
            ANurLöschenMakroSpalte.SpaltenNr = UtilControlsCore.GetPropertyInt(bsSpalten, "SpaltenNr")
            ANurLöschenMakroSpalte.DBOp = KDMakroSpalte.DBOperation.Löschen

            bsSpalten.RemoveCurrent()

            ' Logged as critical, because stored values in this column can be lost.
            ProgLog.Anlegen(ProgLog.EvrovanModul.Kundendienst, "Anlage Spalte gelöscht. MakroID: " & ANurLöschenMakroSpalte.MakroID & " SpaltenNr: " & ANurLöschenMakroSpalte.SpaltenNr, ProgLog.Wichtigkeit.kritisch)

            ANurLöschenMakroSpalte.OperationOrderID = KDMakrosSpaltenColl.GetNextOperationOrderID()

            KDMakrosSpaltenColl.Add(ANurLöschenMakroSpalte)

        End If

    End Sub


    ''' <summary>
    ''' Nothing happens unless a grid row is selected. A pending Anlegen or Bearbeiten operation for
    ''' the same MakroID and SpaltenNr is updated in place; otherwise a new Bearbeiten operation is
    ''' built from the row and added only when the dialog returns OK.
    ''' </summary>
    Private Sub btnSpalteBearbeiten_Click(sender As Object, e As EventArgs) Handles btnSpalteBearbeiten.Click

        If grdSpalten.SelectedRows.Count > 0 Then

            bsSpalten.EndEdit()

            Dim MakroID As Integer = UtilControlsCore.GetPropertyInt(bsSpalten, "MakroID")
            Dim SpaltenNr As Integer = UtilControlsCore.GetPropertyInt(bsSpalten, "SpaltenNr")

            Dim MakroSpalteFür_DBOp_BearbeitenAnlegen As KDMakroSpalte = Nothing

            Dim MakroSpalteFürVorschauFrm As KDMakroSpalte

            Dim MakroSpaltePositiv As KDMakroSpalte = KDMakrosSpaltenColl.GetKDMakroSpalteByMakroIdAndSpaltenNr(MakroID, SpaltenNr)

            ' A new operation is needed when none exists, when the found one has DBOp 0, or when
            ' it is a delete. For example, a column just created here has an Anlegen operation, so
            ' editing it only updates that operation.
            If MakroSpaltePositiv Is Nothing OrElse MakroSpaltePositiv.DBOp = 0 OrElse MakroSpaltePositiv.DBOp = KDMakroSpalte.DBOperation.Löschen Then

                ' Wenn noch nicht in KDMakrosSpaltenColl um DBOp erweitert dort ein neues anlegen
                MakroSpalteFür_DBOp_BearbeitenAnlegen = New KDMakroSpalte

                ' Bearbeiten anlegen
                MakroSpalteFür_DBOp_BearbeitenAnlegen.DBOp = KDMakroSpalte.DBOperation.Bearbeiten

                MakroSpalteFür_DBOp_BearbeitenAnlegen.MakroID = MakroID
                MakroSpalteFür_DBOp_BearbeitenAnlegen.SpaltenNr = SpaltenNr
                MakroSpalteFür_DBOp_BearbeitenAnlegen.Bezeichnung = UtilControlsCore.GetProperty(bsSpalten, "Überschrift")
                MakroSpalteFür_DBOp_BearbeitenAnlegen.Breite = UtilControlsCore.GetPropertyInt(bsSpalten, "Breite")

                ' The type comes from the found operation when there is one. Only when no
                ' operation exists is NachlesenTyp called on the new object.
                If MakroSpaltePositiv Is Nothing Then

                    MakroSpalteFür_DBOp_BearbeitenAnlegen.NachlesenTyp()

                Else

                    MakroSpalteFür_DBOp_BearbeitenAnlegen.Typ = MakroSpaltePositiv.Typ

                End If

                MakroSpalteFürVorschauFrm = MakroSpalteFür_DBOp_BearbeitenAnlegen

            Else

                ' The existing operation first takes over the heading currently in the grid, since
                ' the cell may have been edited directly, so the dialog starts from the visible
                ' value.
                MakroSpaltePositiv.Bezeichnung = UtilControlsCore.GetProperty(bsSpalten, "Überschrift")

                MakroSpalteFürVorschauFrm = MakroSpaltePositiv

            End If

            Dim frmSpalteBearbeiten As New KDVorgabeAnlagenNeueSpalte(GetCurrentColumns(), KDVorgabeAnlagenNeueSpalte.AnsichtArtOption.Bearbeiten, MakroSpalteFürVorschauFrm)
            If frmSpalteBearbeiten.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If MakroSpalteFür_DBOp_BearbeitenAnlegen IsNot Nothing Then

                    MakroSpalteFür_DBOp_BearbeitenAnlegen.Bezeichnung = frmSpalteBearbeiten.NeueMakroSpalte.Bezeichnung
                    MakroSpalteFür_DBOp_BearbeitenAnlegen.Typ = frmSpalteBearbeiten.NeueMakroSpalte.Typ

                    ' Writes the heading chosen in the dialog back into the current grid row, so
                    ' grid and operation agree.
                    UtilControls.SetPropertyBindingSource(bsSpalten, "Überschrift", MakroSpalteFür_DBOp_BearbeitenAnlegen.Bezeichnung)

                    MakroSpalteFür_DBOp_BearbeitenAnlegen.OperationOrderID = KDMakrosSpaltenColl.GetNextOperationOrderID()

                    KDMakrosSpaltenColl.Add(MakroSpalteFür_DBOp_BearbeitenAnlegen)

                Else

                    MakroSpaltePositiv.Bezeichnung = frmSpalteBearbeiten.NeueMakroSpalte.Bezeichnung
                    MakroSpaltePositiv.Typ = frmSpalteBearbeiten.NeueMakroSpalte.Typ

                    UtilControls.SetPropertyBindingSource(bsSpalten, "Überschrift", MakroSpaltePositiv.Bezeichnung)

                End If

                bsSpalten.EndEdit()

            End If

        End If

    End Sub


    ''' <summary>
    ''' The new record is created in the database by Anlegen. A full LoadAll then puts it into the
    ''' combo and header table before SelectMakroKopf moves to it.
    ''' </summary>
    Private Sub btnPlus_Click(sender As System.Object, e As System.EventArgs) Handles btnPlus.Click

        Dim frmNeueAnlage As New KDVorgabeAnlagenNeueAnlage
        If frmNeueAnlage.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If frmNeueAnlage.NeuerMakroKopf IsNot Nothing Then
                Dim NeuerMakroKopf As KDMakroKopf = frmNeueAnlage.NeuerMakroKopf
                NeuerMakroKopf.Anlegen()
                LoadAll()
                SelectMakroKopf(NeuerMakroKopf.MakroID)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Refuses to delete while GetAnzahlVerwendet reports uses. With 3 uses the message names 3 and
    ''' nothing is deleted. Otherwise, after confirmation, it deletes the record, drops its cached
    ''' tables and drops its pending column operations.
    ''' </summary>
    Private Sub btnMinus_Click(sender As System.Object, e As System.EventArgs) Handles btnMinus.Click

        Dim MakroID As Integer = UtilInt.NZ(cmbAuswahl.SelectedValue)

        Dim Verwendet As Integer = KDMakroKopfProvider.GetAnzahlVerwendet(MakroID)

        If Verwendet > 0 Then

            MsgBox("Die Anlage wird " & Verwendet & " mal verwendet und kann somit nicht gelöscht werden.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")

        Else

            If EvrovanMsgBox.Show("Das löschen der Anlage könnte zu Datenverlust führen! " & vbNewLine & "Anlage wirklich löschen?", _
                               EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "KDVorgabeAnlage", "AnlageLöschen", "Achtung") = EvrovanMsgBoxResult.EvrovanYes Then

                ProgLog.Anlegen(ProgLog.EvrovanModul.Kundendienst, "Anlage gelöscht. Bescheichnung: " & UtilString.NZ(txtAnlagenbezeichnung.Text), ProgLog.Wichtigkeit.kritisch)

                Dim KDMakroKopf As New KDMakroKopf(MakroID)

                ' Löschen in der Datenbank
                KDMakroKopf.Löschen()

                'Anlage aus KDMakrosSqlReColl (Collection von MakroSqlRe) löschen
                If KDMakrosSqlReColl IsNot Nothing Then KDMakrosSqlReColl.Remove(MakroID)

                'Anlage aus KDMakrosSpaltenColl (Liste von KDMakroSpalte) löschen
                If KDMakrosSpaltenColl IsNot Nothing Then

                    ' Matching operations are collected first and removed in a second loop, so the
                    ' loop never changes the collection it is enumerating.
                    Dim KDMakrosSpaltenCollAllerAnlagenenSpalten As New KDMakroSpalteCollection

                    ' Alle zu löschenden Spalten  der Anlage sammeln
                    For Each KDMakroSpalte As KDMakroSpalte In KDMakrosSpaltenColl
                        If KDMakroSpalte IsNot Nothing AndAlso KDMakroSpalte.MakroID = MakroID Then
                            KDMakrosSpaltenCollAllerAnlagenenSpalten.Add(KDMakroSpalte)
                        End If
                    Next

                    ' Und aus der KDMakrosSpaltenColl entfernen
                    For Each KDMakroSpalte As KDMakroSpalte In KDMakrosSpaltenCollAllerAnlagenenSpalten
                        KDMakrosSpaltenColl.Remove(KDMakroSpalte)
                    Next

                End If

                ' After reloading, SelectMakroKopf is called with whatever the refreshed combo now
                ' shows, so grids, bound fields and picture match that entry.
                LoadAll()
                SelectMakroKopf(UtilInt.NZ(cmbAuswahl.SelectedValue))

            End If

        End If

    End Sub


    ''' <summary>
    ''' Shades only the SpaltenNr cells of data rows; the header row has index -1.
    ''' </summary>
    Private Sub grdSpalten_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdSpalten.CellPainting
        If Not e.RowIndex < 0 Then
            If e.ColumnIndex = grdSpalten.Columns("SpaltenNr").Index Then
                e.CellStyle.BackColor = Color.LightGray
            End If
        End If
    End Sub


    ''' <summary>
    ''' Setting e.Cancel keeps the user in the cell until the value is valid. ZeilenNr must be
    ''' non-empty and unique among the other rows, Bezeichnung may have at most 30 characters and
    ''' Feld1 at most 50; for example, a 31-character Bezeichnung is rejected.
    ''' </summary>
    Private Sub grdZeilen_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdZeilen.CellValidating
        ' Den neuen Wert aus dem Formular holen
        Dim newText As String

        ' Noch kein Wert vorhanden
        If Not e.ColumnIndex >= 0 OrElse Not e.RowIndex >= 0 OrElse grdZeilen.Columns.Count <= 0 Then
            Exit Sub
        End If

        ' Uniqueness is checked against every other row; the row being edited is excluded by its
        ' index.
        If e.ColumnIndex = grdZeilen.Columns("ZeilenNr").Index Then

            ' ZeilenNr kommt als Zahl!

            If IsStringLeer(e.FormattedValue) Then
                e.Cancel = True
            End If

            ' Wenn bereits vorhanden, dann Cancel auf True
            If CheckInColumnExists(grdZeilen, "ZeilenNr", UtilInt.NZ(e.FormattedValue), e.RowIndex) Then
                e.Cancel = True
            End If

        ElseIf e.ColumnIndex = grdZeilen.Columns("Bezeichnung").Index Then

            newText = UtilString.NZ(e.FormattedValue)

            If newText.Length > 30 Then

                MsgBox("Bezeichnung '" & e.FormattedValue & "' ist zu lang!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Anlagenbeschreibung")
                e.Cancel = True

            End If

        ElseIf e.ColumnIndex = grdZeilen.Columns("Feld1").Index Then

            newText = UtilString.NZ(e.FormattedValue)

            If newText.Length > 50 Then

                MsgBox("Feld1 '" & e.FormattedValue & "' ist zu lang!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Anlagenbeschreibung")
                e.Cancel = True

            End If

        End If
    End Sub


    ''' <summary>
    ''' SpaltenNr must be non-empty and unique. Überschrift must also be non-empty and unique,
    ''' because btnAnlageVorschau_Click uses each heading as a DataTable column name, and that table
    ''' rejects both empty and duplicate names.
    ''' </summary>
    Private Sub grdSpalten_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdSpalten.CellValidating
        ' Noch kein Wert vorhanden
        If Not e.ColumnIndex >= 0 OrElse Not e.RowIndex >= 0 OrElse grdSpalten.Columns.Count <= 0 Then
            Exit Sub
        End If

        If e.ColumnIndex = grdSpalten.Columns("SpaltenNr").Index Then

            ' SpaltenNr kommt als Zahl!

            If IsStringLeer(e.FormattedValue) Then
                e.Cancel = True
            End If

            ' Wenn bereits vorhanden, dann Cancel auf True
            If CheckInColumnExists(grdSpalten, "SpaltenNr", UtilInt.NZ(e.FormattedValue), e.RowIndex) Then
                e.Cancel = True
            End If

        ElseIf e.ColumnIndex = grdSpalten.Columns("Überschrift").Index Then
            Debug.Print("grdSpalten_CellValidating:Überschrift")

            If IsStringLeer(e.FormattedValue) Then
                e.Cancel = True
            End If

            ' Wenn bereits vorhanden, dann Cancel auf True
            If CheckInColumnExists(grdSpalten, "Überschrift", UtilString.NZ(e.FormattedValue), e.RowIndex) Then
                e.Cancel = True
            End If

        End If

    End Sub

    Private Sub grdSpalten_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSpalten.CellValueChanged

        If Not e.ColumnIndex >= 0 OrElse Not e.RowIndex >= 0 OrElse grdSpalten.Columns.Count <= 0 Then
            Exit Sub
        End If

        If e.ColumnIndex = grdSpalten.Columns("Überschrift").Index Then
            Debug.Print("grdSpalten_CellValueChanged:Überschrift")


        End If

    End Sub

    ''' <summary>
    ''' The delete button depends on which row is current, so it is rechecked on every row change.
    ''' </summary>
    Private Sub bsSpalten_CurrentChanged(ByVal sender As Object, ByVal e As EventArgs) Handles bsSpalten.CurrentChanged

        CheckLastFeldAndEnableColumnDeleteButton()

    End Sub

    ''' <summary>
    ''' Enabled only when the selected row is the last grid row. With four rows, selecting index 3
    ''' enables the button and selecting index 2 disables it.
    ''' </summary>
    Private Sub CheckLastFeldAndEnableColumnDeleteButton()

        If grdSpalten.RowCount > 0 AndAlso grdSpalten.SelectedRows.Count > 0 AndAlso
            grdSpalten.SelectedRows(0).Index = grdSpalten.Rows(grdSpalten.RowCount - 1).Index Then

            btnSpalteLöschen.Enabled = True

        Else

            btnSpalteLöschen.Enabled = False

        End If


    End Sub


    ''' <summary>
    ''' Returns True as soon as any row other than RowIndex has the same value in the named cell.
    ''' The cell text is compared loosely with nWert, so a ZeilenNr 5 passed as an Integer matches a
    ''' cell showing "5".
    ''' </summary>
    Private Function CheckInColumnExists(ByVal nGrid As DataGridView,
                                       ByVal nColumnBez As String,
                                       ByVal nWert As Object,
                                       ByVal RowIndex As Integer) As Boolean

        For Each lRow As DataGridViewRow In nGrid.Rows
            If lRow IsNot Nothing AndAlso lRow.Index <> RowIndex Then
                If UtilString.NZ(lRow.Cells.Item(nColumnBez).Value) = nWert Then
                    Return True
                End If
            End If

        Next

        Return False

    End Function


    ''' <summary>
    ''' Commits pending edits first, so the snapshot passed to the column dialog contains the
    ''' headings as currently shown, unsaved ones included.
    ''' </summary>
    Private Function GetCurrentColumns() As KDMakroSpalteKeyedByColumnNameCollection

        bsSpalten.EndEdit()
        grdSpalten.EndEdit()

        Dim ColliKDMakroSpalte As New KDMakroSpalteKeyedByColumnNameCollection

        ' Collection zuerst füllen und ablegen, damit die aktuellen Benennungen der neuen Spalte vorhanden sind
        For Each dataRow As DataGridViewRow In grdSpalten.Rows

            If dataRow IsNot Nothing Then


                Dim KDMakroSpalte As New KDMakroSpalte
                KDMakroSpalte.MakroID = UtilInt.NZ(dataRow.Cells("MakroID").Value)
                KDMakroSpalte.SpaltenNr = UtilInt.NZ(dataRow.Cells("SpaltenNr").Value)
                KDMakroSpalte.Bezeichnung = UtilString.NZ(dataRow.Cells("Überschrift").Value)
                KDMakroSpalte.Breite = UtilInt.NZ(dataRow.Cells("Breite").Value)

                ColliKDMakroSpalte.Add(KDMakroSpalte)

            End If

        Next

        Return ColliKDMakroSpalte

    End Function


    ''' <summary>
    ''' Builds a preview table with ZeilenNr, Bezeichnung and one column per heading, and fills each
    ''' row with ZeilenNr, Bezeichnung and Feld1. With two headings the table has four columns and
    ''' the last one stays empty. With no headings Feld1 is left out. An empty heading cancels the
    ''' preview.
    ''' </summary>
    Private Sub btnAnlageVorschau_Click(sender As Object, e As EventArgs) Handles btnAnlageVorschau.Click

        Dim dtMakroVorschau As New DataTable

        dtMakroVorschau.Columns.Add("ZeilenNr")
        dtMakroVorschau.Columns.Add("Bezeichnung")

        Dim s As String

        For Each dataRow As DataGridViewRow In grdSpalten.Rows
            s = UtilString.NZ(dataRow.Cells("Überschrift").Value)

            If Not IsStringLeer(s) Then

                dtMakroVorschau.Columns.Add(s)

            Else

                MsgBox("Für Spalte " & UtilString.NZ(dataRow.Cells("SpaltenNr").Value) & " wurde keine Überschrift eingetragen. " & vbNewLine &
                    "Vorschau erstellen wurde abgebrochen.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Anlagenbeschreibung Vorschau")

                Exit Sub

            End If

        Next

        For Each dataRow As DataGridViewRow In grdZeilen.Rows

            Dim ZeilenNr As String = UtilString.NZ(dataRow.Cells("ZeilenNr").Value)
            Dim Bezeichnung As String = UtilString.NZ(dataRow.Cells("Bezeichnung").Value)
            Dim Feld1 As String = UtilString.NZ(dataRow.Cells("Feld1").Value)

            ' Rows.Add accepts fewer values than there are columns and leaves the rest empty,
            ' which is why only up to three values are passed.
            If dtMakroVorschau.Columns.Count = 1 Then
                dtMakroVorschau.Rows.Add({ZeilenNr})
            ElseIf dtMakroVorschau.Columns.Count = 2 Then
                dtMakroVorschau.Rows.Add({ZeilenNr, Bezeichnung})
            ElseIf dtMakroVorschau.Columns.Count > 2 Then
                dtMakroVorschau.Rows.Add({ZeilenNr, Bezeichnung, Feld1})
            Else
                ' Kann nicht sein! 
                Exit For
            End If

        Next

        'Tabelle anzeigen
        Dim formAnlageVorschau As New FormData(dtMakroVorschau, False, "Vorschau Anlage '" & UtilString.NZ(txtAnlagenbezeichnung.Text & "'"))
        ' Columns are sized to their content and the dialog opens with a fixed size of 750 by 500
        ' pixels.
        formAnlageVorschau.DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        formAnlageVorschau.Width = 750
        formAnlageVorschau.Height = 500

        formAnlageVorschau.ShowDialog()

    End Sub

    ''' <summary>
    ''' When either setting is true, structure editing is locked. cmbAuswahl and btnAnlageVorschau
    ''' are registered as exceptions before ControlsEnabled is set to False, both navigators are
    ''' disabled and the status label explains why.
    ''' </summary>
    Private Sub AnlageBearbeitungStatus()

        If VorgabeBool.GetVorgabewert("EvrovanReplikationAktiv", False) OrElse VorgabeBool.GetVorgabewert("AnlagenBearbeitungDeaktiv", False) Then

            ' Die Bearbeitung von Daten sowohl als auch von Anlagen-Struktur darf nicht durch Benutzer geändert werden. Denn sonst könnte die Struktur der Access-Tabellen nicht mehr richtig zu den
            ' PCS SQL-Tabellen passen womit ein Replikationsvorgang fehlschlägt und somit die Datenbestände im SQL und Access auseinandergehen könnten! 
            ' Der Benutzer kann jedoch alle Daten über die Access-Oberfläche neu anlegen, bearbeiten und löschen. Nur über den Cmd "Anlagenstruktur" kann er weder die Struktur der Anlagen verändern noch die
            ' existierende Anlagenstruktur als Vorlage verwenden und die Anlagenstruktur stattdessen mit neuen Feldern erweitern.

            ' Controls deaktivieren
            EvrovanFormControlsEnabledSetzen = True
            EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cmbAuswahl)
            EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnAnlageVorschau)
            EvrovanFormContorlsEnabledOption.ControlsEnabled = False

            ' Die Boxen die mit der Anlagenstruktur-Bearbeitung zu tun haben als disabled darstellen, aber das optische Bild soll nicht geändert werden
            bNavSpalten.Enabled = False
            bNavZeilen.Enabled = False

            lblStatusInfo.Visible = True

            lblStatusInfo.Text = "Die Bearbeitung der Anlagenstruktur wurde deaktiviert. Wenn Sie eine Änderung der Anlagenstruktur vornehmen möchten, kontaktieren Sie den Quatero Benutzerservice."

            lblStatusInfo.Enabled = True

            If VorgabeBool.GetVorgabewert("EvrovanReplikationAktiv", False) Then
                ' When replication is active, the label text is prefixed with a notice saying so.
                lblStatusInfo.Text = "Datenbank Replikation ist aktiv. " & lblStatusInfo.Text
            End If

        End If

    End Sub

End Class
