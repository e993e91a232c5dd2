' A Windows form for browsing electronic delivery notes in three linked grids (suppliers, delivery
' notes and their positions), marking which positions should be processed, and handing processing
' or download to an Access application object. The supplier and delivery-note grids read work
' tables (ELS_Finder_Lieferanten, ELS_Finder_Lieferscheine) keyed by Daten.GetProgId, which a
' Daten instance rebuilds for the chosen period before reading. The positions grid reads
' Artikel_ELS_DETAIL directly with joins. Selection cascades downward through two shared fields: a
' supplier row sets m_VerkehrsNr and reloads the delivery notes, and a delivery-note row sets
' m_ElsID and reloads the positions. Marking writes the processing flags straight to the database
' and then rereads the grids, and a summary mode lists all marked positions before processing is
' started.
Imports System.IO
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.Kernel
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.FormsCore
Imports Belletra.Basis.Logging
Imports Quatero.Controls
Imports Microsoft.Office.Interop


''' <summary>
''' Every handler that changes a mark or a quantity writes to the database first and then rereads
''' the affected grids, so a grid shows the stored flags rather than unsaved cell edits.
''' </summary>
Public Class ELSFinder
    Inherits EvrovanForm

    ''' <summary>
    ''' These hold the last editable query result for each grid. The grids bind directly to these
    ''' DataTables, so a new result replaces the grid contents on the next *Setzen call.
    ''' </summary>
    Private m_LieferantenSQLRe As SqlConnectResult
    Private m_LieferscheineSQLRe As SqlConnectResult
    Private m_PositionenSQLRe As SqlConnectResult
    ''' <summary>
    ''' The BindingSources only feed the navigator bars; the grids themselves are bound to the
    ''' DataTables.
    ''' </summary>
    Private BSLieferant As New BindingSource
    Private BSLieferschein As New BindingSource
    Private BSPositionen As New BindingSource
    ''' <summary>
    ''' VerkehrsNr of the supplier row last read by grdLieferantenWerteLesen. When it is empty, the
    ''' delivery-note query has no supplier filter and LieferantenMarkieren is not limited to one
    ''' supplier.
    ''' </summary>
    Private m_VerkehrsNr As String = ""
    Private m_HatBearbeitet As Boolean = False
    Private m_LieferantVerarbeitenClick As Boolean = False
    ''' <summary>
    ''' ELSID of the delivery note last read by grdLieferscheineWerteLesen. It restricts the
    ''' positions query and the sum to that note. The "select all" paths reset it to 0, and the
    ''' nonzero start value is used until the first note row is read.
    ''' </summary>
    Private m_ElsID As Integer = 9999999
    Public Property Filter_Verkehrsnr As String = "1=1 AND"

    ''' <summary>
    ''' Access application that runs the processing and download macros. Libras returns this field
    ''' unchanged, so setLiBraSObject has to be called before processing or downloading is started.
    ''' </summary>
    Private objLiBraS As Microsoft.Office.Interop.Access.Application
    Private strConnectionString As String
    ''' <summary>
    ''' Row indexes remembered on checkbox clicks so the clicked row can be reselected after its
    ''' grid has been rebound.
    ''' </summary>
    Private intLastRowIDLieferanten As Integer
    Private intLastRowIDLieferschein As Integer
    Private intLastRowIDPositionen As Integer
    ''' <summary>
    ''' Splitter position saved when summary mode is entered and restored when it is left.
    ''' ELSFinder_Load seeds it, so leaving summary mode before ever entering it restores the
    ''' load-time layout.
    ''' </summary>
    Private intSplitterDisctance As Integer


    ''' <summary>
    ''' The connection string is set before Init because Init queries the database immediately
    ''' through Daten.SqlConnector.
    ''' </summary>
    Public Sub New(ByVal strConnectionString As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.ConnectionString = strConnectionString
        Init()
    End Sub

    ''' <summary>
    ''' Runs Init against whatever connection Daten.SqlConnector already holds.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Init()
    End Sub

    ''' <summary>
    ''' Setting this also sets the shared Daten.SqlConnector connection, which every query in this
    ''' form goes through.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return strConnectionString
        End Get
        Set(value As String)
            strConnectionString = value
            Daten.SqlConnector.ConnectionString = value

        End Set
    End Property

    Public ReadOnly Property Libras As Microsoft.Office.Interop.Access.Application
        Get


            Return objLiBraS
        End Get
    End Property

    ''' <summary>
    ''' Stores the Access application that Libras returns; call this before btnELSVerarbeiten or a
    ''' download is used.
    ''' </summary>
    Public Sub setLiBraSObject(ByRef LibrasApplication As Access.Application)
        objLiBraS = LibrasApplication
    End Sub

    ''' <summary>
    ''' Adds every name of Funktionen.enumPositionStatus in declaration order. Init then selects
    ''' "Alle" by text, which only takes effect if the enum has a member with that name.
    ''' GetPositionenAuswahlSql compares the chosen text with the Status column.
    ''' </summary>
    Private Sub cbxErgebnisFilterSetzen()
        Dim en As IEnumerator
        cbxErgebnisFilter.Items.Clear()
        en = System.Enum.GetValues(GetType(Funktionen.enumPositionStatus)).GetEnumerator
        While en.MoveNext
            Dim value As Funktionen.enumPositionStatus
            value = en.Current

            cbxErgebnisFilter.Items.Add(value.ToString)


        End While
    End Sub

    ''' <summary>
    ''' Adding stops after the first empty AdrSName. That blank entry is still added, but no rows
    ''' after it are. Example: rows "A", "", "B" give the items "A" and "". The blank entry is what
    ''' selects suppliers without a name in GetLieferantenAuswahlSql.
    ''' </summary>
    Private Sub cbxLieferantBesetzen()
        Dim strsql As String
        Dim dtMitarbeiter As DataTable
        Dim LeereWert As Boolean = False

        strsql = "SELECT AdrSName, AdrVNr FROM SArtikel_LieferantAusELS"
        dtMitarbeiter = Daten.SqlConnector.GetData(strsql, False)
        cbxLieferant.Items.Clear()

        For Each dr As DataRow In dtMitarbeiter.Rows
            If LeereWert = False Then
                cbxLieferant.Items.Add(dr("AdrSName"))
                If UtilString.IsStringLeer(dr("AdrSName")) Then
                    LeereWert = True
                End If
            End If
        Next


    End Sub


    ''' <summary>
    ''' Converts the period chosen in cbxZeitraum into a date range, written to the two ByRef
    ''' arguments. For example, on a Wednesday "Aktuelle Woche" yields the Monday and the Saturday
    ''' of that week as computed by UtilDate.GetDayInWeek. The range feeds the work-table rebuilds,
    ''' the period-wide marking update and the processing check.
    ''' </summary>
    Private Sub DatumSetzen(ByRef VonDatum As Date, ByRef BisDatum As Date)
        Select Case UtilString.NZ(cbxZeitraum.SelectedItem)

            Case "Heute"
                VonDatum = Now.Date
                BisDatum = Now.Date
            Case "Aktuelle Woche"
                VonDatum = UtilDate.GetDayInWeek(Now.Date, DayOfWeek.Monday)
                BisDatum = UtilDate.GetDayInWeek(Now.Date, DayOfWeek.Saturday)
            ' Starts on the Monday of the week containing the day seven days ago, so the range
            ' covers last week and this week up to Saturday.
            Case "Letzten 2 Wochen"
                VonDatum = UtilDate.GetDayInWeek(Now.AddDays(-7).Date, DayOfWeek.Monday)
                BisDatum = UtilDate.GetDayInWeek(Now.Date, DayOfWeek.Saturday)
            Case "Aktueller Monat"
                VonDatum = UtilDate.GetDayInMonth(Now.Date, 1)
                BisDatum = Now.Date
            Case "Alle"
                VonDatum = CDate("01.01.2001")
                BisDatum = Now.Date
            Case "Aktuelles Jahr"
                VonDatum = CDate("01.01." & Year(Now))
                BisDatum = Now.Date
            Case "Letztes Jahr"
                VonDatum = CDate("01.01." & (Year(Now) - 1))
                BisDatum = Now.Date
            ' Any other text, including no selection at all, falls back to a fixed start date up
            ' to today.
            Case Else
                VonDatum = CDate("01.01.2013")
                BisDatum = Now.Date
        End Select
    End Sub


    ''' <summary>
    ''' When NurTabelleNeuEinlesen is False, a Daten instance first rebuilds ELS_Finder_Lieferanten
    ''' for the selected period, optionally limited to one supplier. When it is True, the existing
    ''' rows are only reread.
    ''' </summary>
    Private Function GetLieferantenAuswahlSql(NurTabelleNeuEinlesen As Boolean) As String

        Dim sql As String
        If Not (NurTabelleNeuEinlesen) Then
            'Datentabellen neu aufbauen
            Dim elsDaten As New Daten
            DatumSetzen(elsDaten.VonDatum, elsDaten.BisDatum)

            ' Looks up the VerkehrsNr of the supplier address (Gruppe=4) whose search name matches
            ' the combo text. If no match is found, "*" is used.
            If UtilString.IsStringLeer(cbxLieferant.SelectedText) = False Then
                elsDaten.Filter_VerkehrsNr = UtilString.NZ(Daten.SqlConnector.DLookUp("Verkehrsnr", "Adressen", "Suchname='" & Replace(cbxLieferant.SelectedText, "'", "''") & "' AND Gruppe=4"), "*")
            End If

            elsDaten.ELS_Finder_LieferantenErzeugen()
        End If
        ' Rows are scoped to the ProgID from Daten.GetProgId, the same key that
        ' LieferScheineMarkieren and LieferantenMarkieren update.
        sql = "SELECT Lieferant, VerkehrsNr,Verarbeiten,Positionen FROM ELS_Finder_Lieferanten WHERE ProgID='" & Daten.GetProgId & "'"
        ' The supplier-name filter applies only in the Positionsdaten view. An empty selected name
        ' matches rows whose Lieferant is NULL or empty.
        If cbxLieferant.SelectedIndex > -1 And cbxDarstellung.SelectedItem = "Positionsdaten" Then

            If UtilString.IsStringLeer(cbxLieferant.SelectedItem) Then
                sql = sql & " AND (Lieferant IS NULL OR Lieferant = '')"
            Else
                sql += " AND Lieferant = '" & Replace(CStr(cbxLieferant.SelectedItem), "'", "''") & "'"
            End If
        End If

        sql = sql & " ORDER By Lieferant"
        Return sql

    End Function

    ''' <summary>
    ''' When NurTabelleNeuEinklesen is False, the delivery-note work table is rebuilt for the period
    ''' with VerkehrsNr filter "*", which covers all suppliers. The current supplier is then applied
    ''' only in the SELECT, through m_VerkehrsNr.
    ''' </summary>
    Private Function GetLieferscheineAuswahlSql(NurTabelleNeuEinklesen As Boolean) As String
        Dim sql As String
        Dim sqlFilter As String

        If Not (NurTabelleNeuEinklesen) Then
            'Datentabellen neu aufbauen
            Dim elsDaten As New Daten
            DatumSetzen(elsDaten.VonDatum, elsDaten.BisDatum)
            elsDaten.Filter_VerkehrsNr = "*"
            elsDaten.ELS_Finder_LieferscheineErzeugen()
        End If


        ' An empty m_VerkehrsNr, as after "all suppliers", lists the delivery notes of every
        ' supplier.
        If UtilString.IsStringLeer(m_VerkehrsNr) = False Then
            sqlFilter = " AND VerkehrsNr='" & Replace(m_VerkehrsNr, "'", "''") & "'"
        Else
            sqlFilter = ""
        End If


        sql = "SELECT  Verarbeiten, AbholDatum, LieferscheinNr, Lieferant, Dateiname, ELSID,ProgID, StatusNr FROM ELS_Finder_Lieferscheine " _
                & " WHERE ProgID='" & Daten.GetProgId & "'" & sqlFilter & " ORDER By Abholdatum DESC"
        Return sql

    End Function


    ''' <summary>
    ''' Combines three optional filters: the selected note and sender when m_ElsID is set and
    ''' alleMarkierten is False, only marked positions when alleMarkierten is True, and the status
    ''' text unless it is "Alle". Only positions with Verarbeitet=0 are listed, highest LfdNummer
    ''' first.
    ''' </summary>
    Private Function GetPositionenAuswahlSql(Optional ByVal alleMarkierten As Boolean = False) As String
        Dim sql As String
        Dim sqlFilter As String
        ' Example: m_ElsID 17 and m_VerkehrsNr "X" add " AND Artikel_ELS_DETAIL.ELSID=17 AND
        ' Artikel_ELS_Detail.VerkehrsNr_Absender='X'".
        If UtilInt.NumLeer(m_ElsID) = False And alleMarkierten = False Then
            sqlFilter = " AND Artikel_ELS_DETAIL.ELSID=" & m_ElsID & " AND Artikel_ELS_Detail.VerkehrsNr_Absender='" & Replace(m_VerkehrsNr, "'", "''") & "'"
        Else
            If alleMarkierten Then
                sqlFilter = " AND Artikel_ELS_Detail.verarbeiten = 1"
            Else
                sqlFilter = ""
            End If
        End If
        If cbxErgebnisFilter.SelectedItem IsNot Nothing Then
            If cbxErgebnisFilter.SelectedItem <> "Alle" Then

                sqlFilter = sqlFilter & " AND Status='" & Replace(CStr(cbxErgebnisFilter.SelectedItem), "'", "''") & "'"
            End If

        End If
        ' All joins are LEFT joins, so a position without an article, reservation or status row
        ' still appears, with those columns empty. The customer is reached through
        ' BestVorgangNr/BestLfdNr only when both numbers are nonzero. Status columns match on
        ' ELSID and LfdNummer.
        sql = "Select Artikel_ELS_DETAIL.ELSID,Artikel_ELS_DETAIL.LfdNummer,Artikel_ELS_DETAIL.verarbeiten,Artikel_ELS_DETAIL.EAN,Artikel_ELS_DETAIL.Menge,Artikel.Matchcode, Artikel.Bestand,Artikel_ELS_DETAIL.MeldeNummer AS MNr,Adressen.SuchName AS Kunde, Artikel_ELS_Status.Status,Artikel_ELS_Status.AnzBestellungen,Artikel_ELS_Status.StatusNr,Artikel_ELS_DETAIL.Einzelpreis,Artikel_ELS_DETAIL.Rabatt, Artikel_ELS_Detail.ELSText " _
            & "FROM Artikel_ELS_DETAIL " _
            & "Left Join Artikel ON (Artikel_ELS_DETAIL.ArtikelIdent=Artikel.ArtikelIdent) " _
            & "LEFT Join Artikel_KundenReservierung_Details ON (Artikel_ELS_DETAIL.BestVorgangNr=Artikel_KundenReservierung_Details.Best_VorgangNr AND Artikel_KundenReservierung_Details.Best_VorgangNr <> 0 AND Artikel_ELS_DETAIL.BestLfdNr=Artikel_KundenReservierung_Details.Best_LfdNr AND Artikel_KundenReservierung_Details.Best_LfdNr <> 0) " _
            & "Left Join Artikel_KundenReservierung ON (Artikel_KundenReservierung.VorgangNr=Artikel_KundenReservierung_Details.VorgangNr)  " _
            & "Left Join Adressen ON (Artikel_KundenReservierung.KundenNr=Adressen.Nummer AND Adressen.Gruppe = 1)" _
            & "Left Join Artikel_ELS_Status ON (Artikel_ELS_DETAIL.ELSID=Artikel_ELS_Status.ELSID AND Artikel_ELS_DETAIL.LfdNummer=Artikel_ELS_Status.LfdNummer) " _
            & "WHERE Verarbeitet=0 " & sqlFilter _
            & " ORDER By Artikel_ELS_DETAIL.LfdNummer DESC"
        Return sql

    End Function

    ''' <summary>
    ''' Rereads positions and rebinds. When the result is empty or Nothing, the grid is left
    ''' unbound. The sum label is refreshed in every case.
    ''' </summary>
    Private Sub grdPositionenSetzen(Optional ByVal alleMarkierten As Boolean = False)

        m_PositionenSQLRe = Daten.SqlConnector.GetDataEdit(GetPositionenAuswahlSql(alleMarkierten))
        grdPositionen.DataSource = Nothing
        BSPositionen.DataSource = Nothing
        If Not (m_PositionenSQLRe Is Nothing) Then
            If m_PositionenSQLRe.DataTable.Rows.Count > 0 Then
                BSPositionen.DataSource = m_PositionenSQLRe.DataTable
                bnavPositionen.BindingSource = BSPositionen
                grdPositionen.DataSource = m_PositionenSQLRe.DataTable
                If grdPositionen.RowCount > 0 Then
                    grdPositionen.Rows(0).Selected = True
                    ' The Verarbeiten column is made editable here because the grid otherwise
                    ' shows it as loaded; grdPositionen_CellContentClick handles the toggle.
                    grdPositionen.Columns("Verarbeiten").ReadOnly = False
                End If
            End If
        End If
        setSummeZuVerarbeitendePositionen(alleMarkierten)
    End Sub

    ''' <summary>
    ''' Shows the total of Menge*Einzelpreis over marked positions, either for the note in m_ElsID
    ''' or, when alleMarkierten is True, across all notes. Example: marked rows 2×5.50 and 1×3.00
    ''' give 14.00 with "€". If m_ElsID is not positive, nothing is queried and the label keeps its
    ''' previous text.
    ''' </summary>
    Private Sub setSummeZuVerarbeitendePositionen(ByVal alleMarkierten As Boolean)


        If m_ElsID > 0 Then
            Dim sql As String = ""
            sql = "SELECT SUM(Menge*Einzelpreis) as Summe FROM Artikel_ELS_Detail WHERE verarbeiten = 1"
            If alleMarkierten = False Then
                sql = sql & " AND ELSID = " & m_ElsID
            End If

            Dim rs As SqlConnectResult
            rs = Daten.SqlConnector.GetDataEdit(sql)
            ' A failing query or an unexpected result is swallowed, so the label stays unchanged.
            Try
                If Not rs.DataTable.Rows.Count = 0 Then
                    lbl_VerarbeitenSumme.Text = Format(UtilDouble.NZ(rs.DataTable.Rows(0).Item("Summe")), "0.00") & " €"
                End If
            Catch ex As Exception

            End Try
        End If


    End Sub


    ''' <summary>
    ''' NeuEinLesen True rebuilds the work table first; False only rereads it. Whenever rows come
    ''' back, the first one is selected and its ELSID is read, so m_ElsID follows the first note
    ''' after each reload.
    ''' </summary>
    Private Sub grdLieferscheineSetzen(NeuEinLesen As Boolean)

        If NeuEinLesen Then
            m_LieferscheineSQLRe = Daten.SqlConnector.GetDataEdit(GetLieferscheineAuswahlSql(False))
        Else
            m_LieferscheineSQLRe = Daten.SqlConnector.GetDataEdit(GetLieferscheineAuswahlSql(True))
        End If
        grdLieferscheine.DataSource = Nothing
        BSLieferschein.DataSource = Nothing


        If Not (m_LieferscheineSQLRe Is Nothing) Then
            If m_LieferscheineSQLRe.DataTable.Rows.Count > 0 Then
                BSLieferschein.DataSource = m_LieferscheineSQLRe.DataTable
                bNavLieferscheine.BindingSource = BSLieferschein
                grdLieferscheine.DataSource = m_LieferscheineSQLRe.DataTable
                If grdLieferscheine.RowCount > 0 Then
                    grdLieferscheine.Rows(0).Selected = True
                    grdLieferscheineWerteLesen()

                    grdLieferscheine.SetColumnsReadOnly()
                    grdLieferscheine.Columns("ELSID").Visible = False
                    grdLieferscheine.Columns("ProgID").Visible = False

                    ' Replaces each stored path with its file name for display only. A value that
                    ' Path.GetFileName cannot handle is left as it is.
                    For i As Integer = 0 To grdLieferscheine.Rows.Count - 1
                        Try
                            grdLieferscheine.Rows(i).Cells("Dateiname").Value = Path.GetFileName(grdLieferscheine.Rows(i).Cells("Dateiname").Value)
                        Catch ex As Exception

                        End Try
                    Next
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Follows the same pattern as the delivery-note grid, and the default True makes a plain call
    ''' rebuild the work table. Unlike the other grids, the previous binding is kept when the result
    ''' is empty, and the first row's VerkehrsNr is read after binding.
    ''' </summary>
    Private Sub grdLieferantenSetzen(Optional ByVal NeuEinlesen As Boolean = True)


        If NeuEinlesen Then
            m_LieferantenSQLRe = Daten.SqlConnector.GetDataEdit(GetLieferantenAuswahlSql(False))
        Else
            m_LieferantenSQLRe = Daten.SqlConnector.GetDataEdit(GetLieferantenAuswahlSql(True))
        End If

        If Not (m_LieferantenSQLRe Is Nothing) Then
            If m_LieferantenSQLRe.DataTable.Rows.Count > 0 Then
                BSLieferant.DataSource = m_LieferantenSQLRe.DataTable
                bNavLieferanten.BindingSource = BSLieferant
                grdLieferanten.DataSource = m_LieferantenSQLRe.DataTable
                If grdLieferanten.RowCount > 0 Then
                    grdLieferanten.Rows(0).Selected = True
                    grdLieferantenWerteLesen()

                    grdLieferanten.SetColumnsReadOnly()
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' The period and view are set before any grid is filled, because the rebuilds read cbxZeitraum
    ''' through DatumSetzen and the supplier query reads cbxDarstellung. Suppliers are loaded before
    ''' delivery notes so that m_VerkehrsNr is set when the notes are queried.
    ''' </summary>
    Private Sub Init()

        'Zeitraum setzen  
        cbxZeitraum.SelectedItem = "Letztes Jahr"
        cbxDarstellung.SelectedItem = "Alle Daten"
        cbxErgebnisFilterSetzen()
        cbxErgebnisFilter.SelectedItem = "Alle"
        cbxLieferantBesetzen()
        grdLieferantenSetzen()
        grdLieferscheineSetzen(True)
    End Sub


    Private Sub RefreshDaten()
        cbxLieferantBesetzen()
        grdLieferantenSetzen()
        grdLieferscheineSetzen(True)

    End Sub


    ''' <summary>
    ''' A status change only rereads the positions; the supplier and delivery-note grids stay as
    ''' they are.
    ''' </summary>
    Private Sub cbxErgebnisFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxErgebnisFilter.SelectedIndexChanged

        grdPositionenSetzen()
    End Sub

    Private Sub cbxZeitraum_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxZeitraum.SelectedIndexChanged

        UpdateZeitraum()


    End Sub
    ''' <summary>
    ''' Optionally has Daten assign existing order processes for the selected period
    ''' (BestellvorgängeZuordnen). The combo and all three grids are reloaded whether or not the
    ''' user chose to assign. lieferantZuweisen also reuses this method.
    ''' </summary>
    Private Sub UpdateZeitraum()

        Dim result As Quatero.Basis.Forms.EvrovanMsgBoxResult
        result = EvrovanMsgBox.Show("Bestellvorgänge werden gesucht", EvrovanMsgBoxStyle.ButtonYesNoCustum, "Bestellvorgänge zuweisen", "nicht zuweisen", "Bestellvorgäng suchen")
        If result = EvrovanMsgBoxResult.EvrovanYes Then
            StatusAnzeigen("Vorhandene Bestellvorgänge werden gesucht und zugeordnet - Bitte warten", True)

            Me.Cursor = Cursors.WaitCursor
            Dim elsDaten As New Daten
            Dim VonDatum As Date, BisDatum As Date


            DatumSetzen(VonDatum, BisDatum)
            elsDaten.VonDatum = VonDatum
            elsDaten.BisDatum = BisDatum

            elsDaten.BestellvorgängeZuordnen()
            Me.Cursor = Cursors.Default
        End If
        cbxLieferantBesetzen()
        grdLieferantenSetzen()
        grdLieferscheineSetzen(True)
        grdPositionenSetzen()

    End Sub

    ''' <summary>
    ''' "Alle Daten" shows the supplier/note pane and hides the supplier combo. "Positionsdaten"
    ''' collapses that pane, shows the combo and checks both "all" boxes, whose CheckedChanged
    ''' handlers then mark suppliers, notes and positions.
    ''' </summary>
    Private Sub DarstellungSetzen()

        Select Case cbxDarstellung.SelectedItem
            Case "Alle Daten"
                chkAlleLieferanten.Checked = False
                spcMain.Panel1Collapsed = False
                cbxLieferant.Visible = False
            Case "Positionsdaten"
                chkAlleLieferanten.Checked = True
                chkAlleLieferscheine.Checked = True

                spcMain.Panel1Collapsed = True
                cbxLieferant.Visible = True

        End Select

    End Sub

    Private Sub cbxDarstellung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxDarstellung.SelectedIndexChanged

        DarstellungSetzen()
    End Sub


    ''' <summary>
    ''' With no selected row, m_VerkehrsNr keeps its previous value.
    ''' </summary>
    Private Sub grdLieferantenWerteLesen()
        If grdLieferanten.SelectedRows.Count > 0 Then
            m_VerkehrsNr = UtilString.NZ(grdLieferanten.SelectedRows(0).Cells("VerkehrsNr").Value)
        End If
    End Sub

    ''' <summary>
    ''' With no selected row, m_ElsID keeps its previous value, for example the 0 set by the "select
    ''' all" paths.
    ''' </summary>
    Private Sub grdLieferscheineWerteLesen()
        If grdLieferscheine.SelectedRows.Count > 0 Then
            m_ElsID = UtilString.NZ(grdLieferscheine.SelectedRows(0).Cells("ELSID").Value)
        End If
    End Sub


    ''' <summary>
    ''' Entering a supplier row starts the cascade: that supplier's notes are reread without a
    ''' rebuild, followed by the positions of the first note.
    ''' </summary>
    Private Sub grdLieferanten_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grdLieferanten.RowEnter
        If e.RowIndex >= 0 Then
            LoadRowLieferant(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' grdLieferscheineSetzen selects the first note and sets m_ElsID before grdPositionenSetzen
    ''' runs, so the positions shown belong to that note.
    ''' </summary>
    Private Sub LoadRowLieferant(rowindex As Integer)
        grdLieferanten.Rows(rowindex).Selected = True
        grdLieferantenWerteLesen()
        grdLieferscheineSetzen(False)
        grdPositionenSetzen()
    End Sub

    Private Sub grdLieferscheine_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grdLieferscheine.RowEnter
        If e.RowIndex >= 0 Then
            LoadRowLieferschein(e.RowIndex)

        End If
    End Sub
    ''' <summary>
    ''' Reading the ELSID before grdPositionenSetzen is what makes the positions query filter on
    ''' this note.
    ''' </summary>
    Private Sub LoadRowLieferschein(rowindex As Integer)
        grdLieferscheine.Rows(rowindex).Selected = True
        grdLieferscheineWerteLesen()
        grdPositionenSetzen()
    End Sub

    ''' <summary>
    ''' Clearing both fields first widens every following update and query to all rows. Suppliers,
    ''' notes and all positions in the period are then marked or unmarked. The supplier grid stays
    ''' disabled while everything is marked.
    ''' </summary>
    Private Sub AlleLieferantenAuswählen(Markieren As Boolean)
        m_VerkehrsNr = ""
        m_ElsID = 0
        grdLieferanten.Enabled = Not (Markieren)


        ' Marking runs from suppliers down to positions, and unmarking runs in the reverse order.
        If Markieren Then


            LieferantenMarkieren(Markieren)
            LieferScheineMarkieren(Markieren, True)
            PositionenMarkieren(Markieren, True)
        Else
            PositionenMarkieren(Markieren, True)
            LieferScheineMarkieren(Markieren, True)
            LieferantenMarkieren(Markieren)

        End If

        ' The grids are reread without a rebuild so the Verarbeiten flags just written to the work
        ' tables are kept and shown.
        grdLieferantenSetzen(False)
        grdLieferscheineSetzen(False)
        grdPositionenSetzen()
    End Sub

    Private Sub chkAlleLieferanten_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlleLieferanten.CheckedChanged
        AlleLieferantenAuswählen(Me.chkAlleLieferanten.Checked)


    End Sub

    ''' <summary>
    ''' Sets verarbeiten on unprocessed positions. With Alle False the target is the note in
    ''' m_ElsID, optionally narrowed to one sender VerkehrsNr. With Alle True the target is every
    ''' note whose AbholDatum falls in the selected period, optionally narrowed the same way.
    ''' Example: Markieren True, Alle False, m_ElsID 17 and no sender give "...SET verarbeiten=1 ...
    ''' WHERE ...verarbeitet=0 AND ELSId=17".
    ''' </summary>
    Private Sub PositionenMarkieren(Markieren As Boolean, Optional ByVal Alle As Boolean = False, Optional ByVal nurMitVKN As String = "")

        Dim VonDatum As Date, BisDatum As Date
        DatumSetzen(VonDatum, BisDatum)
        Dim sql As String
        Dim sqlV As String = ""
        Dim neuerWert As String
        neuerWert = 0
        If Markieren Then neuerWert = 1
        If Alle = False Then
            sql = "Update Artikel_ELS_Detail SET verarbeiten=" & neuerWert & " " _
                & "FROM Artikel_ELS_Detail " _
                & "WHERE Artikel_ELS_DETAIL.verarbeitet=0 "

            ' sqlV is appended after sql at the end. In the Alle branch it stays empty, so only
            ' the period and sender conditions apply.
            sqlV = "AND ELSId=" & m_ElsID

            If Not ("" = nurMitVKN) Then
                sqlV = sqlV & " AND Artikel_ELS_Detail.VerkehrsNr_Absender='" & Replace(nurMitVKN, "'", "''") & "'"
            End If

        Else
            sql = "Update Artikel_ELS_Detail SET verarbeiten=" & neuerWert & " " _
                & "FROM Artikel_ELS_Detail " _
                & "INNER JOIN Artikel_ELS_Kopf ON Artikel_ELS_Detail.ELSID = Artikel_ELS_Kopf.ELSID " _
                & "WHERE Artikel_ELS_DETAIL.verarbeitet=0 AND Artikel_ELS_Kopf.AbholDatum>='" & UtilDate.DateToSQLFormat(VonDatum) & "' AND Artikel_ELS_Kopf.AbholDatum<='" & UtilDate.DateToSQLFormat(BisDatum) & "'"
            If Not ("" = nurMitVKN) Then
                sql = sql & " AND Artikel_ELS_Detail.VerkehrsNr_Absender='" & Replace(nurMitVKN, "'", "''") & "'"
            End If

        End If

        Daten.SqlConnector.RunSql(sql & sqlV, False, True, 30)
    End Sub

    ''' <summary>
    ''' Sets or clears the flag of one unprocessed position, addressed by ELSID and LfdNummer. It is
    ''' called from the positions grid checkbox, which then rereads the grid.
    ''' </summary>
    Private Sub PositionMarkieren(ELSID As String, LfdNr As String, Markieren As Boolean)

        Dim sql As String
        sql = "Update Artikel_ELS_Detail SET verarbeiten=" & CInt(Markieren) & " " _
            & "FROM Artikel_ELS_Detail " _
            & "WHERE Artikel_ELS_DETAIL.verarbeitet=0 AND " _
            & "Artikel_ELS_Detail.ELSID = " & ELSID & " AND " _
            & "Artikel_ELS_Detail.LfdNummer = " & LfdNr


        Daten.SqlConnector.RunSql(sql & sql, False, True, 30)
    End Sub

    ''' <summary>
    ''' Writes Verarbeiten into the delivery-note work table for this ProgID. Only the current
    ''' supplier's VerkehrsNr is affected, unless Alle is True, in which case every row is.
    ''' </summary>
    Private Sub LieferScheineMarkieren(Markieren As Boolean, Optional ByVal Alle As Boolean = False)
        Dim whereKriterium As String
        whereKriterium = "VerkehrsNr='" & Replace(m_VerkehrsNr, "'", "''") & "' AND ProgId='" & Daten.GetProgId & "'"
        If Alle Then
            whereKriterium = "ProgId='" & Daten.GetProgId & "'"
        End If

        Dim update As New SqlShortUpdate("ELS_Finder_Lieferscheine", whereKriterium)
        update.AddFeldWithValue("Verarbeiten", Markieren)
        update.Execute()
    End Sub
    ''' <summary>
    ''' An empty m_VerkehrsNr widens the update to every supplier row of the ProgID, just like Alle
    ''' True. AlleLieferantenAuswählen relies on this after clearing the field.
    ''' </summary>
    Private Sub LieferantenMarkieren(Markieren As Boolean, Optional ByVal Alle As Boolean = False)
        Dim whereKriterium As String
        whereKriterium = "ProgId='" & Daten.GetProgId & "'"

        If Alle = False And UtilString.IsStringLeer(m_VerkehrsNr) = False Then
            whereKriterium = whereKriterium & " AND VerkehrsNr='" & Replace(m_VerkehrsNr, "'", "''") & "'"
        End If


        Dim update As New SqlShortUpdate("ELS_Finder_Lieferanten", whereKriterium)
        update.AddFeldWithValue("Verarbeiten", Markieren)
        update.Execute()
    End Sub

    ''' <summary>
    ''' Uses the default Alle False, so only the positions of the note in m_ElsID change.
    ''' </summary>
    Private Sub chkAllePositionen_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllePositionen.CheckedChanged
        PositionenMarkieren(chkAllePositionen.Checked)
        grdPositionenSetzen()
    End Sub

    ''' <summary>
    ''' Marks or unmarks the current supplier, its notes and their positions. eingrenzenNachVKN True
    ''' limits the positions to the note in m_ElsID from that sender. False uses the period-wide
    ''' update narrowed to the sender's VerkehrsNr.
    ''' </summary>
    Private Sub AlleLieferscheineAuswählen(Markieren As Boolean, eingrenzenNachVKN As Boolean)

        ' After the reset, m_ElsID is restored from the selected note row if one exists; otherwise
        ' it stays 0. The delivery-note grid is disabled while marked.
        m_ElsID = 0
        grdLieferscheineWerteLesen()
        grdLieferscheine.Enabled = Not (Markieren)

        If Markieren Then
            LieferantenMarkieren(Markieren)
            LieferScheineMarkieren(Markieren)
            If eingrenzenNachVKN Then
                PositionenMarkieren(Markieren, False, m_VerkehrsNr)
            Else
                PositionenMarkieren(Markieren, True, m_VerkehrsNr)
            End If

        Else
            LieferantenMarkieren(Markieren)
            LieferScheineMarkieren(Markieren)
            If eingrenzenNachVKN Then
                PositionenMarkieren(Markieren, False, m_VerkehrsNr)
            Else
                PositionenMarkieren(Markieren, True, m_VerkehrsNr)
            End If

        End If

        grdLieferscheineSetzen(False)
        grdPositionenSetzen()
    End Sub
    ''' <summary>
    ''' The checkbox path keeps the position update limited to the selected note and sender.
    ''' </summary>
    Private Sub chkAlleLieferscheine_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlleLieferscheine.CheckedChanged
        AlleLieferscheineAuswählen(Me.chkAlleLieferscheine.Checked, True)


    End Sub

    ''' <summary>
    ''' Toggles the checkbox cell directly and marks that note's positions with the toggled value.
    ''' It then reselects the clicked row so its positions reload, and any error during reselection
    ''' is ignored.
    ''' </summary>
    Private Sub grdLieferscheine_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdLieferscheine.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        If grdLieferscheine.Columns(e.ColumnIndex).Name = "Verarbeiten" Then
            intLastRowIDLieferschein = e.RowIndex
            grdLieferscheine.Rows(e.RowIndex).Cells("Verarbeiten").Value = UtilBool.Change(grdLieferscheine(e.ColumnIndex, e.RowIndex).Value)
            PositionenMarkieren(UtilBool.NZ(grdLieferscheine(e.ColumnIndex, e.RowIndex).Value), False, m_VerkehrsNr)


            grdPositionenSetzen()

            intLastRowIDLieferschein = e.RowIndex
            Try
                grdLieferscheine.SelectRow(intLastRowIDLieferschein)
                LoadRowLieferschein(intLastRowIDLieferschein)
            Catch ex As Exception
            End Try


        End If
    End Sub

    ''' <summary>
    ''' A supplier checkbox marks that supplier, its notes and all positions in the period from its
    ''' VerkehrsNr (eingrenzenNachVKN False). Reselecting the row then reloads the notes and
    ''' positions through LoadRowLieferant.
    ''' </summary>
    Private Sub grdLieferanten_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdLieferanten.CellContentClick


        If e.RowIndex < 0 Then Exit Sub
        If grdLieferanten.Columns(e.ColumnIndex).Name = "Verarbeiten" Then
            intLastRowIDLieferanten = e.RowIndex

            grdLieferanten.Rows(e.RowIndex).Cells("Verarbeiten").Value = UtilBool.Change(grdLieferanten(e.ColumnIndex, e.RowIndex).Value)
            m_HatBearbeitet = True
            m_LieferantVerarbeitenClick = True
            AlleLieferscheineAuswählen(UtilBool.NZ(grdLieferanten(e.ColumnIndex, e.RowIndex).Value), False)

            intLastRowIDLieferanten = e.RowIndex
            Try
                grdLieferanten.SelectRow(intLastRowIDLieferanten)
                LoadRowLieferant(intLastRowIDLieferanten)
            Catch ex As Exception
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Colours cells by the integer in the StatusFeld column: 4 is coral, 3 is orange, and 1 and 2
    ''' are green. Any other value keeps the default style. Because this runs for every painted
    ''' cell, an exception shows a message box each time.
    ''' </summary>
    Public Sub PositionenZeilenFarbeSetzen(ByRef grd As EvrovanDataGridView, ByRef e As DataGridViewCellPaintingEventArgs, Optional StatusFeld As String = "StatusNr")
        Try
            ' Header rows and an empty or unbound grid are skipped, because the indexer would fail
            ' there.
            If e.RowIndex >= 0 AndAlso Not (grd Is Nothing) AndAlso grd.ColumnCount > 0 AndAlso grd.RowCount > 0 Then
                If UtilInt.NZ(grd(StatusFeld, e.RowIndex).Value) = 4 Then
                    e.CellStyle.BackColor = Color.LightCoral
                    e.CellStyle.SelectionBackColor = Color.IndianRed
                ElseIf UtilInt.NZ(grd(StatusFeld, e.RowIndex).Value) = 3 Then
                    e.CellStyle.BackColor = Color.DarkOrange
                    e.CellStyle.SelectionBackColor = Color.Orange
                ElseIf UtilInt.NZ(grd(StatusFeld, e.RowIndex).Value) = 2 Then
                    e.CellStyle.BackColor = Color.LightGreen
                    e.CellStyle.SelectionBackColor = Color.Green
                ElseIf UtilInt.NZ(grd(StatusFeld, e.RowIndex).Value) = 1 Then
                    e.CellStyle.BackColor = Color.LightGreen
                    e.CellStyle.SelectionBackColor = Color.Green
                End If
            End If

        Catch ex As Exception
            MsgBox("Grid Farbe:" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' An empty message clears the box. The yellow background marks important messages. Refresh and
    ''' DoEvents make the text visible before a long blocking call that follows.
    ''' </summary>
    Public Sub StatusAnzeigen(strMeldung As String, Optional wichtig As Boolean = False)
        If UtilString.IsStringLeer(strMeldung) = False Then
            tbxStatusZeile.Text = strMeldung
        Else
            tbxStatusZeile.Text = ""
        End If
        tbxStatusZeile.ForeColor = Color.Black

        If wichtig = True Then
            tbxStatusZeile.BackColor = Color.Yellow
        Else
            tbxStatusZeile.BackColor = Color.LightGray
        End If
        tbxStatusZeile.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The delivery-note query selects StatusNr, so the same colour rule can be applied to this
    ''' grid.
    ''' </summary>
    Private Sub grdLieferscheine_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdLieferscheine.CellPainting
        If e.RowIndex >= 0 Then
            PositionenZeilenFarbeSetzen(grdLieferscheine, e, "StatusNr")
        End If
    End Sub

    Private Sub grdPositionen_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdPositionen.CellPainting
        If e.RowIndex >= 0 Then
            PositionenZeilenFarbeSetzen(grdPositionen, e, "StatusNr")
        End If
    End Sub

    Private Sub btnELSAbholen_Click(sender As Object, e As EventArgs) Handles btnELSAbholen.Click
        showELSLieferantenDropdown()
    End Sub

    ''' <summary>
    ''' The Access macro runs only if at least one marked, unprocessed position exists in the
    ''' period. Afterwards all grids are rebuilt, and summary mode is always left.
    ''' </summary>
    Private Sub btnELSVerarbeiten_Click(sender As Object, e As EventArgs) Handles btnELSVerarbeiten.Click
        StatusAnzeigen("Elektronische Lieferscheine werden verarbeitet", True)
        If checkVerarbeitbarePositionenVorhanden() Then


            Me.Cursor = Cursors.WaitCursor
            Libras.Run("StartELSVerarbeitungDotNet")
            RefreshDaten()
            Me.Cursor = Cursors.Default

        Else
            EvrovanMsgBox.Show("Es wurden keine Positionen zum Verarbeiten gefunden. Verarbeitung wird abgebrochen", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

        setZusammenfassung(False)

    End Sub

    ''' <summary>
    ''' btnELSVerarbeiten is shown only in this summary view, because Load and the False branch of
    ''' setZusammenfassung hide it.
    ''' </summary>
    Private Sub tsb_ZusammenfassungEinblenden_Click(sender As Object, e As EventArgs) Handles tsb_ZusammenfassungEinblenden.Click
        setZusammenfassung(True)
    End Sub


    ''' <summary>
    ''' active False restores the saved splitter position and the normal view. active True saves the
    ''' position, shrinks the first pane to 0, hides the checkbox column and lists all marked
    ''' positions. Layout errors are ignored so the toolbar and label still switch.
    ''' </summary>
    Private Sub setZusammenfassung(active As Boolean)


        If active = False Then
            Try
                spcMain.SplitterDistance = intSplitterDisctance
                spcClient.Visible = True
                spcMain.IsSplitterFixed = False
                grdPositionenSetzen()

                chkAllePositionen.Visible = True
                If Not (grdPositionen Is Nothing) Then
                    If grdPositionen.Rows.Count > 0 Then
                        grdPositionen.Columns("Verarbeiten").Visible = True
                    End If

                End If

            Catch ex As Exception

            End Try
            tsb_ZusammenfassungEinblenden.Visible = True
            tsb_ZusammenfassungAusblenden.Visible = False
            btnELSVerarbeiten.Visible = False
            lbl_PosBeschreibung.Text = "Gelieferte Positionen"

        Else
            Try
                ' Saving the position before it is set to 0 is what lets the False branch restore
                ' the user's layout.
                intSplitterDisctance = spcMain.SplitterDistance
                spcMain.SplitterDistance = 0
                spcClient.Visible = False
                spcMain.IsSplitterFixed = True
                grdPositionenSetzen(True)
                chkAllePositionen.Visible = False
                If Not (grdPositionen Is Nothing) Then
                    If grdPositionen.Rows.Count > 0 Then
                        grdPositionen.Columns("Verarbeiten").Visible = False
                    End If
                End If
            Catch ex As Exception
            End Try
            tsb_ZusammenfassungEinblenden.Visible = False
            tsb_ZusammenfassungAusblenden.Visible = True
            btnELSVerarbeiten.Visible = True
            lbl_PosBeschreibung.Text = "Zu verarbeitende Positionen"
        End If

    End Sub

    ''' <summary>
    ''' Uses the same period condition as the period-wide marking update, so positions marked under
    ''' a different period are not counted.
    ''' </summary>
    Private Function checkVerarbeitbarePositionenVorhanden() As Boolean

        Dim VonDatum As Date, BisDatum As Date
        DatumSetzen(VonDatum, BisDatum)
        Dim rs As SqlConnectResult = Daten.SqlConnector.GetDataEdit("" _
                                                                    & "SELECT Artikel_ELS_Detail.ELSID FROM Artikel_ELS_Detail INNER JOIN Artikel_ELS_Kopf ON Artikel_ELS_Detail.ELSID = Artikel_ELS_Kopf.ELSID " _
                                                                    & "WHERE Artikel_ELS_Detail.verarbeiten = 1 AND Artikel_ELS_Detail.verarbeitet = 0 AND Artikel_ELS_Kopf.AbholDatum>='" & UtilDate.DateToSQLFormat(VonDatum) & "' AND Artikel_ELS_Kopf.AbholDatum<='" & UtilDate.DateToSQLFormat(BisDatum) & "'")

        If rs.DataTable.Rows.Count > 0 Then

            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Runs initELSForDotNet with the chosen target format after confirmation, then reloads
    ''' everything through Init. The exception is caught inside, so the cursor and the wait
    ''' indicator are reset even if the macro fails.
    ''' </summary>
    Private Sub ELSDownloadStarten(ZielFormat As String)
        WaitHandler.startWait()

        StatusAnzeigen("Elektronische Lieferscheine werden abgerufen", True)

        Me.Cursor = Cursors.WaitCursor

        Try
            If EvrovanMsgBox.Show("Sollen jetzt die Elektronischen Lieferscheine von " & ZielFormat & " abgeholt werden?", EvrovanMsgBoxStyle.ButtonYesNo) = EvrovanMsgBoxResult.EvrovanYes Then
                Libras.Run("initELSForDotNet", ZielFormat)
                Me.BringToFront()
                Init()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
        Me.BringToFront()

        WaitHandler.stopWait()

    End Sub

    ''' <summary>
    ''' Builds one popup entry per active target format in VorgabewerteBestellExport, each calling
    ''' downloadELS. If the query fails, no popup is shown.
    ''' </summary>
    Private Sub showELSLieferantenDropdown()

        Dim menuePopUp As New PopUp(Menue)

        Try

            Dim dt As DataTable = Daten.SqlConnector.GetData("SELECT * FROM VorgabewerteBestellExport WHERE FormatAktiv=1;", False)


            For i As Integer = 0 To dt.Rows.Count() - 1

                menuePopUp.AddItem(dt.Rows(i).Item("ZielFormat").ToString, AddressOf Me.downloadELS)



            Next


            menuePopUp.Show()

        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Passes sender.ToString as the target format, relying on it yielding the ZielFormat text that
    ''' showELSLieferantenDropdown added.
    ''' </summary>
    Private Sub downloadELS(sender As Object, e As EventArgs)
        Try
            ELSDownloadStarten(sender.ToString)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' A VerkehrsNr already present in Adressen_LieferantVerkehrsnummer is refused, because it may
    ''' belong to only one supplier. Otherwise the LieferantZuweisen dialog runs, and if it reports
    ''' an update, UpdateZeitraum reloads the grids with the new assignment.
    ''' </summary>
    Private Sub lieferantZuweisen(VKN As String)
        Dim bereitsExistierendeVerkehrsnummer As Boolean = False

        bereitsExistierendeVerkehrsnummer = Not Daten.SqlConnector.DLookUp("VerkehrsNr", "Adressen_LieferantVerkehrsnummer", "VerkehrsNr = '" & Replace(VKN, "'", "''") & "'") = ""

        If bereitsExistierendeVerkehrsnummer Then
            EvrovanMsgBox.Show("Diese Verkehrsnummer ist bereits einem Lieferanten zugeordnet. Mehrfache Zuweisung einer Verkehrsnummer zu mehreren Lieferanten ist nicht möglich.", EvrovanMsgBoxStyle.ButtonOKOnly)
        Else

            Dim zuweisung As New LieferantZuweisen
            zuweisung.StartZuweisung(VKN)
            If zuweisung.updated Then
                UpdateZeitraum()
            End If
        End If


    End Sub

    ''' <summary>
    ''' With no current row, the CurrentRow access throws and the catch shows the "no record
    ''' selected" message.
    ''' </summary>
    Private Sub tst_LieferantZuweisen_Click(sender As Object, e As EventArgs) Handles tsb_LieferantZuweisen.Click
        Dim VKN As String
        Try
            VKN = grdLieferanten.CurrentRow.Cells("VerkehrsNr").Value
            If Not VKN = "" Then
                lieferantZuweisen(VKN)
            Else
                EvrovanMsgBox.Show("Für den aktuell ausgewählten Lieferanten wurde keine Verkehrsnummer mitgeliefert. Zuweisung nicht möglich.", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If
        Catch ex As Exception
            EvrovanMsgBox.Show("Es wurde kein Datensatz ausgewählt. Aktion wird abgebrochen", EvrovanMsgBoxStyle.ButtonOKOnly)
        End Try

    End Sub


    ''' <summary>
    ''' The name test compares with the column name as spelled in GetPositionenAuswahlSql. Clicking
    ''' the Menge column only starts editing, and the value is stored in grdPositionen_CellEndEdit.
    ''' </summary>
    Private Sub grdPositionen_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdPositionen.CellContentClick


        If e.RowIndex < 0 Then Exit Sub
        If grdPositionen.Columns(e.ColumnIndex).Name = "verarbeiten" Then
            grdPositionen.Rows(e.RowIndex).Cells("Verarbeiten").Value = UtilBool.Change(grdPositionen(e.ColumnIndex, e.RowIndex).Value)
            PositionMarkieren(grdPositionen.Rows(e.RowIndex).Cells("ELSID").Value, grdPositionen.Rows(e.RowIndex).Cells("LfdNummer").Value, UtilBool.NZ(grdPositionen(e.ColumnIndex, e.RowIndex).Value))
            grdPositionenSetzen()
            intLastRowIDPositionen = e.RowIndex

            Try
                grdPositionen.SelectRow(intLastRowIDPositionen)
            Catch ex As Exception
            End Try

        ElseIf grdPositionen.Columns(e.ColumnIndex).Name = "Menge" Then
            grdPositionen.BeginEdit(False)

        End If

    End Sub

    ''' <summary>
    ''' Records the starting splitter distance for setZusammenfassung and starts in the normal view
    ''' with the processing button hidden.
    ''' </summary>
    Private Sub ELSFinder_Load(sender As Object, e As EventArgs) Handles Me.Load
        BringToFront()
        intSplitterDisctance = spcMain.SplitterDistance
        tsb_ZusammenfassungEinblenden.Visible = True
        tsb_ZusammenfassungAusblenden.Visible = False
        btnELSVerarbeiten.Visible = False


        PopUpCore.PopUpBilder = Quatero.Basis.App.Bilder.ImageListMenueImage


    End Sub

    ''' <summary>
    ''' Reruns only the supplier query without a rebuild; in the Positionsdaten view this applies
    ''' the name filter.
    ''' </summary>
    Private Sub cbxLieferant_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxLieferant.SelectedIndexChanged
        grdLieferantenSetzen(False)

    End Sub

    ''' <summary>
    ''' Only positions whose ELSText starts with "L101" accept a quantity change, which is written
    ''' at once. Example: ELSID 17, LfdNummer 3 and Menge 5 give "...SET Menge=5 ... WHERE
    ''' ...ELSID=17 AND ...lfdNummer = 3". On other rows the cell is reset to 0 in the grid only,
    ''' with a notice, and nothing is written.
    ''' </summary>
    Private Sub grdPositionen_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdPositionen.CellEndEdit

        If Strings.Left(UtilString.NZ(grdPositionen.Rows(e.RowIndex).Cells("ELSText").Value, ""), 4) = "L101" Then

            Try
                Dim ELSID As Long = UtilInt.NZ(grdPositionen.Rows(e.RowIndex).Cells("ELSID").Value, 0)
                Dim lfdNr As Long = UtilInt.NZ(grdPositionen.Rows(e.RowIndex).Cells("LfdNummer").Value, 0)
                Dim menge As Long = UtilInt.NZ(grdPositionen.Rows(e.RowIndex).Cells("Menge").Value, 0)

                ' IDs that are empty and therefore 0 after NZ skip the update.
                If ELSID > 0 And lfdNr > 0 Then
                    UpdateMenge(menge, ELSID, lfdNr)
                End If

            Catch ex As Exception

            End Try

            ' Passing the summary toolbar state makes the sum cover all marked positions in
            ' summary mode and only the current note otherwise.
            setSummeZuVerarbeitendePositionen(tsb_ZusammenfassungAusblenden.Visible)

        Else
            clsPushNotification.showPushInfo("Menge kann nur bei gelieferten Positionen geändert werden. Meldesätze können nicht bearbeitet werden.", Me, 10)
            grdPositionen.Rows(e.RowIndex).Cells("Menge").Value = 0

        End If
    End Sub

    ''' <summary>
    ''' Unlike the marking updates, this update does not test verarbeitet; the caller's L101 check
    ''' is the only filter.
    ''' </summary>
    Private Sub UpdateMenge(newValue As Integer, ELSID As Long, LfdNr As Long)
        Dim sql As String

        sql = "Update Artikel_ELS_Detail SET Menge=" & newValue & " " _
            & "FROM Artikel_ELS_Detail " _
            & "WHERE Artikel_ELS_DETAIL.ELSID=" & ELSID & " " _
            & "AND Artikel_ELS_Detail.lfdNummer = " & LfdNr


        Daten.SqlConnector.RunSql(sql, False, True, 30)

    End Sub

    ''' <summary>
    ''' Leaving summary mode on close restores the splitter and rereads the positions.
    ''' </summary>
    Private Sub ELSFinder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        setZusammenfassung(False)
    End Sub

    Private Sub tsb_ZusammenfassungAusblenden_Click(sender As Object, e As EventArgs) Handles tsb_ZusammenfassungAusblenden.Click
        setZusammenfassung(False)
    End Sub
End Class
