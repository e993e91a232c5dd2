' Lets the user pick projects or orders in a search dialog and lists each one as a grid row with
' its customer's name and address. OpenSearch passes each selected type code and number to
' AddProjektToGrid, which skips numbers already present and then queries the database. The grid's
' rows live in a DataTable held by BS_Baustellendaten.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class ZeitErfVelbefen_main

#Region "Events"
    Private Sub EvrovanButton1_Click(sender As Object, e As EventArgs)
        Dim connect As New ZeitErfVelbefenConnect

        connect.ExportBaustellen()
    End Sub
    Private Sub GridBaustelleAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

#Region "Search"
    Private Sub OpenSearch()
        Dim search As New Projektauftrag.evrovanProjektRegieSuche

        search.ProgID = GetProgId()

        search.VorgangArtWechselErlauben = True
        search.AllowMultiSelect = True

        Dim colResult As Collection
        ' Each selected entry is a string array whose first element is the type code and whose
        ' second is the number.
        If search.SucheStarten("", True, True, "ProjektSuche") Then

            colResult = search.GetGewählteVorgänge
            For Each strResult As String() In colResult
                AddProjektToGrid(strResult(0), strResult(1))
            Next
        End If

    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Returns True when the number is not yet in the grid; returns False and warns the user when
    ''' it is.
    ''' </summary>
    Private Function ProjektImGrid(ByVal VorgangsNr As String, ByVal Projekt As Boolean) As Boolean
        For Each row In GridBaustellen.Rows
            If row.Cells("Nummer").Value.ToString = VorgangsNr Then
                EvrovanMsgBox.Show("Dieses Projekt/Auftrag ist in der Auflistung schon vorhanden.")
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub AddProjektToGrid(ByVal art As String, ByVal AuftragNr As String)
        ' Any code other than "R" leaves this True; the query below uses the number in the same
        ' way either way.
        Dim istProjekt As Boolean = True
        Select Case art
            Case "P"
                istProjekt = True
            Case "R"
                istProjekt = False
        End Select

        If Not ProjektImGrid(AuftragNr, istProjekt) Then
            Exit Sub
        End If

        Dim sqlcom As New SqlClient.SqlCommand

        sqlcom.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
        sqlcom.CommandType = CommandType.Text
        sqlcom.CommandText = "SELECT ProjektNr as Nummer,a.Name1,a.Straße,a.PLZ,a.Ort FROM Projekte as p LEFT JOIN Adressen as a ON (p.AdrKunde = a.Nummer) WHERE ProjektNr = @ProjektNr"
        sqlcom.Parameters.AddWithValue("@ProjektNr", AuftragNr)

        Dim dttmp As New DataTable
        dttmp = ZeitErfConnect.SqlConnector.GetData(sqlcom)

        ' An unknown number adds nothing, and the user gets no message.
        If dttmp.Rows.Count = 0 Then
            Exit Sub
        End If

        ' On the first add, the table is cloned from the query result so that later rows share its
        ' columns.
        Dim dtGrid As DataTable = TryCast(BS_Baustellendaten.DataSource, DataTable)
        If dtGrid Is Nothing Then
            dtGrid = dttmp.Clone()
        End If

        dtGrid.ImportRow(dttmp.Rows(0))

        BS_Baustellendaten.DataSource = dtGrid

        GridBaustellen.DataSource = BS_Baustellendaten
    End Sub

    Public Function GetProgId() As String
        Dim gl As New Quatero.Basis.Globals
        Dim id As String = gl.ProgID

        ' The user is warned, but the empty id is still returned.
        If UtilString.IsStringLeer(id) Then
            MsgBox("ProgID ist leer")
        End If

        Return id
    End Function
#End Region

End Class
