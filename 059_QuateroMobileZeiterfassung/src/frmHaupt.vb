' Shows a list of groups in a grid when the form opens and loads fitters through a stored
' procedure when a group row with Nr 0 is clicked. It also lets the user add projects or small-job
' orders, chosen in a search dialog, to a third grid. The form-level table dt gets its five
' columns at load and gains one row for each chosen order.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Basis
Imports Quatero.Projektauftrag
Imports Quatero.Basis.Datentypen


Public Class frmHaupt
    Private WithEvents SqlReGruppe As SqlConnectResult
    Private WithEvents SqlReMonteur As SqlConnectResult
    Private WithEvents SqlReProjekt As SqlConnectResult
    Dim func As New functions
    ''' <summary>
    ''' The rows shown in GridProjekt; its column names match the aliases used by both queries in
    ''' AddProjektToGrid, so imported rows fill every column.
    ''' </summary>
    Dim dt As New DataTable

    Private Sub frmHaupt_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        loadGridGruppe()
        dt.Columns.Add("Nummer")
        dt.Columns.Add("Name1")
        dt.Columns.Add("Straße")
        dt.Columns.Add("PLZ")
        dt.Columns.Add("Ort")
    End Sub

    Private Sub loadGridGruppe()

        Dim cmm As New SqlClient.SqlCommand()
        cmm.Connection = GetSqlCon()
        cmm.CommandType = CommandType.Text
        cmm.CommandText = "SELECT * FROM MZeitGruppe"

        SqlReGruppe = GetDataEdit(cmm)

        BS_Gruppe.DataSource = SqlReGruppe.DataTable
        GridGruppe.DataSource = BS_Gruppe
    End Sub

    Private Sub loadGridMonteur()

        Dim cmm As New SqlClient.SqlCommand()
        cmm.Connection = GetSqlCon()
        cmm.CommandType = CommandType.StoredProcedure
        cmm.CommandText = "MZeiterfMonteur"

        SqlReMonteur = GetDataEdit(cmm)

        BS_Monteur.DataSource = SqlReMonteur.DataTable
        GridMonteur.DataSource = BS_Monteur

    End Sub

#Region "Grid Gruppe"
    Private Sub GridGruppe_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridGruppe.MouseClick
        Dim hit As DataGridView.HitTestInfo = Me.GridGruppe.HitTest(e.X, e.Y)
        If hit.RowIndex >= 0 Then
            ' HitTest gives RowIndex -1 for the header or empty area, so only real rows are
            ' checked; only a row whose Nr cell equals 0 reloads the fitter grid.
            If GridGruppe.Rows(hit.RowIndex).Cells.Item("Nr").Value = 0 Then
                loadGridMonteur()
            End If
        End If
    End Sub


#End Region

#Region "Grid Projekt"
    Private Sub AddProjekt_Click(sender As System.Object, e As System.EventArgs) Handles AddProjekt.Click
        OpenSearch()
    End Sub


    Private Sub AddProjektToGrid(ByVal art As String, ByVal AuftragNr As String)
        ' Any prefix other than "P" or "R" leaves projArt True, so it is queried as a project.
        Dim projArt As Boolean = True ' P oder R
        Select Case art
            Case "P" : projArt = True
            Case "R" : projArt = False
        End Select

        Dim dtAuftrag As New DataTable
        Dim cmm As New SqlClient.SqlCommand()
        cmm.Connection = GetSqlCon()
        cmm.CommandType = CommandType.Text
        ' A Nothing order number is sent as an empty string instead.
        cmm.Parameters.AddWithValue("@AuftragNr", If(AuftragNr, String.Empty))

        If projArt = True Then
            cmm.CommandText = "SELECT ProjektNr as Nummer,a.Name1,a.Straße,a.PLZ,a.Ort " + _
                            "FROM Projekte as p LEFT JOIN Adressen as a ON (p.AdrKunde = a.Nummer) " + _
                            "WHERE ProjektNr = @AuftragNr"

            dtAuftrag = GetData(cmm)
            ' Only the first result row is used, and its number gets a prefix naming its source,
            ' for example project 1234 becomes "P-1234".
            dtAuftrag.Rows(0).Item(0) = "P-" & dtAuftrag.Rows(0).Item(0)
        Else
            cmm.CommandText = "SELECT Nummer, Name1, Straße, PLZ, Ort FROM KleinteilKopf WHERE Nummer = @AuftragNr"

            dtAuftrag = GetData(cmm)
            dtAuftrag.Rows(0).Item(0) = "R-" & dtAuftrag.Rows(0).Item(0)
        End If

        ' Rows are appended and never replaced, so choosing the same order twice shows it twice.
        dt.ImportRow(dtAuftrag.Rows(0))

        BS_Projekt.DataSource = dt
        GridProjekt.DataSource = BS_Projekt
    End Sub

    Private Sub OpenSearch()

        Dim sykProjektSuche As New evrovanProjektRegieSuche

        sykProjektSuche.ProgID = GetProgId()
        sykProjektSuche.VorgangArtWechselErlauben = True
        ' Multi-select lets one search add several rows in a single pass through the loop below.
        sykProjektSuche.AllowMultiSelect = True


        If sykProjektSuche.SucheStarten("", True, True, "ProjektSuche") = True Then

            Dim vors As Collection = sykProjektSuche.GetGewählteVorgänge
            ' und jetzt durchloopen...
            For Each Vorgang As String() In vors ' und nun eintragen von Vorgang:
                ' Vorgang:
                ' Vorgang Index 0: Präfix
                ' Vorgang Index 1: Projekt_Nr oder Artikel_nr
                ' Vorgang Index 2: Suchbegriff
                AddProjektToGrid(Vorgang(0), Vorgang(1))
            Next
        End If

    End Sub

    ''' <summary>
    ''' An empty ProgID only triggers a message box and is still returned to the caller.
    ''' </summary>
    Public Shared Function GetProgId() As String
        Dim glb As New Globals
        Dim ProgId As String = glb.ProgID
        If UtilString.IsStringLeer(ProgId) Then
            MsgBox("ProgID ist leer")
        End If
        Return ProgId
    End Function
#End Region


End Class
