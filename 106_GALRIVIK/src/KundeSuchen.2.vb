' Implements the search and selection logic of an address lookup form that queries either the
' local address database through clsKundenDB or, when isLiBraSMode is set, LiBraSSQL over an
' SqlConnection. Input comes either as one general term or as several field criteria, and the two
' input groups disable each other. Each search path fills grdKunden through
' insertResultsToDataGrid. Picking a row loads details or, in LiBraS mode, only enables the choose
' button. CloseMe then resolves the full address into m_Kundenadresse, which callers read with
' getKundenadresse after the form has closed.
Imports System.Data.SqlClient
Imports Stringtools.clsString
Imports System.Data.SQLite
Imports Quatero.Basis


Partial Public Class KundeSuchen
    Inherits System.Windows.Forms.Form

    Private objutil As clsUtils = New clsUtils
    Private objKundenDB As clsKundenDB
    Private objStrings As clsString = New clsString
    Dim blnSucheLäuft As Boolean = False
    ''' <summary>
    ''' Reads through objCon, so it only works after the first constructor has assigned objCon;
    ''' CloseMe calls it only outside LiBraS mode.
    ''' </summary>
    Public ReadOnly Property GlobalVar() As GlobaleVariablenKunden
        Get
            Return objCon.GlobaleVariablenKunden
        End Get
    End Property


    ''' <summary>
    ''' Builds the form for the local database; with nurSuche True the window only browses (close
    ''' button only), otherwise it is a selection dialog with choose and cancel buttons and a
    ''' possibly collapsed detail area.
    ''' </summary>
    Public Sub New(ByVal objCon As clsKundenDB, ByVal SuchString As String, ByVal nurSuche As Boolean)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        If GlobaleVariablen.Extensions.Kundenverwaltung_Status = AppStatus.demo Then
            Text = "GALRIVIK Adressverwaltung - Demoversion"
        End If


        ' Starts with the same flags that loadKundeDetail later switches by passing True as the
        ' first argument once a record is shown.
        setZugriffberechtigung(False, True, False, False, False)
        Me.objCon = objCon
        ' Assigning the text raises txt_Krit_AllgemeineSuche_TextChanged, so a non-empty start
        ' term already disables the field criteria.
        txt_Krit_AllgemeineSuche.Text = Trim(SuchString)
        ' Stored preferences are loaded into the controls of the settings tab before
        ' setDetailbereichVisible reads its checkbox.
        objCon.GlobaleVariablenKunden.loadPreferences(tab_Einstellungen.Controls, objCon.Connection)
        If nurSuche Then
            cmd_KundeGewaehlt.Visible = False
            cmd_Abbrechen.Visible = False
            cmd_schliessen.Visible = True
        Else
            cmd_KundeGewaehlt.Visible = True
            cmd_Abbrechen.Visible = True
            cmd_schliessen.Visible = False
            setDetailbereichVisible()
        End If

        ' Add any initialization after the InitializeComponent() call.
        If ParentForm Is Nothing Then
            ' A form without a parent form is positioned relative to MainForm.
            objutil.setlocation(Me, MainForm)
        End If
    End Sub
    ''' <summary>
    ''' Builds the form for LiBraS mode: objCon stays unset, no preferences are loaded, and all
    ''' three buttons start hidden until loadKundeDetail reveals the choose button.
    ''' </summary>
    Public Sub New(ByVal objCon As SqlConnection, ByVal Suchstring As String)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Text = "GALRIVIK Adressverwaltung - LiBraS Anbdinung"

        setZugriffberechtigung(False, True, False, False, False)

        cmd_KundeGewaehlt.Visible = False
        cmd_Abbrechen.Visible = False
        cmd_schliessen.Visible = False
        isLiBraSMode = True
        objConLibras = objCon
        ' Clearing and re-adding leaves the search tab as the only page.
        tabControl_Kunden.TabPages.Clear()
        tabControl_Kunden.TabPages.Add(tab_Suche)

        txt_Krit_AllgemeineSuche.Text = Trim(Suchstring)
        setDetailbereichVisible()
        ' Add any initialization after the InitializeComponent() call.
        If ParentForm Is Nothing Then
            objutil.setlocation(Me, MainForm)
        End If
    End Sub
    ''' <summary>
    ''' Collapses the address group and gives its width to the tab control and the grid, then
    ''' shrinks the form by the same amount; with a group 300 wide and a form 1000 wide, the grid
    ''' grows by 300 and the form ends at 700. Each call shifts the widths again, so it runs once
    ''' per constructor.
    ''' </summary>
    Private Sub setDetailbereichVisible()
        If check_DetailbereichAusbledenBeiSuche.Checked Or isLiBraSMode Then
            tabControl_Kunden.Width += grp_Anschrift.Width
            grdKunden.Width += grp_Anschrift.Width
            grp_Anschrift.Visible = False
            MinimumSize = New Size(MinimumSize.Width - grp_Anschrift.Width, MinimumSize.Height)
            Width -= grp_Anschrift.Width
            tabControl_Kunden.Controls.Remove(tab_Statistik)
            tabControl_Kunden.Controls.Remove(tab_Einstellungen)
        End If

    End Sub
    ''' <summary>
    ''' Number of the first selected grid row, taken from column 0; any exception, such as no
    ''' selection or an empty cell, yields "".
    ''' </summary>
    Private ReadOnly Property curAdressnummer() As String
        Get
            Try
                If grdKunden.SelectedRows(0).Cells(0).Value.ToString <> "" Then
                    Return CStr(grdKunden.SelectedRows(0).Cells(0).Value)
                Else
                    Return ""
                End If
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Never returns Nothing: without a chosen address the caller gets a fresh object with
    ''' DatenVorhanden False.
    ''' </summary>
    Public Function getKundenadresse() As clsKundenAdresse
        If m_Kundenadresse Is Nothing Then
            Dim tmp As New clsKundenAdresse
            tmp.DatenVorhanden = False
            Return tmp
        Else
            Return m_Kundenadresse
        End If

    End Function


    Private Sub cmd_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Abbrechen.Click, cmd_schliessen.Click
        Me.Close()
    End Sub

    Private Sub cmd_KundeGewaehlt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KundeGewaehlt.Click
        CloseMe()
    End Sub
    ''' <summary>
    ''' Confirms the selection. A blocked credit rating first needs an explicit Yes, then the
    ''' address is fetched from whichever source the mode uses.
    ''' </summary>
    Private Sub CloseMe()
        If cmb_Bonitaet.Text = "GESPERRT" Then
            If objutil.showMessageYesNo("Achtung: Der Kunde hat eine eingeschränkte Bonitätsstufe. Soll der Vorgang trotzdem fortgesetzt werden?", "Bonität beachten", "Kundenauswahl fortsetzen", "Kundenauswahl abbrechen", MessageBoxStyle.Standard) <> MsgBoxResult.Yes Then Exit Sub
        End If
        If isLiBraSMode Then
            m_Kundenadresse = LiBraSSQL.getKundenAdresse(CLng(curAdressnummer), getGruppeLiBraS)
        Else
            m_Kundenadresse = objCon.getKundenAdresse(curAdressnummer)
        End If


        ' When no address was found the user may still close. Either way m_Kundenadresse becomes a
        ' placeholder with DatenVorhanden False.
        If m_Kundenadresse Is Nothing Then
            If objutil.showMessageYesNo("Es wurde kein Kunde ausgewählt, soll das Fenster dennoch geschlossen werden?", "Kein Kunde gewählt", "Kundenauswahl abbrechen", "Suche fortsetzen", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
                Me.Close()
            End If
            m_Kundenadresse = New clsKundenAdresse
            m_Kundenadresse.DatenVorhanden = False
        Else
            ' Remembers the chosen number as the LetzterKunde setting on the address connection,
            ' outside LiBraS mode only.
            If Not isLiBraSMode Then GlobalVar.SetCustomProperty("LetzterKunde", curAdressnummer, objCon.CONNECTION_ADRESSEN)
            Me.Close()
        End If

    End Sub

    Private Sub cmd_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Suchen.Click
        sucheStarten()
    End Sub

    ''' <summary>
    ''' Any non-blank general term disables all six field criteria; clearing it enables them again.
    ''' </summary>
    Private Sub txt_Krit_AllgemeineSuche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Krit_AllgemeineSuche.TextChanged

        Dim Aktiviert As Boolean = _
            (Trim(CType(sender, TextBox).Text) = "")

        txt_Krit_Ort.Enabled = Aktiviert
        txt_Krit_PLZ.Enabled = Aktiviert
        txt_Krit_Suchname.Enabled = Aktiviert
        txt_Krit_Telefon.Enabled = Aktiviert
        txt_Krit_Vorname.Enabled = Aktiviert
        txt_krit_Nachname.Enabled = Aktiviert

    End Sub

    ''' <summary>
    ''' The mirror rule: any non-blank field criterion disables the general term, so only one of the
    ''' two search paths can hold input.
    ''' </summary>
    Private Sub txt_Krit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Krit_Suchname.TextChanged, txt_Krit_Ort.TextChanged, txt_Krit_PLZ.TextChanged, txt_Krit_Telefon.TextChanged, txt_krit_Nachname.TextChanged, txt_Krit_Vorname.TextChanged
        If Trim(txt_Krit_Ort.Text) <> "" Or _
            Trim(txt_Krit_PLZ.Text) <> "" Or _
            Trim(txt_Krit_Suchname.Text) <> "" Or _
            Trim(txt_Krit_Telefon.Text) <> "" Or _
            Trim(txt_Krit_Vorname.Text) <> "" Or _
            Trim(txt_krit_Nachname.Text) <> "" Then
            txt_Krit_AllgemeineSuche.Enabled = False
        Else
            txt_Krit_AllgemeineSuche.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns the row count. With no declared return type the result is an Object, which the
    ''' general loadResults passes back as Long.
    ''' </summary>
    Private Function loadResultsLiBraS(ByVal allgemein As String)
        Dim dt As DataTable = LiBraSSQL.AdresseSuchen(allgemein, getGruppeLiBraS)
        insertResultsToDataGrid(dt, grdKunden, True, True)
        Return dt.Rows.Count
    End Function
    Private Function loadResultsLiBraS(ByVal Suchname As String, ByVal Vorname As String, ByVal Nachname As String, ByVal Ort As String, ByVal PLZ As String, ByVal Telefon As String) As Long
        Dim dt As DataTable = LiBraSSQL.AdresseSuchen(Suchname, Vorname, Nachname, Ort, PLZ, Telefon, getGruppeLiBraS)
        insertResultsToDataGrid(dt, grdKunden, True, True)
        Return dt.Rows.Count
    End Function
    ''' <summary>
    ''' Tries a number lookup before the text search and returns the hit count, or 0 when the query
    ''' fails.
    ''' </summary>
    Private Function loadResults(ByVal Allgemein As String) As Long
        Dim SQL As String = ""
        If isLiBraSMode Then Return loadResultsLiBraS(Allgemein)
        Try
            ' With prefix "K", the term "K12345" becomes "12345" and is looked up by number. A
            ' term shorter than the prefix throws in Substring, and the empty Catch skips this
            ' step.
            If Allgemein.Substring(0, Len(txt_KundennummerPräfix.Text)) = txt_KundennummerPräfix.Text Then
                Dim AdrString As String = Replace(Allgemein, txt_KundennummerPräfix.Text, "")

                If IsNumeric(AdrString) Then
                    If loadResultByID(AdrString) > 0 Then Return 1
                End If
            End If
        Catch ex As Exception
        End Try


        ' A five-character numeric term such as "12345" is also tried as an address number; with
        ' no hit it falls through to the text search.
        If IsNumeric(Allgemein) Then
            If Len(Allgemein) = 5 Then
                If loadResultByID(Allgemein) > 0 Then Return 1
            End If
        End If


        If Allgemein <> "" Then
            SQL = "SELECT Nummer, Suchname, Strasse, Ort, Telefon FROM Adressen WHERE Geloescht = 0" & getGruppenSQL() & " AND " & _
            "(Upper(Suchname) LIKE '%<<ALLGEMEIN>>%' OR " & _
            "Upper(Strasse) LIKE '%<<ALLGEMEIN>>%' OR " & _
            "Upper(Ort) LIKE '%<<ALLGEMEIN>>%' OR " & _
            "Telefon LIKE '%<<ALLGEMEIN>>%')"
            ' The term is uppercased and single quotes are doubled, so "o'neil" is inserted as
            ' O''NEIL. UmlauteSQLite then adapts the whole statement for SQLite.
            SQL = SQL.Replace("<<ALLGEMEIN>>", Replace(UCase(Allgemein), "'", "''"))
            SQL = objStrings.UmlauteSQLite(SQL)
        Else
            ' An empty term lists every non-deleted address of the selected group.
            SQL = "SELECT Nummer, Suchname, Strasse, Ort, Telefon FROM Adressen WHERE Geloescht = 0" & getGruppenSQL()
        End If
        Dim dt As DataTable
        Try
            dt = objCon.executeQueryDataTable(SQL, objCon.Connection)
            insertResultsToDataGrid(dt, grdKunden, True, True)
            Return dt.Rows.Count
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Function loadResultByID(ByVal AdrNummer As String) As Integer
        Dim SQL As String = ""

        ' Matches one number across all groups, since getGruppenSQL is not appended here.
        SQL = "SELECT Nummer, Suchname, Strasse, Ort, Telefon FROM Adressen WHERE Geloescht = 0" & " AND Nummer = " & AdrNummer

        Dim dt As DataTable
        Try
            dt = objCon.executeQueryDataTable(SQL, objCon.Connection)
            insertResultsToDataGrid(dt, grdKunden, True, False)

            Return dt.Rows.Count
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Maps the group radio buttons to Gruppe values 1, 2 and 3. With none checked it adds no
    ''' filter, so all groups match.
    ''' </summary>
    Private Function getGruppenSQL() As String
        If radio_Kunden.Checked Then
            Return " AND Gruppe = 1"
        ElseIf radio_Lieferant.Checked Then
            Return " AND Gruppe = 2"
        ElseIf radio_Personal.Checked Then
            Return " AND Gruppe = 3"
        End If
        Return ""
    End Function
    ''' <summary>
    ''' LiBraS group codes differ from the local ones (supplier 3, staff 4), and with no radio
    ''' checked this falls back to 1 instead of all groups.
    ''' </summary>
    Private Function getGruppeLiBraS() As Integer
        If radio_Kunden.Checked Then
            Return 1
        ElseIf radio_Lieferant.Checked Then
            Return 3
        ElseIf radio_Personal.Checked Then
            Return 4
        End If
        Return 1

    End Function
    ''' <summary>
    ''' Builds one LIKE clause per non-empty criterion, each ending in " AND"; Ort "Berlin" alone
    ''' gives "... Geloescht = 0 AND Ort LIKE '%BERLIN%'" once the trailing AND is cut.
    ''' </summary>
    Private Sub loadResults(ByVal Suchname As String, ByVal Vorname As String, ByVal Nachname As String, ByVal Ort As String, ByVal PLZ As String, ByVal Telefon As String)
        If isLiBraSMode Then
            loadResultsLiBraS(Suchname, Vorname, Nachname, Ort, PLZ, Telefon)
            Exit Sub
        End If

        Dim SQL As String = "SELECT Nummer, Suchname, Strasse, Ort, Telefon FROM Adressen WHERE Geloescht = 0" & getGruppenSQL() & " AND"
        Dim Suchkriterien As Boolean

        If Suchname <> "" Then _
        SQL += " Suchname LIKE '%" & Replace(UCase(Suchname), "'", "''") & "%' AND" : Suchkriterien = True
        If Vorname <> "" Then _
            SQL += " Vorname LIKE '%" & Replace(UCase(Vorname), "'", "''") & "%' AND" : Suchkriterien = True
        If Nachname <> "" Then _
            SQL += " Nachname LIKE '%" & Replace(UCase(Nachname), "'", "''") & "%' AND" : Suchkriterien = True
        If Ort <> "" Then _
            SQL += " Ort LIKE '%" & Replace(UCase(Ort), "'", "''") & "%' AND" : Suchkriterien = True
        If PLZ <> "" Then _
            SQL += " PLZ LIKE '%" & Replace(PLZ, "'", "''") & "%' AND" : Suchkriterien = True
        ' A phone criterion matches any of Telefon, Fax or Mobil. PLZ and phone values are not
        ' uppercased.
        If Telefon <> "" Then _
            SQL += " (Telefon LIKE '%" & Replace(Telefon, "'", "''") & "%' OR Fax LIKE '%" & Replace(Telefon, "'", "''") & "%' OR Mobil LIKE '%" & Replace(Telefon, "'", "''") & "%') AND" : Suchkriterien = True
        ' The trailing AND is cut only when at least one criterion added a clause.
        If Suchkriterien Then
            If SQL.Substring(SQL.Length - 3, 3) = "AND" Then _
            SQL = Trim(SQL.Substring(0, SQL.Length - 3))
        End If

        SQL = objStrings.UmlauteSQLite(SQL)
        Dim dt As DataTable
        Try
            dt = objCon.executeQueryDataTable(SQL, objCon.Connection)
            insertResultsToDataGrid(dt, grdKunden, True, True)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' In LiBraS mode a non-blank number only unlocks the choose button. Otherwise the bindings are
    ''' cleared and the full row is copied into the detail controls.
    ''' </summary>
    Private Sub loadKundeDetail(ByVal AdrNr As String)

        If isLiBraSMode Then
            If Trim(AdrNr) <> "" Then
                setZugriffberechtigung(True, True, False, False, False)
                cmd_KundeGewaehlt.Visible = True
                cmd_KundeGewaehlt.Enabled = True
            End If
        Else
            deletDataBindings()
            If Trim(AdrNr) <> "" Then
                lbl_Statistik_Kundennummer.Text = AdrNr
                Dim dt As DataTable, row As DataRow
                dt = objCon.executeQueryDataTable("SELECT * FROM Adressen WHERE Nummer = " & AdrNr, objCon.Connection)
                row = dt.Rows(0)
                Try
                    ' Gruppe 1, 2 and 3 select combo items 0, 1 and 2; any other value leaves the
                    ' combo text as it was.
                    Select Case row("Gruppe").ToString
                        Case "1"
                            cmb_Gruppe.Text = cmb_Gruppe.Items(0).ToString
                        Case "2"

                            cmb_Gruppe.Text = cmb_Gruppe.Items(1).ToString
                        Case "3"
                            cmb_Gruppe.Text = cmb_Gruppe.Items(2).ToString
                    End Select
                    txt_AdrNummer.Text = row(0).ToString
                    txt_Suchname.Text = row("Suchname").ToString
                    txt_Vorname.Text = row("Vorname").ToString
                    txt_Nachname.Text = row("Nachname").ToString
                    txt_Strasse.Text = row("Strasse").ToString
                    txt_Ort.Text = row("Ort").ToString
                    txt_PLZ.Text = row("PLZ").ToString
                    cmb_Land.Text = row("Land").ToString
                    cmb_Anrede.Text = row("Anrede").ToString
                    txt_telefon.Text = row("Telefon").ToString
                    txt_telefon2.Text = row("Telefon2").ToString
                    txt_Fax.Text = row("Fax").ToString
                    txt_Email.Text = row("Email").ToString
                    txt_Handynummer.Text = row("Mobil").ToString
                    txt_Notiz.Text = row("Notiz").ToString
                    ' CloseMe later compares this text with "GESPERRT" to decide whether a warning
                    ' is needed.
                    cmb_Bonitaet.Text = row("Bonitaet").ToString
                    txt_interessen.Text = row("Interessen").ToString
                    setZugriffberechtigung(True, True, False, False, False)
                    checkBonitaet()
                    ' The statistics queries run only while their tab is showing.
                    If tabControl_Kunden.SelectedTab.Equals(tab_Statistik) Then
                        StatistikBerechnen()
                    End If
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works on the grid selection through curAdressnummer, not on a number argument, and wraps the
    ''' queries in setLoadWait.
    ''' </summary>
    Private Sub StatistikBerechnen()

        setLoadWait(True)
        lbl_Statistik_Kundennummer.Text = curAdressnummer
        Dim intAnzPositionen As Integer = objCon.getAnzahlBestellpositionen(curAdressnummer)
        Dim intAnzBestellungen As Integer = objCon.getAnzahlBestellungen(curAdressnummer)
        Dim dblBestellwert As Double = objCon.getBestellwert(curAdressnummer)
        lbl_Statistik_AnzahlBestellpositionen.Text = intAnzPositionen.ToString
        lbl_Statistik_AnzahlBestellungen.Text = intAnzBestellungen.ToString
        lbl_Statistik_Bestellwert.Text = Format(dblBestellwert, "0.00 €")
        ' The average is per order position: a value of 250.00 over 4 positions shows 62.50 €.
        ' With zero positions it shows 0.00 € to avoid dividing by zero.
        If intAnzPositionen <> 0 Then
            lbl_Statistik_BestellwertAverage.Text = Format(Math.Round(dblBestellwert / intAnzPositionen, 2), "0.00 €")
        Else
            lbl_Statistik_BestellwertAverage.Text = Format(0, "0.00 €")
        End If
        insertResultsToDataGrid(objCon.getBestelldaten(curAdressnummer), grd_Statistik, False, False)
        setLoadWait(False)
    End Sub

End Class
