' Handles the customer search form: it searches the SQLite table Adressen, shows the results in
' the customer grid, and edits, creates and soft-deletes address rows. Editing runs in a fixed
' order. Edit (cmd_Bearbeiten) or create (cmd_Anlegen) unlocks the detail fields through
' setZugriffberechtigung and blocks cancel and choose. Save (cmd_Speichern) then runs KundeUpdate
' and, on success, locks the fields again and reloads the row. cmd_Speichern.Enabled is the marker
' for an edit in progress, and FormClosing checks it. Statistics lists fill either grd_Statistik
' or the customer grid through insertResultsToDataGrid, and activateStatistik decides which of the
' two grids is visible.
Imports System.Data.SQLite
Partial Public Class KundeSuchen
    Inherits System.Windows.Forms.Form

#Region "Kunde Datenzugriff"
    ''' <summary>
    ''' Returns True when exactly one row was updated. It also returns True, without writing
    ''' anything, when a record number is present, all three name boxes are blank and the user
    ''' declines the warning. KundeAktualisieren treats that case as a successful save, so it locks
    ''' the form and reloads the row.
    ''' </summary>
    Private Function KundeUpdate() As Boolean
        ' AndAlso makes the dialog appear only when a number is set and all three names are blank
        ' after trimming.
        If txt_AdrNummer.Text <> "" AndAlso (Trim(txt_Suchname.Text) = "" _
            And Trim(txt_Vorname.Text) = "" And Trim(txt_Nachname.Text) = "") _
            AndAlso objutil.showMessageYesNo("Es wurde kein Name eingetragen, sind Sie sicher, dass Sie diesen Datensatz wirklich abspeichern wollen?", "ACHTUNG", "Datensatz speichern", "Datensatz nicht speichern", MessageBoxStyle.Standard) <> vbYes Then
            Return True
        End If

        Dim sqlUpdate As String = ""
        Dim sqlCom As SQLiteCommand
        Dim i As Integer
        ' Writes every editable detail field back to the row with the number shown in
        ' txt_AdrNummer, using parameters rather than concatenated text.
        sqlUpdate = "UPDATE Adressen SET Suchname=@Suchname, Gruppe=@Gruppe, Vorname=@Vorname, Nachname=@Nachname, Strasse=@Strasse, Ort=@Ort, PLZ=@PLZ, Land=@Land, Anrede=@Anrede, Telefon=@Telefon, Telefon2=@Telefon2, Fax=@Fax, Mobil=@Mobil, Email=@Email, Notiz=@Notiz, Bonitaet=@Bonitaet, Interessen=@Interessen WHERE Nummer=@Nummer"
        sqlCom = New SQLiteCommand(sqlUpdate, objCon.Connection)
        ' Apostrophes become backticks before trimming, the same rule KundeAnlegen applies, so
        ' stored text looks the same whichever path wrote it.
        sqlCom.Parameters.Add("@Suchname", DbType.String).Value = Trim(txt_Suchname.Text.Replace("'", "`"))
        ' Gruppe is stored one-based: the first list entry (index 0) saves as 1, which matches the
        ' 1 that KundeAnlegen inserts; with no selection (-1) it saves as 0.
        sqlCom.Parameters.Add("@Gruppe", DbType.Int16).Value = cmb_Gruppe.SelectedIndex + 1
        sqlCom.Parameters.Add("@Vorname", DbType.String).Value = Trim(txt_Vorname.Text.Replace("'", "`"))
        sqlCom.Parameters.Add("@Nachname", DbType.String).Value = Trim(txt_Nachname.Text.Replace("'", "`"))
        sqlCom.Parameters.Add("@Strasse", DbType.String).Value = Trim(txt_Strasse.Text.Replace("'", "`"))
        sqlCom.Parameters.Add("@Ort", DbType.String).Value = Trim(txt_Ort.Text.Replace("'", "`"))
        sqlCom.Parameters.Add("@PLZ", DbType.String).Value = Trim(txt_PLZ.Text.Replace("'", "`"))
        sqlCom.Parameters.Add("@Land", DbType.String).Value = Trim(cmb_Land.Text.Replace("'", "`"))
        sqlCom.Parameters.Add("@Anrede", DbType.String).Value = Trim(cmb_Anrede.Text.Replace("'", "`"))

        sqlCom.Parameters.Add("@Telefon", DbType.String).Value = Trim(txt_telefon.Text.Replace("'", "`"))
        sqlCom.Parameters.Add("@Telefon2", DbType.String).Value = Trim(txt_telefon2.Text.Replace("'", "`"))

        sqlCom.Parameters.Add("@Fax", DbType.String).Value = Trim(txt_Fax.Text.Replace("'", "`"))
        sqlCom.Parameters.Add("@Mobil", DbType.String).Value = Trim(txt_Handynummer.Text.Replace("'", "`"))
        sqlCom.Parameters.Add("@Email", DbType.String).Value = Trim(txt_Email.Text.Replace("'", "`"))

        sqlCom.Parameters.Add("@Notiz", DbType.String).Value = Trim(txt_Notiz.Text.Replace("'", "`"))

        sqlCom.Parameters.Add("@Bonitaet", DbType.String).Value = Trim(cmb_Bonitaet.Text.Replace("'", "`"))

        sqlCom.Parameters.Add("@Interessen", DbType.String).Value = Trim(txt_interessen.Text.Replace("'", "`"))

        ' The key comes from txt_AdrNummer, which setZugriffberechtigung always disables and which
        ' is filled only from loaded data or from KundeAnlegen.
        sqlCom.Parameters.Add("@Nummer", DbType.Int32).Value = txt_AdrNummer.Text
        ' ExecuteNonQuery returns the number of affected rows; 0 (number not found) or more than 1
        ' makes the method return False and shows the error message.
        i = sqlCom.ExecuteNonQuery
        Return i = 1
    End Function

    ''' <summary>
    ''' Inserts a new Adressen row from the current detail fields with Gruppe fixed to 1, and
    ''' returns the new number as text, or "" when nothing was inserted or the number could not be
    ''' read. cmd_Anlegen_Click clears the fields first, so the row normally starts empty and is
    ''' filled later through KundeUpdate. Telefon2, Bonitaet and Interessen are not in the column
    ''' list, so they keep the table defaults until the first save.
    ''' </summary>
    Private Function KundeAnlegen() As String
        Dim lastID As String
        ' The insert runs only when the criteria search-name box and the detail first and last
        ' name boxes are all blank; otherwise "" is returned and nothing is written.
        If (Trim(txt_Krit_Suchname.Text) = "" And Trim(txt_Vorname.Text) = "" And Trim(txt_Nachname.Text) = "") Then
            If objCon.ExecuteNonQuery("INSERT INTO Adressen (Suchname, Gruppe,  Vorname, Nachname, Strasse, Ort, PLZ, Land, Anrede, Telefon, Fax, Mobil, Email, Notiz) Values (" &
                                  "'" & Trim(txt_Suchname.Text.Replace("'", "`")) & "'" &
                                  ", " & 1 & ", '" &
                                  Trim(txt_Vorname.Text.Replace("'", "`")) & "','" &
                                  Trim(txt_Nachname.Text.Replace("'", "`")) & "','" &
                                  Trim(txt_Strasse.Text.Replace("'", "`")) & "','" &
                                   Trim(txt_Ort.Text.Replace("'", "`")) & "','" &
                                   Trim(txt_PLZ.Text.Replace("'", "`")) & "','" &
                                   Trim(cmb_Land.Text.Replace("'", "`")) & "','" &
                                   Trim(cmb_Anrede.Text.Replace("'", "`")) & "','" &
                                   Trim(txt_telefon.Text.Replace("'", "`")) & "','" &
                                   Trim(txt_Fax.Text.Replace("'", "`")) & "','" &
                                   Trim(txt_Handynummer.Text.Replace("'", "`")) & "','" &
                                   Trim(txt_Email.Text.Replace("'", "`")) & "','" &
                                   Trim(txt_Notiz.Text.Replace("'", "`")) & "')", objCon.Connection, True, True) Then
                Try
                    Dim dt As DataTable
                    ' The new number is taken as the highest Nummer in the table; any failure
                    ' reading it is caught and yields "", which the caller reports as a failed
                    ' create.
                    dt = objCon.executeQueryDataTable("Select Max(Nummer) FROM Adressen", objCon.Connection)
                    lastID = dt.Rows(0).Item(0).ToString
                Catch ex As Exception
                    lastID = ""
                End Try
                Return lastID
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Marks the row as deleted by setting GELOESCHT = 1 instead of removing it. This happens only
    ''' after four checks pass: a number is shown, the user confirms, objCon.canDelete agrees and
    ''' the number parses as Long. Any refusal returns False, so cmd_Loeschen_Click leaves the form
    ''' untouched. Example: "17" becomes UPDATE Adressen SET GELOESCHT = 1 WHERE Nummer = 17.
    ''' </summary>
    Private Function KundeLoeschen() As Boolean
        If txt_AdrNummer.Text <> "" Then
            If objutil.showMessageYesNo("Sind Sie sicher, dass Sie diesen Kunden tatsächlich aus der Datenbank löschen wollen?", "Löschen", "Kunde löschen", "Nicht löschen", MessageBoxStyle.Standard) = DialogResult.Yes Then
                If objCon.canDelete(txt_AdrNummer.Text) Then
                    Dim nummer As Long
                    If Long.TryParse(txt_AdrNummer.Text, nummer) Then
                        ' Only the parsed Long is concatenated into the statement, so the SQL text
                        ' receives digits only.
                        Return objCon.ExecuteNonQuery("UPDATE Adressen SET GELOESCHT = 1 WHERE Nummer = " & nummer, objCon.Connection, False, True)
                    End If
                End If
            End If
        Else
            objutil.showMessageOK("Es wurde keine Adresse ausgewählt. Löschen nicht möglich", "Löschen")
        End If
        Return False
    End Function
#End Region

#Region "Kundenliste laden"

    ''' <summary>
    ''' Empties every detail field; On Error Resume Next lets the remaining fields still be cleared
    ''' if one assignment fails.
    ''' </summary>
    Private Sub deletDataBindings()
        On Error Resume Next

        txt_AdrNummer.Text = ""
        txt_Suchname.Text = ""
        txt_Vorname.Text = ""
        txt_Nachname.Text = ""
        txt_Strasse.Text = ""
        txt_Ort.Text = ""
        txt_PLZ.Text = ""
        cmb_Land.Text = ""
        cmb_Anrede.Text = ""
        txt_telefon.Text = ""
        txt_telefon2.Text = ""
        txt_Fax.Text = ""
        txt_Email.Text = ""
        txt_Handynummer.Text = ""
        txt_Notiz.Text = ""
        cmb_Bonitaet.Text = ""
        txt_interessen.Text = ""
        cmb_Gruppe.Text = ""
    End Sub

    ''' <summary>
    ''' Binds dt to the given grid; when dt is Nothing, neither the grid nor the count label
    ''' changes. With StatistikBindigSetzen in non-LiBraS mode, the same table also feeds
    ''' cmb_Statistik_Kundennummer, which requires the columns Suchname and Nummer. An empty result
    ''' updates the label, optionally shows a push notice and leaves only Anlegen enabled; a
    ''' non-empty result changes no buttons.
    ''' </summary>
    Private Sub insertResultsToDataGrid(dt As DataTable, ByRef grid As DataGridView, Optional ByVal mitInfo As Boolean = True, Optional StatistikBindigSetzen As Boolean = False)

        If Not dt Is Nothing Then

            grid.DataSource = dt
            grid.Refresh()

            If StatistikBindigSetzen And Not isLiBraSMode Then
                cmb_Statistik_Kundennummer.DataBindings.Clear()
                cmb_Statistik_Kundennummer.DataSource = dt
                cmb_Statistik_Kundennummer.DisplayMember = "Suchname"
                cmb_Statistik_Kundennummer.ValueMember = "Nummer"
            End If
            Try
                If dt.Rows.Count = 0 Then
                    tl_AnzahlGefunden.Text = "Keine Datensätze gefunden"
                    If mitInfo Then objutil.showPushInfo("Ihre Suche ergab leider keine Treffer.", 10)
                    setZugriffberechtigung(False, True, False, False, False)
                Else
                    tl_AnzahlGefunden.Text = "Gefunden: " & dt.Rows.Count & " Datensätze"
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The first search runs with all criteria boxes empty, so it takes the loadResults("") branch.
    ''' </summary>
    Private Sub KundeSuchen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sucheStarten()
    End Sub

    ''' <summary>
    ''' Picks one of three searches. When every criteria box is blank after trimming, it calls
    ''' loadResults(""). A non-blank general search is used alone and ignores the field boxes; it is
    ''' passed untrimmed. Otherwise the six trimmed field criteria are passed; for example, only Ort
    ''' "Wien" gives loadResults("", "", "", "Wien", "", "").
    ''' </summary>
    Private Sub sucheStarten()
        blnSucheLäuft = True
        setLoadWait(True)
        If Trim(txt_Krit_AllgemeineSuche.Text) = "" And Trim(txt_Krit_Ort.Text) = "" And Trim(txt_Krit_PLZ.Text) = "" And Trim(txt_Krit_Suchname.Text) = "" And Trim(txt_Krit_Telefon.Text) = "" And Trim(txt_Krit_Vorname.Text) = "" And Trim(txt_krit_Nachname.Text) = "" Then
            loadResults("")
        ElseIf Trim(txt_Krit_AllgemeineSuche.Text) <> "" Then
            loadResults(txt_Krit_AllgemeineSuche.Text)
        Else
            loadResults(Trim(txt_Krit_Suchname.Text), Trim(txt_Krit_Vorname.Text), Trim(txt_krit_Nachname.Text), Trim(txt_Krit_Ort.Text), Trim(txt_Krit_PLZ.Text), Trim(txt_Krit_Telefon.Text))
        End If

        setLoadWait(False)
        ' DoEvents handles pending messages while blnSucheLäuft is still True, and the flag is
        ' cleared only afterwards.
        Application.DoEvents()

        blnSucheLäuft = False

    End Sub

    ''' <summary>
    ''' Shows and enables the wait picture while a search runs, and hides and disables it
    ''' afterwards.
    ''' </summary>
    Private Sub setLoadWait(activated As Boolean)
        picture_LoadWait.Visible = activated
        picture_LoadWait.Enabled = activated

    End Sub


    ''' <summary>
    ''' Each change of grid selection reloads the detail fields for curAdressnummer.
    ''' </summary>
    Private Sub grdKunden_SelectionChanged(sender As Object, e As EventArgs) Handles grdKunden.SelectionChanged
        loadKundeDetail(curAdressnummer)
    End Sub
