' Builds the data for a project cost-monitoring print with List & Label from two tables: project
' cost-centre headers and their detail lines. GetLLDataSource or GetLLDataSource_Design loads
' both, and the two-table overload links them into one DataSet by Art and ProjektNr. While
' printing, the AutoDefineVariable handler records each header's Art and ProjektNr. When either
' value changes, DruckVariablenDefinieren reloads the four address blocks and the group-by setting
' for the new project. Option Compare Text makes the string comparisons against these names and
' values case-insensitive.
Option Compare Text
Imports System.Data.Sql
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports ListLabel = combit.ListLabel25.ListLabel
Imports combit.ListLabel25

''' <summary>
''' Keeps state across the records of one print run, so one instance should serve a single print
''' job.
''' </summary>
Public Class clsKÜDatenProvider
    Inherits clsBaseLLDatenProvider

#Region " Adressen "
    ''' <summary>
    ''' The four address providers are refilled for the current ProjektNr whenever the project
    ''' changes and write under the prefixes Adresse1. to Adresse4.
    ''' </summary>
    Private objAdrDaten1 As New clsProjektauftragAdresse1LLProvider
    Private objAdrDaten2 As New clsProjektauftragAdresse2LLProvider
    Private objAdrDaten3 As New clsProjektauftragAdresse3LLProvider
    Private objAdrDaten4 As New clsProjektauftragAdresse4LLProvider
    ''' <summary>
    ''' The last Art and ProjektNr announced by List &amp; Label; they start empty, so the first
    ''' record always counts as a change.
    ''' </summary>
    Private strLastArt As String = ""
    Private strLastProjektNr As String = ""
    ''' <summary>
    ''' Set by the event handler when the project changes and cleared after the address variables
    ''' are written, so address loading runs once per project rather than once per record.
    ''' </summary>
    Private blnAdressenSetzen As Boolean = False
    ''' <summary>
    ''' A detail column name used both in ORDER BY and in the Druckeinstellungen.GroupBy value.
    ''' </summary>
    Private strGroupBy As String

    ''' <summary>
    ''' The setter moves the AutoDefineVariable subscription from the old List &amp; Label object to
    ''' the new one, so only the current object feeds the change tracking.
    ''' </summary>
    Public Overrides Property LL() As ListLabel
        Get
            Return objLL
        End Get
        Set(ByVal value As ListLabel)
            If Not IsNothing(objLL) Then
                RemoveHandler objLL.AutoDefineVariable, AddressOf LLAutoDefineVariable
            End If

            ' The base setter stores the value in objLL, so the following AddHandler attaches to
            ' the object just assigned.
            MyBase.LL = value

            If Not IsNothing(value) Then
                AddHandler objLL.AutoDefineVariable, AddressOf LLAutoDefineVariable
            End If
        End Set
    End Property

    ''' <summary>
    ''' Runs for every variable List &amp; Label defines and reacts only to the header key columns.
    ''' DruckVariablenDefinieren relies on this having seen the current record's ProjektNr first.
    ''' </summary>
    Public Sub LLAutoDefineVariable(sender As Object, e As combit.ListLabel25.AutoDefineElementEventArgs) Handles objLL.AutoDefineVariable
        If e.Name = "Kopfdaten.Art" Then
            ' Or keeps a change flagged until it is consumed. For example, going from Art
            ' "P"/ProjektNr "100" to "P"/"101" leaves Art equal but sets the flag through
            ' ProjektNr.
            blnAdressenSetzen = blnAdressenSetzen Or strLastArt <> e.Value
            strLastArt = e.Value
        ElseIf e.Name = "Kopfdaten.ProjektNr" Then
            blnAdressenSetzen = blnAdressenSetzen Or strLastProjektNr <> e.Value
            strLastProjektNr = e.Value
        End If
    End Sub
#End Region

    Public Overrides Sub DruckfelderDefinieren(DatenEmpfänger As clsLLDruckDatenEmpfänger, DesignModus As Boolean)
        ' With GroupBy "Kostenart" this yields "Detaildaten.Kostenart". A Nothing GroupBy
        ' concatenates as empty and gives "Detaildaten.".
        DatenEmpfänger.SetField("Druckeinstellungen.GroupBy", "Detaildaten." & strGroupBy)
    End Sub

    Public Overrides Sub DruckVariablenDefinieren(DatenEmpfänger As Interfaces.IVariablenÜbergabe, DesignModus As Boolean)
        ' In design mode the variables must always exist so the designer can list them. When
        ' printing, they are rebuilt only after a project change.
        If blnAdressenSetzen Or DesignModus Then
            ' Each address provider is pointed at the last ProjektNr seen before it defines its
            ' variables; the 0 and "" are passed through unchanged.
            objAdrDaten1.SetAuftragNr(strLastProjektNr, 0, "")
            objAdrDaten2.SetAuftragNr(strLastProjektNr, 0, "")
            objAdrDaten3.SetAuftragNr(strLastProjektNr, 0, "")
            objAdrDaten4.SetAuftragNr(strLastProjektNr, 0, "")
            objAdrDaten1.DruckVariablenDefinieren("Adresse1.", DatenEmpfänger, DesignModus, True)
            objAdrDaten2.DruckVariablenDefinieren("Adresse2.", DatenEmpfänger, DesignModus, True)
            objAdrDaten3.DruckVariablenDefinieren("Adresse3.", DatenEmpfänger, DesignModus, True)
            objAdrDaten4.DruckVariablenDefinieren("Adresse4.", DatenEmpfänger, DesignModus, True)

            DatenEmpfänger.SetVariable("Druckeinstellungen.GroupBy", "Detaildaten." & strGroupBy, "[Druckeinstellungen.GroupBy]", False, False)

            ' A fresh instance is needed per project because SetProjektNr only adds to its totals
            ' and never resets them.
            Dim objKÜSummensatzG As New clsKÜGesamtergebnisDaten()
            objKÜSummensatzG.SetProjektNr("P", strLastProjektNr)


            ' Cleared only after all variables are written, so an exception above leaves the
            ' change pending for the next call.
            blnAdressenSetzen = False
        End If
    End Sub

    ''' <summary>
    ''' Uses only one header that has at least one detail row, which the INNER JOIN ensures, plus
    ''' one matching detail row, so the designer gets sample data cheaply.
    ''' </summary>
    Public Overrides Function GetLLDataSource_Design() As DataSet
        Dim dsDetail As DataSet = Nothing
        Dim base As New clsBaseAdressenLLProvider()

        Dim dsKopf As DataSet = OpenDataset(GetSqlConNeu(), "SELECT TOP 1 Projekt_Kostenstellen_kopf.* FROM Projekt_Kostenstellen_kopf INNER JOIN Projekt_Kostenstellen ON Projekt_Kostenstellen_kopf.Art=Projekt_Kostenstellen.Art AND Projekt_Kostenstellen_kopf.ProjektNr=Projekt_Kostenstellen.ProjektNr")

        If dsKopf.Tables(0).Rows.Count > 0 Then
            With dsKopf.Tables(0).Rows(0)
                ' Single quotes in the key values are doubled so they stay inside the SQL string
                ' literals.
                dsDetail = OpenDataset(GetSqlConNeu(), "SELECT TOP 1 * FROM Projekt_Kostenstellen WHERE Projekt_Kostenstellen.Art='" & Replace(.Item("Art").ToString(), "'", "''") & "' AND Projekt_Kostenstellen.ProjektNr='" & Replace(.Item("ProjektNr").ToString(), "'", "''") & "'")
            End With
        Else
        End If

        ' If no header exists, dsDetail is still Nothing when passed on.
        Return GetLLDataSource(dsKopf, dsDetail)
    End Function

    Public Overrides Function GetLLDataSource() As DataSet
        Dim cn As New SqlClient.SqlConnection(GetConnectionString)
        cn.Open()
        ' Headers and details use the same Art and ProjektNr filter, and the detail query also
        ' inner-joins the header table, so every detail row has a header row.
        Dim dsKopf As DataSet = OpenDataset(cn, "SELECT * FROM Projekt_Kostenstellen_kopf WHERE Art='P' AND ProjektNr>='50283' ORDER BY Art,ProjektNr")
        ' Sorting by Art, ProjektNr and then the group-by column keeps each project's rows
        ' together and each group contiguous. strGroupBy is inserted as a raw column name.
        Dim dsDetail As DataSet = OpenDataset(cn, "SELECT Projekt_Kostenstellen.* FROM Projekt_Kostenstellen INNER JOIN Projekt_Kostenstellen_kopf ON Projekt_Kostenstellen.Art=Projekt_Kostenstellen_kopf.Art AND Projekt_Kostenstellen.ProjektNr=Projekt_Kostenstellen_kopf.ProjektNr WHERE Projekt_Kostenstellen.Art='P' AND Projekt_Kostenstellen.ProjektNr>='50283' ORDER BY Projekt_Kostenstellen.Art,Projekt_Kostenstellen.ProjektNr," & strGroupBy)

        Return GetLLDataSource(dsKopf, dsDetail)
    End Function


    ''' <summary>
    ''' Merges the first table of each input into one DataSet whose table names match the Kopfdaten.
    ''' and Detaildaten. prefixes used by the fields and variables.
    ''' </summary>
    Friend Overrides Function GetLLDataSource(ByVal KopfDS As DataSet, ByVal DetailDS As DataSet) As DataSet
        Dim ds As New DataSet()
        ' Copy keeps the source DataSets unchanged and allows the tables to be added, since a
        ' DataTable can belong to only one DataSet.
        ds.Tables.Add(KopfDS.Tables(0).Copy())
        ds.Tables(0).TableName = "Kopfdaten"
        ds.Tables.Add(DetailDS.Tables(0).Copy())
        ds.Tables(1).TableName = "Detaildaten"

        ' Adding this constraint checks the existing rows, so duplicate Art and ProjektNr pairs in
        ' the header table throw here.
        Dim unique As UniqueConstraint = New UniqueConstraint("Constraint", _
           New DataColumn() {ds.Tables(0).Columns("Art"), _
                             ds.Tables(0).Columns("ProjektNr")})
        ds.Tables(0).Constraints.Add(unique)

        ' With EnforceConstraints on, adding this key checks the existing detail rows, and a
        ' detail row without a matching header throws.
        Dim fk As ForeignKeyConstraint = New ForeignKeyConstraint("FKConstraint", _
        New DataColumn() {ds.Tables("Kopfdaten").Columns("Art"), ds.Tables("Kopfdaten").Columns("ProjektNr")}, _
        New DataColumn() {ds.Tables("Detaildaten").Columns("Art"), ds.Tables("Detaildaten").Columns("ProjektNr")})
        ' No cascading: changes to header rows are not passed on to the details.
        fk.DeleteRule = Rule.None
        fk.UpdateRule = Rule.None
        fk.AcceptRejectRule = AcceptRejectRule.None

        ds.Tables("Detaildaten").Constraints.Add(fk)
        ds.EnforceConstraints = True

        ' Gives List & Label the parent-child link, so each header's detail lines can be reached
        ' from that header.
        ds.Relations.Add(New DataColumn() {ds.Tables(0).Columns("Art"), ds.Tables(0).Columns("ProjektNr")}, _
         New DataColumn() {ds.Tables(1).Columns("Art"), ds.Tables(1).Columns("ProjektNr")})

        Return ds
    End Function

    Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal GroupBy As String)
        ' The two Nothing arguments and the fixed report name go to the base class unchanged.
        MyBase.New(FormNummer, VorlageNr, Nothing, Nothing, "Kostenüberwachung")

        strGroupBy = GroupBy
    End Sub

    ''' <summary>
    ''' Collects the target (Soll), measured (Aufmaß) and actual (Ist) cost totals for one project.
    ''' Properties start at 0 and are only ever increased.
    ''' </summary>
    Private Class clsKÜGesamtergebnisDaten
        Dim AufmaßVorhanden As Boolean

#Region " Eigenschaften "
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

        Public Property MaterialEK_Ist As Double
        Public Property LohnEK_Ist As Double
        Public Property FremdleistungEK_Ist As Double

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

        Public Property Zeitaufwand_Ist As Double

#End Region

#Region " Konstanten "
        ''' <summary>
        ''' Codes compared with the Kostenart column of Projekt_Kostenstellen; only Lohn, Material
        ''' and Sonderleistung are used for totals.
        ''' </summary>
        Private Const Kostenart_Lohn As Integer = 0
        Private Const Kostenart_Material As Integer = 1
        Private Const Kostenart_ErfolgteZahlung As Integer = 2
        Private Const Kostenart_Urlaub As Integer = 3
        Private Const Kostenart_Krankheit As Integer = 4
        Private Const Kostenart_Sonderleistung As Integer = 5

        ''' <summary>
        ''' Status codes compared with the Status column of the SNK_Auftrag_Ergebnis views.
        ''' </summary>
        Private Const StatusBlankett = 10
        Private Const StatusAngebot = 20
        Private Const StatusMaterialBedarf = 30
        Private Const StatusAuftragBestätigung = 40
        Private Const StatusLieferschein = 50
        Private Const StatusAbschlagRechnung = 60
        Private Const StatusSchlußRechnung = 70
