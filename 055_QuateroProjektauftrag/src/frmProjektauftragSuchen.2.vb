' Runs the search dialog for project orders ("P") and direct-work jobs ("R"). Saved filters are
' restored from the user registry when the registry key is set. ResultListLaden reads the
' temporary result table for this ProgID, filtered by the bit masks of the nodes checked in
' ConfigTree, and binds it to ResultList. CheckResultListLaden and SucheStep2Beendet end the
' background searches and reload the list. Entering a row highlights the matching tree nodes and
' fills the cached detail grid. Pressing Enter, or getting a single automatic hit, hands the
' choice to objParent and closes the form.
Option Explicit On

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.CallType
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Anschrift
Imports Quatero.Basis.Registry
Imports System.Diagnostics
Imports Quatero.Projektauftrag.Datenzugriff.clsProjektauftragVorgangDetails
Imports Quatero.Projektauftrag.Datenzugriff


Partial Public Class frmProjektauftragSuchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Setting a non-empty key restores the saved filters, stored under the key plus a suffix such
    ''' as "_NurAktiv". Setting an empty string only stores it and leaves the controls unchanged.
    ''' </summary>
    Public Property RegKeyFürSpeicherung() As String
        Get
            Return (strRegKeyFürSpeicherung)
        End Get
        Set(ByVal Value As String)
            strRegKeyFürSpeicherung = Value
            If Value <> "" Then
                Dim regNurAktive As New RegistryBool(RegistrySection.Benutzer)
                Dim regVorgangNRFilter As New RegistryStr(RegistrySection.Benutzer)
                blnBearbeitungsstatusAktiv.Checked = regNurAktive.GetSetting(RegKeyFürSpeicherung & "_NurAktiv", False)
                FilterVorgangNr.Text = regVorgangNRFilter.GetSetting(RegKeyFürSpeicherung & "_VorgangNrFilter", "")
                ' The date range is not restored. It always starts at 1 January 1995 and ends
                ' today, so a later search is not narrowed by a stale saved range.
                VonDatumeingrenzung.Text = CStr(DateSerial(1995, 1, 1))
                BisDatumeingrenzung.Text = CStr(Today)
                ' regVorgangNRFilter reads the range choice too, since it is a plain string
                ' setting. It defaults to "Eingrenzung" when nothing is saved.
                DatumBereichauswahl.Text = regVorgangNRFilter.GetSetting(RegKeyFürSpeicherung & "_DatumEingrenzung", "Eingrenzung")
            End If

        End Set
    End Property
    ''' <summary>
    ''' The getter reports only Enabled, but the setter switches Enabled and Visible together, so a
    ''' locked type choice is also hidden.
    ''' </summary>
    Public Property VorgangArtWechselErlauben() As Boolean
        Get
            VorgangArtWechselErlauben = AuswahlProgrammteil.Enabled
        End Get
        Set(ByVal Value As Boolean)
            AuswahlProgrammteil.Enabled = Value
            AuswahlProgrammteil.Visible = Value
        End Set
    End Property
    ''' <summary>
    ''' Item 0 of AuswahlProgrammteil is the project-order type. Changing it refills the status list
    ''' so that the list matches the chosen types.
    ''' </summary>
    Public Property ProjektauftragSuchen() As Boolean
        Get
            ProjektauftragSuchen = AuswahlProgrammteil.GetItemChecked(0)
        End Get
        Set(ByVal Value As Boolean)
            AuswahlProgrammteil.SetItemChecked(0, Value)
            ListeAuftragStatusBesetzen()
        End Set
    End Property
    ''' <summary>
    ''' Item 1 of AuswahlProgrammteil is the direct-work type. Like item 0, changing it refills the
    ''' status list.
    ''' </summary>
    Public Property RegievorgangSuchen() As Boolean
        Get
            RegievorgangSuchen = AuswahlProgrammteil.GetItemChecked(1)
        End Get
        Set(ByVal Value As Boolean)
            AuswahlProgrammteil.SetItemChecked(1, Value)
            ListeAuftragStatusBesetzen()
        End Set
    End Property

    Public Property ProgID() As String
        Get
            Return strProgID
        End Get
        Set(ByVal Value As String)
            strProgID = Value
        End Set
    End Property

