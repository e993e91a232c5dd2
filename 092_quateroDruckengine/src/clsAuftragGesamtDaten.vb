' Collects an order's cost and price totals from database result views and hands them to the print
' engine as named fields. SetProjektNr opens one connection, runs each query through
' OpenProjektDataset and adds row values into the public Soll and Aufmaß properties.
' DruckfelderDefinieren later copies those properties to the data receiver under prefixed field
' names. The properties are the only state the two methods share, so SetProjektNr must run first;
' otherwise every field is printed as zero.
Option Compare Text

Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

Imports quatero.Druckengine.Interfaces

Public Class clsAuftragGesamtDaten
    Inherits clsBaseLLDatenProvider

#Region "Properties"

    ''' <summary>
    ''' Reset to False at the start of the summing loop and set True as soon as one summed row has
    ''' MengeAusAufmass set.
    ''' </summary>
    Private AufmaßVorhanden As Boolean
    '====================
    Public Property MaterialEK_Soll As Double
    Public Property MaterialVK_Soll As Double
    Public Property LohnEK_Soll As Double
    Public Property LohnVK_Soll As Double
    Public Property LohnAbschlag_Soll As Double
    Public Property LohnZuschlag_Soll As Double
    Public Property LohnAufschlag_Soll As Double
    Public Property FremdleistungEK_Soll As Double
    Public Property FremdleistungVK_Soll As Double
    Public Property Zeitaufwand_Soll As Double
    Public Property Zeitaufwand_SollInklZuschlag As Double
    '====================
    Public Property MaterialEK_Ist As Double
    Public Property LohnEK_Ist As Double
    Public Property FremdleistungEK_Ist As Double
    '======================
    Public Property FremdleistungEK_Aufmaß As Double
    Public Property FremdleistungVK_Aufmaß As Double
    Public Property MaterialEK_Aufmaß As Double
    Public Property MaterialVK_Aufmaß As Double
    Public Property LohnEK_Aufmaß As Double
    Public Property LohnVK_Aufmaß As Double
    Public Property LohnAbschlag_Aufmaß As Double
    Public Property LohnZuschlag_Aufmaß As Double
    Public Property LohnAufschlag_Aufmaß As Double
    Public Property Zeitaufwand_Aufmaß As Double
    Public Property Zeitaufwand_AufmaßInklZuschlag As Double
    '====================
    Public Property Zeitaufwand_Ist As Double

    Const Kostenart_Lohn = 0
    Const Kostenart_Material = 1
    Const Kostenart_ErfolgteZahlung = 2
    Const Kostenart_Urlaub = 3
    Const Kostenart_Krankheit = 4
    Const Kostenart_Sonderleistung = 5

    ''' <summary>
    ''' Status codes compared with the Status column and concatenated into the queries;
    ''' StatusAbschlagRechnung (60) also serves as the divisor that turns minutes into hours.
    ''' </summary>
    Const StatusBlankett = 10
    Const StatusAngebot = 20
    Const StatusMaterialBedarf = 30
    Const StatusAuftragBestätigung = 40
    Const StatusLieferschein = 50
    Const StatusAbschlagRechnung = 60
    Const StatusSchlußRechnung = 70


#End Region