#End Region

#Region "Buttons"
    ''' <summary>
    ''' Unlocks the fields and enables Loeschen and Speichern. Cancel and choose are disabled so the
    ''' form cannot be left mid-edit; FormClosing blocks closing as well while Speichern is enabled.
    ''' </summary>
    Private Sub cmd_Bearbeiten_Click(sender As Object, e As EventArgs) Handles cmd_Bearbeiten.Click
        setZugriffberechtigung(False, False, True, True, True)
        cmd_Abbrechen.Enabled = False : cmd_KundeGewaehlt.Enabled = False

    End Sub

    ''' <summary>
    ''' txt_AdrNummer is disabled in every state because the number comes only from the database.
    ''' Text boxes switch ReadOnly, while the combo boxes switch Enabled. The four flags map
    ''' one-to-one to the Bearbeiten, Anlegen, Loeschen and Speichern buttons.
    ''' </summary>
    Private Sub setZugriffberechtigung(bearbeiten As Boolean, anlegen As Boolean, loeschen As Boolean, speichern As Boolean, textBoxEnabled As Boolean)
        txt_AdrNummer.Enabled = False
        txt_Suchname.ReadOnly = Not textBoxEnabled
        txt_Vorname.ReadOnly = Not textBoxEnabled
        txt_Nachname.ReadOnly = Not textBoxEnabled
        txt_Strasse.ReadOnly = Not textBoxEnabled
        txt_Ort.ReadOnly = Not textBoxEnabled
        txt_PLZ.ReadOnly = Not textBoxEnabled
        cmb_Land.Enabled = textBoxEnabled
        cmb_Anrede.Enabled = textBoxEnabled
        txt_telefon.ReadOnly = Not textBoxEnabled
        txt_Fax.ReadOnly = Not textBoxEnabled
        txt_Email.ReadOnly = Not textBoxEnabled
        txt_Notiz.ReadOnly = Not textBoxEnabled
        txt_Handynummer.ReadOnly = Not textBoxEnabled
        txt_telefon2.ReadOnly = Not textBoxEnabled
        txt_interessen.ReadOnly = Not textBoxEnabled
        cmb_Bonitaet.Enabled = textBoxEnabled

        cmb_Gruppe.Enabled = textBoxEnabled

        cmd_Bearbeiten.Enabled = bearbeiten
        cmd_Anlegen.Enabled = anlegen
        cmd_Loeschen.Enabled = loeschen
        cmd_Speichern.Enabled = speichern
    End Sub

    Private Sub cmd_Speichern_Click(sender As Object, e As EventArgs) Handles cmd_Speichern.Click

        KundeAktualisieren()
    End Sub

    ''' <summary>
    ''' On success it restores browsing: fields read-only, Speichern off, grid, search area and tabs
    ''' enabled, and the row reloaded with loadResultByID so the grid shows the saved values. On
    ''' failure the edit state stays as it is, so the user can correct and save again.
    ''' </summary>
    Private Sub KundeAktualisieren()
        If KundeUpdate() Then
            setZugriffberechtigung(True, True, True, False, False)
            grdKunden.Enabled = True
            cmd_Abbrechen.Enabled = True
            cmd_KundeGewaehlt.Enabled = True
            grp_Suchbereich.Enabled = True
            tabControl_Kunden.Enabled = True
            loadResultByID(txt_AdrNummer.Text)
        Else
            objutil.showMessageOK("Beim speichern der Kundendaten ist ein Fehler aufgetreten. Bitte informieren Sie den Musterfirma Support.", "Fehler beim Speichern")
        End If
    End Sub
    ''' <summary>
    ''' Clears the fields before inserting, so the new row starts empty. Tabs and the search area
    ''' are disabled whatever the outcome.
    ''' </summary>
    Private Sub cmd_Anlegen_Click(sender As Object, e As EventArgs) Handles cmd_Anlegen.Click
        Dim lastID As String = ""
        deletDataBindings()
        lastID = KundeAnlegen()

        tabControl_Kunden.Enabled = False
        grp_Suchbereich.Enabled = False
        If lastID = "" Then
            objutil.showMessageOK("Der Kunde konnte nicht angelegt werden. Bitte informieren Sie den Musterfirma Support", "Fehler beim Anlegen")
            setZugriffberechtigung(False, False, False, False, False)
        Else
            ' The new number goes into the read-only number box, which KundeUpdate later uses as
            ' its key.
            txt_AdrNummer.Text = lastID
            grdKunden.Enabled = False
            grd_Statistik.Enabled = False
            ' Bonitaet and Gruppe default to their first list entries, which requires both lists
            ' to be non-empty; Gruppe index 0 is saved as 1 by KundeUpdate.
            cmb_Bonitaet.Text = cmb_Bonitaet.Items(0).ToString
            cmb_Gruppe.Text = cmb_Gruppe.Items(0).ToString
            ' Leaves only Speichern enabled with editable fields, so the create is finished only
            ' through a save.
            setZugriffberechtigung(False, False, False, True, True)
            cmd_Abbrechen.Enabled = False
            cmd_KundeGewaehlt.Enabled = False
        End If
    End Sub
    Private Sub cmd_Loeschen_Click(sender As Object, e As EventArgs) Handles cmd_Loeschen.Click

        ' After a soft delete, the fields are cleared and the search reruns with the current
        ' criteria so the grid reflects the change.
        If KundeLoeschen() Then
            deletDataBindings()
            sucheStarten()
        End If
    End Sub

    Private Sub grdKunden_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdKunden.CellMouseDoubleClick
        ' A double-click on a row calls CloseMe only while cmd_schliessen is hidden.
        If Not cmd_schliessen.Visible Then CloseMe()
    End Sub

    ''' <summary>
    ''' The flag is raised for every key in the criteria boxes, but the search runs only on Enter;
    ''' afterwards focus moves to the result grid.
    ''' </summary>
    Private Sub StartSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_krit_Nachname.KeyDown, txt_Krit_Vorname.KeyDown, txt_Krit_Telefon.KeyDown, txt_Krit_Suchname.KeyDown, txt_Krit_PLZ.KeyDown, txt_Krit_Ort.KeyDown, txt_Krit_AllgemeineSuche.KeyDown
        blnSucheLäuft = True
        If e.KeyCode = Keys.Enter Then
            sucheStarten()
            grdKunden.Focus()
        End If
        blnSucheLäuft = False
    End Sub

    Private Sub cmd_ClearSearch_Click(sender As Object, e As EventArgs) Handles cmd_ClearSearch.Click

        clearKrit()
    End Sub
    Private Sub clearKrit()
        txt_Krit_AllgemeineSuche.Clear()
        txt_krit_Nachname.Clear()
        txt_Krit_Ort.Clear()
        txt_Krit_PLZ.Clear()
        txt_Krit_Suchname.Clear()
        txt_Krit_Telefon.Clear()
        txt_Krit_Vorname.Clear()


    End Sub

    Private Sub cmb_Bonitaet_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmb_Bonitaet.KeyPress, cmb_Gruppe.KeyPress
        ' Swallowing typed characters makes the Bonitaet and Gruppe combos selection-only, so only
        ' list values reach KundeUpdate.
        e.Handled = True
    End Sub

    Private Sub cmb_Bonitaet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Bonitaet.SelectedIndexChanged
        checkBonitaet()
    End Sub
    ''' <summary>
    ''' Colours both the combo and its label by credit state. Any other text, including "", leaves
    ''' the previous colours in place.
    ''' </summary>
    Private Sub checkBonitaet()
        Select Case cmb_Bonitaet.Text
            Case "OK"
                cmb_Bonitaet.BackColor = Me.BackColor
                lbl_BonitaetColor.BackColor = Me.BackColor
            Case "ACHTUNG"
                cmb_Bonitaet.BackColor = Color.Yellow
                lbl_BonitaetColor.BackColor = Color.Yellow
            Case "GESPERRT"
                cmb_Bonitaet.BackColor = Color.Red
                lbl_BonitaetColor.BackColor = Color.Red
        End Select
    End Sub

    Private Sub radio_Kunden_CheckedChanged(sender As Object, e As EventArgs) Handles radio_Kunden.CheckedChanged, radio_Lieferant.CheckedChanged, radio_Personal.CheckedChanged
        ' CheckedChanged fires for the button being unchecked and for the one being checked;
        ' testing Checked gives one search per switch.
        If CType(sender, RadioButton).Checked Then
            sucheStarten()
        End If
    End Sub
