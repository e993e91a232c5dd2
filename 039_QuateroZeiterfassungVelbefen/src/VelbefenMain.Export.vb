' Exports local data to the time-recording service by two routes. The manual methods collect the
' rows of dt, dt_AZModell and dt_Wochenint not yet flagged Übertragen, send them through the
' matching Velbefen collection and then reload the table. The automatic methods select Regie and
' project orders by the kinds ticked in the settings and by their age, and hand them to
' ExportNeueBaustellen. Building-site rows from both routes become ZeitErfVelbefenBaustellenDaten
' through GetBaustellenDaten.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben

Partial Public Class VelbefenMain
    Inherits EvrovanForm

#Region "Export"
    ''' <summary>
    ''' Sends the building-site rows (Regie and project orders) not yet transferred, then reloads them.
    ''' </summary>
    Private Sub StartExport(ByVal button As Boolean)
        Dim colBaustellen As New ZeitErfVelbefenBaustellenCollection
        For Each row As DataRow In dt.Rows
            ' Rows already flagged Übertragen are skipped, and each pending row goes through the
            ' same mapper that the automatic path uses.
            If Not UtilBool.NZ(row("Übertragen")) Then colBaustellen.Add(GetBaustellenDaten(row))
        Next
        ' The export call runs only when something is pending, while the reload below runs in
        ' every case.
        If colBaustellen.Count > 0 Then colBaustellen.ExportBaustellenDaten(button)
        ' This calls the parameterless reload, not the row mapper GetBaustellenDaten(row); VB
        ' names ignore case, so only the parameter lists tell them apart.
        GetBaustellendaten()
    End Sub

    ''' <summary>
    ''' Sends the working-time models not yet transferred, then reloads them.
    ''' </summary>
    Private Sub ExportAZModell(ByVal button As Boolean)
        Dim colAZModell As New ZeitErfVelbefenAZModellCollection
        For Each row As DataRow In dt_AZModell.Rows
            If Not UtilBool.NZ(row("Übertragen")) Then
                colAZModell.Add(New ZeitErfVelbefenAZModellDaten With {.AZNummer = UtilInt.NZ(row("AZNummer")), .Name = UtilString.NZ(row("Name"))})
            End If
        Next
        If colAZModell.Count > 0 Then colAZModell.ExportAZModellDaten(button)
        GetAZModell()
    End Sub

    ''' <summary>
    ''' Sends the weekly deviations not yet transferred, then reloads them.
    ''' </summary>
    Private Sub ExportWochenintervall(ByVal button As Boolean)
        Dim colWochenAbw As New ZeitErfVelbefenWochenAbwCollection
        For Each row As DataRow In dt_Wochenint.Rows
            If Not UtilBool.NZ(row("Übertragen")) Then
                ' WochenAbwID and AzModellNr pass -1 as the fallback argument, unlike the other
                ' numeric columns.
                colWochenAbw.Add(New ZeitErfVelbefenWochenAbwDaten With {.WochenAbwID = UtilInt.NZ(row("WochenAbwID"), -1), .MitarbeiterNr = UtilInt.NZ(row("MitarbNr")),
                                 .VonKW = UtilInt.NZ(row("VonKW")), .BisKW = UtilInt.NZ(row("BisKW")), .Jahr = UtilInt.NZ(row("Jahr")),
                                 .Jaehrlich = UtilBool.NZ(row("Jaehrlich")), .AzModellNr = UtilInt.NZ(row("AzModellNr"), -1)})
            End If
        Next
        If colWochenAbw.Count > 0 Then colWochenAbw.ExportWochenAbwDaten(button)
        GetWochenint()
    End Sub

    ''' <summary>
    ''' Automatic export of the Regie orders whose kind (KleinteilKopf.Art) is ticked in the settings
    ''' (ZeitErfAutmExp0 to 7) and that are not older than ZF_AutmExpTageUPDWN days.
    ''' </summary>
    Private Sub AutmExportRegie()
        Dim arten As New List(Of String)
        For i = 0 To 7
            ' Each ticked setting ZeitErfAutmExp{i} adds i to the list; for example, with 2 and 5
            ' ticked the filter becomes Art IN (2,5).
            If VorgabeBool.GetVorgabewert("ZeitErfAutmExp" & i, False) Then arten.Add(CStr(i))
        Next
        ' When no kind is ticked, no query runs at all, which also avoids an empty IN () list.
        If arten.Count = 0 Then Return
        Dim command As New SqlClient.SqlCommand
        command.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        ' The column aliases match the names GetBaustellenDaten reads, and the constant 'R' fills
        ' its Art field.
        command.CommandText = "SELECT Art = 'R', k.Nummer, k.B_Name1 as Name1, k.B_Straße as Straße, k.B_PLZ as PLZ, k.B_Ort as Ort, (k.Name1 + ', ' + k.Straße + ', ' + k.PLZ + ', ' + k.Ort) as RechAdr " &
            "FROM KleinteilKopf as k WHERE k.Art IN (" & String.Join(",", arten) & ") AND k.ErfassungsDatum >= @SeitDatum"
        ' With the default of 30 and the >= test, an order entered exactly 30 days ago is still
        ' included.
        command.Parameters.AddWithValue("@SeitDatum", Date.Today.AddDays(-VorgabeInt.GetVorgabewert("ZF_AutmExpTageUPDWN", 30)))
        ExportNeueBaustellen(ZeitErfConnect.SqlConnector.GetData(command), "R"c)
    End Sub

    ''' <summary>
    ''' Automatic export of the project orders whose kind is ticked in the settings
    ''' (ZeitErfAutmExpPro...) and that are not older than ZF_AutmExpTageUPDWN days.
    ''' </summary>
    Private Sub AutmExportProjekt()
        ' Maps each setting to 1D when ticked and 0D otherwise, which is the form the adapter
        ' query takes.
        Dim Wert = Function(key As String) CDec(If(VorgabeBool.GetVorgabewert(key, False), 1, 0))
        Dim auftraege = New Quatero.Projektauftrag.Datenzugriff.tblAuftragTableAdapters.AuftragTableAdapter().GetDataByStatusAndVonDatum(
            Wert("ZeitErfAutmExpProBlankett"), Date.Today.AddDays(-VorgabeInt.GetVorgabewert("ZF_AutmExpTageUPDWN", 30)), Wert("ZeitErfAutmExpProAngebot"),
            Wert("ZeitErfAutmExpProMaterialBedList"), Wert("ZeitErfAutmExpProAuftrag"), Wert("ZeitErfAutmExpProLiefersch"), Wert("ZeitErfAutmExpProAbschRech"),
            Wert("ZeitErfAutmExpProSchlussrech"), Wert("ZeitErfAutmExpProGutschrift"), 0D)
        ' This stays Nothing when no order matches, so no export call is made.
        Dim dtProjekte As DataTable = Nothing
        For Each auftrag As DataRow In auftraege.Rows
            Dim command As New SqlClient.SqlCommand
            command.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            command.CommandType = CommandType.StoredProcedure
            command.CommandText = "ZeitErf_GetProjektadresse"
            command.Parameters.AddWithValue("@AuftragNr", auftrag("AuftragNr"))
            Dim adresse As DataTable = ZeitErfConnect.SqlConnector.GetData(command)
            ' The first result's schema is cloned so that ImportRow has matching columns to fill.
            If dtProjekte Is Nothing Then dtProjekte = adresse.Clone
            ' Only the first address row for each order is kept, and orders without an address add
            ' nothing.
            If adresse.Rows.Count > 0 Then dtProjekte.ImportRow(adresse.Rows(0))
        Next
        If dtProjekte IsNot Nothing Then ExportNeueBaustellen(dtProjekte, "P"c)
    End Sub

    ''' <summary>
    ''' Sends the orders of _dt that the cloud does not hold yet.
    ''' </summary>
    Private Sub ExportNeueBaustellen(ByVal _dt As DataTable, ByVal _RegieProjektChar As Char)
        ' With VelbefenWebservice at "1", its default, rows the service already holds are removed
        ' first.
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") = "1" Then _dt = getNotExistingItems(_dt, _RegieProjektChar)
        Dim colBaustellen As New ZeitErfVelbefenBaustellenCollection
        For Each row As DataRow In _dt.Rows
            colBaustellen.Add(GetBaustellenDaten(row))
        Next
        If colBaustellen.Count > 0 Then colBaustellen.ExportBaustellenDaten(False)
    End Sub

    Private Shared Function GetBaustellenDaten(ByVal row As DataRow) As ZeitErfVelbefenBaustellenDaten
        ' A missing column gives an empty string instead of an exception, so one mapper serves dt
        ' and both automatic tables.
        Dim Feld = Function(name As String) If(row.Table.Columns.Contains(name), UtilString.NZ(row(name)), "")
        Return New ZeitErfVelbefenBaustellenDaten With {.VorgangsArt = Feld("Art"), .VorgangsNr = Feld("Nummer"), .Straße = Feld("Straße"), .PLZ = Feld("PLZ"),
                                                        .Ort = Feld("Ort"), .Projektname = Feld("Name1"), .RechAdr = Feld("RechAdr"), .Baustelle = Feld("Baustelle")}
    End Function
#End Region

End Class
