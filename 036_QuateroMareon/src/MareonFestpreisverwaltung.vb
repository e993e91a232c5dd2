' Provides a form for fetching Mareon fixed-price agreements and their price positions, and for
' transferring those positions into articles. Choosing an entry in the company combo loads the
' agreement names for it into grdFestpreis. Fetching prices stores the chosen agreement and
' sub-company in m_AktFPA and m_AktSubUNR, and shows the matching positions. The article transfer
' reads that shared state. It starts an asynchronous command whose callback ends the run, while a
' one-second timer polls the Artikel table to move the progress bar.
Option Strict On
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.Controls

Public Class MareonFestpreisverwaltung

    Private Enum FPAOption
        AlleFPAs = 0
        SpezFPA = 1
    End Enum

    ''' <summary>
    ''' The agreement last fetched, or empty after fetching all agreements; StatusAnzeigeStarten
    ''' turns an empty value into the "%" wildcard for the article filters.
    ''' </summary>
    Private m_AktFPA As String = ""
    Private m_AktSubUNR As String = ""

    'Flag für Artikel- Importierung
    Public Property ArtikelImportRunning As Boolean = False

    Sub New()
        ' Hier wird der Designercode aufgerufen.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    ''' <summary>
    ''' The dealer code is loaded before the combo; the progress polling and the success message
    ''' later read it from txtMareonHändler.
    ''' </summary>
    Private Sub MareonFestpreisverwaltung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadMareonHändler()
        LoadUNRCombo()
    End Sub

    Private Sub MareonFestpreisverwaltung_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub cmbUNR_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbUNR.SelectionChangeCommitted
        LoadUnternehmenFestpreisNamen()
    End Sub

    ''' <summary>
    ''' Reads the selected combo row from the bound DataTable by SelectedIndex, so the combo must
    ''' still be bound to the table built in LoadUNRCombo. Company rows carry an empty UNR, so
    ''' chosenUNR falls back to SubUNR: row "4711  PN1" gives SubUNR 4711, UNR "" and chosenUNR
    ''' 4711. The placeholder row has an empty SubUNR, so the remote load is skipped but the local
    ''' query still runs.
    ''' </summary>
    Private Sub LoadUnternehmenFestpreisNamen()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim mc As MareonConnect = MareonConnect.Create
            Dim cmbSubUNR As String
            Dim cmbPN As String = UtilString.NZ(cmbUNR.SelectedValue)
            Dim chosenUNR As String = CStr(CType(cmbUNR.DataSource, DataTable).Rows(cmbUNR.SelectedIndex).Item("UNR"))

            cmbSubUNR = CStr(CType(cmbUNR.DataSource, DataTable).Rows(cmbUNR.SelectedIndex).Item("SubUNR"))
            If Not UtilString.IsStringLeer(cmbSubUNR) AndAlso UtilString.IsStringLeer(cmbPN) = False Then
                If UtilString.IsStringLeer(chosenUNR) Then
                    chosenUNR = cmbSubUNR
                End If
                mc.LoadFestpreisNamensListe(chosenUNR, cmbSubUNR, cmbPN)
            End If

            ' Quotes are doubled so the values stay inside the SQL string literals. Only rows
            ' stored under this computer's RechnerID are shown.
            grdFestpreis.DataSource = MareonConnect.SqlConnector.GetData( _
                "SELECT DISTINCT Festpreisabkommen FROM Mareon_FestpreisNamensListe  WHERE " & _
                "SubUNR='" & Replace(cmbSubUNR, "'", "''") & "' AND PN='" & Replace(cmbPN, "'", "''") & "' AND RechnerID='" & _
                MareonConnect.SqlConnector.GetSqlComputerId & "'")

        Catch ex As Exception
            ' The Finally block restores the cursor before the exception leaves the handler.
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LoadUNRCombo()

        ' Builds three blocks: a blank placeholder row, one row per company with its UNR in the
        ' SubUNR column and an empty UNR, and sub-company rows. Sub-company rows are included only
        ' when their parent UNR is flagged benutztSubUnternehmensNr=1 for this computer and their
        ' SubUNR differs from the UNR. Sorting by SubUNR puts the empty placeholder ahead of any
        ' non-empty number.
        cmbUNR.DataSource = MareonConnect.SqlConnector.GetData( _
            "SELECT '' As Anzeige, '' AS SubUNR, '--' As PN, '' As UNR  " & _
            "UNION ALL SELECT DISTINCT UNR + '  ' + PN As Anzeige, UNR As SubUNR, PN, '' As UNR FROM Mareon_UnternehmensListe " & _
            "WHERE RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId & "' " & _
            " UNION ALL " & _
            "SELECT DISTINCT mu.SubUNR + '  ' + mu.PN As Anzeige, mu.SubUNR, mu.PN, mu.UNR " & _
            "FROM Mareon_UnternehmensListe As mu " & _
            "WHERE  EXISTS(SELECT mu2.UNR FROM Mareon_UnternehmensListe As mu2 WHERE mu2.UNR=mu.UNR  " & _
              " AND mu2.benutztSubUnternehmensNr=1 AND mu2.RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId & "') " & _
            " AND mu.UNR<>mu.SubUNR And mu.RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId & "' " & _
            " ORDER BY SubUNR ")

        cmbUNR.DisplayMember = "Anzeige"
        ' SelectedValue therefore yields only PN; SubUNR and UNR must be read from the DataTable
        ' row.
        cmbUNR.ValueMember = "PN"

    End Sub

    Public Sub LoadMareonHändler()
        ' The dealer code (HKZ) comes from the program defaults. It filters the article count
        ' during transfer.
        txtMareonHändler.Text = Vorgabe.GetVorgabewert("Artikel_Mareon_HKZ")
    End Sub

    Private Sub btnFestpreiseAbholen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFestpreiseAbholen.Click
        Me.Cursor = Cursors.WaitCursor
        lblWartenInfo.Text = "Das Abholen der Festpreise kann je nach Datenmenge und Internetverbindung mehrere Minuten dauern."
        lblWartenInfo.Visible = True
        Try
            ' Without a selected agreement row nothing is fetched, and the Finally block just
            ' resets the label and cursor.
            If grdFestpreis.SelectedRows.Count > 0 Then
                Dim mc As MareonConnect = MareonConnect.Create
                Dim cmbSubUNR As String
                Dim cmbPN As String = UtilString.NZ(cmbUNR.SelectedValue)
                Dim chosenUNR As String = CStr(CType(cmbUNR.DataSource, DataTable).Rows(cmbUNR.SelectedIndex).Item("UNR"))
                cmbSubUNR = CStr(CType(cmbUNR.DataSource, DataTable).Rows(cmbUNR.SelectedIndex).Item("SubUNR"))
                ' The agreement and sub-company are stored before validation, so the list shown
                ' below and any later transfer use them even when the remote load is skipped.
                m_AktFPA = UtilString.NZ(grdFestpreis.SelectedRows(0).Cells("FestPreisabkommen").Value)
                m_AktSubUNR = cmbSubUNR

                If UtilString.IsStringLeer(cmbSubUNR) = False AndAlso UtilString.IsStringLeer(cmbPN) = False AndAlso UtilString.IsStringLeer(m_AktFPA) = False Then
                    If UtilString.IsStringLeer(chosenUNR) Then
                        chosenUNR = cmbSubUNR
                    End If
                    mc.LoadFestpreisListe(chosenUNR, cmbSubUNR, cmbPN, m_AktFPA)
                Else
                    MsgBox("Folgende Parameter sind evtl. leer. " & _
                           "UNR:" & chosenUNR & " PN: " & cmbPN & " FestpreisAbkommen: " & _
                           m_AktFPA, MsgBoxStyle.Exclamation, "Problem")
                End If
                ' Runs even after the warning, showing whatever local positions already match.
                ShowFestpreisListe(m_AktFPA, m_AktSubUNR)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            lblWartenInfo.Visible = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAlleFestpreiseHolen_Click(sender As Object, e As EventArgs) Handles btnAlleFestpreiseHolen.Click
        Me.Cursor = Cursors.WaitCursor
        lblWartenInfo.Text = "Das Abholen der Festpreise kann je nach Datenmenge und Internetverbindung mehrere Minuten dauern."
        lblWartenInfo.Visible = True
        Try
            Dim mc As MareonConnect = MareonConnect.Create
            ' The wait label is handed to the load call. Clearing the stored agreement and
            ' sub-company makes a later transfer filter with "%".
            mc.LoadAlleFestpreise(Me.lblWartenInfo)
            m_AktFPA = ""
            m_AktSubUNR = ""

            ' "%" as a LIKE pattern matches every agreement and every sub-company.
            ShowFestpreisListe("%", "%")

        Catch ex As Exception
            Throw ex
        Finally
            lblWartenInfo.Visible = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAbZuschlägeAbholen_Click(sender As Object, e As EventArgs) Handles btnAbZuschlägeAbholen.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim mc As MareonConnect = MareonConnect.Create
            ' The confirmation appears only when the load reports True.
            If mc.LoadAlleFestpreisAbZuschläge() Then
                EvrovanMsgBox.Show("Abschläge und Zuschläge wurden erfolgreich abgeholt!", EvrovanMsgBoxStyle.ButtonOKOnly, "Information")
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnUnternehmenAkt_Click(sender As Object, e As EventArgs) Handles btnUnternehmenAkt.Click
        Me.Cursor = Cursors.WaitCursor
        Dim mc As MareonConnect = MareonConnect.Create
        ' The remote company list is refreshed first, then the combo is rebound so new entries
        ' appear.
        mc.LoadUnternehmensListe()
        LoadUNRCombo()
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub btnAbZuVorschau_Click(sender As Object, e As EventArgs) Handles btnAbZuVorschau.Click
        Dim AbZuVorschau As New MareonZuAbschläge
        AbZuVorschau.Show()
    End Sub


    ''' <summary>
    ''' Both parameters are LIKE patterns: a plain value matches exactly, while "%" or "_" in it act
    ''' as wildcards. bsPositionen feeds both the navigator and the grid. grdPositionen.RowCount
    ''' later sets the progress bar maximum.
    ''' </summary>
    Private Sub ShowFestpreisListe(Optional ByVal FestpreisAbkommen As String = "%", Optional ByVal FestpreisSubUNR As String = "%")

        bsPositionen.DataSource = MareonConnect.SqlConnector.GetData("SELECT Festpreisabkommen, KeyNummer As [Key], Kurztext, " & _
        " Langtext, Preis, Einheit, Typ, GültigVon, GültigBis, SubUNR As UnternehmensNr FROM Mareon_FestpreisListe " & _
        " WHERE FestpreisAbkommen LIKE '" & Replace(FestpreisAbkommen, "'", "''") & "' AND SubUNR LIKE '" & Replace(FestpreisSubUNR, "'", "''") & "'")

        bNavPositionen.BindingSource = bsPositionen
        grdPositionen.DataSource = bsPositionen

        grdPositionen.SetColumnFormat("Preis", EvrovanDataGridViewColumnFormat.Betrag)
        grdPositionen.SetColumnFormat("GültigVon", EvrovanDataGridViewColumnFormat.datum)
        grdPositionen.SetColumnFormat("GültigBis", EvrovanDataGridViewColumnFormat.datum)
    End Sub


    Private Sub btnArtikelVorschau_Click(sender As Object, e As EventArgs) Handles btnArtikelVorschau.Click
        Dim ArtikelVorschau As New MareonArtikelÜbersicht
        ArtikelVorschau.Show()
    End Sub


    Private Sub btnArtikelÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArtikelÜbernehmen.Click
        Try
            ' Needs displayed positions. The wait cursor set here is reset only in the catch block
            ' or in ArtikelErfolgreichMelden.
            If grdPositionen.Rows.Count > 0 Then

                Me.Cursor = Cursors.WaitCursor
                Dim mc As MareonConnect = MareonConnect.Create
                Dim UpdateArtikel_Callback_Delegate As New AsyncCallback(AddressOf MareonArtikelÜbernehmen_HandleCallback)
                ' The callback is handed to the transfer; polling starts only when the call
                ' returns True.
                If mc.MareonArtikelÜbernehmen(m_AktFPA, m_AktSubUNR, UpdateArtikel_Callback_Delegate) Then
                    StatusAnzeigeStarten()
                End If
            Else
                MsgBox("Keine Positionen vorhanden!", MsgBoxStyle.Exclamation, "Hinweis")
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Prepares the polling: the same stored values become LIKE filters, with empty meaning "%".
    ''' The bar's maximum is the number of displayed positions. A new timer and a new connection
    ''' from GetSqlConNeu are created, and each tick uses that connection.
    ''' </summary>
    Private Sub StatusAnzeigeStarten()
        ArtikelImportRunning = True
        If UtilString.IsStringLeer(m_AktFPA) Then
            m_FPAFilter = "%"
        Else
            m_FPAFilter = m_AktFPA
        End If

        If UtilString.IsStringLeer(m_AktSubUNR) Then
            m_FPASubUNRFilter = "%"
        Else
            m_FPASubUNRFilter = m_AktSubUNR
        End If

        m_ArtikelTimer = New Windows.Forms.Timer
        AddHandler m_ArtikelTimer.Tick, AddressOf Me.StatusAnzeigeTimer_Tick
        m_ArtikelTimer.Interval = 1000 ' 1.0 Sekunden Takt
        progBarArtikel.Value = 0
        progBarArtikel.Minimum = 0
        progBarArtikel.Maximum = grdPositionen.RowCount
        progBarArtikel.Step = 0

        m_Connection = MareonConnect.SqlConnector.GetSqlConNeu
        m_ArtikelTimer.Start()
    End Sub


    Private m_ArtikelTimer As Windows.Forms.Timer
    Private m_FPAFilter As String
    Private m_FPASubUNRFilter As String
    Private m_ArtikelVerarbeitet As Integer
    Private m_Connection As SqlClient.SqlConnection

    ''' <summary>
    ''' Runs on the UI thread because it is a Windows Forms timer. Counts articles whose MatchCode
    ''' matches the agreement filter, whose HerstellerNr matches the sub-company filter, and whose
    ''' HKZ equals the dealer code. The bar advances by the growth since the last tick: a count of
    ''' 55 after 40 sets Step to 15 and stores 55.
    ''' </summary>
    Private Sub StatusAnzeigeTimer_Tick(ByVal myObject As Object, ByVal myEventArgs As EventArgs)
        Dim mycmd As New SqlClient.SqlCommand
        mycmd.Connection = m_Connection
        mycmd.CommandText = "SELECT count(*) FROM Artikel  WHERE MatchCode LIKE @FPAFilter AND " & _
                            "HerstellerNr LIKE @SubUNRFilter AND HKZ=@HKZ"
        mycmd.Parameters.AddWithValue("@FPAFilter", m_FPAFilter)
        mycmd.Parameters.AddWithValue("@SubUNRFilter", m_FPASubUNRFilter)
        mycmd.Parameters.AddWithValue("@HKZ", txtMareonHändler.Text)
        Dim anzahl As Integer = UtilInt.NZ(mycmd.ExecuteScalar)
        progBarArtikel.Step = anzahl - m_ArtikelVerarbeitet
        m_ArtikelVerarbeitet = anzahl
        progBarArtikel.PerformStep()
    End Sub

    ''' <summary>
    ''' ADO.NET invokes this callback on a worker thread. AsyncState must be the SqlCommand that was
    ''' started, and EndExecuteNonQuery rethrows any error from that command. The UI work is
    ''' marshalled back to the form through Invoke, because controls may only be touched on their
    ''' own thread.
    ''' </summary>
    Private Sub MareonArtikelÜbernehmen_HandleCallback(result As IAsyncResult)
        'Commands returned from the Begin method
        Dim returnValue As SqlClient.SqlCommand = CType(result.AsyncState, SqlClient.SqlCommand)
        'This returns the value of any output variables and/or return value.
        returnValue.EndExecuteNonQuery(result)
        'Runs on UI thread
        Me.Invoke(New DelArtikelErfolgreichMelden(AddressOf ArtikelErfolgreichMelden))
    End Sub

    Private Delegate Sub DelArtikelErfolgreichMelden()
    ''' <summary>
    ''' Fills the bar to its maximum and stops the timer so polling ends. It then reports success
    ''' and resets the bar to zero.
    ''' </summary>
    Private Sub ArtikelErfolgreichMelden()
        Me.Cursor = Cursors.Default
        grdPositionen.Cursor = Cursors.Default
        progBarArtikel.Value = progBarArtikel.Maximum
        ArtikelImportRunning = False
        If Not m_ArtikelTimer Is Nothing Then
            m_ArtikelTimer.Stop()
        End If
        EvrovanMsgBox.Show("Artikel wurden erfolgreich in den Händler " & txtMareonHändler.Text & " übernommen!", _
                        EvrovanMsgBoxStyle.ButtonOKOnly, "Information")
        progBarArtikel.Value = 0
    End Sub

End Class
