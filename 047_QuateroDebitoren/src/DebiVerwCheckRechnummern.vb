' Lets the user list RechNr values from DebiVerwView that match a LIKE pattern, an exact length
' and an IstGutschrift filter, and then run the stored procedure
' Debitoren_GetFehlendeRechnungsnummern with the same filters plus two more options. The filter
' settings are read from the registry when the form is built and written back when it closes. The
' selection query runs synchronously on the UI thread. The stored procedure runs asynchronously
' through _AsyncCmd, and its callback passes the result to the UI thread with Invoke, where
' FehlendeRechnungenAnzeigen restores the buttons and cursor. Either result grid can be exported
' to Excel.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis

Public Class DebiVerwCheckRechnummern

    ''' <summary>
    ''' Holds the command of the latest stored-procedure run so btnStop can cancel it. Each run
    ''' replaces it with a new command.
    ''' </summary>
    Private _AsyncCmd As System.Data.SqlClient.SqlCommand

    Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent because it fills controls that must already exist.
        LoadFormular()
    End Sub

    Private Sub DebiVerwCheckRechnummern_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' These keys match the ones LoadFormular reads, so the next opening restores the same
        ' filters. The two up-down values are stored as their text.
        Basis.Registry.RegistryStr.SaveSetting(Registry.RegistrySection.ModulDebitoren, "CheckRechNr_MusterFormat", txtMuster.Text)
        Basis.Registry.RegistryInt.SaveSetting(Registry.RegistrySection.ModulDebitoren, "CheckRechNr_Art", CInt(cmbArtRechGutschrift.SelectedValue))
        Basis.Registry.RegistryStr.SaveSetting(Registry.RegistrySection.ModulDebitoren, "CheckRechNr_ZeichenAnzahlText", upDownZeichenanzahl.Text)
        Basis.Registry.RegistryStr.SaveSetting(Registry.RegistrySection.ModulDebitoren, "CheckRechNr_AnzahlWeitersuchenText", upDownAnzahlWeitersuchen.Text)
        Basis.Registry.RegistryBool.SaveSetting(Registry.RegistrySection.ModulDebitoren, "CheckRechNr_NurFehlende", chkNurFehlende.Checked)
    End Sub

    Private Sub LoadFormular()
        txtMuster.Text = Basis.Registry.RegistryStr.GetSetting(Registry.RegistrySection.ModulDebitoren, "CheckRechNr_MusterFormat", "R16%")
        ' Value/text pairs for the Art combo: 0 and 1 are passed on as the IstGutschrift value,
        ' and 2 turns that filter off.
        Me.cmbArtRechGutschrift.SetWerteliste("0;Rechnungen;1;Gutschriften;2;Rechnungen & Gutschriften")
        Me.cmbArtRechGutschrift.SelectedValue = CInt(Basis.Registry.RegistryInt.GetSetting(Registry.RegistrySection.ModulDebitoren, "CheckRechNr_Art", 0))

        upDownZeichenanzahl.Items.Add(CInt(10))
        upDownZeichenanzahl.Items.Add(CInt(9))
        upDownZeichenanzahl.Items.Add(CInt(8))
        upDownZeichenanzahl.Items.Add(CInt(7))
        upDownZeichenanzahl.Items.Add(CInt(6))
        upDownZeichenanzahl.Items.Add(CInt(5))
        upDownZeichenanzahl.Items.Add(CInt(4))
        upDownZeichenanzahl.Items.Add(CInt(3))
        upDownZeichenanzahl.Items.Add(CInt(2))
        upDownZeichenanzahl.Items.Add(CInt(1))
        ' -1 is the value the query treats as "any length".
        upDownZeichenanzahl.Items.Add(CInt(-1))
        ' The saved text is parsed to an integer. If it matches a list item, that item is
        ' selected. Otherwise the text is set directly, so a saved value such as 12 that is not in
        ' the list still shows.
        Dim ZeichenAnzahlText As Integer = UtilInt.NZ(Basis.Registry.RegistryStr.GetSetting(Registry.RegistrySection.ModulDebitoren, "CheckRechNr_ZeichenAnzahlText", "10"))
        If upDownZeichenanzahl.Items.Contains(ZeichenAnzahlText) = True Then
            upDownZeichenanzahl.SelectedIndex = upDownZeichenanzahl.Items.IndexOf(ZeichenAnzahlText)
        Else
            upDownZeichenanzahl.Text = CStr(ZeichenAnzahlText)
        End If

        ' These values go to the stored procedure as @MaxAnzahlAuffüllen. The saved value is
        ' restored the same way as the length above, with 4 as the default.
        upDownAnzahlWeitersuchen.Items.Add(CInt(100))
        upDownAnzahlWeitersuchen.Items.Add(CInt(50))
        upDownAnzahlWeitersuchen.Items.Add(CInt(20))
        upDownAnzahlWeitersuchen.Items.Add(CInt(10))
        upDownAnzahlWeitersuchen.Items.Add(CInt(5))
        upDownAnzahlWeitersuchen.Items.Add(CInt(4))
        upDownAnzahlWeitersuchen.Items.Add(CInt(3))
        upDownAnzahlWeitersuchen.Items.Add(CInt(2))
        upDownAnzahlWeitersuchen.Items.Add(CInt(1))
        Dim AnzahlWeitersuchenText As Integer = UtilInt.NZ(Basis.Registry.RegistryStr.GetSetting(Registry.RegistrySection.ModulDebitoren, "CheckRechNr_AnzahlWeitersuchenText", "4"))
        If upDownAnzahlWeitersuchen.Items.Contains(AnzahlWeitersuchenText) = True Then
            upDownAnzahlWeitersuchen.SelectedIndex = upDownAnzahlWeitersuchen.Items.IndexOf(AnzahlWeitersuchenText)
        Else
            upDownAnzahlWeitersuchen.Text = CStr(AnzahlWeitersuchenText)
        End If


        chkNurFehlende.Checked = Basis.Registry.RegistryBool.GetSetting(Registry.RegistrySection.ModulDebitoren, "CheckRechNr_NurFehlende", True)
    End Sub

    Private Sub btnAuswahlAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAuswahlAnzeigen.Click
        ShowAuswahl()
    End Sub

    Private Sub btnFehlendeNummernAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFehlendeNummernAnzeigen.Click
        ShowFehlendeRechnungen()
    End Sub

    Private Sub ShowAuswahl()
        Me.Cursor = Cursors.WaitCursor
        ' Completes the pattern with a trailing % before it is read, so a typed prefix matches
        ' every longer number.
        MusterAnpassen()
        Me.bsErgebnisseAuswahl.DataSource = Me.GetRechnungenAuswahl(UtilString.NZ(txtMuster.Text), UtilInt.NZ(upDownZeichenanzahl.Text), UtilInt.NZ(cmbArtRechGutschrift.SelectedValue))
        bNavErgebnisseAuswahl.BindingSource = bsErgebnisseAuswahl
        grdErgebnisseAuswahl.DataSource = Nothing
        grdErgebnisseAuswahl.DataSource = bsErgebnisseAuswahl
        ' The missing-numbers group is enabled only after a selection returns rows, so a selection
        ' must be shown before that search can start.
        grpFehlendeNummern.Enabled = (grdErgebnisseAuswahl.RowCount > 0)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ShowFehlendeRechnungen()
        Me.Cursor = Cursors.WaitCursor
        ' The form stays in this waiting state until FehlendeRechnungenAnzeigen resets it, either
        ' from the callback or from btnStop.
        btnStop.Visible = True
        btnFehlendeNummernAnzeigen.Enabled = False
        Aufruf_GetFehlendeRechnungsnummern(UtilString.NZ(txtMuster.Text), UtilInt.NZ(upDownZeichenanzahl.Text), UtilInt.NZ(cmbArtRechGutschrift.SelectedValue), UtilInt.NZ(upDownAnzahlWeitersuchen.Text), UtilBool.NZ(chkNurFehlende.Checked))
    End Sub


    Private Function GetRechnungenAuswahl(ByVal RechNrFormat As String, ByVal RechNrAnzahlZeichen As Integer, ByVal Art As Integer) As DataTable
        Dim MyCmd As System.Data.SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
        ' When @GutschriftenEgal=1, the IstGutschrift test is skipped, and a length of -1 skips
        ' the length test. Example: Art 1, "R16%", 10 gives rows with IstGutschrift=1, RechNr
        ' starting with R16 and exactly 10 characters.
        MyCmd.CommandText = " SELECT RechNr FROM DebiVerwView WHERE (@GutschriftenEgal=1 OR IstGutschrift=@Gutschriften)  " & _
                            " 	AND (RechNr LIKE @RechNrFormat AND  " & _
                            " 	 (LEN(RechNr)=@RechNrAnzahlZeichen OR @RechNrAnzahlZeichen=-1)) " & _
                            " 	ORDER BY RechNr "
        MyCmd.Parameters.AddWithValue("@RechNrFormat", RechNrFormat)
        MyCmd.Parameters.AddWithValue("@RechNrAnzahlZeichen", RechNrAnzahlZeichen)
        ' For Art 2, @Gutschriften is still supplied, but it has no effect because
        ' @GutschriftenEgal is 1.
        If Art = 2 Then
            MyCmd.Parameters.AddWithValue("@Gutschriften", CInt(0))
            MyCmd.Parameters.AddWithValue("@GutschriftenEgal", CInt(1))
        Else
            MyCmd.Parameters.AddWithValue("@Gutschriften", CInt(Art))
            MyCmd.Parameters.AddWithValue("@GutschriftenEgal", CInt(0))
        End If
        ' Allows up to 180 seconds before the query times out.
        MyCmd.CommandTimeout = 180
        Return DebiConnect.SqlConnector.GetData(MyCmd)
    End Function

    Private Sub Aufruf_GetFehlendeRechnungsnummern(ByVal RechNrFormat As String, ByVal RechNrAnzahlZeichen As Integer, ByVal Art As Integer, ByVal MaxAnzahlAuffüllen As Integer, ByVal NurFehlende As Boolean)
        _AsyncCmd = DebiConnect.SqlConnector.CreateSqlCommand()
        _AsyncCmd.CommandType = CommandType.StoredProcedure

        _AsyncCmd.CommandText = "Debitoren_GetFehlendeRechnungsnummern"
        ' Uses the same Art mapping as GetRechnungenAuswahl, so both searches filter the same
        ' rows.
        If Art = 2 Then
            _AsyncCmd.Parameters.AddWithValue("@Gutschriften", CInt(0))
            _AsyncCmd.Parameters.AddWithValue("@GutschriftenEgal", CInt(1))
        Else
            _AsyncCmd.Parameters.AddWithValue("@Gutschriften", CInt(Art))
            _AsyncCmd.Parameters.AddWithValue("@GutschriftenEgal", CInt(0))
        End If
        _AsyncCmd.Parameters.AddWithValue("@RechNrFormat", RechNrFormat)
        _AsyncCmd.Parameters.AddWithValue("@RechNrAnzahlZeichen", RechNrAnzahlZeichen)
        _AsyncCmd.Parameters.AddWithValue("@MaxAnzahlAuffüllen", MaxAnzahlAuffüllen)
        _AsyncCmd.Parameters.AddWithValue("@NurFehlende", NurFehlende)
        ' Allows up to 1800 seconds, far longer than the selection query.
        _AsyncCmd.CommandTimeout = 1800

        ' Returns at once. The callback runs later on a worker thread, and the command itself is
        ' passed as its state.
        _AsyncCmd.BeginExecuteReader(AddressOf GetFehlendeRechnungsnummern_Ready, _AsyncCmd)

    End Sub

    Private Sub GetFehlendeRechnungsnummern_Ready(ByVal ar As System.IAsyncResult)
        ' Takes the command from AsyncState, so the callback ends exactly the command that was
        ' started.
        Dim Cmd As System.Data.SqlClient.SqlCommand = TryCast(ar.AsyncState, System.Data.SqlClient.SqlCommand)
        If Not Cmd Is Nothing Then
            Dim dr As System.Data.SqlClient.SqlDataReader = Cmd.EndExecuteReader(ar)
            Dim dt As New DataTable
            ' The whole result is loaded into the table before the reader is closed.
            dt.Load(dr)
            dr.Close()
            ' Controls may only be changed on the thread that created them, so the table is handed
            ' to the UI thread through Invoke.
            Me.Invoke(New DelFehlendeRechnungenAnzeigen(AddressOf FehlendeRechnungenAnzeigen), dt)
        End If
    End Sub

    Private Sub FehlendeRechnungenAnzeigen(ByVal dt As DataTable)
        Me.bsErgebnisseFehlendeNummern.DataSource = dt
        bNavErgebnisseFehlendeNummern.BindingSource = Me.bsErgebnisseFehlendeNummern
        ' Clearing the DataSource first makes the grid rebind and rebuild its columns for the new
        ' table.
        grdErgebnisseFehlendeNummern.DataSource = Nothing
        grdErgebnisseFehlendeNummern.DataSource = Me.bsErgebnisseFehlendeNummern
        btnStop.Visible = False
        btnFehlendeNummernAnzeigen.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Has the signature of FehlendeRechnungenAnzeigen, so that method can be called through
    ''' Invoke.
    ''' </summary>
    Private Delegate Sub DelFehlendeRechnungenAnzeigen(ByVal dt As DataTable)

    Private Sub btnExcelExportAuswahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcelExportAuswahl.Click
        ExcelExport(CType(bsErgebnisseAuswahl.DataSource, DataTable))
    End Sub

    Private Sub btnExcelExportFehlendeNummern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcelExportFehlendeNummern.Click
        ExcelExport(CType(bsErgebnisseFehlendeNummern.DataSource, DataTable))
    End Sub

    ''' <summary>
    ''' Exports whichever table is bound to the chosen grid.
    ''' </summary>
    Private Sub ExcelExport(ByVal dt As DataTable)
        Me.Cursor = Cursors.WaitCursor
        Dim myExcelCon As New Basis.ExcelCon
        Dim FeldFormatColl As New ExcelConFeldFormatCollection
        ' When CheckExcel is False, nothing is exported, but the cursor is still reset below.
        If myExcelCon.CheckExcel = True Then
            ' Formats the RechNr column with the string type in the exported workbook.
            Dim FeldFormat As New ExcelConFeldFormat("RechNr", "", UtilDatentyp.TypString)
            FeldFormatColl.Add(FeldFormat)
            myExcelCon.FeldFormatColl = FeldFormatColl
            myExcelCon.NewWorkbook(Nothing)
            myExcelCon.Export(dt, True)
            myExcelCon.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' After cancelling, an empty table is shown so the grid clears and the buttons and cursor
        ' are restored at once, without waiting for the callback.
        _AsyncCmd.Cancel()
        Me.FehlendeRechnungenAnzeigen(New DataTable)
    End Sub

    ''' <summary>
    ''' Raised by the pattern box when its text changes through user input, so the pattern is
    ''' completed while typing.
    ''' </summary>
    Private Sub txtMuster_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMuster.TextDurchEingabeGeaendert
        MusterAnpassen()
    End Sub

    Private Sub MusterAnpassen()
        If UtilString.IsStringLeer(txtMuster.Text) = False Then
            ' Appends % only to text longer than one character that does not already end in %. For
            ' example, "R16" becomes "R16%", while "R" and "R16%" stay unchanged.
            If txtMuster.Text.Length > 1 AndAlso UtilString.Right(txtMuster.Text, 1) <> "%" Then
                txtMuster.Text += "%"
            End If
        End If
    End Sub

End Class
