' Shows and edits the ISBN prefix assignments in Artikel_Verlagszuweisung for one supplier
' address. On load, LoadFormular fills the publisher-group combo, and ShowAdresse calls
' grdKopfSetzen, which loads the address's prefix rows into an editable SqlConnectResult bound
' through bsVerlagszusammenschlüsseKopf to the grid and its navigator. Adding, deleting and most
' grid edits write to the database, call VerlagsDaten_denArtikelnZuweisen(False), and then rebuild
' the grid and the delete button state. CellBeginEdit stores the old combination and delivery
' numbers in two fields, and CellValueChanged compares the new values against them. Several steps
' read the current address row from the main form's bsAdr and AdrSqlRe, so that row must already
' be loaded.
Imports BelleTra.Adressen.AdrBaum
Imports BelleTra.Adressen.Allgemein
Imports BelleTra.Adressen.Allgemein.AdrConnect
Imports Quatero.Basis.Datentypen
Imports BelleTra.Artikel.Daten
Imports Belletra.Basis.Variablen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank

''' <summary>
''' Implements IAdrDetailForm, so the address main form can drive it through ShowAdresse, Adresse,
''' SqlRe and the refresh hooks.
''' </summary>
Public Class AdrDetailsVerlagszusammenschlüsse
    Inherits EvrovanForm
    Implements IAdrDetailForm

    Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        InitializeComponent()
        ' InitializeComponent must run before the buttons are added to the list below, because
        ' btnPrev and btnNext are Nothing until the designer code creates them.
        m_Adresse = nAdresse
        m_MainForm = nMainForm

        'Steuerung der zu aktivierendne Controls
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnPrev)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnNext)
    End Sub

    ''' <summary>
    ''' Supplies the Nummer that filters the grid query and that is written as AdressNummer by every
    ''' update in cmdAdd_Click.
    ''' </summary>
    Private m_Adresse As Adresse
    Private m_MainForm As AdrMain

    ''' <summary>
    ''' Editable result that holds the prefix rows shown in the grid; CellValueChanged writes grid
    ''' edits back through its SaveChanges.
    ''' </summary>
    Private m_SqlReKopf As SqlConnectResult
    Private m_SqlRePos As SqlConnectResult

    Private Sub AdrDetailsReservierungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The combo must have its DataSource and ValueMember before ShowAdresse sets
        ' SelectedValue; otherwise that value could not match an item.
        Me.LoadFormular()

        Me.ShowAdresse()

    End Sub

    Private Sub LoadFormular()

        With cmbVerlagsgruppe
            .DataSource = Nothing
            ' A fixed row with Nummer 0 and '<undefiniert>' is joined with UNION to all supplier
            ' addresses whose TypID is Verlagszusammenschluss or Standard. ORDER BY sorts the
            ' whole combined list by Suchname.
            .DataSource = SQLConnect.GetData("Select 0 as Nummer, '<undefiniert>' as Suchname UNION " & _
                                                                    "SELECT Nummer, Suchname " & _
                                                                                    "FROM Adressen " & _
                                                                                    "WHERE Gruppe=" & AdrGruppe.Lieferant & " AND (TypID=" & LieferantTyp.Verlagszusammenschluss & " OR TypID=" & LieferantTyp.Standard & ") " & _
                                                                                    "ORDER BY Suchname", False)
            .ValueMember = "Nummer"
            .DisplayMember = "Suchname"
        End With
    End Sub

    Private Sub ShowAdresse()

        Me.ShowAdresse(Nothing)
        ' Runs even when grdKopfSetzen skipped its rebuild. NZ turns a DBNull ZusammenschlussID
        ' into 0, which selects the '<undefiniert>' entry.
        Me.cmbVerlagsgruppe.SelectedValue = UtilInt.NZ(Me.m_MainForm.bsAdr.DataSource.Rows(0).Item("ZusammenschlussID"), 0)

    End Sub

    ''' <summary>
    ''' Rebuilds the grid only when the main form and its bsAdr data exist, the grid carries no
    ''' property bindings and an address is set; otherwise it does nothing.
    ''' </summary>
    Private Sub grdKopfSetzen()

        If Not Me.m_MainForm Is Nothing Then
            If Not Me.m_MainForm.bsAdr.DataSource Is Nothing Then
                If Me.grdVerlagszusammanschlüsse.DataBindings.Count <= 0 Then
                    If Not m_Adresse Is Nothing Then

                        Me.cmbVerlagsgruppe.SelectedValue = UtilInt.NZ(Me.m_MainForm.bsAdr.DataSource.Rows(0).Item("ZusammenschlussID"), 0)

                        ' isnull turns NULL numbers into 0, so the combo columns can match their 0
                        ' '<undefiniert>' entry and the zero checks in CellValueChanged see 0
                        ' rather than DBNull.
                        Dim m_sql As String = "SELECT [ID]" & vbCrLf & _
                        ",isnull([AdressNummer],0) as AdressNummer" & vbCrLf & _
                        ",isnull([AdressGruppe],0) as AdressGruppe" & vbCrLf & _
                        ",[ISBNPräfix]" & vbCrLf & _
                        ",[Bezeichnung]" & vbCrLf & _
                        ",[Rabatt]" & vbCrLf & _
                        ",[VerlagzusammenschlussBezeichnung]" & vbCrLf & _
                        ",[changed]" & vbCrLf & _
                        ",isnull([Auslieferung_AdrNummer],0) as Auslieferung_AdrNummer" & vbCrLf & _
                        ",isnull([ZusammenSchluss_AdrNummer],0) as ZusammenSchluss_AdrNummer FROM Artikel_Verlagszuweisung WHERE Artikel_Verlagszuweisung.AdressNummer=" & m_Adresse.Nummer & " AND Artikel_Verlagszuweisung.AdressGruppe=" & AdrGruppe.Lieferant

                        ' If GetDataEdit returns Nothing, the grid and buttons keep their previous
                        ' state.
                        m_SqlReKopf = AdrConnect.SqlConnector.GetDataEdit(m_sql)

                        If Not m_SqlReKopf Is Nothing Then
                            With Me.grdVerlagszusammanschlüsse
                                ' The grid is detached before the binding source gets the new
                                ' table, so it is not bound while the source switches tables.
                                .DataSource = Nothing
                            End With
                            With Me.bsVerlagszusammenschlüsseKopf
                                .DataSource = Nothing
                                .DataSource = m_SqlReKopf.DataTable
                            End With

                            Me.bNavVerlagszusammenschlüsse.BindingSource = Me.bsVerlagszusammenschlüsseKopf

                            With Me.grdVerlagszusammanschlüsse
                                ' Only the designer-defined columns are shown, bound by their
                                ' DataPropertyName, so extra query columns such as changed create
                                ' no grid columns.
                                .AutoGenerateColumns = False
                                .DataSource = Me.bsVerlagszusammenschlüsseKopf

                                With CType(.Columns("Verlagszusammenschluss"), DataGridViewComboBoxColumn)
                                    .DataSource = Nothing
                                    ' Builds the list from existing prefix rows: one entry per
                                    ' distinct pair of number and Bezeichnung. Rows (12,'A'),
                                    ' (12,'A') and (12,'B') give the entries 0, 12 'A' and 12 'B',
                                    ' so one number can appear twice if it carries two names.
                                    .DataSource = SQLConnect.GetData("SELECT 0 As Nummer,'<undefiniert>' As Suchname UNION ALL SELECT Isnull(av.Zusammenschluss_AdrNummer,0) as Nummer, isNull(av.Bezeichnung,'') as Suchname FROM Artikel_Verlagszuweisung as av WHERE av.Zusammenschluss_AdrNummer <> 0 GROUP BY av.Zusammenschluss_AdrNummer, av.Bezeichnung", False)
                                    .ValueMember = "Nummer"
                                    .DisplayMember = "Suchname"
                                End With

                                With CType(.Columns("Auslieferung"), DataGridViewComboBoxColumn)
                                    .DataSource = Nothing
                                    ' Same pattern for deliveries, pairing Auslieferung_AdrNummer
                                    ' with VerlagzusammenschlussBezeichnung.
                                    .DataSource = SQLConnect.GetData("SELECT 0 As Nummer,'<undefiniert>' As Suchname UNION ALL Select Isnull(av.Auslieferung_AdrNummer,0) as Nummer, isnull(av.VerlagzusammenschlussBezeichnung,'') as Suchname FROM Artikel_Verlagszuweisung as av WHERE av.Auslieferung_AdrNummer <> 0 GROUP BY av.Auslieferung_AdrNummer, av.VerlagzusammenschlussBezeichnung", False)
                                    .ValueMember = "Nummer"
                                    .DisplayMember = "Suchname"
                                End With

                                .ReadOnly = False

                                ' Columns 1 and 2 are the combination and delivery combos whose
                                ' indices CellValueChanged checks; they are made editable
                                ' explicitly.
                                .Columns(1).ReadOnly = False
                                .Columns(2).ReadOnly = False

                                .Enabled = True
                            End With

                            'Buttonsetzen
                            Me.EvrovanFormControlsEnabledSetzen = True
                            ' Applied only after a successful load, with the flag set just above.
                            Me.EvrovanForm_SetControlEnabled()
                        End If

                    End If

                End If
            End If

        End If


    End Sub

    ''' <summary>
    ''' Passing Nothing keeps the current address, which is how the parameterless overload refreshes
    ''' without changing it.
    ''' </summary>
    Public Sub ShowAdresse(ByVal nAdresse As Adresse) Implements IAdrDetailForm.ShowAdresse

        If Not nAdresse Is Nothing Then
            m_Adresse = nAdresse
        End If

        grdKopfSetzen()

        ' Must follow grdKopfSetzen, because the button state depends on the row count of the
        ' binding source it just refilled.
        Me.setDeleteItemsEnabled()

    End Sub

    'MainForm's Popup menu ansprechen
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' VB evaluates (e.Button = Right) = True from left to right, so the condition holds only
        ' for the right mouse button.
        If e.Button = Windows.Forms.MouseButtons.Right = True Then
            If Not Me.m_MainForm Is Nothing Then
                If Not Me.m_MainForm.AdrBaum Is Nothing Then
                    Me.m_MainForm.AdrBaum.CreatePopUpMenue(Me, False)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Required by IAdrDetailForm; it performs no work in this form.
    ''' </summary>
    Public Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain

    End Sub

    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel

    End Sub

    Private Sub btnEnabledStatus_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetControlStatus()
    End Sub

    Private Sub SetControlStatus()

        Me.btnNext.Visible = Me.btnEnabledStatus.Enabled
        Me.btnPrev.Visible = Me.btnPrev.Enabled

    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click

        If Not Me.m_MainForm Is Nothing Then
            If Not Me.m_MainForm.AdrBaum Is Nothing Then
                ' Selects the AdressDetail.Faktura node in the main form's address tree;
                ' btnNext_Click selects AdressDetail.Nachricht the same way.
                Me.m_MainForm.AdrBaum.SelectAnlegenNode(AdressDetail.Faktura)
            End If
        End If

    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click

        If Not Me.m_MainForm Is Nothing Then
            If Not Me.m_MainForm.AdrBaum Is Nothing Then
                Me.m_MainForm.AdrBaum.SelectAnlegenNode(AdressDetail.Nachricht)
            End If
        End If

    End Sub

    Public Property Adresse() As Adresse Implements IAdrDetailForm.Adresse
        Get
            Return m_Adresse
        End Get
        Set(ByVal value As Adresse)
            m_Adresse = value
        End Set
    End Property

    Public Property SqlRe() As SqlConnectResult Implements IAdrDetailForm.SqlRe

    Private Sub cmdLöschen_Click(sender As Object, e As EventArgs) Handles cmdLöschen.Click

        ' Takes the ISBNPräfix of the first selected grid row for both the question and the
        ' delete, so at least one row must be selected.
        If EvrovanMsgBox.Show("Soll der Präfix" & Me.grdVerlagszusammanschlüsse.Rows(Me.grdVerlagszusammanschlüsse.SelectedRows(0).Index).Cells("ISBNPräfix").Value & " wirklich entfernt werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Präfix entfernen", "Präfix nicht entfernen") = EvrovanMsgBoxResult.EvrovanYes Then

            Dim md As New clsDaten_Artikel_Verlagszuweisung

            md.Tool_Praefix_Löschen(Me.grdVerlagszusammanschlüsse.Rows(Me.grdVerlagszusammanschlüsse.SelectedRows(0).Index).Cells("ISBNPräfix").Value)

            ' After the prefix row is removed, the assignment data is pushed to the articles in
            ' the same way as after adding or editing.
            md.VerlagsDaten_denArtikelnZuweisen(False)


            ' Reload and button state follow the delete, so the grid and cmdLöschen reflect the
            ' row count after the removal.
            grdKopfSetzen()

            setDeleteItemsEnabled()

        End If

    End Sub

    ''' <summary>
    ''' With zero rows, the delete button is disabled, so cmdLöschen_Click cannot run without a row
    ''' to select.
    ''' </summary>
    Protected Sub setDeleteItemsEnabled()

        If Not Me.bsVerlagszusammenschlüsseKopf.Count > 0 Then
            Me.cmdLöschen.Enabled = False
        Else
            Me.cmdLöschen.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing or DBNull into an empty string, and doubling quotes keeps the
    ''' value inside a quoted SQL literal: O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal nWert As Object) As String
        Return Convert.ToString(nWert).Replace("'", "''")
    End Function

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click

        Dim ArBack As String() 'Nimmt Präfix(e) auf
        Dim m_PraefixString As String = Me.txtPraefix.Text

        If m_PraefixString = "" Then
            EvrovanMsgBox.Show("Der Präfix darf nicht leer sein!", EvrovanMsgBoxStyle.ButtonOKOnly)
            Me.txtPraefix.Focus()
            Exit Sub
        End If

        ' The discount is entered as a percentage and divided by 100 when a new prefix is created,
        ' so 15 is stored as 0.15.
        If Me.txtRabatt.Text = "" OrElse IsNumeric(Me.txtRabatt.Text) = False Then
            EvrovanMsgBox.Show("Der Rabatt darf nicht leer oder muss eine gültige Zahl sein!", EvrovanMsgBoxStyle.ButtonOKOnly)
            Me.txtRabatt.Focus()
            Exit Sub
        End If

        ' The '<undefiniert>' entry has value 0 and passes this check; only a missing selection or
        ' a negative value is rejected.
        If Me.cmbVerlagsgruppe.SelectedValue Is Nothing OrElse Me.cmbVerlagsgruppe.SelectedValue < 0 Then
            EvrovanMsgBox.Show("Die Verlagsgruppe darf nicht leer sein!", EvrovanMsgBoxStyle.ButtonOKOnly)
            Me.cmbVerlagsgruppe.Focus()
            Exit Sub
        End If

        ' A comma takes precedence over a semicolon: "1,2;3" splits into "1" and "2;3". Text with
        ' neither separator becomes a single prefix.
        If InStr(m_PraefixString, ",") > 0 Then
            ArBack = m_PraefixString.Split(",")
        Else
            If InStr(m_PraefixString, ";") > 0 Then
                ArBack = m_PraefixString.Split(";")
            Else
                ArBack = {m_PraefixString}
            End If
        End If

        Dim mDaten As New clsDaten_Artikel_Verlagszuweisung

        'DS-Check(s) für Mehrfachprüfungen
        'DS wird überschrieben / Präfix umziehen?
        Dim mDatenVorhanden As Boolean = False
        'Speichern der Änderungen ohne Bestätigung?
        Dim mDatenUebernehmen As Boolean = False

        'Alle Präfixe durchlaufen und eintragen
        If ArBack.Count > 1 Then

            ' With several prefixes, the move question is asked once. Setting mDatenVorhanden
            ' suppresses the per-prefix question in the loop, and a Yes to the follow-up question
            ' is reused for every prefix.
            If EvrovanMsgBox.Show("Sie haben mehrere Präfixe angegeben. Sollten Präfixe bereits vorhanden sein, werden diese dem aktuellen Lieferanten zugeordnet", EvrovanMsgBoxStyle.ButtonYesNo, "JA - Präfix umziehen", "Abbrechen") = EvrovanMsgBoxResult.EvrovanNo Then
                Me.txtPraefix.Focus()
                Exit Sub
            End If

            mDatenVorhanden = True

            mDatenUebernehmen = EvrovanMsgBox.Show("Sollten sich duch den Umzug des Präfix auch die Auslieferung und / oder der Zusammenschluss ändern, sollen diese Daten dann ebenfalls angepasst werden", EvrovanMsgBoxStyle.ButtonYesNo, "JA - Daten aktualisieren", "NEIN - Daten unverändert lassen") = EvrovanMsgBoxResult.EvrovanYes
        End If


        For i = 0 To ArBack.Count - 1

            'Zu bearbeitender Praefix
            Dim mPraefix = ArBack(i)
            ' Hyphens, dots and spaces are removed, so " 978-3.12" becomes "978312"; this also
            ' strips spaces left after the split. A prefix that does not yet exist is created with
            ' the current combo value, this address and the discount divided by 100.
            mPraefix = Belletra.Export.UtilString.ReplaceMisc(mPraefix, {"-", ".", " "}, "")

            'Anlegen, wenn noch nicht vorhanden

            'Existiert der Präfix schon - Verfahrensabfragen
            If Not UtilInt.NZ(SQLConnect.DCount("ISBNPräfix", "Artikel_Verlagszuweisung", "ISBNPräfix='" & SqlText(mPraefix) & "'")) > 0 Then
                'Nein? Bitte ohne weitere Couplings, Dialoge etc. speichern...
                mDaten.Tool_Praefix_Anlegen(mPraefix, Me.cmbVerlagsgruppe.SelectedValue, m_Adresse.Nummer, CDbl(Me.txtRabatt.Text) / 100, -1)

            Else

                ' Reached only for a single prefix, because several prefixes set mDatenVorhanden.
                ' Declining exits before any write, article update or grid refresh.
                If Not mDatenVorhanden Then
                    ' The question is asked for each existing prefix unless mDatenUebernehmen is
                    ' already True. A No still moves the prefix, but only Changed and AdressNummer
                    ' are updated.
                    If EvrovanMsgBox.Show("ISBNPräfix schon vorhanden! Soll der Präfix dem aktuellen Lieferanten zugeordnet werden", EvrovanMsgBoxStyle.ButtonYesNo, "JA - Präfix umziehen", "Abbrechen") <> EvrovanMsgBoxResult.EvrovanYes Then
                        Exit Sub
                    End If
                End If

                'Nach der Änderung des Präfix, Datenupdate des Verlages vornehmen
                If mDatenUebernehmen OrElse EvrovanMsgBox.Show("Sollten sich duch den Umzug des Präfix auch die Auslieferung und / oder der Zusammenschluss ändern, sollen diese Daten dann ebenfalls angepasst werden", EvrovanMsgBoxStyle.ButtonYesNo, "JA - Daten aktualisieren", "NEIN - Daten unverändert lassen") = EvrovanMsgBoxResult.EvrovanYes Then

                    ' Branches on the TypID of the current supplier in the main form's AdrSqlRe. A
                    ' delivery supplier becomes the prefix's Auslieferung and clears the
                    ' combination to 0 and ''. Any type not handled below only sets Changed and
                    ' AdressNummer.
                    If m_MainForm.AdrSqlRe.DataTable.Rows(0).Item("TypID") = LieferantTyp.Auslieferung Then

                        SQLConnect.RunSql("Update Artikel_Verlagszuweisung SET ZusammenSchluss_AdrNummer=0, Bezeichnung='', Auslieferung_AdrNummer=" & m_Adresse.Nummer & ", VerlagzusammenschlussBezeichnung='" & SqlText(Me.m_MainForm.AdrSqlRe.DataTable.Rows(0).Item("SuchName")) & "',Changed=1, AdressNummer=" & m_Adresse.Nummer & " WHERE ISBNPräfix='" & SqlText(mPraefix) & "'", True, True, 30)


                    ElseIf m_MainForm.AdrSqlRe.DataTable.Rows(0).Item("TypID") = LieferantTyp.Verlagszusammenschluss Then

                        ' A combination supplier becomes the prefix's combination, and its own
                        ' AuslieferungID becomes the delivery. NZ yields 0 if no supplier address
                        ' with that number exists, and SqlText turns a missing name into an empty
                        ' string.
                        Dim mAuslieferungNummer As Integer = UtilInt.NZ(SQLConnect.DLookUp("Nummer", "Adressen", "Gruppe=" & AdrGruppe.Lieferant & " AND Nummer=" & m_MainForm.AdrSqlRe.DataTable.Rows(0).Item("AuslieferungID")), 0)
                        Dim mAuslieferungsname As String = SQLConnect.DLookUp("Suchname", "Adressen", "Gruppe=" & AdrGruppe.Lieferant & " AND Nummer=" & m_MainForm.AdrSqlRe.DataTable.Rows(0).Item("AuslieferungID"))

                        SQLConnect.RunSql("Update Artikel_Verlagszuweisung SET ZusammenSchluss_AdrNummer=" & m_Adresse.Nummer & ", Bezeichnung='" & SqlText(Me.m_MainForm.AdrSqlRe.DataTable.Rows(0).Item("SuchName")) & "', Auslieferung_AdrNummer=" & mAuslieferungNummer & ", VerlagzusammenschlussBezeichnung='" & SqlText(mAuslieferungsname) & "',Changed=1, AdressNummer=" & m_Adresse.Nummer & " WHERE ISBNPräfix='" & SqlText(mPraefix) & "'", True, True, 30)

                    ElseIf m_MainForm.AdrSqlRe.DataTable.Rows(0).Item("TypID") = LieferantTyp.Standard Then

                        'Adresse dem Vereinbarungsdatensatz zugeordnet

                        Dim mZusammenschlussNummer As Integer = UtilInt.NZ(SQLConnect.DLookUp("Nummer", "Adressen", "Gruppe=" & AdrGruppe.Lieferant & " AND Nummer=" & m_MainForm.AdrSqlRe.DataTable.Rows(0).Item("ZusammenSchlussID")), 0)


                        ' For a standard supplier, the combination comes from its
                        ' ZusammenSchlussID and the delivery from that combination's
                        ' AuslieferungID. For example, supplier 500 with ZusammenSchlussID 200,
                        ' where address 200 has AuslieferungID 300, gives Zusammenschluss 200,
                        ' Auslieferung 300 and AdressNummer 500.
                        Dim mZusammenschlusssName As String = SQLConnect.DLookUp("Suchname", "Adressen", "Gruppe=" & AdrGruppe.Lieferant & " AND Nummer=" & m_MainForm.AdrSqlRe.DataTable.Rows(0).Item("ZusammenSchlussID"))
                        Dim mAuslieferungNummer As Integer = UtilInt.NZ(SQLConnect.DLookUp("AuslieferungID", "Adressen", "Gruppe=" & AdrGruppe.Lieferant & " AND Nummer=" & mZusammenschlussNummer), 0)
                        Dim mAuslieferungsname As String = SQLConnect.DLookUp("Suchname", "Adressen", "Gruppe=" & AdrGruppe.Lieferant & " AND Nummer=" & mAuslieferungNummer)

                        SQLConnect.RunSql("Update Artikel_Verlagszuweisung SET ZusammenSchluss_AdrNummer=" & mZusammenschlussNummer & ", Bezeichnung='" & SqlText(mZusammenschlusssName) & "', Auslieferung_AdrNummer=" & mAuslieferungNummer & ", VerlagzusammenschlussBezeichnung='" & SqlText(mAuslieferungsname) & "',Changed=1, AdressNummer=" & m_Adresse.Nummer & " WHERE ISBNPräfix='" & SqlText(mPraefix) & "'", True, True, 30)

                    Else

                        'Nur Updaten...
                        SQLConnect.RunSql("Update Artikel_Verlagszuweisung SET Changed=1, AdressNummer=" & m_Adresse.Nummer & " WHERE ISBNPräfix='" & SqlText(mPraefix) & "'", True, True, 30)

                    End If

                Else

                    'Nur Updaten...
                    SQLConnect.RunSql("Update Artikel_Verlagszuweisung SET Changed=1, AdressNummer=" & m_Adresse.Nummer & " WHERE ISBNPräfix='" & SqlText(mPraefix) & "'", True, True, 30)
                End If
            End If

        Next

        ' Runs once after all prefixes are processed, not once per prefix; it is followed by the
        ' reload and button refresh.
        mDaten.VerlagsDaten_denArtikelnZuweisen(False)

        grdKopfSetzen()

        setDeleteItemsEnabled()

    End Sub

    ''' <summary>
    ''' Set by CellBeginEdit before an edit starts and read by CellValueChanged; a value of 0 blocks
    ''' the propagation of the change to other rows.
    ''' </summary>
    Private alteZusammenschlussNr As Long = 0
    Private alteAuslieferungNr As Long = 0

    Private Sub grdVerlagszusammanschlüsse_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdVerlagszusammanschlüsse.CellValueChanged

        Dim aktZusammenschlussNr As Long = 0
        Dim aktAuslieferungNr As Long = 0
        Dim aktPraefix As String = ""


        'ZAhl? und Praefix aus der akt. EP holen
        Try
            If Not grdVerlagszusammanschlüsse.CurrentRow Is Nothing Then
                'Zusammmenschluss / Auslieferung im Kopf aktualisieren

                'Neue Zuweisung speichern
                aktZusammenschlussNr = grdVerlagszusammanschlüsse.CurrentRow.Cells("Verlagszusammenschluss").Value
                ' Cell values are converted implicitly to Long and String. A value that cannot
                ' convert throws, and the Catch skips straight to the refresh after it.
                aktAuslieferungNr = grdVerlagszusammanschlüsse.CurrentRow.Cells("Auslieferung").Value
                aktPraefix = grdVerlagszusammanschlüsse.CurrentRow.Cells("ISBNPräfix").Value

                'Alt ist neu geworden, daher NZ()
                Dim aktRabatt As Double = UtilDouble.NZ(grdVerlagszusammanschlüsse.CurrentRow.Cells("Rabatt").Value, 0)

                Dim md As New clsDaten_Artikel_Verlagszuweisung

                'Verlagszusammenschluss aktualisieren
                'Artikel_Verlagszuweisung: Update from to und Änderungen speichern...
                If e.ColumnIndex = 1 Then

                    ' Column 1 is the combination. The change spreads by prefix only when the
                    ' prefix is set and both the old and new numbers are non-zero; choosing
                    ' '<undefiniert>' still saves the row through SaveChanges.
                    If Not aktPraefix = "" AndAlso Not alteZusammenschlussNr = 0 AndAlso Not aktZusammenschlussNr = 0 Then
                        md.Tool_ZusammenSchlussUpdateBei_Praefix(aktPraefix, aktZusammenschlussNr, alteZusammenschlussNr)

                        md.VerlagsDaten_denArtikelnZuweisen(False)

                    End If


                    'Verlagsauslieferung aktualisieren
                ElseIf e.ColumnIndex = 2 Then

                    ' Column 2 is the delivery. The change spreads keyed by the combination number
                    ' rather than the prefix, and only when all four numbers are non-zero.
                    If Not aktZusammenschlussNr = 0 AndAlso Not aktAuslieferungNr = 0 AndAlso Not alteZusammenschlussNr = 0 AndAlso Not alteAuslieferungNr = 0 Then

                        md.Tool_AuslieferungUpdateBei_ZusammenSchluss(aktZusammenschlussNr, aktAuslieferungNr, alteAuslieferungNr)

                        md.VerlagsDaten_denArtikelnZuweisen(False)

                    End If

                    'Und den eigentlichen Eintrag in der App updaten...
                End If

                ' Writes the edited grid row for every column, including columns that have no
                ' special handling here.
                m_SqlReKopf.SaveChanges()

                ' Column 3 is the discount. Values above 1 count as percentages, so 15 becomes
                ' 0.15, while 0.15 and exactly 1 stay as they are. Replacing the comma gives SQL
                ' "0.15" when the culture formats the number as "0,15", and every row with this
                ' prefix receives the value.
                If e.ColumnIndex = 3 Then
                    If aktRabatt > 1 Then
                        aktRabatt = aktRabatt / 100
                    End If
                    If Not UtilString.IsStringLeer(aktPraefix) Then SQLConnect.RunSql(String.Format("UPDATE Artikel_Verlagszuweisung set Rabatt = {0} where ISBNPräfix = '{1}'", aktRabatt.ToString().Replace(",", "."), SqlText(aktPraefix)), True, True, 30)
                End If


            End If

        Catch ex As Exception

        End Try


        ' Reload and button refresh also run when the Try block failed.
        grdKopfSetzen()

        setDeleteItemsEnabled()

    End Sub

    Private Sub grdVerlagszusammanschlüsse_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdVerlagszusammanschlüsse.CellBeginEdit

        Try
            ' If there is no current row or a value cannot convert, the fields keep the values
            ' from the previous edit.
            alteZusammenschlussNr = grdVerlagszusammanschlüsse.CurrentRow.Cells("Verlagszusammenschluss").Value
            alteAuslieferungNr = grdVerlagszusammanschlüsse.CurrentRow.Cells("Auslieferung").Value
        Catch ex As Exception

        End Try

    End Sub

    Private Sub grdVerlagszusammanschlüsse_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdVerlagszusammanschlüsse.DataError
        ' Handling the event replaces the grid's default error dialog, and Cancel drops the
        ' failing value, for example a number missing from a combo column's list.
        e.Cancel = True

    End Sub
End Class
