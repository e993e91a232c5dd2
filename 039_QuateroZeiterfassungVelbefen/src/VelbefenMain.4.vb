' Sets up the in-memory tables behind the form's grids, loads staff, cost centres, working-time
' models and weekly and daily deviation rows into them, and binds and formats the grids. LoadData
' gives each table its columns, then starts exactly one background job behind a wait dialog,
' picked from the automatic-run flags. The Get methods fill their tables either through a direct
' SQL Server connection or through the SOAP web service, depending on the "VelbefenWebservice"
' setting. EndLoad then binds each table to its binding source, navigator and grid, and calls
' GridsAnpassen, which formats the grid columns by name.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports System.Data.SqlClient

Partial Public Class VelbefenMain
    Inherits EvrovanForm


#Region "Laden"

#Region "Startmethode"

    ''' <summary>
    ''' Adds the column schema to every shared table, then starts a background job behind a wait
    ''' dialog. The columns are added without checking whether they already exist. A second call on
    ''' the same table instances would therefore raise a duplicate-name error, which the Catch shows
    ''' as a message box.
    ''' </summary>
    Private Sub LoadData()
        Try
            'allgemeine Daten vorbereiten
            GridBaustelle.AutoGenerateColumns = True

            ' Baustelle rows keep Nummer and PLZ as strings. Datum is the only DateTime column
            ' here, and GridsAnpassen formats it later.
            dt.Columns.Add(New DataColumn("Art", GetType(String)))
            dt.Columns.Add(New DataColumn("Nummer", GetType(String)))
            dt.Columns.Add(New DataColumn("Straße", GetType(String)))
            dt.Columns.Add(New DataColumn("PLZ", GetType(String)))
            dt.Columns.Add(New DataColumn("Ort", GetType(String)))
            dt.Columns.Add(New DataColumn("RechAdr", GetType(String)))
            dt.Columns.Add(New DataColumn("Name1", GetType(String)))
            dt.Columns.Add(New DataColumn("Baustelle", GetType(String)))
            dt.Columns.Add(New DataColumn("Übertragen", GetType(Boolean)))
            dt.Columns.Add(New DataColumn("Datum", GetType(DateTime)))

            ' In the staff table Nummer is an Integer, unlike the string Nummer in dt.
            ' GetPersonal's SQL aliases KdNr to this name.
            dt_Personal.Columns.Add(New DataColumn("Nummer", GetType(Integer)))
            dt_Personal.Columns.Add(New DataColumn("Anrede", GetType(String)))
            dt_Personal.Columns.Add(New DataColumn("Name1", GetType(String)))
            dt_Personal.Columns.Add(New DataColumn("Name2", GetType(String)))
            dt_Personal.Columns.Add(New DataColumn("Straße", GetType(String)))
            dt_Personal.Columns.Add(New DataColumn("PLZ", GetType(String)))
            dt_Personal.Columns.Add(New DataColumn("Ort", GetType(String)))
            dt_Personal.Columns.Add(New DataColumn("Fax", GetType(String)))
            dt_Personal.Columns.Add(New DataColumn("Tel", GetType(String)))
            dt_Personal.Columns.Add(New DataColumn("Mobil", GetType(String)))
            dt_Personal.Columns.Add(New DataColumn("eMail", GetType(String)))
            dt_Personal.Columns.Add(New DataColumn("Übertragen", GetType(Boolean)))
            dt_Personal.Columns.Add(New DataColumn("Passwort", GetType(String)))

            ' These column names match the aliases that GetKST's query selects.
            dt_KstAuswahl.Columns.Add(New DataColumn("KostenStelle", GetType(String)))
            dt_KstAuswahl.Columns.Add(New DataColumn("Bezeichnung", GetType(String)))
            dt_KstAuswahl.Columns.Add(New DataColumn("Kostenart", GetType(String)))
            dt_KstAuswahl.Columns.Add(New DataColumn("Übertragen", GetType(Boolean)))

            dt_AZModell.Columns.Add(New DataColumn("AZNummer", GetType(Integer)))
            dt_AZModell.Columns.Add(New DataColumn("Name", GetType(String)))
            dt_AZModell.Columns.Add(New DataColumn("Übertragen", GetType(Boolean)))

            ' The names match the aliases in GetWochenint's query. MitarbName and AZModellName
            ' come from joined tables, not from the deviation table itself.
            dt_Wochenint.Columns.Add(New DataColumn("WochenAbwID", GetType(Integer)))
            dt_Wochenint.Columns.Add(New DataColumn("MitarbNr", GetType(Integer)))
            dt_Wochenint.Columns.Add(New DataColumn("MitarbName", GetType(String)))
            dt_Wochenint.Columns.Add(New DataColumn("VonKW", GetType(Integer)))
            dt_Wochenint.Columns.Add(New DataColumn("BisKW", GetType(Integer)))
            dt_Wochenint.Columns.Add(New DataColumn("Jahr", GetType(Integer)))
            dt_Wochenint.Columns.Add(New DataColumn("Jaehrlich", GetType(Boolean)))
            dt_Wochenint.Columns.Add(New DataColumn("AzModellNr", GetType(Integer)))
            dt_Wochenint.Columns.Add(New DataColumn("AZModellName", GetType(String)))
            dt_Wochenint.Columns.Add(New DataColumn("Übertragen", GetType(Boolean)))

            ' GetTagesabw's query selects neither TagesIntID nor TagesID, so rows loaded through
            ' SQL leave both columns empty. Pause is always filled with 0 on that path.
            dt_Tagesabw.Columns.Add(New DataColumn("TagesIntID", GetType(Integer)))
            dt_Tagesabw.Columns.Add(New DataColumn("MitarbNr", GetType(Integer)))
            dt_Tagesabw.Columns.Add(New DataColumn("MitarbName", GetType(String)))
            dt_Tagesabw.Columns.Add(New DataColumn("Datum", GetType(DateTime)))
            dt_Tagesabw.Columns.Add(New DataColumn("Beginn", GetType(String)))
            dt_Tagesabw.Columns.Add(New DataColumn("Ende", GetType(String)))
            dt_Tagesabw.Columns.Add(New DataColumn("Pause", GetType(Integer)))
            dt_Tagesabw.Columns.Add(New DataColumn("TagesID", GetType(Integer)))
            dt_Tagesabw.Columns.Add(New DataColumn("Übertragen", GetType(Boolean)))

            ' If no connection string is available, both buttons are disabled and the method
            ' returns before any dialog or job starts. The Finally block still resets the cursor.
            If Not GetConnectionString(True) Then
                cmdImport.Enabled = False
                Export.Enabled = False
                Exit Sub
            Else
                cmdImport.Enabled = True
                Export.Enabled = True
            End If

            ' A new wait dialog is created on every call and stored in the shared field, where the
            ' background job methods can reach it.
            objWaitDialog = New ImExportWarteFeld

            ' The flags are tested in a fixed order: regie export, project export, import, then
            ' the comparison as the fallback. Only the first flag that is set has its job started.
            If AutomRegieExport Then
                objWaitDialog.AnzeigeText = "Automatisches Exportieren von Regiedaten wird ausgeführt ..."
                objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudExport
                objWaitDialog.TopMost = True
                objWaitDialog.Show()
                ' DoEvents lets the top-most dialog paint before the worker is started.
                Application.DoEvents()
                BWExportRegie_RunWorker()

            ElseIf AutomProjektExport Then
                objWaitDialog.AnzeigeText = "Automatisches Exportieren von Projektdaten wird ausgeführt ..."
                objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudExport
                objWaitDialog.TopMost = True
                objWaitDialog.Show()
                Application.DoEvents()
                BWExportProjekt_RunWorker()

            ElseIf AutomImport Then
                objWaitDialog.AnzeigeText = "Automatisches Importieren der Baustellendateien wird ausgeführt ..."
                objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
                objWaitDialog.TopMost = True
                objWaitDialog.Show()
                Application.DoEvents()
                BWImport_RunWorker()

            Else
                ' With no automatic flag set, the normal interactive start runs the Baustelle
                ' comparison job.
                objWaitDialog.AnzeigeText = "Vergleiche Baustellendaten ..."
                objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
                objWaitDialog.TopMost = True
                objWaitDialog.Show()
                Application.DoEvents()
                BWGetBaustellendaten_RunWorker()

            End If


        Catch ex As Exception
            ' Any failure, including a duplicate column from a repeated call, ends the load with
            ' only a message box.
            MsgBox(ex.Message)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    Private Sub Import()
        ' The import runs only when the "automatischerZFImport" setting converts to True. A
        ' missing value falls back to False, so nothing is imported.
        If UtilBool.NZ(Vorgabe.GetVorgabewert("automatischerZFImport"), False) Then
            Dim objZeitErfVelbefenImport As New ZeitErfVelbefenImport()
            objZeitErfVelbefenImport.Import(False, Nothing)
        End If


    End Sub

    ''' <summary>
    ''' Binds each table to its binding source, navigator and grid. It must run after the Get
    ''' methods, because those can replace the table references with the tables returned by the
    ''' converter.
    ''' </summary>
    Private Sub EndLoad()
        Cursor.Current = Cursors.WaitCursor
        Try
            BS_Baustellendaten.DataSource = dt
            BN_Baustellen.BindingSource = BS_Baustellendaten
            GridBaustelle.DataSource = BS_Baustellendaten

            BS_Personal.DataSource = dt_Personal
            BN_Personal.BindingSource = BS_Personal
            GridPersonal.DataSource = BS_Personal

            BS_KST.DataSource = dt_KstAuswahl
            BN_KSTAuswahl.BindingSource = BS_KST
            GridKstAuswahl.DataSource = BS_KST

            ' The navigator for the full cost-centre list gets BS_KSTAlle, whose data source is
            ' not assigned in this method.
            BN_KstAlle.BindingSource = BS_KSTAlle

            BS_AZModell.DataSource = dt_AZModell
            BN_AZModelle.BindingSource = BS_AZModell
            GridAZModell.DataSource = BS_AZModell

            BS_Wochenint.DataSource = dt_Wochenint
            BN_Wochenint.BindingSource = BS_Wochenint
            GridWochenint.DataSource = BS_Wochenint

            BS_Tagesabw.DataSource = dt_Tagesabw
            BN_Tagesabw.BindingSource = BS_Tagesabw
            GridTagesabw.DataSource = BS_Tagesabw

            ' Setting each DataSource to Nothing and back makes the grid generate its columns
            ' again from the current table schema. GridsAnpassen relies on those regenerated
            ' columns.
            GridBaustelle.DataSource = Nothing
            GridBaustelle.DataSource = BS_Baustellendaten

            GridKst.DataSource = Nothing
            GridKst.DataSource = BS_KSTAlle

            GridKstAuswahl.DataSource = Nothing
            GridKstAuswahl.DataSource = BS_KST

            GridPersonal.DataSource = Nothing
            GridPersonal.DataSource = BS_Personal

            GridAZModell.DataSource = Nothing
            GridAZModell.DataSource = BS_AZModell

            GridWochenint.DataSource = Nothing
            GridWochenint.DataSource = BS_Wochenint

            GridTagesabw.DataSource = Nothing
            GridTagesabw.DataSource = BS_Tagesabw

            ' Formatting has to come after the rebinding, because the rebind replaces the
            ' generated columns and drops their earlier settings.
            GridsAnpassen()

        Catch ex As Exception

        Finally

            ' Any binding error is swallowed above, so this reset is the only visible effect when
            ' binding fails.
            Cursor.Current = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Looks up columns by name. A name that the grid lacks yields Nothing, and the resulting
    ''' exception is swallowed by the empty Catch. Every setting after the failing line is then
    ''' skipped, so the order of these lines decides what still gets applied.
    ''' </summary>
    Private Sub GridsAnpassen()
        Try

            ' Shows the date as two-digit day and month with a four-digit year, separated by dots.
            GridBaustelle.Columns("Datum").DefaultCellStyle.Format = "dd.MM.yyyy"

            'Kostenstellenliste
            GridKst.Columns("Kostenstelle").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            ' DisplayedCells sizes each column to fit only the rows currently on screen.
            GridKst.Columns("Bezeichnung").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            GridKst.Columns("Kostenart").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            'Kostenstellenauswahl
            GridKstAuswahl.Columns("KostenStelle").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            GridKstAuswahl.Columns("Bezeichnung").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            GridKstAuswahl.Columns("Kostenart").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            GridKstAuswahl.Columns("Übertragen").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells


            GridPersonal.Columns("Nummer").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            GridPersonal.Columns("Anrede").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            GridPersonal.Columns("Name1").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            GridPersonal.Columns("Name2").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            ' The address and contact columns stay in dt_Personal and are only hidden in the grid.
            GridPersonal.Columns("Straße").Visible = False
            GridPersonal.Columns("PLZ").Visible = False
            GridPersonal.Columns("Ort").Visible = False
            GridPersonal.Columns("Fax").Visible = False
            GridPersonal.Columns("Tel").Visible = False
            GridPersonal.Columns("Mobil").Visible = False
            GridPersonal.Columns("eMail").Visible = False

            GridPersonal.Columns("Übertragen").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            ' The model number stays in the table as a key but is not shown.
            GridAZModell.Columns("AZNummer").Visible = False
            GridAZModell.Columns("Übertragen").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            ' The header is renamed even though the column is hidden on the next line. The header
            ' only appears if the column is made visible again.
            GridWochenint.Columns("MitarbNr").HeaderText = "Nummer"
            GridWochenint.Columns("MitarbNr").Visible = False
            GridWochenint.Columns("MitarbName").HeaderText = "Mitarbeiter"
            GridWochenint.Columns("VonKW").HeaderText = "Von KW"
            GridWochenint.Columns("BisKW").HeaderText = "Bis KW"
            GridWochenint.Columns("Jaehrlich").HeaderText = "Jährlich"
            GridWochenint.Columns("AZModellName").HeaderText = "AZ-Modell"
            GridWochenint.Columns("Übertragen").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            ' The deviation ID is kept for row identity but hidden.
            GridWochenint.Columns("WochenAbwID").Visible = False

            GridTagesabw.Columns("TagesIntID").Visible = False
            GridTagesabw.Columns("MitarbNr").HeaderText = "Nummer"
            GridTagesabw.Columns("MitarbName").HeaderText = "Mitarbeiter"

            ' Pause is always 0 on the SQL path, and TagesID is unfilled there. Both are hidden.
            GridTagesabw.Columns("Pause").Visible = False
            GridTagesabw.Columns("TagesID").Visible = False

            GridTagesabw.Columns("Übertragen").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Catch ex As Exception


        End Try
    End Sub


