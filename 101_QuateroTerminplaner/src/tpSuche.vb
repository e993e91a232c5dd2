' Provides an appointment search form whose grid lists the hits of the stored procedure TP_Suche,
' filtered by up to five search words, a date range from the combo box and a fuzzy-search
' checkbox. Search starts from the button, the Enter key or a change of the date selection, and
' every search replaces the contents of the shared BindingSource bs. The grid, the navigator and
' the Excel export all read from bs. A right-click context menu acts on the first selected row,
' reading its ProjektId and LfdNr to edit, show or delete the appointment. The checkbox and date
' selection are restored from the registry on open and written back on close.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Controls

Public Class tpSuche
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private popUpMenue As Quatero.Basis.Forms.PopUp
    ''' <summary>
    ''' True from the constructor until the end of Load, so that restoring the saved date selection
    ''' does not fire a search before the form is shown.
    ''' </summary>
    Private Init As Boolean = False

#Region "Init"
    Public Sub New()
        Init = True
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Checkboxen einlesen
        Me.chkUngenau.Checked = RegistryStr.GetSetting(RegistrySection.Suche, "UngenaueSuche", True)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub
    Private Sub tpSuche_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'letzte Suche aus der Registry laden
        cmbSuchDatum.SelectedItem = RegistryStr.GetSetting(RegistrySection.Suche, "Suche_SuchDatumAuswahl", "")
        'Damit der Curser im Suchwort Stehen bleibt
        txtSuchwort.Focus()
        Init = False
    End Sub
    Private Sub tpSuche_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        RegistryBool.SaveSetting(RegistrySection.Suche, "UngenaueSuche", Me.chkUngenau.Checked)
        RegistryStr.SaveSetting(RegistrySection.Suche, "Suche_SuchDatumAuswahl", CStr(Me.cmbSuchDatum.SelectedItem))
    End Sub
    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        Suchen()
    End Sub
    Private Sub txtSuchwort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSuchwort.KeyDown
        If e.KeyCode = Keys.Enter Then
            Suchen()
        End If
    End Sub
    Private Sub cmbSuchDatum_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSuchDatum.SelectedValueChanged
        If Init = False Then Suchen()
    End Sub
    Private Sub grdSuche_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSuche.CellDoubleClick
        TerminBearbeiten()
    End Sub

    Private Sub grdSuche_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdSuche.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' HitTest returns -1 over headers or empty grid area, so the menu only appears over a
            ' data row.
            Dim selRow As Integer = Me.grdSuche.HitTest(e.X, e.Y).RowIndex
            If selRow >= 0 Then
                ' Selecting the clicked row first makes every menu action, which all read
                ' SelectedRows(0), act on the row under the pointer.
                Me.grdSuche.Rows(selRow).Selected = True
                ShowPopUp()
            End If
        End If
    End Sub
#End Region

