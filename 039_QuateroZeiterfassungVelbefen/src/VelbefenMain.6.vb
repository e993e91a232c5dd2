' Lets the user pick and add personnel addresses, working-time models, weekly intervals and day
' deviations, each added to a form-level DataTable behind a grid. The adds for working-time
' models, weekly intervals and day deviations trigger an export right away. Personnel deletion
' uses a direct SQL connection or a SOAP service client, chosen by the VelbefenWebservice setting.
' Other handlers copy cost centres into a selection table, start the import behind a shared wait
' dialog, react to settings changes and colour transferred grid rows. GridPersonal_MouseClick
' stores the clicked number in the PersonalNr field, and the context-menu action AdrAktualisieren
' later reads it to reload that address.
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen.Allgemein

Partial Public Class VelbefenMain
    Inherits EvrovanForm

#Region "Export"
    ''' <summary>
    ''' Collects every GridTagesabw row whose Übertragen cell is False into a
    ''' ZeitErfVelbefenTagesIntCollection and hands it to ExportTagesIntDaten, passing the button
    ''' flag through unchanged.
    ''' </summary>
    Private Sub ExportTagesintervall(ByVal button As Boolean)
        Dim colTagesInt As New ZeitErfVelbefenTagesIntCollection
        For Each GridRow As DataGridViewRow In GridTagesabw.Rows
            ' Rows already flagged as transferred are left out, so only pending day deviations are
            ' collected.
            If GridRow.Cells("Übertragen").Value = False Then
                Dim objTagesInt As New ZeitErfVelbefenTagesIntDaten
                objTagesInt.TagesID = UtilInt.NZ(GridRow.Cells("TagesID").Value)
                objTagesInt.TagesIntID = UtilInt.NZ(GridRow.Cells("TagesIntID").Value, -1)
                objTagesInt.MitarbeiterNr = UtilInt.NZ(GridRow.Cells("MitarbNr").Value)
                objTagesInt.Datum = UtilDate.NZ(GridRow.Cells("Datum").Value)

                colTagesInt.Add(objTagesInt)
            End If
        Next

        ' An empty collection skips the export call, but GetTagesabw still runs, so the grid is
        ' reloaded on every call.
        If colTagesInt.Count > 0 Then colTagesInt.ExportTagesIntDaten(button)
        GetTagesabw()
    End Sub
#Region "Personal"

    ''' <summary>
    ''' A search that returns Nothing ends the handler with nothing added. Otherwise each chosen
    ''' address is copied field by field into a new dt_Personal row.
    ''' </summary>
    Private Sub AddPersonal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddPersonal.Click
        Dim AdresseColl As New AdresseCollection
        AdresseColl = Adresse.SuchenMehrfachAuswahl(AdrGruppe.Personal)

        If AdresseColl Is Nothing Then
            Exit Sub
        End If

        For Each Adress As Adresse In AdresseColl
            Dim PersNu As Integer = UtilString.NZ(Adress.Nummer, 0)
            Dim PersAnr As String = UtilString.NZ(Adress.Anrede, "")
            Dim Persn1 As String = UtilString.NZ(Adress.Name1, "")
            Dim Persn2 As String = UtilString.NZ(Adress.Name2, "")
            Dim PersStr As String = UtilString.NZ(Adress.Strasse, "")
            Dim PersPlz As String = UtilString.NZ(Adress.PLZ, "")
            Dim PersOrt As String = UtilString.NZ(Adress.Ort, "")
            Dim PersFax As String = UtilString.NZ(Adress.Fax, "")
            Dim PersTel As String = UtilString.NZ(Adress.Telefon, "")
            Dim PersMail As String = UtilString.NZ(Adress.eMail, "")
            Dim PersHand As String = UtilString.NZ(Adress.Handy, "")

            ' The duplicate check runs per address, so a multi-selection containing three known
            ' numbers shows the message three times and adds only the others.
            If AdrImGrid(PersNu) = True Then
                EvrovanMsgBox.Show("Diese Adresse ist schon in der Auswahl vorhanden. Um eine Adresse zu Aktualisieren benutzten Sie bitte das Rechtsklick-Menü.", EvrovanMsgBoxStyle.ButtonOKOnly)
            Else
                Dim PersRow As DataRow = dt_Personal.NewRow()
                PersRow.Item("Nummer") = PersNu
                PersRow.Item("Anrede") = PersAnr
                PersRow.Item("Name1") = Persn1
                PersRow.Item("Name2") = Persn2
                PersRow.Item("Straße") = PersStr
                PersRow.Item("PLZ") = PersPlz
                PersRow.Item("Ort") = PersOrt
                PersRow.Item("Fax") = PersFax
                PersRow.Item("Tel") = PersTel
                PersRow.Item("Mobil") = PersHand
                PersRow.Item("eMail") = PersMail
                ' New rows start as not transferred and with an empty password.
                PersRow.Item("Übertragen") = False
                PersRow.Item("Passwort") = ""
                dt_Personal.Rows.Add(PersRow)
            End If
        Next
        ' Clearing DataSource before setting BS_Personal again makes the grid rebind and show the
        ' rows just added to dt_Personal.
        GridPersonal.DataSource = Nothing
        GridPersonal.DataSource = BS_Personal
    End Sub

    ''' <summary>
    ''' The selected models are read from the dialog's SelectedAZModelle table after ShowDialog
    ''' returns. Column 0 is the key and column 1 is the text, and each kept row gets 0 as its third
    ''' value. ExportAZModell(False) runs afterwards even when no row was added.
    ''' </summary>
    Private Sub AZModellAdd_Click(sender As Object, e As EventArgs) Handles AZModellAdd.Click
        Dim AZAddForm As New AZModellAdd
        AZAddForm.ShowDialog()

        Dim dtAZModell As DataTable = AZAddForm.SelectedAZModelle

        If dtAZModell.Rows.Count > 0 Then
            For Each Row As DataRow In dtAZModell.Rows
                Dim AZModellKey As Integer = UtilInt.NZ(Row(0), -1)
                Dim AZModellText As String = UtilString.NZ(Row(1))

                ' Rows whose key comes out negative, for example -1, are not added to dt_AZModell.
                If Not AZModellKey < 0 Then
                    dt_AZModell.Rows.Add(AZModellKey, AZModellText, 0)
                End If
                GridAZModell.Refresh()
            Next
        End If

        ExportAZModell(False)
    End Sub

    ''' <summary>
    ''' Opens the shared add dialog in weekly-interval mode and appends each row of its RueckgabeWI
    ''' table to dt_Wochenint. It then calls ExportWochenintervall(False), also when nothing came
    ''' back.
    ''' </summary>
    Private Sub WochenintAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WochenintAdd.Click
        Dim WochenintAdd As New WochenintTagesabwAdd(WochenintTagesabwAdd.WTAddTyp.Wochenintervall)
        WochenintAdd.ShowDialog()

        Dim dtWochenint As DataTable = WochenintAdd.RueckgabeWI

        If dtWochenint.Rows.Count > 0 Then
            For Each Row As DataRow In dtWochenint.Rows
                Dim WIKey As Integer = UtilInt.NZ(Row(0))
                Dim WIAbrechnungGrp As String = UtilString.NZ(Row(1))
                Dim WIMo As Integer = UtilInt.NZ(Row(2))
                Dim WIDe As Integer = UtilInt.NZ(Row(3))
                Dim WIMi As Integer = UtilInt.NZ(Row(4))
                Dim WIDo As Boolean = UtilBool.NZ(Row(5))
                Dim WIGueltigAb As Integer = UtilInt.NZ(Row(6))
                Dim WIArbeitsmodell As String = UtilString.NZ(Row(7))
                Dim WIAbrechnungsGrpID As Integer = UtilInt.NZ(Row(8))

                ' The column order differs from the dialog table: Row(8) is moved to the first
                ' position, columns 0 to 7 follow in their order, and 0 is appended as the last
                ' value.
                dt_Wochenint.Rows.Add(WIAbrechnungsGrpID, WIKey, WIAbrechnungGrp, WIMo, WIDe, WIMi, WIDo, WIGueltigAb, WIArbeitsmodell, 0)
                GridWochenint.Refresh()
            Next
        End If

        ExportWochenintervall(False)
    End Sub

    ''' <summary>
    ''' Same flow as WochenintAdd_Click, but in day-deviation mode, reading RueckgabeTI and
    ''' appending to dt_Tagesabw.
    ''' </summary>
    Private Sub TagesabwAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TagesabwAdd.Click

        Dim TagesabwAdd As New WochenintTagesabwAdd(WochenintTagesabwAdd.WTAddTyp.Tagesabweichung)
        TagesabwAdd.ShowDialog()

        Dim dtTagesabw As DataTable = TagesabwAdd.RueckgabeTI

        If dtTagesabw.Rows.Count > 0 Then
            For Each Row As DataRow In dtTagesabw.Rows
                Dim TAKey As Integer = UtilInt.NZ(Row(0))
                Dim Tagabweichung As String = UtilString.NZ(Row(1))
                Dim TagesDatum As Date = UtilDate.NZ(Row(2))
                Dim TageVon As Date = UtilDate.NZ(Row(3))
                Dim TageBis As Date = UtilDate.NZ(Row(4))
                Dim TageStunden As Double = UtilDouble.NZ(Row(5))
                Dim TageAnteil As Integer = UtilInt.NZ(Row(6))
                Dim TageAbrGrp As Integer = UtilInt.NZ(Row(7))

                ' Von and Bis keep only their time part as a short-time string, for example 07:30,
                ' so the date part of those values is dropped. Row(7) is moved to the front as in
                ' the weekly-interval table.
                dt_Tagesabw.Rows.Add(TageAbrGrp, TAKey, Tagabweichung, TagesDatum, TageVon.ToShortTimeString, TageBis.ToShortTimeString, TageStunden, TageAnteil, 0)
                GridTagesabw.Refresh()
            Next
        End If

        ' Runs even when the dialog returned no rows; it then still sends any pending rows already
        ' in GridTagesabw and reloads them.
        ExportTagesintervall(False)
    End Sub

    ''' <summary>
    ''' The first confirmation text depends on how many rows are selected, and with no selection the
    ''' handler ends before anything is deleted. After that, one of two delete paths runs.
    ''' </summary>
    Private Sub PersonalLoeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PersonalLoeschen.Click
        Dim MBoxRes As EvrovanMsgBoxResult
        If GridPersonal.SelectedRows.Count = 1 Then
            MBoxRes = EvrovanMsgBox.Show("Sie wollen einen Datensatz aus der EvrovanCloud löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen")
        ElseIf GridPersonal.SelectedRows.Count > 1 Then
            MBoxRes = EvrovanMsgBox.Show("Sie wollen mehrere Datensätze aus der EvrovanCloud löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen")
        Else
            Exit Sub
        End If

        ' The setting defaults to "1", so an unset value takes the service branch below; any other
        ' value deletes directly through SQL.
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
            Dim LeeseConnector As SqlClient.SqlConnection
            LeeseConnector = VelbefenConnection.GetConnection

            ' The connection is opened before the Yes check because the count query further down
            ' runs on it even when the user answered No.
            LeeseConnector.Open()
            If MBoxRes = MsgBoxResult.Yes Then
                With LeeseConnector
                    ' Every selected row gets its own parameterised DELETE and a second,
                    ' per-address confirmation, so a multi-selection can be accepted or declined
                    ' row by row.
                    For Each GridRow As DataGridViewRow In GridPersonal.SelectedRows
                        Dim PersSqlDelCommand As New SqlClient.SqlCommand 'Connection to Database

                        PersSqlDelCommand.Connection = LeeseConnector
                        PersSqlDelCommand.CommandText = "DELETE FROM Adressdaten WHERE KdNr = @Nr"
                        Dim PersNr As String = UtilString.NZ(GridRow.Cells("Nummer").Value)
                        Dim PersName1 As String = UtilString.NZ(GridRow.Cells("Name1").Value)
                        Dim PersName2 As String = UtilString.NZ(GridRow.Cells("Name2").Value)
                        Dim PersNameAll As String = PersName1 & " " & PersName2
                        PersSqlDelCommand.Parameters.AddWithValue("@Nr", PersNr)
                        Dim MBoxresult As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Wollen sie die Adresse mit der Nummer " & PersNr & " (" & PersNameAll & ") wirklich löschen?", EvrovanMsgBoxStyle.ButtonYesNoCustum, "Ja", "Nein", "ZeiterfassungVelbefen", "PersonalLoeschen", PersNameAll & " loeschen?")

                        If MBoxresult Then
                            PersSqlDelCommand.ExecuteNonQuery()
                        End If
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Quatero_Cloud, "Es wurde Personal mit der Nummer:" & PersNr & " aus der Quatero Cloud gelöscht!", ProgLog.Wichtigkeit.unkritisch)
                    Next

                End With
                GetBaustellendaten()
            End If
            ' Counts what remains in Adressdaten. A count of zero disables the delete button, and
            ' nothing here enables it again.
            Dim LeeseChkCommand As New SqlClient.SqlCommand
            LeeseChkCommand.Connection = LeeseConnector
            LeeseChkCommand.CommandText = "SELECT COUNT(*) FROM Adressdaten"
            Dim LeeseCount As Integer = CInt(LeeseChkCommand.ExecuteScalar())

            If LeeseCount = 0 Then PersonalLoeschen.Enabled = False

            LeeseConnector.Close()

        Else
            If MBoxRes = MsgBoxResult.Yes Then
                ' Selected numbers are gathered with CInt before the Try, so a Nummer cell that
                ' cannot be converted raises out of the handler.
                Dim ServClient As Velbefen.VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()
                Dim PersonalArray As New Velbefen.VelbefenService.ArrayOfInt
                For Each GridRow As DataGridViewRow In GridPersonal.SelectedRows
                    PersonalArray.Add(CInt(GridRow.Cells("Nummer").Value))
                Next

                Try
                    ' The server's records for the selected numbers build the confirmation list
                    ' and the log text. DeleteEvrovanPersonal still receives the full
                    ' PersonalArray, so selecting 3 and 7 when only 7 is returned lists 7 but
                    ' sends both.
                    Dim Met As Velbefen.VelbefenService.Adresse() = ServClient.GetEvrovanPersonal(objVelbefenServiceProvider.GetLogin, PersonalArray)
                    Dim stInfo As String = ""

                    Dim NumInfo As String = ""

                    For Each Personal As Velbefen.VelbefenService.Adresse In Met
                        stInfo = stInfo & vbNewLine & Personal.PersNr & " (" & Personal.Name & ")"
                        NumInfo = NumInfo & Personal.PersNr & "; "
                    Next

                    Dim MBoxresult As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Wollen Sie die folgenden Adressen löschen?" & stInfo, EvrovanMsgBoxStyle.ButtonYesNoCustum, "Ja", "Nein", "ZeiterfassungVelbefen", "PersonalLoeschen", "Personal löschen?")

                    If MBoxresult Then
                        ServClient.DeleteEvrovanPersonal(objVelbefenServiceProvider.GetLogin, PersonalArray)
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Quatero_Cloud, "Es wurde Personal mit den Nummern: " & NumInfo & " aus der Quatero Cloud glöscht!", ProgLog.Wichtigkeit.unkritisch)
                    End If

                    GetBaustellendaten()

                Catch ex As Exception

                End Try

            End If
            ' On this branch the button state follows the local dt_Personal row count, not a count
            ' from the server.
            If dt_Personal.Rows.Count <= 0 Then
                PersonalLoeschen.Enabled = False
            End If
        End If

        ' Reached on both branches and also after a No answer, so the personnel list is always
        ' reloaded.
        GetPersonal()

    End Sub

#End Region

#Region "Kostenstellen"

    ''' <summary>
    ''' Copies the selected GridKst rows into dt_KstAuswahl with Übertragen False. A row that
    ''' KSTImGrid already finds is skipped through the empty Then branch, without a message, unlike
    ''' the personnel add. Any error is shown in an error MessageBox.
    ''' </summary>
    Private Sub AddKstToAuswahl()
        Try
            For Each GridRow In GridKst.SelectedRows

                If KSTImGrid(GridRow.Cells("KostenStelle").Value) = True Then
                Else
                    Dim PersRow As DataRow = dt_KstAuswahl.NewRow()
                    PersRow.Item("KostenStelle") = GridRow.Cells("KostenStelle").Value
                    PersRow.Item("Bezeichnung") = GridRow.Cells("Bezeichnung").Value
                    PersRow.Item("Kostenart") = GridRow.Cells("Kostenart").Value
                    PersRow.Item("Übertragen") = False
                    dt_KstAuswahl.Rows.Add(PersRow)
                End If

            Next

            GridKstAuswahl.DataSource = Nothing
            GridKstAuswahl.DataSource = BS_KST

        Catch ex As Exception
            MessageBox.Show("Es ist ein Fehler aufgetreten:" & vbNewLine & ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The id is put into the criteria text in quotes, so 5 gives the criteria KostArtID = '5' and
    ''' the lookup's result is returned as is.
    ''' </summary>
    Private Function GetKostenart(ByVal KostArtID As Integer) As String
        Return ZeitErfConnect.SqlConnector.DLookUp("Bezeichnung", "Kostenarten", "KostArtID = '" & KostArtID & "'")
    End Function

    ''' <summary>
    ''' Double-clicking a cell and the AddKst button both go through AddKstToAuswahl, so they add
    ''' the same selection.
    ''' </summary>
    Private Sub GridKst_CellMouseDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles GridKst.CellMouseDoubleClick
        AddKstToAuswahl()
    End Sub

    Private Sub AddKst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddKst.Click
        AddKstToAuswahl()
    End Sub

    ''' <summary>
    ''' Creates the shared objWaitDialog only on first use and otherwise reuses it, setting its text
    ''' and import picture in both cases. DoEvents lets the dialog paint before
    ''' BWImportClick_RunWorker is called.
    ''' </summary>
    Private Sub cmdImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdImport.Click
        If IsNothing(objWaitDialog) Then
            objWaitDialog = New ImExportWarteFeld
            objWaitDialog.AnzeigeText = "Importieren der Baustellendateien wird ausgeführt ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            objWaitDialog.Show()
            Application.DoEvents()
        Else
            objWaitDialog.AnzeigeText = "Importieren der Baustellendateien wird ausgeführt ..."
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            Application.DoEvents()
        End If
        BWImportClick_RunWorker()
    End Sub

    Private Sub ImportierenClick()
        Dim VelbefenImport As New ZeitErfVelbefenImport
        VelbefenImport.Import(True, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the settings tree for the Velbefen node under Allgemein and passes VorgabenCallBack as
    ''' the callback.
    ''' </summary>
    Private Sub cmdEinstellungen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEinstellungen.Click
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Allgemein, "Velbefen", False, AddressOf VorgabenCallBack, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    End Sub

    ''' <summary>
    ''' Enables Export and cmdImport again and hides the missing-credentials label before calling
    ''' GetConnectionString(False). The If has an empty body, so only the call itself has an effect,
    ''' whatever it returns.
    ''' </summary>
    Private Sub VorgabenCallBack()
        Export.Enabled = True
        cmdImport.Enabled = True
        lblKeineZugangsdaten.Visible = False
        If Not GetConnectionString(False) Then
        End If
    End Sub
#End Region

#End Region

#Region "Events"
#Region "Personal tab"

    ''' <summary>
    ''' Has no Handles clause, so it runs only after being attached with AddHandler. Row index -1 is
    ''' the header row and is skipped, and a data row whose Übertragen value equals 1 is painted
    ''' Cornsilk.
    ''' </summary>
    Private Sub GridBaustelle_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
        Try
            If e.RowIndex >= 0 Then
                If GridBaustelle.Item("Übertragen", e.RowIndex).Value = 1 Then
                    e.CellStyle.BackColor = Color.Cornsilk
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Checked removes the filter and shows all building-site rows; unchecked keeps only rows whose
    ''' Übertragen equals 0.
    ''' </summary>
    Private Sub CBÜbertragAnzeigen_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBÜbertragAnzeigen.CheckedChanged
        If CBÜbertragAnzeigen.Checked = True Then
            BS_Baustellendaten.Filter = ""
        Else
            BS_Baustellendaten.Filter = "Übertragen = 0"
        End If
    End Sub

    ''' <summary>
    ''' Stores the checkbox state in the VelbefenÜbertragAnzeigen setting; like the painting
    ''' handlers, it has no Handles clause.
    ''' </summary>
    Private Sub CBÜbertragAnzeigen_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If CBÜbertragAnzeigen.Checked = True Then
            VorgabeBool.SaveVorgabewert("VelbefenÜbertragAnzeigen", True)
        Else
            VorgabeBool.SaveVorgabewert("VelbefenÜbertragAnzeigen", False)
        End If
    End Sub

    ''' <summary>
    ''' Same colouring rule as GridBaustelle_CellPainting, applied to GridPersonal.
    ''' </summary>
    Private Sub GridPersonal_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
        'Hiermit kann man eine Zelle einfärben

        Try
            If e.RowIndex >= 0 Then
                If GridPersonal.Item("Übertragen", e.RowIndex).Value = 1 Then
                    e.CellStyle.BackColor = Color.Cornsilk
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Adresse aktualieren"

    ''' <summary>
    ''' The single menu item calls AdrAktualisieren, which works on the PersonalNr stored by the
    ''' preceding click on GridPersonal.
    ''' </summary>
    Private Sub CreatePopUp()
        Dim PU As New PopUp(Me)
        PU.AddItem("Adresssatz Aktualisieren", "neu", AddressOf AdrAktualisieren)
        PU.Show()
    End Sub

    ''' <summary>
    ''' Replaces the dt_Personal rows matching PersonalNr with a freshly looked-up copy of that
    ''' address. Errors are shown with MsgBox.
    ''' </summary>
    Private Sub AdrAktualisieren()
        Try
            For Each row In dt_Personal.Rows
                ' Reading Item on a row already in the Deleted state throws, so those rows are
                ' skipped before the number comparison.
                If Not row.RowState = DataRowState.Deleted Then
                    If row.Item("Nummer") = PersonalNr Then
                        row.Delete()
                    End If
                End If
            Next


            Dim NeueAdrGrid As New Adresse
            NeueAdrGrid = Adresse.Suchen(AdrGruppe.Personal, PersonalNr)
            Dim PersNr As Integer = UtilString.NZ(NeueAdrGrid.Nummer, 0)
            Dim PersAnr As String = UtilString.NZ(NeueAdrGrid.Anrede, "")
            Dim Persn1 As String = UtilString.NZ(NeueAdrGrid.Name1, "")
            Dim Persn2 As String = UtilString.NZ(NeueAdrGrid.Name2, "")
            Dim PersStr As String = UtilString.NZ(NeueAdrGrid.Strasse, "")
            Dim PersPlz As String = UtilString.NZ(NeueAdrGrid.PLZ, "")
            Dim PersOrt As String = UtilString.NZ(NeueAdrGrid.Ort, "")
            Dim PersFax As String = UtilString.NZ(NeueAdrGrid.Fax, "")
            Dim PersTel As String = UtilString.NZ(NeueAdrGrid.Telefon, "")
            Dim PersMail As String = UtilString.NZ(NeueAdrGrid.eMail, "")
            Dim PersHand As String = UtilString.NZ(NeueAdrGrid.Handy, "")

            ' Values are matched to columns by position, so this list must follow dt_Personal's
            ' column order, with the mobile number before the mail address as in
            ' AddPersonal_Click. The last two values are "" and 0.
            dt_Personal.Rows.Add(PersNr, PersAnr, Persn1, Persn2, PersStr, PersPlz, PersOrt, PersFax, PersTel, PersHand, PersMail, "", 0)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub GridPersonal_MouseClick(sender As Object, e As MouseEventArgs)
        ' HitTest returns -1 outside the data rows, which leaves rowIndex negative and PersonalNr
        ' unchanged. Any click on a row updates the rowIndex and PersonalNr fields, and only a
        ' right click also selects the row and opens the menu.
        rowIndex = GridPersonal.HitTest(e.X, e.Y).RowIndex
        If rowIndex >= 0 Then
            PersonalNr = GridPersonal.Rows(rowIndex).Cells("Nummer").Value
            If e.Button = Windows.Forms.MouseButtons.Right Then
                GridPersonal.SelectRow(rowIndex)
                CreatePopUp()
            End If
        End If
    End Sub
#End Region
#End Region

End Class