#End Region


#Region "Daten-UP"

    ''' <summary>
    ''' The setting defaults to "1", which selects the web service; any other value reads straight
    ''' from SQL Server. On the SQL path there is no Try, so a query or connection error propagates
    ''' to the caller. Web errors are shown in a message box.
    ''' </summary>
    Private Sub GetPersonal()
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
            Dim objZeitErfVelbefenconnect As New ZeitErfVelbefenConnect()
            Dim objConnection As SqlConnection = objZeitErfVelbefenconnect.GetConnection()
            ' The aliases rename the source columns to the names in dt_Personal. Every row gets
            ' the constant 1 for Übertragen.
            Dim abfrage As String = "SELECT KdNr as Nummer,Anrede,Name as Name1, Vorname as Name2,Straße,PLZ,Ort,Fax,Telefon as Tel,Mobil,EMail as eMail,1 as Übertragen FROM Adressdaten"
            objConnection.Open()
            Dim objCommand As New SqlCommand()
            objCommand.Connection = objConnection
            objCommand.CommandText = abfrage
            Dim dataReader As SqlDataReader = objCommand.ExecuteReader()
            ' Clearing first makes Load replace the existing rows instead of adding to them.
            dt_Personal.Clear()
            dt_Personal.Load(dataReader)
            objConnection.Close()
        Else
            Try
                Dim objService As VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()
                ' The call passes the login and an empty ArrayOfInt argument.
                Dim objAdressen As VelbefenService.Adresse() = objService.GetEvrovanPersonal(objVelbefenServiceProvider.GetLogin(), New VelbefenService.ArrayOfInt())
                dt_Personal.Clear()
                ' The converter's return value replaces the dt_Personal reference. The grid only
                ' sees it once EndLoad binds again.
                dt_Personal = VelbefenServiceConverter.GetPersonalDataTable(objAdressen, dt_Personal)
            Catch ex As Exception
                MsgBox(ex.Message, , "WebFehler Personal")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same branching as GetPersonal, for cost centres. SQL errors propagate to the caller, while
    ''' web errors appear as a message box titled for cost centres.
    ''' </summary>
    Private Sub GetKST()
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
            Dim objZeitErfVelbefenconnect As New ZeitErfVelbefenConnect()
            Dim objConnection As SqlConnection = objZeitErfVelbefenconnect.GetConnection()
            Dim abfrage As String = "SELECT KstNr as Kostenstelle,Bezeichnung,Art as Kostenart,1 as Übertragen FROM Kostenstelle"
            objConnection.Open()
            Dim objCommand As New SqlCommand()
            objCommand.Connection = objConnection
            objCommand.CommandText = abfrage
            Dim dataReader As SqlDataReader = objCommand.ExecuteReader()
            dt_KstAuswahl.Clear()
            dt_KstAuswahl.Load(dataReader)
            objConnection.Close()
        Else
            Try
                Dim objService As VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()
                ' The call passes the login and an empty KoStI array.
                Dim objKST As VelbefenService.Kostenstelle() = objService.GetEvrovanKostenstelle(objVelbefenServiceProvider.GetLogin(), New VelbefenService.KoStI() {})
                dt_KstAuswahl.Clear()
                dt_KstAuswahl = VelbefenServiceConverter.GetKSTDataTable(objKST, dt_KstAuswahl)
            Catch ex As Exception
                MsgBox(ex.Message, , "WebFehler Kostenstellen")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unlike GetPersonal and GetKST, the SQL path closes the connection in Finally and silently
    ''' swallows query errors. The table may then be left cleared or partly loaded.
    ''' </summary>
    Private Sub GetAZModell()
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
            Dim objZeitErfVelbefenconnect As New ZeitErfVelbefenConnect()
            Dim objConnection As SqlConnection = objZeitErfVelbefenconnect.GetConnection()
            objConnection.Open()
            Try

                Dim abfrage As String = "SELECT AZMNr As AZNummer, Bezeichnung As Name, 1 As Übertragen FROM AZMName"
                Dim objCommand As New SqlCommand()
                objCommand.Connection = objConnection
                objCommand.CommandText = abfrage
                Dim dataReader As SqlDataReader = objCommand.ExecuteReader()
                dt_AZModell.Clear()
                dt_AZModell.Load(dataReader)
            Catch ex As Exception

            Finally
                objConnection.Close()
            End Try
        Else
            Try
                Dim objService As VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()
                Dim objAZM As VelbefenService.Arbeitszeitmodell() = objService.GetEvrovanAZM(objVelbefenServiceProvider.GetLogin(), New VelbefenService.ArrayOfInt())
                dt_AZModell.Clear()
                dt_AZModell = VelbefenServiceConverter.GetAZMDataTable(objAZM, dt_AZModell)
            Catch ex As Exception
                MsgBox(ex.Message, , "WebFehler AZModell")
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Builds weekly deviations with a staff name and a model name. Because both joins are inner
    ''' joins, a deviation whose PersNr has no Adressdaten row, or whose AZMNr has no AZMName row,
    ''' is left out.
    ''' </summary>
    Private Sub GetWochenint()
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
            Dim objZeitErfVelbefenconnect As New ZeitErfVelbefenConnect()
            Dim objConnection As SqlConnection = objZeitErfVelbefenconnect.GetConnection()
            objConnection.Open()
            Try
                ' MitarbName joins first name, a space and surname; a first name "A" and a surname
                ' "B" give "A B". If either part is NULL, SQL Server's string concatenation
                ' normally yields NULL for the whole name.
                Dim abfrage As String = "SELECT WA.ID AS WochenAbwID, WA.PersNr AS MitarbNr, (Adr.Vorname + ' ' + Adr.Name) AS MitarbName, " &
                                        " WA.KWStart As VonKW, WA.KWEnde As BisKW, WA.Jaehrlich As Jaehrlich, WA.AZMNr As AZModellNr, AZ.Bezeichnung As AZModellName, 1 As Übertragen FROM WochenAbweichungen as WA INNER JOIN Adressdaten AS Adr ON Adr.KdNr = WA.PersNr INNER JOIN AZMName as AZ ON WA.AZMNr = AZ.AZMNr"
                Dim objCommand As New SqlCommand()
                objCommand.Connection = objConnection
                objCommand.CommandText = abfrage
                Dim dataReader As SqlDataReader = objCommand.ExecuteReader()
                dt_Wochenint.Clear()
                dt_Wochenint.Load(dataReader)
            Catch ex As Exception

            Finally
                objConnection.Close()
            End Try
        Else
            Try
                Dim objService As VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()
                Dim objWochenint As VelbefenService.WochenAbweichung() = objService.GetEvrovanWochenInt(objVelbefenServiceProvider.GetLogin(), New VelbefenService.ArrayOfInt())
                dt_Wochenint.Clear()
                ' As in the other web branches, the returned table replaces the field reference.
                dt_Wochenint = VelbefenServiceConverter.GetWochenintDataTable(objWochenint, dt_Wochenint)
            Catch ex As Exception
                MsgBox(ex.Message, , "WebFehler Wochenint")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Loads daily deviations with begin and end times taken from TagesAbweichungen. The inner join
    ''' drops rows whose PersNr has no Adressdaten entry.
    ''' </summary>
    Private Sub GetTagesabw()
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
            Dim objZeitErfVelbefenconnect As New ZeitErfVelbefenConnect()
            Dim objConnection As SqlConnection = objZeitErfVelbefenconnect.GetConnection()
            objConnection.Open()
            Try
                ' Pause is fixed at 0 and Übertragen at 1, and no ID column is selected.
                Dim abfrage As String = "SELECT TA.PersNr AS MitarbNr, (Adr.Vorname + ' ' + Adr.Name) AS MitarbName, TA.Tag As Datum, TA.Beginn As Beginn, TA.Ende As Ende, 0 as Pause, 1 As Übertragen FROM TagesAbweichungen as TA INNER JOIN Adressdaten AS Adr ON Adr.KdNr = TA.PersNr"
                Dim objCommand As New SqlCommand()
                objCommand.Connection = objConnection
                objCommand.CommandText = abfrage
                Dim dataReader As SqlDataReader = objCommand.ExecuteReader()
                dt_Tagesabw.Clear()
                dt_Tagesabw.Load(dataReader)
            Catch ex As Exception

            Finally
                objConnection.Close()
            End Try
        Else
            Try
                Dim objService As VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()
                Dim objTagesAbw As VelbefenService.TagesAbweichung() = objService.GetEvrovanTagesAbw(objVelbefenServiceProvider.GetLogin(), New VelbefenService.ArrayOfInt())
                dt_Tagesabw.Clear()
                ' Unlike the other Get methods, a web service failure here is swallowed without a
                ' message. The table may stay empty after the Clear.
                dt_Tagesabw = VelbefenServiceConverter.GetTagesabwDataTable(objTagesAbw, dt_Tagesabw)
            Catch ex As Exception

            End Try
        End If

    End Sub

#End Region

#End Region

End Class