#Region "Methoden"
    Private Sub Suchen()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim sqlc As New SqlClient.SqlCommand
            Dim saParams() As String
            Dim oDR As DateRange
            ' The search text is split into search arguments; saParams is then indexed 0 to 4, so
            ' it must hold at least five entries.
            saParams = UtilString.GetSuchArgumente(Me.txtSuchwort.Text, 5)

            'Zeitraum
            oDR = Me.cmbSuchDatum.GetEingrenzung()

            sqlc.Connection = tpConnect.SqlConnector.GetSqlCon
            sqlc.CommandType = CommandType.StoredProcedure
            sqlc.CommandText = "TP_Suche"
            sqlc.Parameters.AddWithValue("@SuchWort", saParams(0))
            sqlc.Parameters.AddWithValue("@SuchWort2", saParams(1))
            sqlc.Parameters.AddWithValue("@SuchWort3", saParams(2))
            sqlc.Parameters.AddWithValue("@SuchWort4", saParams(3))
            sqlc.Parameters.AddWithValue("@SuchWort5", saParams(4))
            sqlc.Parameters.AddWithValue("@Von", oDR.Von)
            sqlc.Parameters.AddWithValue("@Bis", oDR.Bis)
            sqlc.Parameters.AddWithValue("@UngenaueSuche", Me.chkUngenau.Checked)

            ' bs is the single data source for the grid, the navigator and ExportExcel, which
            ' casts bs.DataSource to DataTable.
            Me.bs.DataSource = tpConnect.SqlConnector.GetData(sqlc)
            Me.grdSuche.DataSource = Me.bs
            ' ProjektId and LfdNr are hidden but must stay in the result, because the edit, show
            ' and delete actions read them from the row cells by name.
            Me.grdSuche.Columns("ProjektId").Visible = False
            Me.grdSuche.Columns("LfdNr").Visible = False
            Me.grdSuche.SetColumnFormat("Anfang", EvrovanDataGridViewColumnFormat.DatumZeit)
            Me.grdSuche.SetColumnFormat("Ende", EvrovanDataGridViewColumnFormat.DatumZeit)

            Me.bNavErgebnis.BindingSource = Me.bs
        Catch ex As Exception
            ' The cursor reset in Finally still runs before the exception leaves this method.
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub TerminBearbeiten()
        If Me.grdSuche.SelectedRows.Count > 0 Then
            Dim FormID As Integer = CInt(Me.grdSuche.SelectedRows(0).Cells("ProjektId").Value)
            Dim LfdNr As Integer = CInt(Me.grdSuche.SelectedRows(0).Cells("LfdNr").Value)

            Dim test As Terminplaner.tpTerminDetails
            ' Requires this form to sit two parents deep inside a tpMain; otherwise the cast
            ' fails.
            test = New tpTerminDetails(CType(Me.Parent.Parent, tpMain), FormID, LfdNr)
            test.Visible = True

        End If

    End Sub

    Private Sub TerminImKalender()
        If Me.grdSuche.SelectedRows.Count > 0 Then
            Dim iAnfang, iEnde As DateTime
            iAnfang = CDate(Me.grdSuche.SelectedRows(0).Cells("Anfang").Value)
            iEnde = CDate(Me.grdSuche.SelectedRows(0).Cells("Ende").Value)
            Dim FormID As Integer = CInt(Me.grdSuche.SelectedRows(0).Cells("ProjektId").Value)
            Dim LfdNr As Integer = CInt(Me.grdSuche.SelectedRows(0).Cells("LfdNr").Value)

            ' The appointment object is built from the grid values rather than loaded, with Anfang
            ' and Ende taken from the row so the calendar can jump to them.
            Dim tpT As New tpTermin(FormID, LfdNr)

            tpT.Anfang = iAnfang
            tpT.Ende = iEnde


            Dim m As Terminplaner.tpMain
            ' Obtains the main form through tpMain.Create instead of the parent chain used by
            ' TerminBearbeiten.
            m = Terminplaner.tpMain.Create()
            m.ShowTermin(tpT)

        End If

    End Sub
    Private Sub ExportExcel()
        Dim ex As New Quatero.Basis.ExcelCon
        If ex.CheckExcel() = False Then
            Exit Sub
        End If
        ' Passes the data property names of the hidden grid columns to the export, with the whole
        ' DataTable behind bs as the data.
        ex.InvisibleColsColl = grdSuche.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.DataPropertyName)

        ex.NewWorkbook(Nothing)
        ex.Export(CType(Me.bs.DataSource, DataTable), True)
        ex.Show()

    End Sub
    Private Sub TerminLoeschen()
        ' Checks the right to change appointments before reading the selection; without it nothing
        ' happens.
        If Basis.ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.TerminplanerTermineVerändern, True) = False Then
            Exit Sub
        End If

        If Me.grdSuche.SelectedRows.Count > 0 Then
            Dim FormID As Integer = CInt(Me.grdSuche.SelectedRows(0).Cells("ProjektId").Value)
            Dim LfdNr As Integer = CInt(Me.grdSuche.SelectedRows(0).Cells("LfdNr").Value)


            Dim tp As tpTermin
            ' Loads the appointment fresh from the database, so the log entry and the lock check
            ' use stored values rather than grid cells.
            tp = tpConnect.GetTermin(FormID, LfdNr)


            ' An appointment locked on the mobile side is not deleted.
            If tpConnect.CheckIsMobilGesperrt(tp.ProjektId, tp.LfdNr, True) = True Then
                Exit Sub
            End If

            If tp.TerminLoeschen(True) = True Then
                ProgLog.Anlegen(ProgLog.EvrovanModul.Terminplaner, "Termin (über Suche) AnfangDatum:" & tp.Anfang.ToShortDateString & " " & tp.Anfang.ToShortTimeString & " KdNr: " & CStr(tp.KdNr) & " Beschr.:" & UtilString.NZLeft(tp.Beschreibung, 100) & " Monteur:" & CStr(tp.GetAngestelltenNr) & " LfdNr:" & CStr(tp.LfdNr), ProgLog.Wichtigkeit.unkritisch)
                ' Runs the search again with the same criteria so the deleted row disappears from
                ' the grid.
                Me.Suchen()
            End If

        End If
    End Sub
#End Region

#Region "PopUpMenues"
    Public Sub ShowPopUp()
        ' A new menu is built on every right-click, so its entries always reflect the row selected
        ' at that moment.
        popUpMenue = New Quatero.Basis.Forms.PopUp(Me.grdSuche)

        popUpMenue.AddItem("Termin bearbeiten", AddressOf Me.popUp_TerminBearbeiten_Click)
        popUpMenue.AddItem("Termin anzeigen", AddressOf Me.popUp_TerminAnzeigen_Click)

        If Me.grdSuche.SelectedRows.Count > 0 = True Then
            ' Only rows with a customer number greater than zero get the address entry.
            If UtilInt.NZ(Me.grdSuche.SelectedRows(0).Cells("KdNr").Value) > 0 Then
                popUpMenue.AddItem("Adresse anzeigen", "Adressen", AddressOf Me.popUp_Adresseanzeigen_Click)
            End If
        End If

        popUpMenue.AddItemSeperator()
        popUpMenue.AddItem("Termin löschen", "Minus", AddressOf Me.popUp_TerminLoeschen_Click)
        popUpMenue.AddItemSeperator()

        popUpMenue.AddItem("Excel", "Excel", AddressOf Me.popUp_ExportExcel_Click)
        popUpMenue.Show()
    End Sub
    Protected Sub popUp_TerminBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.TerminBearbeiten()
    End Sub

    Protected Sub popUp_TerminAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.TerminImKalender()
    End Sub

    Protected Sub popUp_ExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ExportExcel()
    End Sub
    Protected Sub popUp_TerminLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.TerminLoeschen()
    End Sub

    Protected Sub popUp_Adresseanzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' In test mode the address action does nothing.
        If App.CheckIsTest = False Then
            If Me.grdSuche.SelectedRows.Count > 0 Then
                'Adresse anzeigen
                Try
                    Me.Cursor = Cursors.WaitCursor
                    'bekommt ProReUnbekKdNr
                    Basis.App.AccessApplication.Run("AdresseAnzeigen", UtilInt.NZ(Me.grdSuche.SelectedRows(0).Cells("KdNr").Value))
                Catch ex As Exception
                Finally
                    Me.Cursor = Cursors.Default
                End Try
            End If
        End If
    End Sub
#End Region
End Class
