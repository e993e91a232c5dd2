' Builds and shows a batch of project orders to print for the current ProgID. A search runs the
' stored procedure NETAuftrag_DruckstapelFuellen asynchronously with a WHERE clause and a bit mask
' taken from the filter controls. When the search finishes, the grid is reloaded from
' TMPAuftrag_DruckStapel for this ProgID on the form's thread. Unless the user closes with
' cmdDrucken, the batch rows are deleted when the form closes.
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Projektauftrag.Datenzugriff

Public Class frmProjektauftragStapelDruck
    Dim strProgID As String

    Public Property ProgID As String
        Get
            Return strProgID
        End Get
        Set(ByVal value As String)
            strProgID = value
        End Set
    End Property

    Dim objAsyncQry As evrovanAsyncCommand
    Dim strListeAuftragStatus As String = ""
    Dim blnStapelDrucken As Boolean
    Private Delegate Sub SuchErgebnisAnzeigen()
    Dim delErgebnisseAnzeigen As SuchErgebnisAnzeigen

    Private Sub GridFülllen()
        Dim tblResult As DataTable
        Dim bnsResult As New BindingSource

        ' Single quotes in ProgID are doubled so it can sit inside the SQL literal, and the grid
        ' shows only this ProgID's batch rows.
        tblResult = SqlConnect.GetData("SELECT AuftragNr,AuftragStatus,SonstKey,DruckDatum,VonLfdNr,BisLfdNr,VonNACHTRKZ,BisNACHTRKZ,MengeLautAufmass,AuchOhneAufmassblatt,VonAufmassBlatt,BisAufmassBlatt,MengeLautLieferschein,VonLieferschein,BisLieferschein,MatBedarfPaketeAuflösen,PosBemerkungAusgeben,AnzahlKopien, Vorlage, EinfuegeDatum, Drucken, Gedruckt, MitUeberweisungstraeger FROM TMPAuftrag_DruckStapel WHERE ProgID='" & Replace(ProgID, "'", "''") & "'")
        bnsResult.DataSource = tblResult
        ResultList.DataSource = bnsResult


        ' The query object is released once its results are shown. It is Nothing when
        ' StapelLöschen calls this method, hence the check.
        If Not IsNothing(objAsyncQry) Then
            objAsyncQry.Close()
            objAsyncQry = Nothing
        End If
    End Sub

    Private Sub SucheFinishedDruckstapel()
        delErgebnisseAnzeigen = AddressOf GridFülllen
        ' Invoke runs GridFülllen on the thread that owns the form and waits for it, whichever
        ' thread raises the callback.
        Me.Invoke(delErgebnisseAnzeigen)
    End Sub

    Private Sub cmdSucheStarten_Click(sender As Object, e As EventArgs) Handles cmdSucheStarten.Click
        Dim SQLCommand As New SqlCommand()
        ' Starting with "(1=1) AND " lets every filter piece be appended after an AND without
        ' checking whether it comes first.
        Dim SQLWhereClause As String = "(1=1) AND "
        Dim strGewählteStatusTags As String
        Dim strGewählterTag As String
        Dim intDruckstatusMaske As Integer = 0


        SQLCommand.Connection = SqlConnect.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "NETAuftrag_DruckstapelFuellen"

        SQLWhereClause &= VonBisProjektNr.SQLString_WhereClause & VonBisDatum.SQLString_WhereClause & EingrenzungBauleiter.SQLString_WhereClause & EingrenzungGewerk.SQLString_WhereClause & EingrenzungSachbearbeiter.SQLString_WhereClause & EingrenzungVerkäufer.SQLString_WhereClause

        With SQLCommand.Parameters
            .Add("@ProgID", SqlDbType.VarChar, 20)
            .Item("@ProgID").Value = ProgID

            .Add("@SQLWHERE", SqlDbType.VarChar, 4000)

            .Add("@AuchGedruckteBitMaske", SqlDbType.Int)

            strGewählteStatusTags = AuftragStatusAuswahl.GetGewählteStatusTags


            If strGewählteStatusTags <> "" Then
                SQLWhereClause &= "("
                ' The loop only ends once the CutBeforeChar call has used up the whole tag string.
                Do While strGewählteStatusTags <> ""
                    strGewählterTag = Trim(UtilString.CutBeforeChar(strGewählteStatusTags, ";", "l"))

                    ' A two-character tag becomes a status test, so "20" adds "Auftrag.Status=20
                    ' OR ".
                    If Len(strGewählterTag) = 2 Then
                        SQLWhereClause &= "Auftrag.Status=" & strGewählterTag & " OR "
                    Else
                        If Mid(strGewählterTag, 4, 1) = "g" Then
                            ' For longer tags whose fourth character is "g", the first two digits
                            ' choose a bit. For example "30 g" gives 30/10-1 = 2, so bit value 4
                            ' is set.
                            intDruckstatusMaske = intDruckstatusMaske Or 2 ^ (Val(Microsoft.VisualBasic.Left(strGewählterTag, 2)) / 10 - 1)
                        End If
                    End If
                Loop
                ' Cuts the trailing " OR " (four characters) and closes the status group.
                SQLWhereClause = Microsoft.VisualBasic.Left(SQLWhereClause, Len(SQLWhereClause) - 4) & ") AND "
            End If

            .Item("@AuchGedruckteBitMaske").Value = intDruckstatusMaske

            ' Drops the last four characters so the clause does not end in a dangling "AND ". With
            ' no status tags and empty filter pieces, this leaves "(1=1) ".
            .Item("@SQLWHERE").Value = Microsoft.VisualBasic.Left(SQLWhereClause, Len(SQLWhereClause) - 4)
        End With

        objAsyncQry = New evrovanAsyncCommand()
        objAsyncQry.Connection = SqlConnect.GetSqlCon
        objAsyncQry.Command = SQLCommand
        ' SucheFinishedDruckstapel is called when the query finishes. It reloads the grid and
        ' closes this object.
        objAsyncQry.CallBackQueryFinished(AddressOf SucheFinishedDruckstapel)
        objAsyncQry.StartQuery("Projektaufträge werden durchsucht...", True, False)

    End Sub


    Private Sub cmdZurück_Click(sender As Object, e As EventArgs) Handles cmdZurück.Click
        blnStapelDrucken = False
        Me.Close()
    End Sub

    Private Sub cmdDrucken_Click(sender As Object, e As EventArgs) Handles cmdDrucken.Click
        blnStapelDrucken = True
        Me.Close()
    End Sub

    Private Sub cmdStapelLöschen_Click(sender As Object, e As EventArgs) Handles cmdStapelLöschen.Click
        StapelLöschen()
    End Sub

    Private Sub StapelLöschen()
        Dim SQLCommand As New SqlCommand()
        SQLCommand.Connection = SqlConnect.GetSqlCon
        SQLCommand.CommandType = CommandType.Text
        SQLCommand.CommandText = "DELETE FROM TMPAuftrag_DruckStapel WHERE ProgID=@ProgID"
        ' If ProgID is Nothing, rows with an empty ProgID are deleted instead.
        SQLCommand.Parameters.Add("@ProgID", SqlDbType.VarChar).Value = If(ProgID, "")
        SQLCommand.ExecuteNonQuery()
        ' Reloads the grid so it shows the now empty batch.
        GridFülllen()
    End Sub

    Private Sub frmProjektauftragStapelDruck_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only cmdDrucken sets the flag to True. Closing any other way, including cmdZurück or the
        ' window's close box, deletes the batch.
        If Not blnStapelDrucken Then
            StapelLöschen()
        End If

    End Sub

    Private Sub frmProjektauftragStapelDruck_Load(sender As Object, e As EventArgs) Handles Me.Load


        ' Lines up the value fields of all filter controls with the left edge of the status
        ' selection.
        VonBisProjektNr.VonWert_Left = AuftragStatusAuswahl.Left
        VonBisDatum.VonWert_Left = AuftragStatusAuswahl.Left
        EingrenzungBauleiter.VonWert_Left = AuftragStatusAuswahl.Left
        EingrenzungGewerk.VonWert_Left = AuftragStatusAuswahl.Left
        EingrenzungSachbearbeiter.VonWert_Left = AuftragStatusAuswahl.Left
        EingrenzungVerkäufer.VonWert_Left = AuftragStatusAuswahl.Left

        ' Every range and filter starts empty, so the first search applies no restriction from
        ' these controls.
        VonBisProjektNr.VonWert.Text = ""
        VonBisProjektNr.BisWert.Text = ""
        VonBisDatum.VonWert.Text = ""
        VonBisDatum.BisWert.Text = ""
        EingrenzungBauleiter.VonWert.Text = ""
        EingrenzungBauleiter.BisWert.Text = ""
        EingrenzungGewerk.VonWert.Text = ""
        EingrenzungGewerk.BisWert.Text = ""
        EingrenzungSachbearbeiter.VonWert.Text = ""
        EingrenzungSachbearbeiter.BisWert.Text = ""
        EingrenzungVerkäufer.VonWert.Text = ""
        EingrenzungVerkäufer.BisWert.Text = ""

    End Sub

End Class