#End Region

    Private Sub KundeSuchen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


        ' An enabled Speichern button means an edit or create is still open, so closing is
        ' cancelled until the user saves.
        If cmd_Speichern.Enabled Then
            objutil.showMessageOK("Sie können das fenster nicht schließen, solange Sie noch Kundendaten bearbeiten.", "Bitte Daten speichern")
            e.Cancel = True
            Exit Sub
        End If
    End Sub


    Private Sub tab_Einstellungen_Enter(sender As Object, e As EventArgs) Handles tab_Einstellungen.Enter
        ' Preferences are reloaded into the controls of the settings tab each time the tab is
        ' entered.
        objCon.GlobaleVariablenKunden.loadPreferences(tab_Einstellungen.Controls, objCon.Connection)
    End Sub

    Private Sub cmd_back_Click(sender As Object, e As EventArgs) Handles cmd_back.Click, cmd_back2.Click
        tabControl_Kunden.SelectTab(tab_Suche)
    End Sub

    Private Sub cmd_Save_Click(sender As Object, e As EventArgs) Handles cmd_Save.Click
        ' The order is: fill defaults, save the controls, return to the search tab, then call init
        ' so the global customer values pick up the saved settings.
        checkPrefValues()
        objCon.GlobaleVariablenKunden.savePreferences(tab_Einstellungen.Controls, objCon.Connection)
        tabControl_Kunden.SelectTab(tab_Suche)
        objCon.GlobaleVariablenKunden.init()
    End Sub

    Private Sub checkPrefValues()
        ' An empty customer-number prefix is replaced by "K" before saving.
        If txt_KundennummerPräfix.Text = "" Then txt_KundennummerPräfix.Text = "K"

    End Sub

    ''' <summary>
    ''' Splits a search name of the form "Meier, Anna" into Nachname "Meier" and Vorname "Anna",
    ''' filling only name boxes that are blank. The comma check guarantees a second part, so
    ''' "Meier," gives an empty Vorname. Text after a second comma is ignored. Focus jumps to
    ''' Strasse whenever a name box was filled.
    ''' </summary>
    Private Sub txt_Suchname_Leave(sender As Object, e As EventArgs) Handles txt_Suchname.Leave
        If txt_Suchname.Text.Contains(",") Then
            On Error Resume Next
            If Trim(txt_Vorname.Text).Length = 0 Then
                txt_Vorname.Text = Trim(clsBaseFunctions.nz(Split(txt_Suchname.Text, ",")(1), ""))
                txt_Strasse.Focus()
            End If
            If Trim(txt_Nachname.Text).Length = 0 Then
                txt_Nachname.Text = Trim(clsBaseFunctions.nz(Split(txt_Suchname.Text, ",")(0), ""))
                txt_Strasse.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Exactly one of the two grids is visible and enabled at a time.
    ''' </summary>
    Private Sub activateStatistik(aktiv As Boolean)

        grd_Statistik.Visible = aktiv
        grd_Statistik.Enabled = aktiv
        grdKunden.Visible = Not aktiv
        grdKunden.Enabled = Not aktiv
    End Sub

    Private Sub tabControl_Kunden_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabControl_Kunden.SelectedIndexChanged
        ' Selecting the statistics tab shows grd_Statistik and recalculates; any other tab
        ' switches back to the customer grid.
        If CType(sender, TabControl).SelectedTab.Equals(tab_Statistik) Then
            activateStatistik(True)
            StatistikBerechnen()
        Else
            activateStatistik(False)
        End If
    End Sub

    Private Sub cmd_Bestelldaten_Click(sender As Object, e As EventArgs) Handles cmd_Berechnen.Click
        startListenBerechnung()
    End Sub



    ''' <summary>
    ''' Fills the list chosen in cmb_StatistikListen. "Top Kunden" switches back to the customer
    ''' grid and also rebinds cmb_Statistik_Kundennummer; the other lists go to grd_Statistik. If
    ''' the limit dialog returns neither yes nor no, the grid keeps its previous content. An
    ''' unmatched selection shows the statistics grid without refilling it.
    ''' </summary>
    Private Sub startListenBerechnung()
        activateStatistik(True)
        'bestelldaten von aktuellem Kunden ausgeben

        Select Case cmb_StatistikListen.SelectedItem
            Case "Bestellumsatz aktueller Kunde"

                ' The order data is for the customer currently selected in the customer grid.
                insertResultsToDataGrid(objCon.getBestelldaten(curAdressnummer), grd_Statistik, False, False)
            Case "Top Kunden"
                activateStatistik(False)
                Dim abfrage As Quatero.Basis.Forms.EvrovanMsgBoxResult
                abfrage = objutil.showMessageYesNo("Soll die Ausgabe auf 100 Kunden limitiert werden?", "Limitierung angeben", "Maximal 100 Kunden anzeigen", "Keine Limitierung", MessageBoxStyle.Standard)
                Select Case abfrage
                    Case Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes
                        insertResultsToDataGrid(objCon.getTopKunden(100), grdKunden, False, True)
                    Case Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo
                        ' Answering no to the limit question uses 99999 for customers and 1000 for
                        ' articles.
                        insertResultsToDataGrid(objCon.getTopKunden(99999), grdKunden, False, True)
                End Select
            Case "Top Artikel"
                Dim abfrage As Quatero.Basis.Forms.EvrovanMsgBoxResult
                abfrage = objutil.showMessageYesNo("Soll die Ausgabe auf 100 Artikel limitiert werden?", "Limitierung angeben", "Maximal 100 Artikel anzeigen", "Keine Limitierung (1000)", MessageBoxStyle.Standard)
                Select Case abfrage
                    Case Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes
                        insertResultsToDataGrid(objCon.getTopArtikel(100), grd_Statistik, False, False)
                    Case Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo
                        insertResultsToDataGrid(objCon.getTopArtikel(1000), grd_Statistik, False, False)
                End Select
        End Select
    End Sub


    Private Sub cmb_StatistikListen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmb_StatistikListen.KeyPress
        ' Typing into the list combo is blocked, so SelectedItem is always one of its entries or
        ' empty.
        e.Handled = True
    End Sub

    Private Sub cmd_ImportDBF_Click(sender As Object, e As EventArgs) Handles cmd_ImportDBF.Click
        objCon.ImportFromDBF()
    End Sub
End Class