#End Region

        ''' <summary>
        ''' Fills the Ist totals first, then the Aufmaß and Soll totals, then the Soll selling
        ''' prices, all on one open connection that is closed at the end.
        ''' </summary>
        Sub SetProjektNr(ByVal Art As String, ByVal ProjektNr As String)
            ' Quotes are doubled once here, so every later query can embed Art and ProjektNr
            ' directly.
            Art = Replace(Art, "'", "''")
            ProjektNr = Replace(ProjektNr, "'", "''")

            Dim sycn As New SqlClient.SqlConnection(GetConnectionString)
            sycn.Open()

            ' ISNULL turns missing quantities and prices into 0. For example, Lohn lines of 8 h
            ' and 4 h at 40 give SumMenge 12 and SumPreis 480.
            Dim dsSoll As DataSet = OpenDataset(sycn, "SELECT SUM(ISNULL(Menge,0)) AS SumMenge, Sum(ISNULL(Einzelpreis,0)*ISNULL(Menge,0)) AS SumPreis, Kostenart FROM Projekt_Kostenstellen WHERE Art='" & Art & "' AND ProjektNr='" & ProjektNr & "' GROUP BY Kostenart")

            For Each row As DataRow In dsSoll.Tables(0).Rows
                ' The row lookup is written KostenArt while the SQL alias is Kostenart; DataRow
                ' column lookup falls back to a case-insensitive match.
                Dim Value = row.Item("KostenArt")
                ' Kostenarten other than these three (payments, holiday, sickness) are left out of
                ' the totals.
                If Value = Kostenart_Lohn Then
                    LohnEK_Ist += row.Item("SumPreis")
                    Zeitaufwand_Ist += row.Item("SumMenge")
                ElseIf Value = Kostenart_Material Then
                    MaterialEK_Ist += row.Item("SumPreis")
                ElseIf Value = Kostenart_Sonderleistung Then
                    FremdleistungEK_Ist += row.Item("SumPreis")
                End If
            Next


            '------------------------------------------------------------------------------------------------------------------------
            '### Soll aus Aufmaß oder falls nicht vorhanden aus Schlußrechnung oder AB oder Angebot ################################
            '------------------------------------------------------------------------------------------------------------------------
            dsSoll = OpenDataset(sycn, "SELECT * FROM SNK_Auftrag_Ergebnis_Projekt WHERE Status=" & StatusSchlußRechnung & " AND AuftragNr='" & ProjektNr & "' AND ProgID='" & ProgVars.ProgID & "'")
            ' Tries final invoice first, then order confirmation, then quotation, and stops at the
            ' first status that has rows.
            If dsSoll.Tables(0).Rows.Count = 0 Then
                dsSoll = OpenDataset(sycn, "SELECT * FROM SNK_Auftrag_Ergebnis_Projekt WHERE Status=" & StatusAuftragBestätigung & " AND AuftragNr='" & ProjektNr & "' AND ProgID='" & ProgVars.ProgID & "'")
                If dsSoll.Tables(0).Rows.Count = 0 Then
                    dsSoll = OpenDataset(sycn, "SELECT * FROM SNK_Auftrag_Ergebnis_Projekt WHERE Status=" & StatusAngebot & " AND AuftragNr='" & ProjektNr & "' AND ProgID='" & ProgVars.ProgID & "'")
                End If
            End If

            AufmaßVorhanden = False
            For Each row As DataRow In dsSoll.Tables(0).Rows
                ' Rows from the quotation fallback pass neither check and add nothing.
                If row.Item("Status") = StatusSchlußRechnung Or row.Item("Status") = StatusAuftragBestätigung Then
                    ' MengeAusAufmass decides the target: rows based on measurements fill the
                    ' Aufmaß totals, including selling prices, and other rows fill the Soll cost
                    ' and surcharge totals.
                    If row.Item("MengeAusAufmass") Then
                        AufmaßVorhanden = True
                        LohnEK_Aufmaß += row.Item("SumNetto_Lohn") + row.Item("sumLeih_Netto")
                        ' The selling price is net plus surcharges plus the gross hired-labour
                        ' amount. For example, 1000 + 100 + 50 + 0 + 200 = 1350.
                        LohnVK_Aufmaß += row.Item("SumNetto_Lohn") + row.Item("SumAufschlag_Lohn") + row.Item("SumZuschlag_Lohn") + row.Item("SumAbschlag_Lohn") + row.Item("SumLeih_Brutto")
                        MaterialEK_Aufmaß += row.Item("SumNetto_Material")
                        MaterialVK_Aufmaß += row.Item("SumNetto_Material") + row.Item("SumAufschlag_Material") + row.Item("SumZuschlag_Material") + row.Item("SumAbschlag_Material")
                        ' StatusAbschlagRechnung is 60, so minutes are added as fractions of an
                        ' hour. For example, 7 h and 30 min give 7 + 30 / 60 = 7.5.
                        Zeitaufwand_Aufmaß += (row.Item("SumAnzahlLohnStd") + row.Item("SumAnzahlLohnMinuten") / StatusAbschlagRechnung)
                        FremdleistungEK_Aufmaß += row.Item("SumNetto_Sonder")
                        FremdleistungVK_Aufmaß += row.Item("SumNetto_Sonder") + row.Item("SumAufschlag_Sonder") + row.Item("SumZuschlag_Sonder") + row.Item("SumAbschlag_Sonder")
                        LohnAbschlag_Aufmaß += row.Item("SumAbschlag_Lohn")
                        LohnZuschlag_Aufmaß += row.Item("SumZuschlag_Lohn")
                        LohnAufschlag_Aufmaß += row.Item("SumAufschlag_Lohn")
                    Else
                        LohnEK_Soll += row.Item("SumNetto_Lohn") + row.Item("sumLeih_Netto")
                        MaterialEK_Soll += row.Item("SumNetto_Material")
                        FremdleistungEK_Soll += row.Item("SumNetto_Sonder")
                        Zeitaufwand_Soll += (row.Item("SumAnzahlLohnStd") + row.Item("SumAnzahlLohnMinuten") / StatusAbschlagRechnung)
                        ' Unlike the Aufmaß branch, the Soll surcharges also include the
                        ' hired-labour parts.
                        LohnAbschlag_Soll += row.Item("SumAbschlag_Lohn") + row.Item("SumLeih_Abschlag")
                        LohnZuschlag_Soll += row.Item("SumZuschlag_Lohn") + row.Item("SumLeih_Zuschlag")
                        LohnAufschlag_Soll += row.Item("SumAufschlag_Lohn") + row.Item("SumLeih_Aufschlag")
                    End If
                End If
            Next

            ' The Soll selling prices come from the VK view with only two fallback steps, final
            ' invoice and then order confirmation. Every row is summed regardless of
            ' MengeAusAufmass.
            dsSoll = OpenDataset(sycn, "SELECT * FROM SNK_Auftrag_Ergebnis_VK_Projekt WHERE Status=" & StatusSchlußRechnung & " AND AuftragNr='" & ProjektNr & "' AND ProgID='" & ProgVars.ProgID & "'")
            If dsSoll.Tables(0).Rows.Count = 0 Then
                dsSoll = OpenDataset(sycn, "SELECT * FROM SNK_Auftrag_Ergebnis_VK_Projekt WHERE Status=" & StatusAuftragBestätigung & " AND AuftragNr='" & ProjektNr & "' AND ProgID='" & ProgVars.ProgID & "'")
            End If

            For Each row As DataRow In dsSoll.Tables(0).Rows
                LohnVK_Soll += row.Item("SumNetto_Lohn") + row.Item("SumAufschlag_Lohn") + row.Item("SumZuschlag_Lohn") + row.Item("SumAbschlag_Lohn") + row.Item("SumLeih_Brutto")
                MaterialVK_Soll += row.Item("SumNetto_Material") + row.Item("SumAufschlag_Material") + row.Item("SumZuschlag_Material") + row.Item("SumAbschlag_Material")
                FremdleistungVK_Soll += row.Item("SumNetto_Sonder") + row.Item("SumAufschlag_Sonder") + row.Item("SumZuschlag_Sonder") + row.Item("SumAbschlag_Sonder")
            Next

            sycn.Close()
        End Sub

        ''' <summary>
        ''' Writes the totals as fields under Summen.Aufmaß., Summen.Soll. and Summen.Ist. The
        ''' values are only meaningful after SetProjektNr has run.
        ''' </summary>
        Public Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsDruckDatenEmpfänger)
            Dim FN As String = "Summen.Aufmaß."
            DatenEmpfänger.SetField(FN & "Material_EK", MaterialEK_Aufmaß)
            DatenEmpfänger.SetField(FN & "Material_VK", MaterialVK_Aufmaß)
            DatenEmpfänger.SetField(FN & "Lohn_EK", LohnEK_Aufmaß)
            DatenEmpfänger.SetField(FN & "Lohn_VK", LohnVK_Aufmaß)
            DatenEmpfänger.SetField(FN & "LohnAbschlag", LohnAbschlag_Aufmaß)
            DatenEmpfänger.SetField(FN & "LohnZuschlag", LohnZuschlag_Aufmaß)
            DatenEmpfänger.SetField(FN & "LohnAufschlag", LohnAufschlag_Aufmaß)
            DatenEmpfänger.SetField(FN & "Fremd_EK", FremdleistungEK_Aufmaß)
            DatenEmpfänger.SetField(FN & "Fremd_VK", FremdleistungVK_Aufmaß)
            DatenEmpfänger.SetField(FN & "Zeitaufwand", Zeitaufwand_Aufmaß)

            FN = "Summen.Soll."
            DatenEmpfänger.SetField(FN & "Material_EK", MaterialEK_Soll)
            DatenEmpfänger.SetField(FN & "Material_VK", MaterialVK_Soll)
            DatenEmpfänger.SetField(FN & "Lohn_EK", LohnEK_Soll)
            DatenEmpfänger.SetField(FN & "Lohn_VK", LohnVK_Soll)
            DatenEmpfänger.SetField(FN & "LohnAbschlag", LohnAbschlag_Soll)
            DatenEmpfänger.SetField(FN & "LohnZuschlag", LohnZuschlag_Soll)
            DatenEmpfänger.SetField(FN & "LohnAufschlag", LohnAufschlag_Soll)
            DatenEmpfänger.SetField(FN & "Fremd_EK", FremdleistungEK_Soll)
            DatenEmpfänger.SetField(FN & "Fremd_VK", FremdleistungVK_Soll)
            DatenEmpfänger.SetField(FN & "Zeitaufwand", Zeitaufwand_Soll)
            DatenEmpfänger.SetField(FN & "ZeitaufwandInklZuschlag", Zeitaufwand_SollInklZuschlag)

            ' Only purchase values exist for actual costs, so this group has no _VK fields.
            FN = "Summen.Ist."
            DatenEmpfänger.SetField(FN & "Material_EK", MaterialEK_Ist)
            DatenEmpfänger.SetField(FN & "Lohn_EK", LohnEK_Ist)
            DatenEmpfänger.SetField(FN & "Fremd_EK", FremdleistungEK_Ist)

        End Sub

    End Class


End Class
