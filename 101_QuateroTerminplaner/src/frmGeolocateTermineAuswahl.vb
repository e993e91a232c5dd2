' Lets the user narrow a set of appointments around a target address and hands them to a
' caller-supplied geocoding routine. LoadFormular binds the filter controls from database queries
' and stored settings, then clears Init and runs ShowData once. Every later filter change calls
' ShowData again. ShowData rebuilds a temporary resource table on the connection, runs a stored
' procedure and binds its rows to the grid through bs. btnFinden passes ZielAdresse, that bound
' table and the chosen radius to FindenCallback, and closes with OK on success. Closing stores the
' date mode, date preset and radius for the next opening.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports tpConnect = Quatero.Terminplaner.tpConnect

Public Class frmGeolocateTermineAuswahl

    Property ZielAdresse As Adressen.Allgemein.Adresse
    ''' <summary>
    ''' Invoked directly in btnFinden_Click, so the caller must set it before the dialog is shown.
    ''' </summary>
    Property FindenCallback As ParkplatzProvider.DelGeocodeTerminAdressen

    ''' <summary>
    ''' True from the constructor until the end of LoadFormular, so handlers fired while the combos
    ''' are being bound do not query the database.
    ''' </summary>
    Private Init As Boolean = False
    ''' <summary>
    ''' False while GenerateCheckList rebuilds the list, so ShowData does not query with a
    ''' half-filled resource list.
    ''' </summary>
    Private NeuLaden As Boolean = True

    Public Sub New()
        Init = True

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        dtpVon.ValueChangedCallback = AddressOf dtpValueChanged
        dtpBis.ValueChangedCallback = AddressOf dtpValueChanged
    End Sub
    Private Sub frmGeolocateTermineAuswahl_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFormular()
    End Sub
    Private Sub frmGeolocateTermineAuswahl_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' These keys are read back in LoadFormular, so names must stay identical in both places,
        ' including their spelling.
        RegistryStr.SaveSetting(RegistrySection.Tp_Formular, "GelocateComboDatumDefault", cmbDatum.Text)
        RegistryBool.SaveSetting(RegistrySection.Tp_Formular, "GelocateRadDirektChecked", radDirekt.Checked)
        RegistryInt.SaveSetting(RegistrySection.Tp_Formular, "GeolocateUmkreis", CInt(cmbImUmkreis.SelectedValue))
        ' Only a successful btnFinden sets OK; Abbrechen or closing the window yields Cancel.
        If Not Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
    Private Sub LoadFormular()
        Dim db As DataTable

        'Objekttypen
        db = tpConnect.SqlConnector.GetData("SELECT TypID, Bezeichnung FROM pm_Objekttypen ORDER BY TypID")
        cmbObjekttypen.DataSource = db
        cmbObjekttypen.DisplayMember = "Bezeichnung"
        cmbObjekttypen.ValueMember = "TypID"
        cmbObjekttypen.SelectedValue = RegistryStr.GetSetting(RegistrySection.Tp_Formular, "TerminTyp_Start", 1)

        'Termintypen/Farben
        db = tpConnect.SqlConnector.GetData("SELECT ProjektID, Bezeichnung, Farbe FROM pm_Projekte ORDER BY Bezeichnung")
        cmbTerminarten.DataSource = db
        cmbTerminarten.DisplayMember = "Bezeichnung"
        cmbTerminarten.ValueMember = "ProjektID"
        cmbTerminarten.DropDownWidth = 200
        ' OwnerDrawFixed routes rendering of every entry to cmbTerminarten_DrawItem.
        cmbTerminarten.DrawMode = DrawMode.OwnerDrawFixed
        cmbTerminarten.SelectedValue = Quatero.Basis.Vorgaben.Vorgabe.GetVorgabewert("Terminart_Start", 0)

        'Fahrtzonen
        db = tpConnect.SqlConnector.GetData("SELECT -1 As Nummer, '' As Bezeichnung UNION ALL SELECT FahrtZone.Nummer, FahrtZone.Bezeichnung FROM FahrtZone")
        cmbFahrtzone.DataSource = db
        cmbFahrtzone.DisplayMember = "Bezeichnung"
        cmbFahrtzone.ValueMember = "Nummer"
        cmbFahrtzone.SelectedValue = -1

        'Personal/Ressource(n)
        chkAlle.Checked = True
        chkListObjekte.CheckOnClick = True
        ' Runs while Init is still True, so the list is built without triggering a query.
        GenerateCheckList()

        'Datum/Zeitraum einstellen
        radDirekt.Checked = RegistryStr.GetSetting(RegistrySection.Tp_Formular, "GelocateRadDirektChecked", True)
        ' The two radio buttons are kept mutually exclusive; radVonBis is always the opposite of
        ' radDirekt.
        radVonBis.Checked = IIf(radDirekt.Checked, False, True)
        cmbDatum.Text = RegistryStr.GetSetting(RegistrySection.Tp_Formular, "GelocateComboDatumDefault", "Aktuelle Woche")
        dtpVon.Value = Date.Today
        ' 1439 minutes is 23:59, so the range covers the whole current day.
        dtpBis.Value = Date.Today.AddMinutes(1439)

        ' Umkreis
        cmbImUmkreis.SetWerteliste("1;1 km;2;2 km;5;5 km;10;10 km;15;15 km;" _
                                   & "20;20 km;25;25 km;30;30 km;40;40 km;50;50 km;75;75 km;" _
                                   & "100;100 km;125;125 km;150;150 km;200;200 km;300;300 km;" _
                                   & "500;500 km;800;800 km;1000;1000 km;1500;1500 km;2000;2000 km;")
        cmbImUmkreis.SelectedValue = RegistryInt.GetSetting(RegistrySection.Tp_Formular, "GeolocateUmkreis", 25)

        'Anzuzeigende Adresse anzeigen
        If ZielAdresse IsNot Nothing Then _
           txtAusgangsbunktAdr.Text = String.Format("{0}, {1} {2}", ZielAdresse.Strasse, ZielAdresse.PLZ, ZielAdresse.Ort)

        ' Init must be cleared before ShowData, which otherwise returns without loading.
        Init = False
        ShowData()
    End Sub
    Private Sub GenerateCheckList()
        NeuLaden = False
        Dim obj As tpObjekt
        ' Proceeds only when SelectedValue is a value-type ID; a bound row object or Nothing
        ' leaves the list untouched.
        If Not IsReference(cmbObjekttypen.SelectedValue) Then
            Dim objekte As List(Of tpObjekt) = tpObjekt.GetObjekte(cmbObjekttypen.SelectedValue, False)
            chkListObjekte.Items.Clear()
            For Each obj In objekte
                ' Visible mirrors the check state because ShowData filters on Visible, not on the
                ' CheckedListBox state.
                obj.Visible = chkAlle.Checked
                chkListObjekte.Items.Add(obj, chkAlle.Checked)
            Next
        End If
        NeuLaden = True
    End Sub
    Private Sub ShowData()
        Dim commandDruck As New SqlCommand
        If NeuLaden And Not Init Then
            ' Temp-Tabelle anlegen
            Dim vonBis As DateRange = GetVonBis()
            ' A # table lives only in this connection's session, so the inserts and the stored
            ' procedure must share this connection.
            commandDruck.Connection = tpConnect.SqlConnector.GetSqlCon
            commandDruck.CommandText = "CREATE TABLE #TEMP_RessAuswahl " & _
                " ([RessourceId] [int] NOT NULL)"
            commandDruck.ExecuteNonQuery()

            For Each obj As tpObjekt In chkListObjekte.Items
                If obj.Visible Then
                    ' Only checked (Visible) resources get a row; with none checked the table
                    ' stays empty.
                    commandDruck.CommandText = "INSERT INTO #TEMP_RessAuswahl (RessourceId) VALUES(" & obj.RessourceId & ")"
                    commandDruck.ExecuteNonQuery()
                End If
            Next
            ' The same command is reused: text statements first, then switched to a stored
            ' procedure, with parameters added only afterwards.
            commandDruck.CommandType = CommandType.StoredProcedure
            commandDruck.CommandText = "TP_GetEinsatzDruckDaten"
            commandDruck.Parameters.AddWithValue("@Von", vonBis.Von)
            commandDruck.Parameters.AddWithValue("@Bis", vonBis.Bis)
            ' An empty selection becomes -1.
            commandDruck.Parameters.AddWithValue("@Terminart", UtilInt.NZ(cmbTerminarten.SelectedValue, -1))
            commandDruck.Parameters.AddWithValue("@Fahrtzone", UtilInt.NZ(cmbFahrtzone.SelectedValue, -1))
            commandDruck.Parameters.AddWithValue("@ProjektNr", "%")
            commandDruck.Parameters.AddWithValue("@RechnerId", tpConnect.SqlConnector.GetSqlComputerId)

            Me.bs.DataSource = tpConnect.SqlConnector.GetData(commandDruck)
            ' The ID columns are merely hidden, so AusgewählteTermine still carries them to the
            ' callback.
            Me.grdAuswahl.EvrovanDGVColsNotInvisible = {"ProjektId", "LfdNr", "RessourceId"}
            Me.grdAuswahl.DataSource = Me.bs
            Me.grdAuswahl.Columns("ProjektId").Visible = False
            Me.grdAuswahl.Columns("LfdNr").Visible = False
            Me.grdAuswahl.Columns("RessourceId").Visible = False
            Me.bNavAuswahl.BindingSource = Me.bs
        End If
    End Sub
    Private Function GetVonBis() As Basis.Datentypen.DateRange
        If radDirekt.Checked Then
            ' Direct mode derives the range from the preset text of cmbDatum, e.g. "Aktuelle
            ' Woche"; otherwise the two pickers give it.
            Return cmbDatum.GetEingrenzung
        Else
            Return New DateRange(dtpVon.Value, dtpBis.Value)
        End If
    End Function

    ''' <summary>
    ''' Übernimmt die Farbaufbereitung des Schützrichters
    ''' Wird von Schützverwaltung->SitzungSuchen->Terminart übernommen
    ''' Termine->Termine eingrenzen->Terminart
    ''' </summary>
    Private Sub cmbTerminarten_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmbTerminarten.DrawItem
        ' Index -1 means there is no item to draw.
        If e.Index = (-1) Then
            Exit Sub
        End If

        Dim drSchuetz As DataRowView = CType(cmbTerminarten.Items(e.Index), DataRowView)
        ' Highlighted or selected entries use the system background; others are filled with the
        ' row's own colour.
        If (e.State And DrawItemState.HotLight) Or (e.State And DrawItemState.Selected) Then
            e.DrawBackground()
        Else
            Dim zFarbe As Integer = UtilInt.NZ(drSchuetz("Farbe"))
            ' A colour of 0 or the entry "Alle" becomes 16777215, white as a Win32 colour value.
            zFarbe = CInt(IIf(zFarbe = 0 Or UtilString.NZ(drSchuetz("Bezeichnung")) = "Alle", _
                              16777215, zFarbe))
            ' Farbfläche aufzeichnen
            e.Graphics.FillRectangle(New SolidBrush(System.Drawing.ColorTranslator.FromWin32(zFarbe)), e.Bounds)
        End If
        e.Graphics.DrawString(UtilString.NZ(drSchuetz("Bezeichnung")), e.Font, New SolidBrush(e.ForeColor), e.Bounds.X, e.Bounds.Y)

    End Sub
    Private Sub cmbObjekttypen_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbObjekttypen.SelectedValueChanged
        If Not Init Then
            GenerateCheckList()
            ShowData()
        End If
    End Sub
    Private Sub chkAlle_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlle.CheckedChanged
        If Not Init Then
            GenerateCheckList()
            ShowData()
        End If
    End Sub
    Private Sub chkListObjekte_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles chkListObjekte.ItemCheck
        Dim obj As tpObjekt = CType(chkListObjekte.Items(e.Index), tpObjekt)
        ' ItemCheck fires before the check state changes, so NewValue is used to update Visible
        ' before ShowData reads it.
        obj.Visible = CBool(e.NewValue)
        chkListObjekte.Items(e.Index) = obj
        ShowData()
    End Sub
    Private Sub radCheckedChanged(sender As Object, e As EventArgs) Handles radDirekt.CheckedChanged
        If radDirekt.Checked Then
            cmbDatum.Enabled = True
            dtpVon.Enabled = False
            dtpBis.Enabled = False
        Else
            cmbDatum.Enabled = False
            dtpVon.Enabled = True
            dtpBis.Enabled = True
        End If
        ShowData()
    End Sub
    Private Sub cmbDatum_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDatum.SelectedValueChanged
        ' Preset changes only matter while direct mode is active.
        If radDirekt.Checked Then ShowData()
    End Sub
    Private Sub dtpValueChanged(sender As Object, e As EventArgs)
        ' Hier gibts in userControl.dtp keinen Value_Changed-Event, also diesen Trick anwenden!!
        If radVonBis.Checked Then ShowData()
    End Sub
    Private Sub cmbTerminarten_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTerminarten.SelectedValueChanged
        ShowData()
    End Sub
    Private Sub cmbFahrtzone_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFahrtzone.SelectedValueChanged
        ShowData()
    End Sub
    Private Sub btnAktualisieren_Click(sender As Object, e As EventArgs) Handles btnAktualisieren.Click
        ShowData()
    End Sub

    Private Sub btnFinden_Click(sender As Object, e As EventArgs) Handles btnFinden.Click
        Dim CallBackResult As ParkplatzProvider.GeolocateResult = _
                FindenCallback.Invoke(ZielAdresse, AusgewählteTermine, UtilInt.NZ(cmbImUmkreis.SelectedValue))
        ' On failure the dialog stays open so the filters can be adjusted.
        If CallBackResult.OK Then
            GeolocatedTerminAdressen = CallBackResult.GeolocatedTerminAdressen
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        ' The Closing handler turns this into a Cancel result.
        Me.Close()
    End Sub
    ReadOnly Property AusgewählteTermine As DataTable
        Get
            ' Returns the table loaded by the last ShowData run.
            Return CType(bs.DataSource, DataTable)
        End Get
    End Property

    ''' <summary>
    ''' Filled only by a successful btnFinden_Click; meaningful to the caller only after an OK
    ''' result.
    ''' </summary>
    Property GeolocatedTerminAdressen As List(Of ParkplatzProvider.GeolocateTerminAdresse)
End Class