#Region "Auswahl"
    ''' <summary>
    ''' Enter confirms the first selected row. If there is no selection or a cell is missing, the
    ''' exception is swallowed and the form stays open.
    ''' </summary>
    Private Sub ResultList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ResultList.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                objParent.GewählterVorgang_Art = CStr(ResultList.SelectedRows(0).Cells("Herkunft").Value)
                objParent.GewählterVorgang_AuftragNr = CStr(ResultList.SelectedRows(0).Cells("ProjektNr").Value)
                Me.Close()
            Catch exc As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each mask column is a bit field. Bit n (value 2^(n-1)) stands for tree node
    ''' "&lt;prefix&gt;_n", and matching nodes are coloured LightBlue to show which fields the hit
    ''' came from.
    ''' </summary>
    Private Sub ResultList_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ResultList.RowEnter
        Dim lngAuftragAdrFelder, lngAuftragPrjFelder, lngAuftragDatumFelder As Integer
        Dim iAdr As Short
        Dim iFelderBit, iBit, iDatum As Integer
        ' The tree is only recoloured while it is shown (button text "<<<") and no background
        ' search is still filling the grid.
        If cmdConfigTree.Text = "<<<" And Not blnProjektSucheLäuft And Not blnRegieSucheLäuft Then         'Tree anzeigen
            For iAdr = 1 To 4
                Try
                    ' If an address mask cannot be read, for example because no row is selected
                    ' yet, the whole handler ends and the address and detail panes below are not
                    ' updated.
                    lngAuftragAdrFelder = CInt(ResultList.SelectedRows(0).Cells("Adresse" & Trim(Str(iAdr)) & "Felder").Value)
                    ConfigTree.Nodes("Adr" & Trim(Str(iAdr))).BackColor = Color.Transparent
                Catch exc As Exception
                    Exit Sub
                End Try
                iFelderBit = 1
                ' The loop runs up to the highest bit of the current mask OR the previous row's
                ' mask, so bits highlighted for the last row are cleared too. Example: current 5,
                ' last 2, combined 7, so bits 1 to 3 run (1 blue, 2 cleared, 3 blue) and the loop
                ' stops at bit 4 because 8 > 7.
                Do While 2 ^ (iFelderBit - 1) <= (lngAuftragAdrFelder Or lngLastAdrMarker(iAdr))     'solange noch Bits
                    Try
                        If (lngAuftragAdrFelder And CLng(2 ^ (iFelderBit - 1))) = 2 ^ (iFelderBit - 1) Then
                            ConfigTree.Nodes("Adr" & Trim(Str(iAdr))).Nodes("Adr" & Trim(Str(iAdr)) & "_" & iFelderBit).BackColor = System.Drawing.Color.LightBlue
                            ConfigTree.Nodes("Adr" & Trim(Str(iAdr))).BackColor = Color.LightBlue
                        Else
                            ConfigTree.Nodes("Adr" & Trim(Str(iAdr))).Nodes("Adr" & Trim(Str(iAdr)) & "_" & iFelderBit).BackColor = Color.Transparent
                        End If
                        iFelderBit = iFelderBit + 1
                    Catch exc As Exception
                        iFelderBit = iFelderBit + 1
                    End Try
                Loop
                ' The mask is remembered per address so that the next row's loop knows which
                ' highlights to clear.
                lngLastAdrMarker(iAdr) = lngAuftragAdrFelder
            Next
            Try
                lngAuftragPrjFelder = CInt(ResultList.SelectedRows(0).Cells("AuftragFelder").Value)
            Catch exc As Exception
                ' A missing project mask counts as 0, so only the previous row's highlights are
                ' cleared.
                lngAuftragPrjFelder = 0
            End Try
            iBit = 1
            Do While 2 ^ (iBit - 1) <= (lngAuftragPrjFelder Or lngLastProjektMarker)     'solange noch Bits
                Try
                    If (lngAuftragPrjFelder And CLng(2 ^ (iBit - 1))) = 2 ^ (iBit - 1) Then
                        ConfigTree.Nodes("Prj_" & Trim(Str(iBit))).BackColor = Color.LightBlue
                    Else
                        ConfigTree.Nodes("Prj_" & Trim(Str(iBit))).BackColor = Color.Transparent
                    End If
                    iBit = iBit + 1
                Catch exc As Exception
                    iBit = iBit + 1
                End Try
            Loop
            lngLastProjektMarker = lngAuftragPrjFelder

            Try
                lngAuftragDatumFelder = CInt(ResultList.SelectedRows(0).Cells("DatumFelder").Value)
            Catch exc As Exception
                lngAuftragDatumFelder = 0
            End Try
            ' The parent date node is reset first and turned blue again only if some date bit is
            ' set.
            ConfigTree.Nodes("Datum").BackColor = Color.Transparent

            ' Unlike the loops above, this try wraps the whole loop, so the first failing node
            ' lookup ends the date loop instead of skipping one bit.
            Try
                iDatum = 1
                Do While 2 ^ (iDatum - 1) <= (lngAuftragDatumFelder Or lngLastDatumMarker)
                    If (lngAuftragDatumFelder And CLng(2 ^ (iDatum - 1))) = 2 ^ (iDatum - 1) Then
                        ConfigTree.Nodes("Datum").Nodes("Datum_" & Trim(Str(iDatum))).BackColor = Color.LightBlue
                        ConfigTree.Nodes("Datum").BackColor = Color.LightBlue
                    Else
                        ConfigTree.Nodes("Datum").Nodes("Datum_" & Trim(Str(iDatum))).BackColor = Color.Transparent
                    End If
                    iDatum = iDatum + 1
                Loop
            Catch exc As Exception
                iDatum = iDatum + 1
            End Try
            lngLastDatumMarker = lngAuftragDatumFelder
        End If

        If Not blnProjektSucheLäuft And Not blnRegieSucheLäuft Then
            Try
                ' Only project-order rows may have their processing status edited in the grid. An
                ' empty Herkunft makes the comparison throw, and the column state is then left as
                ' it was.
                ResultList.Columns("BearbeitungsStatus").ReadOnly = (ResultList.SelectedRows(0).Cells("Herkunft").Value <> "P")       'Ausnässe falls leer
            Catch exc As Exception
            End Try
        End If
        Try
            ' SuchnameAdr1 fills the customer box and SuchnameAdr3 fills the project address box.
            ' Either becomes empty when the cell cannot be read.
            AnschriftKunde.Text = CStr(ResultList.SelectedRows(0).Cells("SuchnameAdr1").Value)
        Catch exc As Exception
            AnschriftKunde.Text = ""
        End Try
        Try
            AnschriftProjekt.Text = CStr(ResultList.SelectedRows(0).Cells("SuchnameAdr3").Value)
        Catch exc As Exception
            AnschriftProjekt.Text = ""
        End Try

        Try     'Ausnahme für kein Vorgang vorhanden
            ' The detail grid is filled from the cache or the database for this row's type and
            ' number.
            Call ShowVorgangDetails(CStr(ResultList.SelectedRows(0).Cells("Herkunft").Value), _
                                    CStr(ResultList.SelectedRows(0).Cells("ProjektNr").Value))       'Anzeige der Vorgangdetails Aufträge, Abschläge, Schlussrechnung usw....
        Catch exc As Exception
        End Try


    End Sub


#End Region

#Region "Suchroutinen"
    ''' <summary>
    ''' Detail lists are cached in objColVorgangDetails under type plus number, for example "P" and
    ''' "4711" give "P4711", so revisiting a row needs no new database query.
    ''' </summary>
    Private Sub ShowVorgangDetails(ByVal Art As String, ByVal VorgangNr As String)
        Dim objColVorgangDetailsAktuelleArt As Collection = Nothing
        Dim strSart As String
        Try
            AnzVorgangDetails.Visible = (Art = "P")
            ' Indexing a Collection with an unknown key throws. The catch then leaves the variable
            ' Nothing, which marks a cache miss.
            objColVorgangDetailsAktuelleArt = DirectCast(objColVorgangDetails(Art & VorgangNr), Collection) 'Ausnahme bei Cast fehler falls key nicht vorhanden
        Catch exc As Exception
        End Try

        If objColVorgangDetailsAktuelleArt Is Nothing Then

            ' Only project orders are loaded and cached. For direct-work rows the grid is cleared,
            ' and it is already hidden by the Visible line above.
            If Art = "P" Then
                objColVorgangDetailsAktuelleArt = Datenzugriff.evrovanProjektauftrag.GetVorhandeneVorgangsarten(SqlConnect.GetSqlCon, VorgangNr, False)
                objColVorgangDetails.Add(objColVorgangDetailsAktuelleArt, Art & VorgangNr)
            ElseIf Art = "R" Then
                AnzVorgangDetails.Rows.Clear()
            End If
        End If
        ' During the automatic search at load time the grid is not filled. A loaded list is still
        ' cached for later.
        If blnOnLoadSuche = False And Not (objColVorgangDetailsAktuelleArt Is Nothing) Then
            strSart = ""
            AnzVorgangDetails.Rows.Clear()
            ' Each cached entry gives one grid row: a short type label, SonstKey and the print
            ' date. The full status text is placed in the tooltip.
            For Each objVorgangArt As Datenzugriff.clsProjektauftragVorgangsart In objColVorgangDetailsAktuelleArt
                Select Case DirectCast(objVorgangArt, Datenzugriff.clsProjektauftragVorgangsart).AuftragStatus
                    Case Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                        strSart = "Angebot"
                    Case Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung
                        strSart = "Auftrag"
                    Case Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
                        strSart = "Schlussrech."
                    Case Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                        strSart = "Gutschrift"
                    Case Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                        strSart = "Liefers."
                    Case Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                        strSart = "Abschlag"
                End Select
                AnzVorgangDetails.Rows.Add(New Object() {strSart, CType(objVorgangArt, Datenzugriff.clsProjektauftragVorgangsart).SonstKey, objVorgangArt.AnzeigeDruckdatum})
                Try
                    AnzVorgangDetails.Rows(AnzVorgangDetails.Rows.Count - 1).Cells(0).ToolTipText = Datenzugriff.evrovanProjektauftrag.AB_GetStringFromStatus(CType(objVorgangArt, Datenzugriff.clsProjektauftragVorgangsart).AuftragStatus)
                Catch exc As Exception
                End Try

            Next
        End If
    End Sub

    ''' <summary>
    ''' Called for a background search of one type ("P" or "R"): it closes that reader and its
    ''' connection, clears the reference and the running flag, and for "P" also closes the progress
    ''' form.
    ''' </summary>
    Private Sub CheckResultListLaden(ByVal Herkunft As String)
        If Herkunft = "P" Then
            If Not IsNothing(objAsyncQryAuftrag) Then
                objAsyncQryAuftrag.Connection.Close()
                objAsyncQryAuftrag.Close()
                objAsyncQryAuftrag = Nothing
            End If
            If Not objMultiThreadForm Is Nothing Then
                objMultiThreadForm.Close()
                objMultiThreadForm = Nothing
            End If
            blnProjektSucheLäuft = False
        ElseIf Herkunft = "R" Then
            If Not IsNothing(objAsyncQryRegie) Then
                objAsyncQryRegie.Connection.Close()
                objAsyncQryRegie.Close()
                objAsyncQryRegie = Nothing
            End If
            blnRegieSucheLäuft = False
        End If

        ' The list is reloaded only after both readers are released, so it loads once, from the
        ' combined results.
        If IsNothing(objAsyncQryAuftrag) AndAlso IsNothing(objAsyncQryRegie) Then             'Nur wenn synchrone Suche : Warten auf Asynchrone Suche
            ResultListLaden()
        End If

    End Sub
    ''' <summary>
    ''' Reloads the list after a search step and puts the selection back on the row that had the
    ''' same Herkunft and ProjektNr, so the user keeps their place.
    ''' </summary>
    Private Sub SucheStep2Beendet(ByVal Herkunft As String)
        Dim vorgangsart As String = ""
        Dim projektnmr As String = ""
        If ResultList.SelectedRows.Count > 0 Then
            With ResultList.SelectedRows(0)
                vorgangsart = CStr(.Cells("Herkunft").Value)
                projektnmr = CStr(.Cells("ProjektNr").Value)
            End With
        End If

        ResultListLaden()
        If (vorgangsart <> "") Then
            For i As Integer = 0 To ResultList.Rows.Count - 1
                If vorgangsart = ResultList.Rows(i).Cells("Herkunft").Value AndAlso _
                    projektnmr = ResultList.Rows(i).Cells("ProjektNr").Value Then
                    ' Setting CurrentCell moves the grid's focus row. Setting Selected then makes
                    ' sure this row is the one that SelectedRows(0) returns.
                    ResultList.CurrentCell = ResultList.Rows(i).Cells("ProjektNr")
                    ResultList.Rows(i).Selected = True
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub ResultListLaden()
        Dim Qry As String
        Dim i As Short, j As Integer

        Qry = ""

        Debug.Print(">>ResultListLaden")

        ' With a search term, each of the six mask columns adds an OR term that matches rows whose
        ' mask shares a bit with the checked nodes. Example: checked nodes 1 and 3 under "Prj_"
        ' give the term (AuftragFelder & 5)<>0.
        If Suchbegriff.Text <> "" Then          'normale Suche
            For i = 1 To 4                      'Adresse
                'Eingrenzungen durchsuchen
                j = GetEingrenzung(ConfigTree.Nodes(0), "Adr" & CStr(i) & "_")        'Ergebnis in j Returnliste muss immer aus Funktionsname & leer (VALUE) gebildet werden - nicht aus TextField
                Qry = Qry & "(Adresse" & CStr(i) & "Felder & " & CStr(j) & ")<>0 OR "
            Next i
            'Projekt
            j = GetEingrenzung(ConfigTree.Nodes(0), "Prj_")        'Ergebnis in j Returnliste muss immer aus Funktionsname & leer (VALUE) gebildet werden - nicht aus TextField
            Qry = Qry & "(AuftragFelder & " & CStr(j) & ")<>0 OR "
            'Datum
            j = GetEingrenzung(ConfigTree.Nodes(0), "Datum_")        'Ergebnis in j Returnliste muss immer aus Funktionsname & leer (VALUE) gebildet werden - nicht aus TextField
            Qry = Qry & "(DatumFelder & " & CStr(j) & ")<>0 OR "
        Else                            'automatische Suche laden
            ' Without a term, every row of this ProgID matches. The trailing " OR " is there so
            ' the same trimming applies.
            Qry = "(1=1) OR "
        End If

        ' The automatic search at load time with no term skips the date range, so every stored
        ' result is shown.
        If blnOnLoadSuche = False Or Suchbegriff.Text <> "" Then         'Hier nicht hinzufügen da bei Auto Suche
            ' The range is applied only if both boxes hold dates after 1990. Otherwise only the
            ' field terms are used.
            If IsDate(VonDatumeingrenzung.Text) AndAlso _
                IsDate(BisDatumeingrenzung.Text) AndAlso _
                Year(CDate(VonDatumeingrenzung.Text)) > 1990 AndAlso _
                Year(CDate(BisDatumeingrenzung.Text)) > 1990 Then    'Datum kontrolliert

                ' Left(Qry, Len(Qry) - 4) drops the last " OR ". Example: "(1=1) OR " becomes
                ' "((1=1))". The dates use the ODBC escape {d 'yyyy-MM-dd'}.
                Qry = "(" & Microsoft.VisualBasic.Left(Qry, Len(Qry) - 4) & ")" & " AND " & _
                        "Datum >= {d '" & Microsoft.VisualBasic.Format(CDate(VonDatumeingrenzung.Text), "yyyy-MM-dd") & _
                        "'} AND " & _
                        "Datum <= {d '" & Microsoft.VisualBasic.Format(CDate(BisDatumeingrenzung.Text), "yyyy-MM-dd") & "'}"
            Else
                Qry = "(" & Microsoft.VisualBasic.Left(Qry, Len(Qry) - 4) & ")"
            End If
        Else
            Qry = "(" & Microsoft.VisualBasic.Left(Qry, Len(Qry) - 4) & ")"

        End If
        If FilterVorgangNr.Text <> "" Then
            ' The "*" wildcard becomes SQL "%" and single quotes are doubled. Example: A12* gives
            ' AuftragNr LIKE 'A12%'.
            Qry = Qry & " AND (AuftragNr LIKE '" & _
                    FilterVorgangNr.Text.Replace("*", "%").Replace("'", "''") & "')"
        End If

        ' BeimLaden is set while the grid is rebound, and the grid's handlers can check it.
        BeimLaden = True
        ' TMPAuftragSucheErgebnis holds the rows found by the searches. The ProgID condition
        ' limits the result to this dialog's entries.
        objData = SqlConnect.GetDataEdit("SELECT " & _
                                                "ProgID," & _
                                                "Herkunft," & _
                                                "AuftragNr AS ProjektNr," & _
                                                "Datum," & _
                                                "AuftragStatus," & _
                                                "StatusText," & _
                                                "BearbeitungsStatus," & _
                                                "Bezeichnung," & _
                                                "Gewerk," & _
                                                "SuchnameAdr1," & _
                                                "SuchnameAdr2," & _
                                                "SuchnameAdr3," & _
                                                "SuchnameAdr4," & _
                                                "AngebotNr," & _
                                                "RechnungNr," & _
                                                "ABRechnungNr," & _
                                                "Sachbearbeiter," & _
                                                "Bauleiter," & _
                                                "Verkäufer," & _
                                                "DruckDatumAngebot," & _
                                                "DruckDatumAuftrag," & _
                                                "DruckDatumRechnung," & _
                                                "DruckDatumABRechnung," & _
                                                "Adresse1Felder," & _
                                                "Adresse2Felder," & _
                                                "Adresse3Felder," & _
                                                "Adresse4Felder," & _
                                                "AuftragFelder," & _
                                                "DatumFelder " & _
                                            "FROM TMPAuftragSucheErgebnis " & _
                                            "WHERE ProgID='" & Replace(ProgID, "'", "''") & "' AND " & _
                                            Qry)
        ' Before rebinding, the status column is given its lookup table, so that the numeric
        ' BearbeitungsStatus shows as its Bezeichnung and can be picked from a list.
        With CType(ResultList.Columns("BearbeitungsStatus"), DataGridViewComboBoxColumn)
            ' The grid is unbound first so that it does not refresh against the old table while
            ' the BindingSource and combo source are being swapped.
            ResultList.DataSource = Nothing
            If objBindingSource Is Nothing Then
                objBindingSource = New BindingSource
            End If
            objBindingSource.DataSource = objData.DataTable
            .DataSource = SqlConnect.GetData("SELECT BearbeitungsStatus,Bezeichnung FROM Auftrag_BearbeitungsStatus")
            .DisplayMember = "Bezeichnung"
            .ValueMember = "BearbeitungsStatus"
            .DataPropertyName = "BearbeitungsStatus"
            .ReadOnly = False
        End With

        ' AutoGenerateColumns is turned off so that the designer columns, which other code reads
        ' by name, are kept instead of columns being created from the query.
        ResultList.AutoGenerateColumns = False
        ResultList.DataSource = objBindingSource

        BeimLaden = False
        AnzeigeAnzahlDatensätze.Text = CStr(objData.DataTable.Rows.Count) & " Datensätze gefunden"

        ' At load time, a single hit for a given term is taken at once and the dialog closes
        ' without the user choosing.
        If blnOnLoadSuche = True AndAlso objData.DataTable.Rows.Count = 1 AndAlso Suchbegriff.Text <> "" Then  'direkte weiterleitung nur wenn suchtext angegeben wurde
            objParent.GewählterVorgang_Art = CStr(ResultList.Rows(0).Cells("Herkunft").Value)
            objParent.GewählterVorgang_AuftragNr = CStr(ResultList.Rows(0).Cells("ProjektNr").Value)
            Me.Close()
        ElseIf blnOnLoadSuche = False OrElse Suchbegriff.Text <> "" Then
            VonDatumeingrenzung.Visible = True          'wieder eingrenzung ermöglichen
            BisDatumeingrenzung.Visible = True
            DatumBereichauswahl.Visible = True
            LabelDatumeingrenzung.Visible = True
            ' With no hits, the slower detail search is turned on and Suchen is run once. If that
            ' also finds nothing, the flag is turned off instead of repeating, so this can never
            ' loop.
            If objData.DataTable.Rows.Count = 0 Then
                If blnDetailSuche.Checked = True Then
                    blnDetailSuche.Checked = False
                Else
                    blnDetailSuche.Checked = True           'Langsamere Suchmethode ausführen
                    Suchen()
                End If
            Else
                ' "Weiter suchen" is offered only after a fast search, since the detail search has
                ' already been done otherwise.
                cmdWeiterSuchen.Visible = Not blnDetailSuche.Checked        'Erweitert suchen nicht erlauben
                blnDetailSuche.Checked = False              'Hier die Schnelle suche aufheben
            End If
        End If
        ' From here on, later loads count as user searches, which enables the date filter and the
        ' detail grid.
        blnOnLoadSuche = False
        blnFilterChanged = False        'Filter Geändert Flag aufheben
        Debug.Print("ResultListLaden>>")

    End Sub
#End Region

#Region "Treeroutinen"
    ''' <summary>
    ''' MarkTree sets Checked on child nodes, which raises AfterCheck again. The flag ignores those
    ''' nested events, so the list reloads once per user click.
    ''' </summary>
    Private Sub ConfigTree_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ConfigTree.AfterCheck
        If blnConfigTreeCheck = False Then
            blnConfigTreeCheck = True
            MarkTree(e.Node, e.Node.Checked)
            blnConfigTreeCheck = False
            ResultListLaden()
        End If
    End Sub
    ''' <summary>
    ''' Copies the check state down to every child node, depth first. A node with no children gives
    ''' a loop to -1, which runs no times.
    ''' </summary>
    Private Sub MarkTree(ByVal Node As TreeNode, ByVal Checked As Boolean)
        Dim intCount As Short
        If IsNothing(Node) = False Then
            Node.Checked = Checked
            For intCount = 0 To CShort(Node.Nodes.Count - 1)
                MarkTree(Node.Nodes.Item(intCount), Checked)
            Next
        End If
    End Sub
#End Region


End Class