#Region "Public Interface"


    ''' <summary>
    ''' Every total is added with +=, and only AufmaßVorhanden is reset here, so a second call on
    ''' the same instance adds onto the totals of the first.
    ''' </summary>
    Public Sub SetProjektNr(ProjektNr As String)
        Dim connection As New System.Data.SqlClient.SqlConnection(sqlConnect.GetConnectionString)
        connection.Open()

        Dim dataset = OpenProjektDataset(connection, "SELECT * FROM Auftrag WHERE AuftragNr=@AuftragNr", ProjektNr)
        Dim dr As DataRow
        For Each dr In dataset.Tables(0).Rows
        Next

        ' Tries final-invoice rows, then order-confirmation rows, then offer rows; the first query
        ' that returns rows is kept, so the totals never mix statuses.
        dataset = OpenProjektDataset(connection, "SELECT * FROM SNK_Auftrag_Ergebnis_Projekt WHERE Status=" & StatusSchlußRechnung & " AND AuftragNr=@AuftragNr AND ProgID=@ProgID", ProjektNr)
        If dataset.Tables(0).Rows.Count = 0 Then
            dataset = OpenProjektDataset(connection, "SELECT * FROM SNK_Auftrag_Ergebnis_Projekt WHERE Status=" & StatusAuftragBestätigung & " AND AuftragNr=@AuftragNr AND ProgID=@ProgID", ProjektNr)
            If dataset.Tables(0).Rows.Count = 0 Then
                dataset = OpenProjektDataset(connection, "SELECT * FROM SNK_Auftrag_Ergebnis_Projekt WHERE Status=" & StatusAngebot & " AND AuftragNr=@AuftragNr AND ProgID=@ProgID", ProjektNr)
            End If
        End If

        AufmaßVorhanden = False
        For Each dr In dataset.Tables(0).Rows
            ' Rows from the offer fallback carry status 20 and fail this test, so in that case
            ' every sum below stays at zero.
            If dr("Status") = StatusSchlußRechnung Or dr("Status") = StatusAuftragBestätigung Then
                If dr("MengeAusAufmass") Then
                    AufmaßVorhanden = True
                    ' EK is net labour plus net lease cost; VK on the next line adds Aufschlag,
                    ' Zuschlag, Abschlag and the gross lease amount on top of net labour.
                    LohnEK_Aufmaß += dr("SumNetto_Lohn") + dr("sumLeih_Netto")
                    LohnVK_Aufmaß += dr("SumNetto_Lohn") + dr("SumAufschlag_Lohn") + dr("SumZuschlag_Lohn") + dr("SumAbschlag_Lohn") + dr("SumLeih_Brutto")
                    MaterialEK_Aufmaß += dr("SumNetto_Material")
                    MaterialVK_Aufmaß += dr("SumNetto_Material") + dr("SumAufschlag_Material") + dr("SumZuschlag_Material") + dr("SumAbschlag_Material")
                    ' Minutes are scaled to hours before adding, e.g. 3 hours and 45 minutes give
                    ' 3 + 45 / 60 = 3.75.
                    Zeitaufwand_Aufmaß += dr("SumAnzahlLohnStd") + dr("SumAnzahlLohnMinuten") / StatusAbschlagRechnung
                    FremdleistungEK_Aufmaß += dr("SumNetto_Sonder")
                    FremdleistungVK_Aufmaß += dr("SumNetto_Sonder") + dr("SumAufschlag_Sonder") + dr("SumZuschlag_Sonder") + dr("SumAbschlag_Sonder")
                    LohnAbschlag_Aufmaß += dr("SumAbschlag_Lohn")
                    LohnZuschlag_Aufmaß += dr("SumZuschlag_Lohn")
                    LohnAufschlag_Aufmaß += dr("SumAufschlag_Lohn")
                Else
                    ' Unlike the Aufmaß branch, no VK is summed here; the Soll VK totals come from
                    ' the VK view further down.
                    LohnEK_Soll += dr("SumNetto_Lohn") + dr("sumLeih_Netto")
                    MaterialEK_Soll += dr("SumNetto_Material")
                    FremdleistungEK_Soll += dr("SumNetto_Sonder")
                    Zeitaufwand_Soll += dr("SumAnzahlLohnStd") + dr("SumAnzahlLohnMinuten") / StatusAbschlagRechnung
                    ' The Soll surcharges include the lease (Leih) parts, whereas their Aufmaß
                    ' counterparts above take only the labour columns.
                    LohnAbschlag_Soll += dr("SumAbschlag_Lohn") + dr("SumLeih_Abschlag")
                    LohnZuschlag_Soll += dr("SumZuschlag_Lohn") + dr("SumLeih_Zuschlag")
                    LohnAufschlag_Soll += dr("SumAufschlag_Lohn") + dr("SumLeih_Aufschlag")
                End If
            End If
        Next

        ' Soll-Vk-Ergebnis ermitteln
        dataset = OpenProjektDataset(connection, "SELECT * FROM SNK_Auftrag_Ergebnis_VK_Projekt WHERE Status=" & StatusSchlußRechnung & " AND AuftragNr=@AuftragNr AND ProgID=@ProgID", ProjektNr)
        ' This fallback stops at order confirmation with no offer query, and every returned row is
        ' summed without a status or MengeAusAufmass test.
        If dataset.Tables(0).Rows.Count = 0 Then
            dataset = OpenProjektDataset(connection, "SELECT * FROM SNK_Auftrag_Ergebnis_VK_Projekt WHERE Status=" & StatusAuftragBestätigung & " AND AuftragNr=@AuftragNr AND ProgID=@ProgID", ProjektNr)
        End If
        For Each dr In dataset.Tables(0).Rows
            LohnVK_Soll += dr("SumNetto_Lohn") + dr("SumAufschlag_Lohn") + dr("SumZuschlag_Lohn") + dr("SumAbschlag_Lohn") + dr("SumLeih_Brutto")
            MaterialVK_Soll += dr("SumNetto_Material") + dr("SumAufschlag_Material") + dr("SumZuschlag_Material") + dr("SumAbschlag_Material")
            FremdleistungVK_Soll += dr("SumNetto_Sonder") + dr("SumAufschlag_Sonder") + dr("SumZuschlag_Sonder") + dr("SumAbschlag_Sonder")
        Next

        ' OpenProjektDataset leaves the shared connection open, so it is closed here after the
        ' last query.
        connection.Close()
    End Sub

    ''' <summary>
    ''' Runs a query on the caller's open connection and returns the filled DataSet; command and
    ''' adapter are disposed, the connection is not.
    ''' </summary>
    Private Function OpenProjektDataset(connection As SqlConnection, sql As String, ProjektNr As String) As System.Data.DataSet
        Using command As New SqlCommand(sql, connection)
            ' A Nothing project number becomes an empty string, so the parameter always carries a
            ' value.
            command.Parameters.AddWithValue("@AuftragNr", If(ProjektNr, String.Empty))
            ' Every query is filtered by the program ID held in modDruckengine.ProgVars, converted
            ' to a string.
            command.Parameters.AddWithValue("@ProgID", If(CStr(modDruckengine.ProgVars.ProgID), String.Empty))
            Using adapter As New SqlDataAdapter(command)
                Dim result As New System.Data.DataSet
                adapter.Fill(result)
                Return result
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Publishes the accumulated totals as print fields; the names are the prefix plus a suffix,
    ''' e.g. "Summen.Soll." &amp; "Lohn_EK" gives "Summen.Soll.Lohn_EK".
    ''' </summary>
    Public Overrides Sub DruckfelderDefinieren(DatenEmpfänger As clsDruckDatenEmpfänger, DesignModus As Boolean)
        Dim Präfix As String
        '======================
        Präfix = "Summen.Aufmaß."
        DatenEmpfänger.SetField(Präfix & "Material_EK", MaterialEK_Aufmaß)
        DatenEmpfänger.SetField(Präfix & "Material_VK", MaterialVK_Aufmaß)
        DatenEmpfänger.SetField(Präfix & "Lohn_EK", LohnEK_Aufmaß)
        DatenEmpfänger.SetField(Präfix & "Lohn_VK", LohnVK_Aufmaß)
        DatenEmpfänger.SetField(Präfix & "LohnAbschlag", LohnAbschlag_Aufmaß)
        DatenEmpfänger.SetField(Präfix & "LohnZuschlag", LohnZuschlag_Aufmaß)
        DatenEmpfänger.SetField(Präfix & "LohnAufschlag", LohnAufschlag_Aufmaß)
        DatenEmpfänger.SetField(Präfix & "Fremd_EK", FremdleistungEK_Aufmaß)
        DatenEmpfänger.SetField(Präfix & "Fremd_VK", FremdleistungVK_Aufmaß)
        DatenEmpfänger.SetField(Präfix & "Zeitaufwand", Zeitaufwand_Aufmaß)
        '======================
        Präfix = "Summen.Soll."
        DatenEmpfänger.SetField(Präfix & "Material_EK", MaterialEK_Soll)
        DatenEmpfänger.SetField(Präfix & "Material_VK", MaterialVK_Soll)
        DatenEmpfänger.SetField(Präfix & "Lohn_EK", LohnEK_Soll)
        DatenEmpfänger.SetField(Präfix & "Lohn_VK", LohnVK_Soll)
        DatenEmpfänger.SetField(Präfix & "LohnAbschlag", LohnAbschlag_Soll)
        DatenEmpfänger.SetField(Präfix & "LohnZuschlag", LohnZuschlag_Soll)
        DatenEmpfänger.SetField(Präfix & "LohnAufschlag", LohnAufschlag_Soll)
        DatenEmpfänger.SetField(Präfix & "Fremd_EK", FremdleistungEK_Soll)
        DatenEmpfänger.SetField(Präfix & "Fremd_VK", FremdleistungVK_Soll)
        DatenEmpfänger.SetField(Präfix & "Zeitaufwand", Zeitaufwand_Soll)
        DatenEmpfänger.SetField(Präfix & "ZeitaufwandInklZuschlag", Zeitaufwand_SollInklZuschlag)
        '======================
        Präfix = "Summen.Ist."
        DatenEmpfänger.SetField(Präfix & "Material_EK", MaterialEK_Ist)
        DatenEmpfänger.SetField(Präfix & "Lohn_EK", LohnEK_Ist)
        DatenEmpfänger.SetField(Präfix & "Fremd_EK", FremdleistungEK_Ist)
    End Sub

#End Region

End Class
