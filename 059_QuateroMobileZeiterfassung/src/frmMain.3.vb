' Manages groups of fitters and which fitters and projects belong to them, and moves time-tracking
' data between the database and text files. Clicking a group row loads that group's fitters and
' linked projects. Dragging a fitter number from GridMonteurDD onto GridMonteur assigns it to the
' selected group through a stored procedure. runExport writes three semicolon-separated files into
' a folder per phone number or per group below EZPfad\Export, and can also write a single file for
' the Digi export. import reads scanned comma-separated lines of prefixed tokens into Import
' items, books them through ImpCollection and then hides the progress bar from a timer thread.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports System.IO
Imports Quatero.Zeiterfassung

Partial Public Class frmMain
    Inherits EvrovanForm

    ''' <summary>
    ''' Builds the text for Export-Lohnarten.txt as one "Bezeichnung;KostenStelle" line per cost
    ''' centre that also appears in MZeitKostenstellen. Rows come in descending KostenStelle order,
    ''' so cost centres 200 (Montage) and 100 (Fahrt) give "ENDE;ENDE", "PAUSE;PAUSE",
    ''' "Montage;200", "Fahrt;100", each followed by a line break.
    ''' </summary>
    Private Function CreateExportLohnarten() As String
        Dim sqlComm As New SqlCommand
        sqlComm.Connection = MZeitConnect.SqlConnector.GetSqlCon
        sqlComm.CommandType = CommandType.Text
        sqlComm.CommandText = "SELECT k.Bezeichnung,k.Kostenart,k.KostenStelle FROM Kostenstellen as k JOIN MZeitKostenstellen as m ON (k.KostenStelle = m.KostenStelle) ORDER BY k.KostenStelle DESC"
        Dim dataTable As New DataTable
        dataTable = MZeitConnect.SqlConnector.GetData(sqlComm)
        Dim Lohnarten As String = ""
        For i = 0 To dataTable.Rows.Count - 1
            ' Every line ends with vbNewLine, so the text always ends with a break; an empty
            ' result leaves only the two fixed lines.
            Lohnarten = Lohnarten & dataTable.Rows(i).Item("Bezeichnung").ToString & ";" & dataTable.Rows(i).Item("KostenStelle").ToString & vbNewLine
        Next
        ' Added after the loop so the fixed ENDE and PAUSE entries come before all cost centres,
        ' whatever their numbers.
        Lohnarten = "ENDE;ENDE" & vbNewLine & "PAUSE;PAUSE" & vbNewLine & Lohnarten
        Return Lohnarten
    End Function

    ''' <summary>
    ''' HitTest maps the click position to a row; clicks on the header or below the last row give
    ''' RowIndex -1 and do nothing.
    ''' </summary>
    Private Sub GridGruppe_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridGruppe.MouseClick
        Dim gvCellAtDropPoint As DataGridView.HitTestInfo
        gvCellAtDropPoint = GridGruppe.HitTest(e.X, e.Y)

        Dim rowIndex As Integer = gvCellAtDropPoint.RowIndex
        If rowIndex >= 0 Then
            Dim MonteurNr As Object = GridGruppe.Rows(rowIndex).Cells("Nr").Value
            ' Group 0 shows the unfiltered fitter list and hides the add and remove buttons, since
            ' a drop onto group 0 is refused. The project grid is not reloaded in this branch.
            If MonteurNr = 0 Then
                loadGridMonteur()
                DelMonteur.Visible = False
                AddMonteur.Visible = False
            Else
                loadGridMonteur(CInt(GridGruppe.Rows(rowIndex).Cells("Nr").Value))
                DelMonteur.Visible = True
                AddMonteur.Visible = True
                ' The group number is passed to a String parameter, so it reaches the query as
                ' text.
                loadProjekteToGrid(GridGruppe.Rows(rowIndex).Cells("Nr").Value)
            End If
            ' Closes the drag-source panel that AddMonteur opens, so switching groups starts with
            ' the panel hidden.
            SplitContainerMonteur.Panel2Collapsed = True
        End If
    End Sub
    ''' <summary>
    ''' MZeiterfVerProj keeps numbers whose first character picks the source: P for Projekte, R for
    ''' KleinteilKopf. SUBSTRING(Nummer,3,40) drops the first two characters before matching, and
    ''' the output puts a "P-" or "R-" prefix back on. The left join keeps projects that have no
    ''' matching customer address, with empty address fields.
    ''' </summary>
    Private Sub loadProjekteToGrid(ByVal Gruppe As String)
        Dim sqlComm As New SqlCommand
        sqlComm.Connection = MZeitConnect.SqlConnector.GetSqlCon
        sqlComm.CommandType = CommandType.Text
        sqlComm.CommandText = "SELECT 'P-'+ProjektNr as Nummer,a.Name1,a.Straße,a.PLZ,a.Ort FROM Projekte as p LEFT JOIN Adressen as a ON (p.AdrKunde = a.Nummer) WHERE ProjektNr IN (SELECT SUBSTRING(Nummer,3,40) FROM MZeiterfVerProj WHERE SUBSTRING(Nummer,1,1) = 'P' AND MonteurNr = @Gruppe) UNION ALL SELECT 'R-'+Nummer, Name1, Straße, PLZ, Ort FROM KleinteilKopf WHERE Nummer IN (SELECT SUBSTRING(Nummer,3,40) FROM MZeiterfVerProj WHERE SUBSTRING(Nummer,1,1) = 'R' AND MonteurNr = @Gruppe)"
        sqlComm.Parameters.AddWithValue("@Gruppe", Gruppe)
        Dim dataTable As New DataTable
        dataTable = MZeitConnect.SqlConnector.GetData(sqlComm)
        BS_Projekte.DataSource = dataTable
        GridProjekte.DataSource = BS_Projekte
    End Sub

    ''' <summary>
    ''' Loads every fitter through the stored procedure MZeiterfMonteur. SqlReMonteur is kept in a
    ''' field so other code can work on the same editable result. The grid columns are looked up by
    ''' name after binding, so the procedure must return columns named exactly as listed, or the
    ''' ReadOnly lines fail.
    ''' </summary>
    Private Sub loadGridMonteur()
        Dim sqlComm As New SqlCommand
        sqlComm.Connection = MZeitConnect.SqlConnector.GetSqlCon
        sqlComm.CommandType = CommandType.StoredProcedure
        sqlComm.CommandText = "MZeiterfMonteur"
        SqlReMonteur = MZeitConnect.SqlConnector.GetDataEdit(sqlComm)
        ' Clears the binding source first so the grid drops the old table before the new one is
        ' bound.
        BS_Monteur.DataSource = Nothing
        BS_Monteur.DataSource = SqlReMonteur.DataTable
        With GridMonteur
            .DataSource = BS_Monteur
            .Columns("Nummer").ReadOnly = True
            .Columns("Name1").ReadOnly = True
            .Columns("Name2").ReadOnly = True
            .Columns("SuchName").ReadOnly = True
            .Columns("Handy").ReadOnly = True
        End With
    End Sub
    ''' <summary>
    ''' Same grid layout as the parameterless overload, but filtered to fitters linked to group nr
    ''' in MZeitMonteur and to Adressen rows with Gruppe = 4. nr is written into the SQL text as a
    ''' number.
    ''' </summary>
    Private Sub loadGridMonteur(ByVal nr As Integer)
        Dim sqlComm As New SqlCommand
        sqlComm.Connection = MZeitConnect.SqlConnector.GetSqlCon
        sqlComm.CommandType = CommandType.Text
        sqlComm.CommandText = "SELECT Nummer,Name1, Name2,SuchName,Handy FROM Adressen,MZeitMonteur WHERE Gruppe = 4 AND Nummer = MonteurNr AND MZGruppe = " & nr
        SqlReMonteur = MZeitConnect.SqlConnector.GetDataEdit(sqlComm)
        BS_Monteur.DataSource = SqlReMonteur.DataTable
        With GridMonteur
            .DataSource = BS_Monteur
            .Columns("Nummer").ReadOnly = True
            .Columns("Name1").ReadOnly = True
            .Columns("Name2").ReadOnly = True
            .Columns("SuchName").ReadOnly = True
            .Columns("Handy").ReadOnly = True
        End With
    End Sub

    ''' <summary>
    ''' Opens the dialog modally and reloads the group grid after it closes, whether or not a group
    ''' was added.
    ''' </summary>
    Private Sub Gruppe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddNewGruppe.Click
        Dim frmAddGruppe As New frmAddGruppe
        frmAddGruppe.ShowDialog()
        GridGruppeLaden()
    End Sub
    ''' <summary>
    ''' Inserts a group row with Nr written into the SQL text and Name passed as a parameter, then
    ''' reloads all of MZeitGruppe into the group grid through SqlReGruppe.
    ''' </summary>
    Sub GruppeHinzufügen(ByVal Nr As Integer, ByVal Name As String)
        Dim sqlcomm As New SqlCommand
        sqlcomm.Connection = MZeitConnect.SqlConnector.GetSqlCon
        sqlcomm.CommandType = CommandType.Text
        sqlcomm.CommandText = "INSERT INTO MZeitGruppe (Nr,Name) VALUES (" & Nr & ",@Name)"
        sqlcomm.Parameters.AddWithValue("@Name", Name)
        Dim sqlReader As SqlDataReader = sqlcomm.ExecuteReader

        Dim sqlCommGruppe As New SqlCommand
        sqlCommGruppe.Connection = MZeitConnect.SqlConnector.GetSqlCon
        sqlCommGruppe.CommandType = CommandType.Text
        sqlCommGruppe.CommandText = "SELECT Nr,Name FROM MZeitGruppe"
        SqlReGruppe = MZeitConnect.SqlConnector.GetDataEdit(sqlCommGruppe)
        BS_Gruppe.DataSource = SqlReGruppe.DataTable
        GridGruppe.DataSource = BS_Gruppe

    End Sub


    ''' <summary>
    ''' Opens the second panel of the split container and fills GridMonteurDD, the grid that fitters
    ''' are dragged from.
    ''' </summary>
    Private Sub BindingNavigatorAddNewItem3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddMonteur.Click
        SplitContainerMonteur.Panel2Collapsed = False
        GridGridMonteurDDLaden()
    End Sub
    ''' <summary>
    ''' Only a single left click arms a drag. A double click clears the flag, so it never starts
    ''' one.
    ''' </summary>
    Private Sub GridMonteurDD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMonteurDD.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.Clicks = 1 Then
                m_mousedown = True
            Else
                m_mousedown = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The first mouse move after an armed press starts the drag with the fitter number under the
    ''' cursor as text. The flag is cleared whether or not a row was hit, so each press starts at
    ''' most one drag. DoDragDrop returns only when the drag ends.
    ''' </summary>
    Private Sub GridMonteurDD_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMonteurDD.MouseMove
        If m_mousedown = True Then
            Dim gvCellAtDropPoint As DataGridView.HitTestInfo
            gvCellAtDropPoint = GridMonteurDD.HitTest(e.X, e.Y)
            If gvCellAtDropPoint.RowIndex >= 0 Then
                Dim Path As String = GridMonteurDD.Rows(gvCellAtDropPoint.RowIndex).Cells("Nummer").Value
                GridMonteurDD.DoDragDrop(Path, DragDropEffects.Copy)
            End If
            m_mousedown = False
        End If
    End Sub
    Private Sub GridMonteur_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridMonteur.DragDrop
        Dim Nummer As Integer = CInt(GridGruppe.SelectedRows(0).Cells("Nr").Value)
        Dim Gruppe As Integer = UtilString.NZ(e.Data.GetData(DataFormats.Text), "")

        If Nummer > 0 Then
            Dim sqlcomm As New SqlCommand
            sqlcomm.Connection = MZeitConnect.SqlConnector.GetSqlCon
            sqlcomm.CommandType = CommandType.StoredProcedure
            sqlcomm.CommandText = "MZeitMonteurzuGruppe"
            sqlcomm.Parameters.AddWithValue("@MZGruppe", Nummer)
            sqlcomm.Parameters.AddWithValue("@MonteurNr", Gruppe)
            sqlcomm.ExecuteScalar()
            ' Reloads the group's fitters so the new assignment appears at once.
            loadGridMonteur(CInt(GridGruppe.SelectedRows(0).Cells("Nr").Value))
        Else
            EvrovanMsgBox.Show("Der Gruppe 0 kann kein Monteur hinzugefügt werden.", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any text payload. Whether it is a number is only found out when the drop handler
    ''' converts it to Integer.
    ''' </summary>
    Private Sub GridMonteur_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridMonteur.DragEnter
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
    End Sub
    ''' <summary>
    ''' Deletes only the assignment row for the selected fitter in the selected group; the fitter's
    ''' address record is not touched. The group's list is then reloaded.
    ''' </summary>
    Private Sub GridMonteurDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MonteurNr As Integer = CInt(GridMonteur.SelectedRows(0).Cells("Nummer").Value)
        Dim Gruppe As Integer = CInt(GridGruppe.SelectedRows(0).Cells("Nr").Value)

        Dim sqlcomm As New SqlCommand
        sqlcomm.Connection = MZeitConnect.SqlConnector.GetSqlCon
        sqlcomm.CommandType = CommandType.Text
        sqlcomm.CommandText = "DELETE FROM MZeitMonteur WHERE MonteurNr = @MonteurNr AND MZGruppe = @Gruppe"
        sqlcomm.Parameters.AddWithValue("@MonteurNr", MonteurNr)
        sqlcomm.Parameters.AddWithValue("@Gruppe", Gruppe)
        sqlcomm.ExecuteNonQuery()
        loadGridMonteur(Gruppe)
    End Sub

    Private Sub cmdSendenEmpfangen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSendenEmpfangen.Click
        runExport()
    End Sub
    ''' <summary>
    ''' Runs two independent exports: one when EZaktiv is set and one when Digiaktiv is set. Either,
    ''' both or none may run.
    ''' </summary>
    Private Sub runExport()
        If (EZaktiv = True) Then

            ' Called before strProjekte is read below, so the project export text is built first.
            CreateExportProjekt()
            Dim strLohnarten As String = CreateExportLohnarten()

            ' Files go to EZPfad\Export\<target>. The target is the digits of the selected
            ' fitter's mobile number when group 0 is selected, otherwise the group number. If the
            ' Export folder is missing, nothing is written, but EZExec still runs.
            If Directory.Exists(EZPfad) Then
                Dim exPath As String = EZPfad & "\Export\"
                If Directory.Exists(exPath) Then
                    Dim objExportMitarbeiter As StreamWriter
                    ' For group 0 only the selected fitter is exported, as one line
                    ' "SuchName;Nummer;1" with no trailing break. A row must be selected in both
                    ' grids.
                    If GridGruppe.SelectedRows(0).Cells("Nr").Value = 0 Then
                        Dim Path As String = exPath
                        Dim HandyNr As String = GridMonteur.SelectedRows(0).Cells("Handy").Value
                        HandyNr = _helperFunctions.MakeNumeric(HandyNr)
                        Path = Path & HandyNr

                        If Directory.Exists(Path) Then
                            ' Each of the three files is overwritten, not appended, using the
                            ' system's default encoding.
                            objExportMitarbeiter = New StreamWriter(Path & "\Export-Mitarbeiter.txt", False, System.Text.Encoding.Default)
                            objExportMitarbeiter.Write(GridMonteur.SelectedRows(0).Cells("SuchName").Value & ";" & GridMonteur.SelectedRows(0).Cells("Nummer").Value & ";" & "1")
                            objExportMitarbeiter.Close()
                            objExportMitarbeiter = Nothing

                            Dim nStrProjekte As String = strProjekte
                            objExportMitarbeiter = New StreamWriter(Path & "\Export-Projekte.txt", False, System.Text.Encoding.Default)
                            objExportMitarbeiter.Write(nStrProjekte)
                            objExportMitarbeiter.Close()
                            objExportMitarbeiter = Nothing

                            objExportMitarbeiter = New StreamWriter(Path & "\Export-Lohnarten.txt", False, System.Text.Encoding.Default)
                            objExportMitarbeiter.Write(strLohnarten)
                            objExportMitarbeiter.Close()
                            objExportMitarbeiter = Nothing
                        Else
                            ' When the phone folder is new, it is created and the whole method
                            ' runs again to write the files. The inner call also repeats
                            ' CreateExportProjekt, EZExec and the Digiaktiv branch before the
                            ' outer call runs its own EZExec.
                            Directory.CreateDirectory(Path)
                            MsgBox("Monteur erstellt")
                            runExport()
                        End If
                    ElseIf GridGruppe.SelectedRows(0).Cells("Nr").Value > 0 Then
                        Dim Gruppe As String = GridGruppe.SelectedRows(0).Cells("Nr").Value
                        Dim Path As String = exPath
                        Path = Path & Gruppe

                        If Directory.Exists(Path) Then
                            objExportMitarbeiter = New StreamWriter(Path & "\Export-Mitarbeiter.txt", False, System.Text.Encoding.Default)
                            ' Writes one line per row shown in GridMonteur, so the file lists
                            ' whatever the fitter grid currently holds for the group.
                            For i As Integer = 0 To GridMonteur.Rows.Count - 1
                                objExportMitarbeiter.Write(GridMonteur.Rows(i).Cells("SuchName").Value & ";" & GridMonteur.Rows(i).Cells("Nummer").Value & ";" & "1" & vbNewLine)
                            Next
                            objExportMitarbeiter.Close()
                            objExportMitarbeiter = Nothing

                            Dim nStrProjekte As String = strProjekte
                            objExportMitarbeiter = New StreamWriter(Path & "\Export-Projekte.txt", False, System.Text.Encoding.Default)
                            objExportMitarbeiter.Write(nStrProjekte)
                            objExportMitarbeiter.Close()
                            objExportMitarbeiter = Nothing

                            objExportMitarbeiter = New StreamWriter(Path & "\Export-Lohnarten.txt", False, System.Text.Encoding.Default)
                            objExportMitarbeiter.Write(strLohnarten)
                            objExportMitarbeiter.Close()
                            objExportMitarbeiter = Nothing
                        Else
                            ' When the group folder is new, it is created and CreateExportMonteur
                            ' is called instead of writing the three files in this call.
                            Directory.CreateDirectory(Path)
                            MsgBox("Gruppe erstellt")
                            CreateExportMonteur()
                        End If
                    End If
                End If
                ' Runs whenever EZPfad exists, after any files have been written.
                EZExec()
            Else
                EvrovanMsgBox.Show("Der angegebene Reports Pfad existiert nicht.", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If
        End If
        ' Writes strProjekteDig, built by CreateExportProjektDig, to MZeitExport.txt in the
        ' application folder, overwriting it each time.
        If (Digiaktiv = True) Then
            CreateExportProjektDig()
            Dim objExportMitarbeiter As StreamWriter
            objExportMitarbeiter = New StreamWriter(Quatero.Basis.App.ProgPfad.AnwendungsPfad & "\MZeitExport.txt", False, System.Text.Encoding.Default)
            objExportMitarbeiter.Write(strProjekteDig)
            objExportMitarbeiter.Close()
            objExportMitarbeiter = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Reads every file in a fixed folder into one BarCode per file and calls msgboxBla for each.
    ''' Lines are split on commas and tokens on dots. The first character of a token picks the
    ''' field, and later tokens in the same file overwrite earlier values.
    ''' </summary>
    Private Sub runImport()
        Dim DirPath As String = "C:\TIM_Reports\BarCodes"
        ' Removes a trailing backslash only on paths longer than three characters, so a drive root
        ' such as "C:\" keeps its own.
        If DirPath.EndsWith("\") And DirPath.Length > 3 Then
            DirPath = DirPath.Substring(0, DirPath.Length - 1)
        End If
        Dim di As System.IO.DirectoryInfo = New DirectoryInfo(DirPath)
        Dim fia() As System.IO.FileInfo = di.GetFiles()
        Dim fi As System.IO.FileInfo
        For Each fi In fia
            Dim BCode As New BarCode
            Dim input As String = readFile(DirPath & "\" & fi.Name)
            Dim aZeile() As String = Split(input, vbNewLine)
            For Each strZ As String In aZeile ' Alle Datenzeilen werden durchlaufen
                Dim ArrayZeile() As String
                Dim newDate As Boolean = False
                Dim mCount As Integer = 0
                ArrayZeile = strZ.Split(",")
                For Each strSp As String In ArrayZeile ' Alle Datenspalten pro Datenzeile werden durchlaufen
                    ' Matches a timestamp of four digits, two dash-separated two-digit groups,
                    ' whitespace and hh:mm:ss. newDate is reset for each line, so the first
                    ' timestamp of each line wins within that line, and later lines overwrite
                    ' earlier ones.
                    If System.Text.RegularExpressions.Regex.IsMatch(strSp, "^\d{4}(-\d{2}){2}\s+(\d{2}:){2}\d{2}$") Then
                        If newDate = False Then
                            BCode.Datum = Date.Parse(strSp)
                            newDate = True
                        End If
                    End If
                    If strSp.Length > 0 Then
                        Dim aSpalte() As String = strSp.Split(".")
                        Select Case strSp.Substring(0, 1)
                            Case "M"
                                BCode.setMonteurID(CInt(aSpalte(1)))
                                mCount += 1
                            Case "P"
                                BCode.ProjektNr = aSpalte(1)
                            Case "L"
                                BCode.Kostenstelle = aSpalte(1)
                            Case "Z"
                                BCode.Info = aSpalte(1)
                            Case "E"
                                If strSp = "ENDE" Then
                                    BCode.Info = strSp
                                End If
                        End Select
                    End If
                Next
            Next
            BCode.msgboxBla()
        Next
    End Sub

#Region "Import"
    ''' <summary>
    ''' Finds the folder of scanned files and the archive path in the ini file named in the
    ''' registry, turns every line of every file into Import items and books them all at once
    ''' through ImpCollection.newBuchen.
    ''' </summary>
    Private Sub import()
        PBar.Visible = True
        Dim sArchivPath As String = ""
        Dim sPath As String = ""
        Dim Sk As String = RegistryStr.GetSetting(RegistrySection.Benutzer, "MZeiterfassungEchzeitConfigPfad", "")

        If Sk <> "" Then
            Dim input As String = readFile(Sk)
            Dim aZeile() As String = Split(input, vbNewLine)
            For Each strZ As String In aZeile ' Alle Datenzeilen werden durchlaufen
                ' Lines of 11 characters or fewer are skipped.
                If strZ.Length > 11 Then
                    If strZ.Substring(0, 11) = "config.path" Then
                        ' Skips the 11-character key "config.path" plus one separator character
                        ' and keeps the rest of the line as the folder.
                        sPath = strZ.Substring(12, strZ.Length - 12)
                    End If
                    If strZ.Substring(0, 13) = "config.archiv" Then
                        ' Skips the 13-character key plus one separator character and also drops
                        ' the last 7 characters. For a 40-character line this keeps characters 14
                        ' to 32.
                        sArchivPath = strZ.Substring(14, strZ.Length - 21)
                    End If
                End If
            Next
        Else
            MsgBox("Bitte setzen sie in den Einstellungen den Pfad zur ini Datei.")
            Exit Sub
        End If

        If sPath.EndsWith("\") And sPath.Length > 3 Then
            sPath = sPath.Substring(0, sPath.Length - 1)
        End If
        Dim di As DirectoryInfo = New DirectoryInfo(sPath)
        Dim fia() As FileInfo = di.GetFiles
        Dim fi As FileInfo
        ' A new ImpCollection is made on every run, and the progress bar counts one step per file.
        ImpCollection = New ImportCollection
        PBar.Maximum = fia.Count
        PBar.Value = 0
        PBar.Minimum = 0

        For Each fi In fia
            Dim input As String = readFile(sPath & "\" & fi.Name)
            Dim aZeile() As String = Split(input, vbNewLine)
            ' Collects one item per fitter in the file. Each P., L., Z., PA, G. or EN token is
            ' applied to every fitter collected so far in that file, including fitters from
            ' earlier lines.
            Dim ItemCollection As New ImportCollection
            Dim aDate As Date

            For Each strZ As String In aZeile ' Alle Datenzeilen werden durchlaufen
                Dim ArrayZeile() As String
                ' The date is reset for each line. A fitter token that comes before any timestamp
                ' in its line gets the default Date value; with several timestamps, the latest one
                ' before the fitter token is used.
                aDate = Nothing
                ArrayZeile = strZ.Split(",")
                For Each strSp As String In ArrayZeile
                    If System.Text.RegularExpressions.Regex.IsMatch(strSp, "^\d{4}(-\d{2}){2}\s+(\d{2}:){2}\d{2}$") Then
                        aDate = Date.Parse(strSp)

                    End If
                    If strSp.Length > 1 Then
                        Dim aSpalte() As String = strSp.Split(".")
                        ' Tokens are told apart by their first two characters, so only tokens
                        ' longer than one character are checked.
                        Select Case strSp.Substring(0, 2)
                            Case "M."   'Monteur
                                Dim MonteurImport As New Import
                                MonteurImport.MonteurID = CInt(aSpalte(1))
                                MonteurImport.Datum = aDate
                                ItemCollection.Add(MonteurImport)
                            Case "P."   'Projekt
                                For i As Integer = 0 To ItemCollection.Count - 1
                                    ItemCollection.Item(i).ProjektNr = aSpalte(1)
                                    ItemCollection.Item(i).FileName = fi.Name
                                    ' The phone number is the file name minus its last 18
                                    ' characters, so a 30-character name gives its first 12.
                                    ItemCollection.Item(i).HandyNr = fi.Name.Substring(0, fi.Name.Length - 18)
                                Next
                            Case "L."   'Kostenstelle
                                For i As Integer = 0 To ItemCollection.Count - 1
                                    ItemCollection.Item(i).Kostenstelle = aSpalte(1)
                                Next
                            Case "Z.", "L"   ' Info
                                For i As Integer = 0 To ItemCollection.Count - 1
                                    ItemCollection.Item(i).Info = aSpalte(1)
                                Next
                            Case "PA"
                                For i As Integer = 0 To ItemCollection.Count - 1
                                    ItemCollection.Item(i).Info = "PAUSE"
                                Next
                            Case "G."
                                For i As Integer = 0 To ItemCollection.Count - 1
                                    ' Coordinates hold dots of their own, so parts 1 to 3 are
                                    ' joined again before splitting at ":". The two halves are
                                    ' then swapped: "G.48.1:11.5" gives "48.1:11.5" and then GPS
                                    ' "11.5,48.1".
                                    Dim nStr As String = aSpalte(1) & "." & aSpalte(2) & "." & aSpalte(3)
                                    Dim tmpStr() As String = nStr.Split(":")
                                    ItemCollection.Item(i).GPS = tmpStr(1) & "," & tmpStr(0)
                                Next
                            Case "EN"
                                ' Only the exact token "ENDE" marks the end; other tokens starting
                                ' with "EN" are ignored.
                                If strSp = "ENDE" Then
                                    For i As Integer = 0 To ItemCollection.Count - 1
                                        ItemCollection.Item(i).Info = "ENDE"
                                    Next
                                End If
                        End Select
                    End If
                Next
            Next
            For Each itm In ItemCollection
                ImpCollection.Add(itm)
            Next
            ' Goes through Invoke so the progress bar is changed on the thread that owns it, even
            ' when import runs on another thread.
            PBar.Invoke(New ProgressBarIncrementValue(AddressOf ProgBarIncrementValue), 1)
        Next

        ' Booking happens once, after all files are read, with the archive path taken from the ini
        ' file.
        ImpCollection.newBuchen(sArchivPath)

        ' System.Timers.Timer raises Elapsed on a thread-pool thread about 1.5 seconds after it is
        ' enabled. That is why TimerEnd hides the bar through Invoke.
        Dim myTimer As New System.Timers.Timer()
        AddHandler myTimer.Elapsed, AddressOf TimerEnd
        myTimer.Interval = 1500
        myTimer.Enabled = True
    End Sub
    ''' <summary>
    ''' Creates Url\Archiv and Url\Archiv\BarCodes when missing, then moves the file there from
    ''' Url\BarCodes. A missing source file is skipped silently, and File.Move throws if the target
    ''' already exists.
    ''' </summary>
    Private Sub MoveFile(ByVal FileName As String, ByVal Url As String)
        If Not Directory.Exists(Url & "\Archiv") Then
            Directory.CreateDirectory(Url & "\Archiv")
        End If
        If Not Directory.Exists(Url & "\Archiv\BarCodes\") Then
            Directory.CreateDirectory(Url & "\Archiv\BarCodes\")
        End If
        If File.Exists(Url & "\BarCodes\" & FileName) Then
            File.Move(Url & "\BarCodes\" & FileName, Url & "\Archiv\BarCodes\" & FileName)
        End If
    End Sub
    ''' <summary>
    ''' Called through Invoke from import so the bar is updated on the UI thread.
    ''' </summary>
    Private Sub ProgBarIncrementValue(ByVal nValue As Integer)
        PBar.Value += nValue
    End Sub
    ''' <summary>
    ''' Called through Invoke from TimerEnd, which runs on a timer thread.
    ''' </summary>
    Private Sub ProgBarVisible(ByVal nValue As Boolean)
        PBar.Visible = nValue
    End Sub

    Private Sub TimerEnd()
        ' Any failure is swallowed, for example when the form's window is already gone when the
        ' timer fires.
        Try
            PBar.Invoke(New ProgressBarVisible(AddressOf ProgBarVisible), False)
        Catch ex As Exception

        End Try

    End Sub
#End Region
End Class
