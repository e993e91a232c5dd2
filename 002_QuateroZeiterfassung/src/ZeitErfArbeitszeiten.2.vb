' Manages the working-time model screen and converts older flat working-time records into the
' newer week-model tables. On load the form fills the model grid and the employee grids, then
' shows the first model in an embedded week-model subform that later grid clicks reuse. The shared
' import routine turns each not-yet-converted model into seven categories times seven weekdays of
' ZeitErf_WochenModell rows, each linked to a fresh ZeitErf_ZeitenWerte row. It then stamps the
' model with its StandardWochenModellID, and a final pass reports models that still lack that ID
' or have fewer than 49 week rows. Daily deviations per employee are loaded separately into their
' own grid.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben

Partial Public Class ZeitErfArbeitszeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private Sub ZeitErfArbeitszeiten_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Runs before the grids are filled so the flex-model toolbar items are already hidden or
        ' shown when the form appears.
        NachFlexModellPruefen()
        LoadModelle()
        LoadMitarbeiter()
        ' The subform is created only when at least one model exists; otherwise objZFWochenmodell
        ' stays Nothing until a left click in the model grid creates it.
        If GridArbZeitModell.Rows.Count > 0 Then
            objZFWochenmodell = New ZeitErfWochenModellForm(Me)
            ' The first row is selected explicitly so that SelectedRows(0) below refers to a real
            ' row.
            GridArbZeitModell.Rows(0).Selected = True
            SubFormWochenModell.SubForm = objZFWochenmodell
            objZFWochenmodell.ModellID = GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value
            PruefenObFlexModell()
            objZFWochenmodell.LoadModellInFelder(GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value, GridArbZeitModell.SelectedRows(0).Cells("Bezeichnung").Value)
            GridArbZeitModell.EvrovanDGVColsNotInvisible = {"ModellID", "WochenID"}
            dgvIntervall.EvrovanDGVColsNotInvisible = {"WochenModellIntervallID", "ObjID", "ObjTyp", "WochenModellID"}
            ' Fields start locked, so a freshly opened form shows the model read-only until
            ' editing is started elsewhere.
            objZFWochenmodell.FelderSperren()
        End If
        PruefeLoeschenKnopf()
    End Sub

    Private Sub NachFlexModellPruefen()
        ' Accepts both 1 and -1 as true. If even one model is flagged as flexible, the toolbar
        ' button and its separator are hidden.
        Dim FlexModell As Boolean = SqlConnector.DCount("FlexModell", "ZF_Modelle_SollMonatsArbeitszeiten", "FlexModell = 1 Or FlexModell = -1") > 0
        tsbtnFlexModell.Visible = Not FlexModell
        tssFlexModell.Visible = Not FlexModell
    End Sub

    Private Sub LoadAlteModelle()
        If VorgabeBool.GetVorgabewert("chkAlteAZMImportieren", True) Then

        End If
    End Sub

    ''' <summary>
    ''' Builds a readable protocol text instead of throwing, so the caller can show what happened
    ''' per model.
    ''' </summary>
    Public Shared Function ImportAZModelle() As String
        Dim returnString As String = "Starte import der alten AZ-Modelle"
        Dim SqlCom As New SqlCommand

        Try

            SqlCom.Connection = SqlConnector.GetSqlCon


            SqlCom.CommandText = "SELECT ModellID, StandardWochenModellID FROM ZF_Modelle_SollMonatsArbeitszeiten"

            Dim SqlModelle As SqlConnectResult = SqlConnector.GetDataEdit(SqlCom)
            Dim dtModelle As DataTable = SqlModelle.DataTable

            SqlCom.CommandText = "SELECT * FROM ZeitErf_WochenModell"
            Dim SqlWochenModell As SqlConnectResult = SqlConnector.GetDataEdit(SqlCom)
            Dim dtWochenModell As DataTable = SqlWochenModell.DataTable

            SqlCom.CommandText = "SELECT * FROM ZeitErf_Arbeitszeiten"
            Dim SqlArbeitsZ As SqlConnectResult = SqlConnector.GetDataEdit(SqlCom)
            Dim dtArbeitsZ As DataTable = SqlArbeitsZ.DataTable

            ' The import runs only if either old working times or models exist at all; with both
            ' tables empty the protocol contains just the start text, the check report and the
            ' closing line.
            If dtArbeitsZ.Rows.Count > 0 Or dtModelle.Rows.Count > 0 Then
                SqlCom.CommandText = "Select ModellID, StandardWochenModellID From ZF_Modelle_SollMonatsArbeitszeiten WHERE StandardWochenModellID is Null"
                Dim SqlIDs As SqlConnectResult = SqlConnector.GetDataEdit(SqlCom)
                Dim dtIDs As DataTable = SqlIDs.DataTable

                ' The query already limits rows to a null StandardWochenModellID, so both branches
                ' below end up importing every returned model.
                If dtIDs.Rows.Count > 0 Then
                    For Each mRow As DataRow In dtIDs.Rows
                        Dim AZID As Integer = mRow("ModellID")
                        If dtWochenModell.Rows.Count > 0 Then
                            If IsDBNull(mRow("StandardWochenModellID")) Then
                                returnString &= vbNewLine & AltesZeitmodelImportieren(AZID)
                            End If
                        Else
                            returnString &= vbNewLine & AltesZeitmodelImportieren(AZID)

                        End If
                    Next
                Else
                    ' This assignment replaces the start message rather than appending to it.
                    returnString = "Keine Modelle zu konvertieren!"
                End If
            End If

            ' Runs even when nothing was imported, so models that failed earlier are still listed.
            returnString &= ImportALtAZModellChecken()

            returnString &= vbNewLine & vbNewLine & "Importierung abgeschlossen."
        Catch ex As Exception
            ' On an error the message is shown directly, and the protocol built so far is still
            ' returned.
            MsgBox(ex.Message)
        Finally

        End Try

        Return returnString

    End Function

    Private Shared Function ImportALtAZModellChecken() As String
        Dim Returnstring As String = ""

        Dim Tab As DataTable = SqlConnector.GetData("SELECT Bezeichnung, StandardWochenModellID FROM ZF_Modelle_SollMonatsArbeitszeiten")

        For Each rrow As DataRow In Tab.Rows
            ' A missing week-model ID becomes -1, which sends the row to the "not imported"
            ' message.
            Dim WochenModellid As Integer = UtilInt.NZ(rrow("StandardWochenModellID"), -1)

            If WochenModellid > -1 Then

                ' 49 is the number of rows one complete import writes: categories 0–6 times
                ' weekdays 0–6. A model with fewer rows under its WochenID is reported as
                ' incomplete.
                If SqlConnector.DCount("WochenModellID", "ZeitErf_WochenModell", "WochenID = " & WochenModellid) < 49 Then
                    Returnstring &= vbNewLine & "Das AZ-Modell " & UtilString.NZ(rrow("Bezeichnung"), "Undef.") & " konnte nicht importiert werden oder ist nicht vollständig vorhanden." & vbNewLine
                End If
            Else
                Returnstring &= vbNewLine & "Das AZ-Modell " & UtilString.NZ(rrow("Bezeichnung"), "Undef.") & " ist nicht importiert worden." & vbNewLine
            End If

        Next

        Return Returnstring
    End Function

    ''' <summary>
    ''' Maps a zero-based weekday index to the column-name prefix used in the old table, e.g. 4
    ''' gives "Fr_", so 4 combined with "Beginn" yields "Fr_Beginn". Any other value yields an empty
    ''' prefix.
    ''' </summary>
    Private Shared Function GetWochentagByNum(int As Integer) As String

        Select Case int
            Case 0
                Return "Mo_"
            Case 1
                Return "Di_"
            Case 2
                Return "Mi_"
            Case 3
                Return "Do_"
            Case 4
                Return "Fr_"
            Case 5
                Return "Sa_"
            Case 6
                Return "So_"
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' With the default flag, 1–4 give a leading prefix such as "Ü2_" and every other value gives
    ''' an empty string, which addresses the normal columns. With the flag False, 1–4 give a suffix
    ''' such as "_Ü2" and every other value gives "_Normal", so 0, 5 and 6 all map to "_Normal".
    ''' </summary>
    Private Shared Function GetUeByNum(int As Integer, Optional blnUnterstrichHintenbzwNichtNormal As Boolean = True) As String

        If blnUnterstrichHintenbzwNichtNormal Then

            Select Case int
                Case 1
                    Return "Ü1_"
                Case 2
                    Return "Ü2_"
                Case 3
                    Return "Ü3_"
                Case 4
                    Return "Ü4_"
                Case Else
                    Return ""
            End Select
        Else
            Select Case int
                Case 1
                    Return "_Ü1"
                Case 2
                    Return "_Ü2"
                Case 3
                    Return "_Ü3"
                Case 4
                    Return "_Ü4"
                Case Else
                    Return "_Normal"
            End Select
        End If

    End Function

    ''' <summary>
    ''' Takes a value already wrapped in single quotes. Two bare quotes mean the source was empty
    ''' and become SQL NULL. Otherwise every quote is stripped and the time is prefixed with a fixed
    ''' date, e.g. "'08:00'" becomes a quoted date-plus-08:00 literal.
    ''' </summary>
    Private Shared Function AltesZeitmodelImportHilfNull(str As String) As String
        If str = "''" Then
            Return "NULL"
        Else
            Dim strna As String = str.Replace("'", "")
            Return "'30.12.1899" & " " & strna & "'"
        End If

    End Function

    ''' <summary>
    ''' The parameter is untyped and receives the model ID, which is used both as FID_Modell in the
    ''' old table and as the new WochenID.
    ''' </summary>
    Private Shared Function AltesZeitmodelImportieren(ByVal ModellArbeitszeiten) As String
        Dim Returnstring As String = ""

        Try
            Dim SqlCom As New SqlCommand
            SqlCom.Connection = SqlConnector.GetSqlCon
            SqlCom.CommandText = "SELECT * FROM ZeitErf_Arbeitszeiten WHERE FID_Modell = @WochenID"

            SqlCom.Parameters.AddWithValue("@WochenID", ModellArbeitszeiten)

            Dim Tab As DataTable = SqlConnector.GetData(SqlCom)

            For Each Rrow As DataRow In Tab.Rows

                ' A row is imported only once some column other than ID and FID_Modell has text
                ' different from "NULL"; otherwise it is skipped without any output.
                Dim blnDieseAZMNichtLeer As Boolean = False

                For Each Col As DataColumn In Tab.Columns
                    Dim strVal As String = Rrow(Col).ToString
                    If Not strVal.Equals("NULL") And Not Col.ColumnName.Equals("ID") And Not Col.ColumnName.Equals("FID_Modell") Then
                        blnDieseAZMNichtLeer = True
                        Exit For
                    End If
                Next

                If blnDieseAZMNichtLeer Then
                    Dim ModellID As Integer = ModellArbeitszeiten

                    Dim ModellBezeichnung As String = UtilString.NZ(SqlConnector.GetOneValue("SELECT Bezeichnung FROM ZF_Modelle_SollMonatsArbeitszeiten WHERE ModellID = " & ModellID), "Unknown")
                    ' Assigned rather than appended, so each imported row starts the protocol text
                    ' again.
                    Returnstring = vbNewLine & "Importiere AZ-Modell: " & ModellBezeichnung & " ..."

                    ' uee 0 is the normal category, 1–4 are the overtime categories Ü1–Ü4, and 5–6
                    ' produce placeholder categories with empty times, giving seven KategorieIDs
                    ' (uee+1).
                    For uee As Integer = 0 To 6

                        Dim idKst As String = UtilString.NZ(Rrow("KST" & GetUeByNum(uee, False)), "NULL")
                        Dim idLohnart As String = UtilString.NZ(Rrow("LA" & GetUeByNum(uee, False)), "NULL")
                        Dim Multi As String

                        ' For categories 0–4 a ZeitenWerte row carries cost centre and wage type
                        ' from the old columns. Categories 5 and 6 get an empty row with
                        ' multiplier 1.
                        If uee < 5 Then
                            If GetUeByNum(uee) = "" Then
                                If idKst.Equals("NULL") Then
                                    SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES (" & idKst & "," & idLohnart & ",1)")
                                Else
                                    ' A cost centre that is not NULL is quoted with embedded
                                    ' apostrophes doubled. The wage type is inserted unquoted.
                                    SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES ('" & idKst.Replace("'", "''") & "'," & idLohnart & ",1)")
                                End If

                            Else
                                ' The multiplier comes from columns such as "Ü1_Multi", with
                                ' decimal commas turned into dots for SQL. Empty values or values
                                ' below 1 fall back to 1; e.g. "0,5" becomes 0.5 and then 1.
                                Multi = UtilString.NZ(Rrow(GetUeByNum(uee) & "Multi").ToString.Replace(",", "."), "NULL")
                                If Multi = "" Or UtilDouble.NZ(Multi, 0) < 1.0 Then
                                    Multi = "1"
                                End If
                                If idKst.Equals("NULL") Then
                                    SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES (" & idKst & "," & idLohnart & "," & Multi & ")")
                                Else
                                    SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES ('" & idKst.Replace("'", "''") & "'," & idLohnart & "," & Multi & ")")
                                End If

                            End If
                        Else
                            SqlConnector.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst,Lohnart,Multi) VALUES (NULL,NULL,1)")
                        End If

                        ' Reads back the highest ZeitenWerteID, relying on the insert just made
                        ' being the newest row. All seven weekday rows of this category share that
                        ' ID.
                        Dim ZeitenWerteID As Integer = SqlConnector.DLookUp("ZeitenWerteID", "ZeitErf_ZeitenWerte", "ZeitenWerteID = (SELECT MAX(ZeitenWerteID) FROM ZeitErf_ZeitenWerte)")

                        For Weekd As Integer = 0 To 6

                            Dim idWochenModell, idWochenTag, idLohn, Beginn, Ende As String

                            idWochenModell = CType(ModellID, String)
                            ' Weekdays are stored 1–7 and categories 1–7, shifted up from the
                            ' zero-based loop counters.
                            idWochenTag = CType(Weekd + 1, String)
                            idLohn = CType(uee + 1, String)
                            ' Column names combine both prefixes, e.g. uee 2 and Weekd 4 read
                            ' "Ü2_Fr_Beginn", and uee 0 reads "Fr_Beginn".
                            Beginn = UtilString.NZ(AltesZeitmodelImportHilfNull("'" & Rrow(GetUeByNum(uee) & GetWochentagByNum(Weekd) & "Beginn") & "'"), "NULL")
                            Ende = UtilString.NZ(AltesZeitmodelImportHilfNull("'" & Rrow(GetUeByNum(uee) & GetWochentagByNum(Weekd) & "Ende") & "'"), "NULL")

                            ' Placeholder categories 5 and 6 always get NULL times, whatever their
                            ' columns hold.
                            If Not uee < 5 Then
                                SqlConnector.RunSql("INSERT INTO ZeitErf_WochenModell (WochenID,Wochentag,KategorieID,Beginn,Ende,ZeitenWerteID) VALUES (" & idWochenModell & "," & idWochenTag & "," & idLohn & "," & "NULL" & "," & "NULL" & "," & ZeitenWerteID & ")")
                            Else
                                If uee > 0 Then
                                    SqlConnector.RunSql("INSERT INTO ZeitErf_WochenModell (WochenID,Wochentag,KategorieID,Beginn,Ende,ZeitenWerteID) VALUES (" & idWochenModell & "," & idWochenTag & "," & idLohn & "," & Beginn & "," & Ende & "," & ZeitenWerteID & ")")
                                Else
                                    ' Only the normal category carries a pause and is stored as
                                    ' activated. Overtime rows leave both columns to the table
                                    ' defaults.
                                    Dim Pause As String = UtilString.NZ(Rrow(GetUeByNum(uee) & GetWochentagByNum(Weekd) & "Pause").ToString.Replace(",", "."), "NULL")
                                    SqlConnector.RunSql("INSERT INTO ZeitErf_WochenModell (WochenID,Wochentag,KategorieID,Beginn,Ende,Pause,ZeitenWerteID,Aktiviert) VALUES (" & idWochenModell & "," & idWochenTag & "," & idLohn & "," & Beginn & "," & Ende & "," & Pause & "," & ZeitenWerteID & ",1)")
                                End If
                            End If

                        Next
                    Next

                    Returnstring &= vbNewLine & "Import von AZ-Modell " & ModellBezeichnung & " erfolgreich abgeschlossen"
                    ' Setting StandardWochenModellID to the model's own ID marks it as converted.
                    ' This removes it from the next import run and makes it appear in LoadModelle.
                    SqlConnector.RunSql("UPDATE ZF_Modelle_SollMonatsArbeitszeiten SET StandardWochenModellID = '" & ModellArbeitszeiten & "' WHERE ModellID = " & ModellArbeitszeiten)
                End If

            Next
        Catch ex As Exception
            ' The stack trace goes into the protocol; models processed before the error keep their
            ' inserted rows.
            Returnstring &= vbNewLine & "Fehler beim Import:" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace
        End Try

        Return Returnstring
    End Function

    ''' <summary>
    ''' ObjTyp 1 with ObjId selects the deviations stored for one employee number.
    ''' </summary>
    Public Sub LoadTagesIntervalle(ByVal MA As Integer, Optional MitLoeschen As Boolean = False)

        ' Style 104 formats the date as dd.mm.yyyy. Style 108 gives hh:mm:ss, which Varchar(5)
        ' cuts down to hh:mm.
        Dim sql As String = "SELECT TagesAbweichungID As ID, CONVERT(Varchar(10),Datum,104) As Datum, CONVERT(Varchar(5),Beginn,108) As Beginn, " & _
                                    "CONVERT(Varchar(5),Ende, 108) As Ende, Pause, ZeitenWerteID, KategorieID, TagesID, ObjID  " & _
                                    "FROM ZeitErf_TagesAbweichung " & _
                                    "WHERE ObjTyp = 1 AND ObjId = " & MA

        SqlReIntervall2 = SqlConnector.GetDataEdit(sql)


        ' Clearing the data source first forces the binding source to rebind even if the new table
        ' looks structurally the same.
        If MitLoeschen Then
            BSTagesInterv.DataSource = Nothing
        End If

        BSTagesInterv.DataSource = SqlReIntervall2.DataTable

        dgvTagesInterv.DataSource = BSTagesInterv

        ' Technical ID columns stay in the data source for editing and lookups but are hidden from
        ' the user.
        dgvTagesInterv.Columns("ID").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgvTagesInterv.Columns("ID").Visible = False
        dgvTagesInterv.Columns("Datum").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgvTagesInterv.Columns("Beginn").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgvTagesInterv.Columns("Ende").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgvTagesInterv.Columns("Pause").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgvTagesInterv.Columns("Pause").DefaultCellStyle.Format = "N2"
        dgvTagesInterv.Columns("ZeitenWerteID").Visible = False
        dgvTagesInterv.Columns("KategorieID").Visible = False
        dgvTagesInterv.Columns("TagesID").Visible = False
        dgvTagesInterv.Columns("ObjID").Visible = False

        ' With no deviations the edit subform is detached, the edit button hidden and any pending
        ' daily-interval edit cancelled.
        If dgvTagesInterv.RowCount < 1 Then
            SubFormTagesInt.SubForm = Nothing
            BtnTIBearb.Visible = False
            TiAbbrechen()
        End If

        PruefeLoeschenKnopf()

    End Sub

    Private Sub LoadMitarbeiter()

        ' Filters addresses of group 4 and appends the extra employee filter produced by
        ' ZeitErfKonfMonteure, which must start with its own AND or similar connector.
        Dim sql As String = "SELECT " & _
                            "Nummer,SuchName As Suchname " & _
                            "FROM Adressen " & _
                            "WHERE Gruppe = 4" & ZeitErfKonfMonteure.GetMitarbeiterWhere("Nummer", False)

        SqlReMA = SqlConnector.GetDataEdit(sql)

        ' Both employee grids share one binding source, so moving in one moves the current row in
        ' the other.
        BSMitarbeiter.DataSource = SqlReMA.DataTable
        dgvMitarbeiter.DataSource = BSMitarbeiter
        sdgvMAInter.DataSource = BSMitarbeiter

        sdgvMAInter.Columns("Nummer").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        sdgvMAInter.Columns("Suchname").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgvMitarbeiter.Columns("Nummer").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgvMitarbeiter.Columns("Suchname").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

    End Sub

    Private Sub LoadModelle()

        Dim SqlCom As New SqlCommand
        SqlCom.Connection = SqlConnector.GetSqlCon

        ' Only models with a StandardWochenModellID are listed, i.e. those converted by the
        ' import. The FlexModell column is loaded but hidden.
        SqlCom.CommandText = "SELECT ModellID,Bezeichnung, FlexModell FROM ZF_Modelle_SollMonatsArbeitszeiten WHERE StandardWochenModellID is not NULL Order by ModellID"

        SqlRe = SqlConnector.GetDataEdit(SqlCom)
        BSArbZModell.DataSource = SqlRe.DataTable
        GridArbZeitModell.DataSource = BSArbZModell

        GridArbZeitModell.Columns("Bezeichnung").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        GridArbZeitModell.Columns("FlexModell").Visible = False

        PruefeLoeschenKnopf()

    End Sub

    Private Sub GridArbZeitModell_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridArbZeitModell.MouseClick

        ' RowIndex is -1 when the click hits a header or the empty area below the rows.
        rowIndex = GridArbZeitModell.HitTest(e.X, e.Y).RowIndex

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If rowIndex < 0 Then Exit Sub
            ' Any pending edit in the subform is discarded before another model is loaded into it.
            Abbrechen(False)
            If objZFWochenmodell Is Nothing Then
                objZFWochenmodell = New ZeitErfWochenModellForm(Me)
                SubFormWochenModell.SubForm = objZFWochenmodell
            End If

            objZFWochenmodell.ModellID = GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value
            PruefenObFlexModell()
            objZFWochenmodell.LoadModellInFelder(GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value, GridArbZeitModell.SelectedRows(0).Cells("Bezeichnung").Value)

        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-clicking first moves the selection to the clicked row so the popup acts on
            ' that model.
            GridArbZeitModell.SelectRow(rowIndex)

            If GridArbZeitModell.SelectedRows.Count <= 0 Then
                Exit Sub
            End If

            ' Only the model ID is passed to the subform here; its fields are not reloaded before
            ' the popup opens.
            objZFWochenmodell.ModellID = GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value

            CreatePopUp()
        End If

    End Sub

    Private Sub CreatePopUp()
        Dim popup As New PopUp(Me)
        popup.AddItem("Arbeitszeitmodell Prüfen", AddressOf CheckAZModellPopupLocal)

        ' The consistency check item appears only if Shift is held while the menu is built.
        If My.Computer.Keyboard.ShiftKeyDown Then
            popup.AddItem("Arbeitszeitmodell auf Konsistenz prüfen", AddressOf KonsistenzPruefen)
        End If

        popup.Show()
    End Sub
    Private Sub CheckAZModellPopupLocal()
        objZFWochenmodell.CheckAZModellPopup()
    End Sub

    Private Sub KonsistenzPruefen()

        objZFWochenmodell.Exec_KonsistenzPrüfen()

    End Sub

    Private Sub LoadModellKategorien(ModellID As Integer)

        Dim SqlCom As New SqlCommand
        SqlCom.Connection = SqlConnector.GetSqlCon
        ' Loads only the categories actually referenced by the week rows of this model.
        SqlCom.CommandText = "SELECT * FROM ZeitErf_Kategorie WHERE KategorieID IN(SELECT KategorieID FROM ZeitErf_WochenModell WHERE WochenID = " & ModellID & ")"

        SqlReKat = SqlConnector.GetDataEdit(SqlCom)
        BSArbZKategorie.DataSource = SqlReKat.DataTable

    End Sub

    ''' <summary>
    ''' Hit-tests the model grid, not a category grid. On a left click it reloads the currently
    ''' selected model into the subform.
    ''' </summary>
    Private Sub GridKategorie_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        rowIndexKat = GridArbZeitModell.HitTest(e.X, e.Y).RowIndex

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            PruefenObFlexModell()
            objZFWochenmodell.LoadModellInFelder(GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value, GridArbZeitModell.SelectedRows(0).Cells("Bezeichnung").Value)
        End If

    End Sub

End Class
