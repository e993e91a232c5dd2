' Manages a mobile time-recording setup: it loads groups, fitters and fitter history from the
' database into grids, reads report paths from the registry and feature flags from defaults, and
' rearranges the tabs depending on whether the import mode is active. Orders found through a
' multi-select search are copied into the shared table dt with a "P-" (project) or "R-" (small
' order) prefix, shown in GridProjekte and recorded in MZeiterfVerProj for the selected group, the
' selected fitter or "Digi". Export texts are built either from the grid rows or from the
' assignments stored per fitter. Load must run first, because it creates the columns of dt that
' later row imports depend on.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Entitäten
Imports Quatero.Basis.Registry
Imports Quatero.Projektauftrag
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms
Imports Quatero.Zeiterfassung
Imports Quatero.Basis.Vorgaben


Partial Public Class frmMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Filled only by GetBenProjektNr, which clears it and stores each assigned project number as a
    ''' key with the value 1.
    ''' </summary>
    Dim hs As New Hashtable
    ''' <summary>
    ''' Both path defaults are replaced in Load by registry values, and a missing registry entry
    ''' yields the fallback passed there rather than these literals.
    ''' </summary>
    Dim EZPfad As String = "C:\TIM_Reports\"
    Dim EZProgPfad As String = "C:\TIM_Reports\Java Client\tim.bat"

    ''' <summary>
    ''' Shared list of added orders behind GridProjekte. DataTable.ImportRow matches columns by
    ''' name, so the column names created in Load must equal the aliases selected in
    ''' AddProjektToGrid.
    ''' </summary>
    Dim dt As New DataTable
    Dim _helperFunctions As New functions

    Private ImpCollection As New ImportCollection

    ''' <summary>
    ''' Each result keeps its DataTable together with the means to write edits back, so that a later
    ''' SaveChanges, as in cmdEZLohnartenSpeichern_Click, can persist grid changes.
    ''' </summary>
    Private Property SqlReProjekt As SqlConnectResult
    Private Property SqlReProjektVerg As SqlConnectResult
    Private Property SqlReMonteur As SqlConnectResult
    Private Property SqlReMonteurDD As SqlConnectResult
    Private Property SqlReMonteurAuswahl As SqlConnectResult
    Private Property SqlReMonteurVerg As SqlConnectResult
    Private Property SqlReEZLohnarten As SqlConnectResult
    Private Property SqlReHistory As SqlConnectResult
    Private Property SqlReGruppe As SqlConnectResult

    Private Property m_mousedown As Boolean




    Public Sub New()
        InitializeComponent()
        ' Takes the image stored under the key "GPS" from the shared tree image list.
        m_AbgleichImage = VorgabeMainForm.BaumBilder.Images("GPS")
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These columns must exist before any ImportRow call, otherwise imported rows would carry
        ' no values into dt.
        dt.Columns.Add("Nummer")
        dt.Columns.Add("Name1")
        dt.Columns.Add("Straße")
        dt.Columns.Add("Ort")
        dt.Columns.Add("PLZ")

        ' Groups are loaded before the import-mode branch and before any handler reads
        ' GridGruppe.SelectedRows(0).
        GridGruppeLaden()
        GridProjektFuellen()
        SplitContainerMonteur.Panel2Collapsed = True
        loadGridMonteur()
        LoadHistoryMonteure()

        dtpDatumBis.Value = Date.Today


        ' An empty string is the fallback when the registry setting is absent.
        EZPfad = RegistryStr.GetSetting(RegistrySection.Spy, "MZeitEZReportsPfad", "")
        EZProgPfad = RegistryStr.GetSetting(RegistrySection.Spy, "MZeitEZProgPfad", "")

        ' The second argument of each call is the value used when the default is not configured.
        EZaktiv = VorgabeBool.GetVorgabewert("EZExImportAktiv", True)
        Digiaktiv = VorgabeBool.GetVorgabewert("DigizeitExportAktiv", False)
        DigiaktivImp = VorgabeBool.GetVorgabewert("DigizeitImportAktiv", False)
        ' In import mode, both left panels are collapsed, the "Digi" assignments are loaded, the
        ' History and ExImport tabs are removed and an import subform is embedded. Otherwise only
        ' the txtImport tab is removed.
        If DigiaktivImp = True Then
            EvrovanSplitContainer1.Panel1Collapsed = True
            EvrovanSplitContainer2.Panel1Collapsed = True
            loadProjekteToGrid("Digi")
            Button2.Enabled = False
            TabControl.Controls.Remove(TabControl.TabPages("History"))
            TabControl.Controls.Remove(TabControl.TabPages("ExImport"))
            ExImport.Text = "Export"

            txtImport.Visible = True
            Dim NewImportForm As New ZeitErfImport
            SFHImport.SubForm = NewImportForm
        Else
            TabControl.Controls.Remove(TabControl.TabPages("txtImport"))
            txtImport.Visible = False

        End If
    End Sub

    Private Sub LoadHistoryMonteure()
        ' The LEFT JOIN keeps history IDs without an address in group 4, so such entries show an
        ' empty name. Clearing SelectedItem afterwards leaves the box without a preselected
        ' fitter.
        cbMonteur.DataSource = MZeitConnect.SqlConnector.GetData("SELECT DISTINCT MonteurID,Name1 From MZeitHistory LEFT JOIN Adressen ON(MonteurID = Nummer AND Gruppe = 4) ORDER BY Name1")
        cbMonteur.DisplayMember = "Name1"
        cbMonteur.ValueMember = "MonteurID"
        cbMonteur.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Loads the groups as an editable result bound through BS_Gruppe. The column "Nr" of the
    ''' selected row later serves as the assignment key.
    ''' </summary>
    Private Sub GridGruppeLaden()
        Dim SqlCMD As New SqlClient.SqlCommand
        SqlCMD.Connection = MZeitConnect.SqlConnector.GetSqlCon
        SqlCMD.CommandType = CommandType.Text
        SqlCMD.CommandText = "SELECT Nr,Name FROM MZeitGruppe"

        SqlReGruppe = Nothing

        SqlReGruppe = MZeitConnect.SqlConnector.GetDataEdit(SqlCMD)

        BS_Gruppe.DataSource = SqlReGruppe.DataTable
        GridGruppe.DataSource = BS_Gruppe
    End Sub

    ''' <summary>
    ''' Lists addresses of group 4 that have a mobile number, because Handy is the value stored as
    ''' MonteurNr when a project is assigned to a single fitter.
    ''' </summary>
    Public Sub GridGridMonteurDDLaden()

        Dim SqlCMD2 As New SqlClient.SqlCommand
        SqlCMD2.Connection = MZeitConnect.SqlConnector.GetSqlCon
        SqlCMD2.CommandType = CommandType.Text
        SqlCMD2.CommandText = "SELECT Nummer,Name1, Name2,SuchName,Handy FROM Adressen WHERE Gruppe = 4 AND Handy != ''"

        SqlReMonteurDD = MZeitConnect.SqlConnector.GetDataEdit(SqlCMD2)

        BS_MonteurDD.DataSource = SqlReMonteurDD.DataTable
        GridMonteurDD.DataSource = BS_MonteurDD

    End Sub

    Private Sub GridProjektFuellenalt(MonteurIDs As String)

        Dim SqlCMD3 As New SqlClient.SqlCommand
        SqlCMD3.Connection = MZeitConnect.SqlConnector.GetSqlCon
        SqlCMD3.CommandType = CommandType.StoredProcedure
        SqlCMD3.CommandText = "MZeiterfGetVergebeneProj"

    End Sub
    Private Sub GridProjektFuellen()

        Dim SqlCMD3 As New SqlClient.SqlCommand
        SqlCMD3.Connection = MZeitConnect.SqlConnector.GetSqlCon
        SqlCMD3.CommandType = CommandType.StoredProcedure
        SqlCMD3.CommandText = "MZeiterfGetVergebeneProj"

    End Sub

    Private Sub CreateExportMonteur()


    End Sub
    Private Sub CreateExportProjekt()
        ' Both export strings are reset here, although only strProjekte is rebuilt by the loop.
        strProjekte = ""
        strProjekteDig = ""
        For i1 = 0 To GridProjekte.Rows.Count - 1
            ' Each line is prepended, so the result lists the grid rows in reverse order. Example:
            ' Straße "S", Ort "O", Nummer "P-1" gives "S-O;P;P-1;1".
            strProjekte = GridProjekte.Rows(i1).Cells("Straße").Value + "-" + GridProjekte.Rows(i1).Cells("Ort").Value + ";P;" + GridProjekte.Rows(i1).Cells("Nummer").Value + ";1" + vbCrLf + strProjekte

        Next

    End Sub
    Private Sub CreateExportProjektDig()
        strProjekteDig = ""

        ' Lines are prepended as well, so the last grid row comes first.
        For i1 = 0 To GridProjekte.Rows.Count - 1
            Dim myVorgArt As Boolean = False
            Dim strRes As String = ""
            Dim strVorg As String = ""

            strVorg = GridProjekte.Rows(i1).Cells("Nummer").Value

            ' The two-character prefix selects the lookup table, and a Nummer shorter than two
            ' characters makes Substring throw. With any other prefix strRes stays empty and the
            ' line ends with ";1;".
            If strVorg.Substring(0, 2) = "P-" Then
                strVorg = strVorg.Substring(2)
                Dim SqlCommand1 As New SqlCommand
                SqlCommand1 = Nothing
                SqlCommand1 = New SqlCommand
                SqlCommand1.Connection = MZeitConnect.SqlConnector.GetSqlCon
                SqlCommand1.CommandText = "SELECT Gewerk FROM Auftrag as A WHERE A.AuftragNr = @AuftragNr"
                SqlCommand1.Parameters.AddWithValue("@AuftragNr", strVorg)
                ' ExecuteScalar returns Nothing when no order matches, and the & concatenation
                ' below then adds nothing.
                strRes = SqlCommand1.ExecuteScalar

            ElseIf strVorg.Substring(0, 2) = "R-" Then
                strVorg = strVorg.Substring(2)
                Dim SqlCommand1 As New SqlCommand
                SqlCommand1.Connection = MZeitConnect.SqlConnector.GetSqlCon
                SqlCommand1.CommandText = "SELECT Bezeichnung FROM KleinteilKopf WHERE Nummer = @Nummer"
                SqlCommand1.Parameters.AddWithValue("@Nummer", strVorg)
                strRes = SqlCommand1.ExecuteScalar
            End If

            ' Example: "R-42" is looked up as Nummer "42" in KleinteilKopf, and the line becomes
            ' "R-42;1;" followed by its Bezeichnung.
            strProjekteDig = GridProjekte.Rows(i1).Cells("Nummer").Value & ";1;" & strRes & vbCrLf & strProjekteDig
        Next

    End Sub

    Private Sub EZExec()
        ' Wait is True, so the form blocks until the started program ends.
        Shell(EZProgPfad, AppWinStyle.NormalFocus, True)
    End Sub

    Private Sub SetDBeintrag(ProjektNr As String, MonteurNr As String)
        Dim nt As Integer
        ' Counts existing rows for this project and fitter pair, with single quotes doubled
        ' because the values go into a criteria string.
        nt = MZeitConnect.SqlConnector.DCount("ID", "MzeiterfVerProj", "Nummer = '" & Replace(ProjektNr, "'", "''") & "' AND MonteurNr = '" & Replace(MonteurNr, "'", "''") & "'")

        ' Inserts only when the pair is not stored yet, which keeps each pair unique. Nothing is
        ' turned into an empty string for the parameters.
        If nt = 0 Then
            Dim SqlCommand1 As New SqlCommand
            SqlCommand1.Connection = MZeitConnect.SqlConnector.GetSqlCon
            SqlCommand1.CommandText = "INSERT INTO MZeiterfVerProj ( Nummer,MonteurNr) VALUES (@Nummer, @MonteurNr)"
            SqlCommand1.Parameters.AddWithValue("@Nummer", If(ProjektNr, ""))
            SqlCommand1.Parameters.AddWithValue("@MonteurNr", If(MonteurNr, ""))
            SqlCommand1.ExecuteNonQuery()
        End If
    End Sub

    Private Sub cmdvorgabe_Click(sender As Object, e As EventArgs) Handles cmdvorgabe.Click
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Zeiterfassung, "Mobile Zeiterfassung", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    End Sub

    Private Sub GetBenProjektNr()

        hs.Clear()
        Dim strCommand As String
        Dim SQLCMD1 As New SqlCommand

        ' GROUP BY yields each number once, which matters because Hashtable.Add throws on a
        ' duplicate key.
        strCommand = "SELECT ProjektNr FROM MZeiterfVerProj GROUP BY ProjektNr"

        SQLCMD1.Connection = MZeitConnect.SqlConnector.GetSqlCon
        SQLCMD1.CommandText = strCommand
        dtProjekt = MZeitConnect.SqlConnector.GetData(SQLCMD1)


        For Each row In dtProjekt.Rows
            hs.Add(row.item("ProjektNr"), 1)
        Next

    End Sub

    Private Sub OpenSearch()

        ' Multi-select search that may switch between project and small order. Nothing happens if
        ' SucheStarten returns False.
        Dim SucheProj As New evrovanProjektRegieSuche

        SucheProj.ProgID = GetProgId()
        SucheProj.VorgangArtWechselErlauben = True
        SucheProj.AllowMultiSelect = True

        Dim col As Collection
        If SucheProj.SucheStarten("", True, True, "ProjektSuche") = True Then
            col = SucheProj.GetGewählteVorgänge
            ' Each selection is a string array whose element 0 is the kind ("P" or "R") and
            ' element 1 is the order number.
            For Each x As String() In col
                AddProjektToGrid(x(0), x(1))
            Next
        End If

    End Sub

    Private Sub EvrovanButton2_Click_1(sender As Object, e As EventArgs)

        OpenSearch()


    End Sub

    Private Sub AddProjektToGrid(art As String, AuftragNr As String)


        ' Any kind other than "R" keeps the default and is handled as a project.
        Dim Projekt As Boolean = True
        Select Case art
            Case "P"
                Projekt = True
            Case "R"
                Projekt = False
        End Select

        'Projekt in Grid einfügen
        If ProjektImGrid(AuftragNr, Projekt) = False Then

            Exit Sub

        End If
        'Projektdaten für GridAnzeige aus DB holen
        'Projektdaten hinzufügen

        If Projekt = True Then

            Dim SQLCMD As New SqlClient.SqlCommand
            SQLCMD.Connection = MZeitConnect.SqlConnector.GetSqlCon
            SQLCMD.CommandType = CommandType.Text
            ' Reads the project with its customer address. Rows(0) below requires a match, so an
            ' unknown number raises an exception.
            SQLCMD.CommandText = "SELECT ProjektNr as Nummer,a.Name1,a.Straße,a.PLZ,a.Ort FROM Projekte as p LEFT JOIN Adressen as a ON (p.AdrKunde = a.Nummer) WHERE ProjektNr = @AuftragNr"
            SQLCMD.Parameters.AddWithValue("@AuftragNr", If(AuftragNr, ""))

            Dim dtbVorg As New DataTable

            dtbVorg = MZeitConnect.SqlConnector.GetData(SQLCMD)
            'P als Kennzeichner hinzufügen um bei späterer Projektsuche nicht die ganze DB durchsucehn zu müssen.
            dtbVorg.Rows(0).Item(0) = "P-" & dtbVorg.Rows(0).Item(0)

            dt.ImportRow(dtbVorg.Rows(0))

            BS_Projekte.DataSource = dt
            GridProjekte.DataSource = BS_Projekte

            ' Assignment target: the selected group number, or "Digi" in digital mode. Group 0
            ' means a single fitter, whose mobile number is used instead.
            Dim MonteurNr As String = GridGruppe.SelectedRows(0).Cells("Nr").Value
            If Digiaktiv = True Then
                MonteurNr = "Digi"
            Else
                If MonteurNr = 0 Then
                    MonteurNr = GridMonteur.SelectedRows(0).Cells("Handy").Value
                End If
            End If

            AddProjektToDb(dtbVorg.Rows(0).Item(0), MonteurNr)

        Else
            Dim SQLCMD As New SqlClient.SqlCommand
            SQLCMD.Connection = MZeitConnect.SqlConnector.GetSqlCon
            SQLCMD.CommandType = CommandType.Text
            SQLCMD.CommandText = "SELECT Nummer, Name1, Straße, PLZ, Ort FROM KleinteilKopf WHERE Nummer = @AuftragNr"
            SQLCMD.Parameters.AddWithValue("@AuftragNr", If(AuftragNr, ""))

            Dim dtbVorg As New DataTable

            dtbVorg = MZeitConnect.SqlConnector.GetData(SQLCMD)
            ' Example: Nummer "7" is stored as "R-7", matching the prefix that ProjektImGrid
            ' checks for.
            dtbVorg.Rows(0).Item(0) = "R-" & dtbVorg.Rows(0).Item(0)

            dt.ImportRow(dtbVorg.Rows(0))

            BS_Projekte.DataSource = dt
            GridProjekte.DataSource = BS_Projekte

            ' Group 0 needs no handling here, because AddProjektToDb performs the same
            ' replacement.
            Dim MonteurNr As String = GridGruppe.SelectedRows(0).Cells("Nr").Value
            If Digiaktiv = True Then
                MonteurNr = "Digi"
            End If

            AddProjektToDb(dtbVorg.Rows(0).Item(0), MonteurNr)

        End If


    End Sub

    ''' <summary>
    ''' Stores one assignment row. Unlike SetDBeintrag, it runs no existence check before inserting.
    ''' </summary>
    Private Sub AddProjektToDb(ProjektNr As String, Gruppe As String)
        If Gruppe = "0" Then
            Gruppe = GridMonteur.SelectedRows(0).Cells("Handy").Value
        End If

        Dim si As New SqlShortInsert
        si.TableName = "MZeiterfVerProj"
        si.AddFeldWithValue("Nummer", ProjektNr)
        si.AddFeldWithValue("MonteurNr", Gruppe)
        si.Execute()
    End Sub


    Private Sub BindingNavigatorAddNewItem_Click(sender As Object, e As EventArgs) Handles EvrovanSmallToolStripButton3.Click
        ' After the search, the grid is reloaded from the assignments of "Digi" or of the selected
        ' group, so it shows the stored state.
        OpenSearch()
        If Digiaktiv = True Then
            loadProjekteToGrid("Digi")
        Else
            loadProjekteToGrid(GridGruppe.SelectedRows(0).Cells("Nr").Value)
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the prefixed number is not yet in GridProjekte and may be added. Example:
    ''' VorgangsNr "100" with Projekt False is compared as "R-100".
    ''' </summary>
    Private Function ProjektImGrid(VorgangsNr As String, Projekt As Boolean) As Boolean

        If Projekt = True Then
            VorgangsNr = "P-" + VorgangsNr
        Else
            VorgangsNr = "R-" + VorgangsNr
        End If

        For Each Row In GridProjekte.Rows
            If Row.Cells("Nummer").Value.ToString() = VorgangsNr Then
                If Projekt = True Then
                    EvrovanMsgBox.Show("Das Projekt " & VorgangsNr & " ist in der Auflistung schon vorhanden.", EvrovanMsgBoxStyle.ButtonOKOnly)
                    Return False
                Else
                    EvrovanMsgBox.Show("Der Auftrag " & VorgangsNr & " ist in der Auflistung schon vorhanden.", EvrovanMsgBoxStyle.ButtonOKOnly)
                    Return False
                End If

            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Prepends one export line per stored assignment of the fitter to strProj, which is passed
    ''' ByRef. Entries starting with "P" are looked up in Projekte, and all others in KleinteilKopf.
    ''' </summary>
    Private Sub AddVergProj(ByRef strProj As String, MonteuerNr As Integer)

        'Exportliste Vergebene Projekte zusammen bauen

        Dim SQLCMD As New SqlClient.SqlCommand
        ' This local table hides the form's dt field, so the grid data stays untouched.
        Dim dt As New DataTable

        SQLCMD.Connection = MZeitConnect.SqlConnector.GetSqlCon
        SQLCMD.CommandType = CommandType.Text
        SQLCMD.CommandText = "SELECT Nummer FROM MZeiterfVerProj WHERE MonteurNr = " & CStr(MonteuerNr)
        dt = MZeitConnect.SqlConnector.GetData(SQLCMD)

        ' A VB array bound is its upper index, so each array has Count + 1 slots, enough even if
        ' every row falls into one kind.
        Dim P(dt.Rows.Count) As String
        Dim R(dt.Rows.Count) As String
        Dim iP As Integer = 0
        Dim iR As Integer = 0

        For i1 = 0 To dt.Rows.Count - 1
            If dt.Rows(i1).Item(0).ToString.Substring(0, 1) = "P" Then
                P(iP) = dt.Rows(i1).Item(0).ToString
                iP = iP + 1
            Else
                R(iR) = dt.Rows(i1).Item(0).ToString
                iR = iR + 1
            End If
        Next

        For i2 = 0 To iP - 1
            Dim SQLCMD2 As New SqlClient.SqlCommand
            SQLCMD2.Connection = MZeitConnect.SqlConnector.GetSqlCon
            SQLCMD2.CommandType = CommandType.Text
            'P als Kennzeichner hinzufügen um bei späterer Projektsuche nicht die ganze DB durchsucehn zu müssen.
            SQLCMD2.CommandText = "SELECT p.AnlageDatum,('P-' + p.ProjektNr) as ProjektNr, a.Straße,a.PLZ,a.Ort FROM Projekte as p LEFT JOIN Adressen as a ON(p.AdrKunde = a.Nummer) WHERE p.ProjektNr = @ProjektNr"
            ' Removes the two-character prefix. Example: "P-100" is looked up as "100", and the
            ' query adds "P-" back for the output.
            SQLCMD2.Parameters.AddWithValue("@ProjektNr", P(i2).Substring(2, P(i2).Length - 2))
            Dim dt2 As New DataTable
            dt2 = MZeitConnect.SqlConnector.GetData(SQLCMD2)

            If dt2.Rows.Count > 0 Then
                Dim myBoo As Boolean = False
                If myBoo = False Then
                    strProj = dt2.Rows(0).Item("Straße").ToString() + "-" + dt2.Rows(0).Item("Ort").ToString & ";P;" & dt2.Rows(0).Item("ProjektNr").ToString & ";1" & vbCrLf & strProj
                    myBoo = False
                End If
            End If
        Next


        For i3 = 0 To iR - 1
            If Not R(i3) Is Nothing Then
                Dim SQLCMD2 As New SqlClient.SqlCommand
                SQLCMD2.Connection = MZeitConnect.SqlConnector.GetSqlCon
                SQLCMD2.CommandType = CommandType.Text
                'R als Kennzeichner hinzufügen um bei späterer Projektsuche nicht die ganze DB durchsucehn zu müssen.
                SQLCMD2.CommandText = "SELECT k.ErfassungsDatum,('R-' + k.Nummer) as 'Nummer', a.Straße,a.PLZ,a.Ort FROM KleinteilKopf as k LEFT JOIN Adressen as a ON(k.KundenNummer = a.Nummer) WHERE (k.Art = 5 OR k.Art = 6) AND k.Nummer = @Nummer"
                SQLCMD2.Parameters.AddWithValue("@Nummer", R(i3).Substring(2, R(i3).Length - 2))
                Dim dt2 As New DataTable
                dt2 = MZeitConnect.SqlConnector.GetData(SQLCMD2)

                If dt2.Rows.Count > 0 Then
                    Dim myBoo As Boolean = False
                    If myBoo = False Then
                        ' These lines also carry the ";P;" marker. Example: "R-7" with Straße "S"
                        ' and Ort "O" gives "S-O;P;R-7;1".
                        strProj = dt2.Rows(0).Item("Straße").ToString() + "-" + dt2.Rows(0).Item("Ort").ToString & ";P;" & dt2.Rows(0).Item("Nummer").ToString & ";1" & vbCrLf & strProj
                        myBoo = False
                    End If
                End If
            End If
        Next

    End Sub


    Private Sub cmdEZLohnartenSpeichern_Click(sender As Object, e As EventArgs)
        ' Commits the row still being edited into the DataTable first, otherwise SaveChanges would
        ' miss that edit.
        BS_EZLohnarten.EndEdit()
        SqlReEZLohnarten.SaveChanges()
    End Sub
End Class
