' Typed table adapter for the Auftrag_DruckForm print settings: the adapter, connection and query
' command are created on first use. Fill and GetData load the whole table with the single SELECT,
' and Update writes a table's changes back through the adapter. Setting Connection moves every
' existing command onto the new connection.
Imports System.Data.SqlClient
Namespace tblAuftrag_DruckformTableAdapters

    ' The adapter's core (fields, constructor, Adapter, Connection, CommandCollection,
    ' ClearBeforeFill) as every TableAdapter has it; the pieces beside this file hold its
    ' commands, queries, Insert and Update.
    Partial Public Class Auftrag_DruckFormTableAdapter

        Private WithEvents _adapter As SqlDataAdapter
        Private _connection As SqlConnection
        Private _commandCollection() As SqlCommand
        Private _clearBeforeFill As Boolean

        ''' <summary>
        ''' ClearBeforeFill starts True, so Fill replaces the table's rows rather than adding to
        ''' them.
        ''' </summary>
        Public Sub New()
            Me.ClearBeforeFill = True
        End Sub

        Protected Friend ReadOnly Property Adapter() As SqlDataAdapter
            Get
                If Me._adapter Is Nothing Then Me.InitAdapter()
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As SqlConnection
            Get
                If Me._connection Is Nothing Then Me.InitConnection()
                Return Me._connection
            End Get
            Set(value As SqlConnection)
                ' The field is set first, so reading Adapter below, which may build it, already
                ' sees the new connection.
                Me._connection = value
                For Each cmd As SqlCommand In {Me.Adapter.InsertCommand, Me.Adapter.DeleteCommand, Me.Adapter.UpdateCommand}
                    If cmd IsNot Nothing Then cmd.Connection = value
                Next
                For Each cmd As SqlCommand In Me.CommandCollection
                    If cmd IsNot Nothing Then cmd.Connection = value
                Next
            End Set
        End Property

        Protected ReadOnly Property CommandCollection() As SqlCommand()
            Get
                If Me._commandCollection Is Nothing Then Me.InitCommandCollection()
                Return Me._commandCollection
            End Get
        End Property

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        Private Sub InitConnection()
            ' Each adapter gets its own connection from the DBConnect setting; the data adapter
            ' opens and closes it around Fill and Update.
            Me._connection = New SqlConnection(My.MySettings.Default.DBConnect)
        End Sub
        Private Sub InitCommandCollection()
            ' There is only one command, at index 0, and Fill selects it on every call.
            Me._commandCollection = New SqlCommand(0) {}
            ' There is no WHERE clause, so every row of Auftrag_DruckForm is read; the column list
            ' fixes which columns Fill maps into the typed table.
            Me._commandCollection(0) = New SqlCommand("SELECT ID, KalkulationArt, Kalkulation, Kalkulation_DataNorm_Art, Kalkulation_DataNorm_Netto, LeerzeilenAnzahl, MaterialLohnGetrennt, TextDruckenLang, KundAdrDrucken, ArtikelNrDrucken, MengenEinheitDrucken, BeschreibungsArtikelDruck, PauschalPreisKZ9, NeuPositionieren, ProzZuschlägeDruck, ProzAbschlägeDruck, ÜberträgeDruck, EndSummeDrucken, MitZuschlägen, MitAbschlägen, MontageDMProMin, GemeinkostenVorgabe, LohngebundeneKostenVorgabe, AbrechnungMitTitel, ÜbertrageProTitelZwischenSumme, TitelZusammenVonBisSeite, BlattNrInit, OZMASKE, MwSt, MatBedarfMulti, Druckwährung, Hauswährung, AB_Netto, OhneAB_Vorgänger, ÜberträgeProTitel, OhneEPGP, TextDruckenKurz, ME_inNeueZeile, MengeInPaketen, SB_Vertrag, SB_Gewährleistung, SBAutomatischAbziehen, BestArtikelNrAusgabe, LieferscheinMitPreis, Par35aTextDrucken, UnterpositionenDrucken, DrucktexteLKZ, AuslösungProStdVorgabe, LPreisKalkAufschlag, LPreisKalkNettoAufschlag, LeerzeilenInPaketen, HierarchieSummenSplitten, BilderDrucken, DebitorenAbgleich, AuftBest_AD, AuftBest_ED, SchlussRech_AD, SchlussRech_ED, ABRech_AD, ABRech_ED, EinleitendeGAEBTexte, MatBedarf_AD, MatBedarf_ED, RohstoffeKalkulieren, OhneEPGP_A_EP, OhneEPGP_E_EP, ErweiterteABRechnungsausgabe, SchlussRechVorABAbzugBuchen, IDBankverbindung, Par35aTextDruckenLohnGesamt FROM Auftrag_DruckForm", Me.Connection)
        End Sub

        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Druckform.Auftrag_DruckFormDataTable) As Integer
            ' SelectCommand is set on every call, so the adapter reads with command 0 whatever was
            ' set before.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If Me.ClearBeforeFill Then dataTable.Clear()
            Return Me.Adapter.Fill(dataTable)
        End Function

        Public Overloads Overridable Function GetData() As tblAuftrag_Druckform.Auftrag_DruckFormDataTable
            Dim dataTable As New tblAuftrag_Druckform.Auftrag_DruckFormDataTable()
            ' The fresh table is empty, so the clear does nothing here and the result holds all
            ' rows.
            Me.Fill(dataTable)
            Return dataTable
        End Function

        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Druckform.Auftrag_DruckFormDataTable) As Integer
            ' Inserts, updates or deletes each row according to its RowState through the adapter's
            ' commands, skips unchanged rows and returns the number of rows written.
            Return Me.Adapter.Update(dataTable)
        End Function
    End Class
End Namespace
