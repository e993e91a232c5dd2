' Two loader classes, one weekly and one daily, copy their date range and revenue type into a new
' Storeds object. They call one of its query methods and wrap each returned DataRow in a row
' object. Each loader keeps that row object in a single ObservableCollection, which it clears and
' refills on every Lesen call. Storeds holds public filter fields that its Get_ methods read at
' call time, so callers must set the fields before calling. Each Get_ method builds a fresh
' SqlCommand for one stored procedure, passes those fields as named parameters and returns the
' DataTable produced by SqlConnector.GetData. StatistikReorg runs a regeneration procedure while a
' wait window is shown.
Imports Vorgaben
Imports System.Data.SqlClient
Imports Quatero.Basis.WPF
Imports System.Collections.ObjectModel
Imports Quatero.Basis
Imports System.Collections.Specialized

Public Class clsDaten_Statistik_Woche

    ''' <summary>
    ''' Evaluated when the instance is created: six calendar months before today's date, and DateAdd
    ''' clamps to the month's last day, so an instance created on the 31st of August starts on the
    ''' last day of February.
    ''' </summary>
    Public Property VonDatum As Date = DateAdd(DateInterval.Month, -6, Now.Date)
    Public Property BisDatum As Date = Now.Date
    Public Property BisAktTag As Boolean = False
    Public Property UmsatzArt As Storeds.eUmsatzArt


    ''' <summary>
    ''' Set after the first Lesen so that repeated loads attach ItemsCollectionChanged only once
    ''' instead of adding a further subscription on each reload.
    ''' </summary>
    Dim HandlerGesetzt As Boolean
    Dim dt As DataTable
    Public Event CollectionChanged As NotifyCollectionChangedEventHandler
    ''' <summary>
    ''' Created once and never replaced; Rows hands out this same instance, so anything bound to it
    ''' keeps working across reloads because only its contents change.
    ''' </summary>
    Private objCol As ObservableCollection(Of Statistik_WochenTag_Woche_Row) = New ObservableCollection(Of Statistik_WochenTag_Woche_Row)

    Public ReadOnly Property Rows As ObservableCollection(Of Statistik_WochenTag_Woche_Row)
        Get
            Return objCol
        End Get
    End Property

    ''' <summary>
    ''' The UmsatzArt parameter shadows the property of the same name, so the argument, not the
    ''' property, reaches Storeds; VonDatum, BisDatum and BisAktTag are copied from this instance's
    ''' properties at call time.
    ''' </summary>
    Public Sub Lesen(UmsatzArt As Storeds.eUmsatzArt)
        Dim S As Storeds = New Storeds
        S.VonDatum = VonDatum
        S.BisDatum = BisDatum
        S.UmsatzArt = UmsatzArt
        S.BisAktTag = BisAktTag
        dt = Nothing
        dt = S.Get_WochenDaten


        ' Clearing first removes rows of the previous query and raises one Reset notification;
        ' each following Add raises one Add notification, and an empty result table leaves the
        ' collection empty.
        objCol.Clear()
        For Each dr As DataRow In dt.Rows
            Dim x As Statistik_WochenTag_Woche_Row = New Statistik_WochenTag_Woche_Row(dr)
            objCol.Add(x)
        Next

        ' The handler is attached only after the first fill, so the Reset and Add notifications of
        ' the first load never reach it, but those of every later load do.
        If HandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, New NotifyCollectionChangedEventHandler(AddressOf ItemsCollectionChanged)
            HandlerGesetzt = True
        End If
    End Sub


    ''' <summary>
    ''' Matches a single added item first, then a single removed item; Reset from Clear or
    ''' multi-item changes match neither test.
    ''' </summary>
    Private Sub ItemsCollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
            If (Not e.NewItems Is Nothing AndAlso e.NewItems.Count = 1) Then
            ElseIf (Not e.OldItems Is Nothing AndAlso e.OldItems.Count = 1) Then
            End If
        End Sub
End Class

''' <summary>
''' Follows the same load pattern as the weekly class, but asks Storeds for daily data and has no
''' BisAktTag, so Storeds keeps its default False for that field.
''' </summary>
Public Class clsDaten_Statistik_Tag
    Public Property VonDatum As Date = DateAdd(DateInterval.Month, -6, Now.Date)
    Public Property BisDatum As Date = Now.Date
    Public Property UmsatzArt As Storeds.eUmsatzArt


    Dim HandlerGesetzt As Boolean
    Dim dt As DataTable
    Public Event CollectionChanged As NotifyCollectionChangedEventHandler
    Private objCol As ObservableCollection(Of Statistik_WochenTag_Tag_Row) = New ObservableCollection(Of Statistik_WochenTag_Tag_Row)

    Public ReadOnly Property Rows As ObservableCollection(Of Statistik_WochenTag_Tag_Row)
        Get
            Return objCol
        End Get
    End Property

    ''' <summary>
    ''' The UmsatzArt argument again overrides the property; Get_TagesDaten widens BisDatum to the
    ''' end of that day.
    ''' </summary>
    Public Sub Lesen(UmsatzArt As Storeds.eUmsatzArt)
        Dim S As Storeds = New Storeds
        S.VonDatum = VonDatum
        S.BisDatum = BisDatum
        S.UmsatzArt = UmsatzArt
        dt = Nothing
        dt = S.Get_TagesDaten


        objCol.Clear()
        For Each dr As DataRow In dt.Rows
            Dim x As Statistik_WochenTag_Tag_Row = New Statistik_WochenTag_Tag_Row(dr)
            objCol.Add(x)
        Next

        If HandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, New NotifyCollectionChangedEventHandler(AddressOf ItemsCollectionChanged)
            HandlerGesetzt = True
        End If
    End Sub
    ''' <summary>
    ''' Property initializers have already run when this executes; Debug.Print only emits output in
    ''' builds with the DEBUG constant defined.
    ''' </summary>
    Public Sub New()
        Debug.Print("Huhuh")
    End Sub

    Private Sub ItemsCollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
        If (Not e.NewItems Is Nothing AndAlso e.NewItems.Count = 1) Then
        ElseIf (Not e.OldItems Is Nothing AndAlso e.OldItems.Count = 1) Then
        End If
    End Sub


End Class

''' <summary>
''' Filter fields are public and mutable and are read when a Get_ method runs; each method creates
''' its own command on SqlConnector.GetSqlCon and leaves result shaping to the stored procedure.
''' </summary>
Public Class Storeds
    Public Enum eDatenHerkunft
        Einkauf = 1
        Verkauf = 2
    End Enum
    ''' <summary>
    ''' Two-digit codes whose numbers are sent to the revenue procedures as text with a leading
    ''' zero, see Get_TagesDaten.
    ''' </summary>
    Public Enum eUmsatzArt
        Kassen_Gesamt = 11
        Kassen_Lager = 12
        Kassen_Besorgung = 13
        Kassen_Abo = 14
        Rechnung_Gesamt = 21
        Rechnung_Lager = 22
        Rechnung_Besorgung = 23
        Rechnung_Abo = 24
        Kasse_Rechnung_Gesamt = 99
    End Enum

    Public Enum eArtikelAlterAuswertungen
        Verlag = 0
        Warengruppe = 1
    End Enum

    Public Enum eUmsatzArt_Klein
        Kasse = 1
        Rechnung = 2
        Gesamt = 3
    End Enum

    Public Enum eAnzeigeArt
        Gesamt = 1
        Mwst_Voll = 2
        Mwst_Halb = 3
        Mwst_Ohne = 3
    End Enum

    Public WhereStr As String = ""
    Public VonDatum As Date
    Public BisDatum As Date
    Public BisAktTag As Boolean = False
    Public UmsatzArt As eUmsatzArt
    ''' <summary>
    ''' The four range bounds default to "*", the same value other methods here hard-code for ranges
    ''' they leave open; only the two Handelsspanne queries read these fields.
    ''' </summary>
    Public VonWarenIndex As String = "*"
    Public BisWarenIndex As String = "*"
    Public VonWarenGruppe As String = "*"
    Public BisWarenGruppe As String = "*"
    ''' <summary>
    ''' Included-source flags sent to the Handelsspanne Verkauf, Warengruppen Verkauf and supplier
    ''' sales queries.
    ''' </summary>
    Public MitKassenUmsatz As Boolean = True
    Public MitRechnungsUmsatz As Boolean = True
    Public MitLieferscheinUmsatz As Boolean = False

    ''' <summary>
    ''' The wait window is started asynchronously so it can animate while ExecuteNonQuery blocks
    ''' this thread; it is closed after the procedure returns, and the method returns True whenever
    ''' it gets that far.
    ''' </summary>
    Public Function StatistikReorg() As Boolean
        Dim Warten As EvrovanWarteFenster = New EvrovanWarteFenster
        Warten.StartAsync(EvrovanWarteFensterAnimationen.Fortlaufend, "Umsätze werden ermittelt ...")
        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        ' 2400 * 90 = 216000 seconds, so the command may run up to 60 hours before ADO.NET aborts
        ' it.
        SQLCommand.CommandTimeout = 2400 * 90
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "TagesUmsätzeErzeugen"
        ' The string is parsed with the current culture; day and month are both 01, so a culture
        ' that accepts dots yields 1 January 1900 either way.
        SQLCommand.Parameters.AddWithValue("@VonDatum", CDate("01.01.1900"))
        SQLCommand.ExecuteNonQuery()
        Warten.CloseAsync()
        Return True
    End Function


    ''' <summary>
    ''' Timeout 60 * 30 = 1800 seconds, i.e. 30 minutes, the value all query methods below use.
    ''' </summary>
    Public Function Get_TagesDaten() As DataTable
        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        SQLCommand.CommandTimeout = 60 * 30
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "Get_TagesUmsätze_Tag"
        SQLCommand.Parameters.AddWithValue("@VonDatum", VonDatum)
        ' Only this method widens the end bound: a BisDatum at midnight becomes 23:59:59 of the
        ' same day, so rows stamped during that last day still fall in range.
        SQLCommand.Parameters.AddWithValue("@BisDatum", BisDatum.AddDays(1).AddSeconds(-1))
        ' Str puts a leading space before positive numbers, Trim removes it and "0" is prefixed:
        ' Kassen_Lager (12) gives " 12", then "12", then "012"; Kasse_Rechnung_Gesamt (99) gives
        ' "099".
        SQLCommand.Parameters.AddWithValue("@UmsatzArt", "0" & Str(UmsatzArt).Trim)
        Return SqlConnector.GetData(SQLCommand, False)
    End Function
    Public Function Get_WochenDaten() As DataTable
        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        SQLCommand.CommandTimeout = 60 * 30
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "Get_TagesUmsätze_Woche"
        SQLCommand.Parameters.AddWithValue("@VonDatum", VonDatum)
        SQLCommand.Parameters.AddWithValue("@BisDatum", BisDatum)
        SQLCommand.Parameters.AddWithValue("@UmsatzArt", "0" & Str(UmsatzArt).Trim)
        SQLCommand.Parameters.AddWithValue("@BisAktTag", BisAktTag)
        Return SqlConnector.GetData(SQLCommand, False)
    End Function
    ''' <summary>
    ''' Parameter set identical to Get_WochenDaten; only the procedure differs.
    ''' </summary>
    Public Function Get_MonatsDaten() As DataTable

        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        SQLCommand.CommandTimeout = 60 * 30
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "Get_TagesUmsätze_Monat"
        SQLCommand.Parameters.AddWithValue("@VonDatum", VonDatum)
        SQLCommand.Parameters.AddWithValue("@BisDatum", BisDatum)
        SQLCommand.Parameters.AddWithValue("@UmsatzArt", "0" & Str(UmsatzArt).Trim)
        SQLCommand.Parameters.AddWithValue("@BisAktTag", BisAktTag)
        Return SqlConnector.GetData(SQLCommand, False)
    End Function
    Public Function Get_JahresDaten() As DataTable
        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        SQLCommand.CommandTimeout = 60 * 30
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "Get_TagesUmsätze_Jahr"
        SQLCommand.Parameters.AddWithValue("@VonDatum", VonDatum)
        SQLCommand.Parameters.AddWithValue("@BisDatum", BisDatum)
        SQLCommand.Parameters.AddWithValue("@UmsatzArt", "0" & Str(UmsatzArt).Trim)

        Return SqlConnector.GetData(SQLCommand, False)
    End Function
    ''' <summary>
    ''' Reads all four range fields plus WhereStr from the instance; the Kasse, Rechnung and
    ''' Lieferschein flags are not sent here.
    ''' </summary>
    Public Function Get_HandelsSpanne_Einkauf() As DataTable
        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        SQLCommand.CommandTimeout = 60 * 30
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "Statistik_HandelsSpanne_Einkauf"
        SQLCommand.Parameters.AddWithValue("@VonDatum", VonDatum)
        SQLCommand.Parameters.AddWithValue("@BisDatum", BisDatum)

        SQLCommand.Parameters.AddWithValue("@VonWarenGruppenIndex", VonWarenIndex)
        SQLCommand.Parameters.AddWithValue("@BisWarenGruppenIndex", BisWarenIndex)
        SQLCommand.Parameters.AddWithValue("@VonWarenGruppe", VonWarenGruppe)
        SQLCommand.Parameters.AddWithValue("@BisWarenGruppe", BisWarenGruppe)

        SQLCommand.Parameters.AddWithValue("@WhereStr", WhereStr)

        Return SqlConnector.GetData(SQLCommand, False)
    End Function
    ''' <summary>
    ''' Same ranges as the Einkauf variant plus the three source flags.
    ''' </summary>
    Public Function Get_HandelsSpanne_Verkauf() As DataTable
        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        SQLCommand.CommandTimeout = 60 * 30
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "Statistik_HandelsSpanne_Verkauf"

        SQLCommand.Parameters.AddWithValue("@VonDatum", VonDatum)
        SQLCommand.Parameters.AddWithValue("@BisDatum", BisDatum)

        SQLCommand.Parameters.AddWithValue("@VonWarenGruppenIndex", VonWarenIndex)
        SQLCommand.Parameters.AddWithValue("@BisWarenGruppenIndex", BisWarenIndex)
        SQLCommand.Parameters.AddWithValue("@VonWarenGruppe", VonWarenGruppe)
        SQLCommand.Parameters.AddWithValue("@BisWarenGruppe", BisWarenGruppe)

        SQLCommand.Parameters.AddWithValue("@MitKassenUmsatz", MitKassenUmsatz)
        SQLCommand.Parameters.AddWithValue("@MitRechnungsUmsatz", MitRechnungsUmsatz)
        SQLCommand.Parameters.AddWithValue("@MitLieferscheinUmsatz", MitLieferscheinUmsatz)

        SQLCommand.Parameters.AddWithValue("@WhereStr", WhereStr)

        Return SqlConnector.GetData(SQLCommand, False)
    End Function
    Public Function Get_WarenGruppen_Verkauf(ByVal VonWarenGruppe As String, ByVal BisWarenGruppe As String) As DataTable
        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        SQLCommand.CommandTimeout = 60 * 30
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "Umsätze_Ermitteln_WarenGrp"
        SQLCommand.Parameters.AddWithValue("@VonDatum", VonDatum)
        SQLCommand.Parameters.AddWithValue("@BisDatum", BisDatum)

        SQLCommand.Parameters.AddWithValue("@VonWarenGruppenIndex", "*")
        SQLCommand.Parameters.AddWithValue("@BisWarenGruppenIndex", "*")
        SQLCommand.Parameters.AddWithValue("@VonWarenGruppe", VonWarenGruppe)
        SQLCommand.Parameters.AddWithValue("@BisWarenGruppe", BisWarenGruppe)
        SQLCommand.Parameters.AddWithValue("@VonVerlag", "*")
        SQLCommand.Parameters.AddWithValue("@BisVerlag", "*")
        SQLCommand.Parameters.AddWithValue("@VonISBN", "*")
        SQLCommand.Parameters.AddWithValue("@BisISBN", "*")
        SQLCommand.Parameters.AddWithValue("@VonKunde", -1)
        SQLCommand.Parameters.AddWithValue("@Sortierung", "*")
        SQLCommand.Parameters.AddWithValue("@WerteAufsummieren", True)
        SQLCommand.Parameters.AddWithValue("@NurGesamtUmsatzBerechnen", True)
        SQLCommand.Parameters.AddWithValue("@OptionaleRechnungsArt", -1)
        SQLCommand.Parameters.AddWithValue("@MitKassenUmsatz", MitKassenUmsatz)
        SQLCommand.Parameters.AddWithValue("@MitRechnungsUmsatz", MitRechnungsUmsatz)
        SQLCommand.Parameters.AddWithValue("@MitLieferscheinUmsatz", MitLieferscheinUmsatz)
        Return SqlConnector.GetData(SQLCommand, False)

    End Function
    ''' <summary>
    ''' LieferantNummer has no declared type and is passed as received, so AddWithValue infers the
    ''' SQL type from its runtime value; only a lower supplier bound is sent.
    ''' </summary>
    Public Function Get_Lieferanten_Einkauf(ByVal LieferantNummer) As DataTable
        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        SQLCommand.CommandTimeout = 60 * 30
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "Einkauf_Ermitteln_Lieferant_DurchEK"
        SQLCommand.Parameters.AddWithValue("@VonDatum", VonDatum)
        SQLCommand.Parameters.AddWithValue("@BisDatum", BisDatum)

        SQLCommand.Parameters.AddWithValue("@VonWarenGruppenIndex", "*")
        SQLCommand.Parameters.AddWithValue("@BisWarenGruppenIndex", "*")
        SQLCommand.Parameters.AddWithValue("@VonWarenGruppe", "*")
        SQLCommand.Parameters.AddWithValue("@BisWarenGruppe", "*")
        SQLCommand.Parameters.AddWithValue("@VonVerlag", "*")
        SQLCommand.Parameters.AddWithValue("@BisVerlag", "*")
        SQLCommand.Parameters.AddWithValue("@VonISBN", "*")
        SQLCommand.Parameters.AddWithValue("@BisISBN", "*")


        SQLCommand.Parameters.AddWithValue("@VonLieferant", LieferantNummer)

        Return SqlConnector.GetData(SQLCommand, False)
    End Function
    Public Function Get_WarenGruppen_Einkauf(ByVal VonWarenGruppe As String, ByVal BisWarenGruppe As String) As DataTable
        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        SQLCommand.CommandTimeout = 60 * 30
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "Einkauf_Ermitteln_WarenGrp_DurchEK"
        SQLCommand.Parameters.AddWithValue("@ProgID", GetProgId)
        SQLCommand.Parameters.AddWithValue("@AuswertungNr", 0)
        SQLCommand.Parameters.AddWithValue("@StatistikID", 0)
        SQLCommand.Parameters.AddWithValue("@VonDatum", VonDatum)
        SQLCommand.Parameters.AddWithValue("@BisDatum", BisDatum)
        SQLCommand.Parameters.AddWithValue("@VonWarenGruppenIndex", "*")
        SQLCommand.Parameters.AddWithValue("@BisWarenGruppenIndex", "*")
        SQLCommand.Parameters.AddWithValue("@VonWarenGruppe", VonWarenGruppe)
        SQLCommand.Parameters.AddWithValue("@BisWarenGruppe", BisWarenGruppe)
        SQLCommand.Parameters.AddWithValue("@VonVerlag", "*")
        SQLCommand.Parameters.AddWithValue("@BisVerlag", "*")
        SQLCommand.Parameters.AddWithValue("@VonISBN", "*")
        SQLCommand.Parameters.AddWithValue("@BisISBN", "*")
        SQLCommand.Parameters.AddWithValue("@VonLieferant", -1)
        SQLCommand.Parameters.AddWithValue("@Sortierung", "*")
        SQLCommand.Parameters.AddWithValue("@ErgebnisAlsSelect", True)
        SQLCommand.Parameters.AddWithValue("@FeldNrInChefDetail", 0)

        Return SqlConnector.GetData(SQLCommand, False)
    End Function


    Public Function Get_Lieferanten_VKUmsatz(Optional LieferantNummer As Integer = -1) As DataTable
        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        SQLCommand.CommandTimeout = 60 * 30
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "Statistik_GetUmsatzLieferant_LetzterEK"
        SQLCommand.Parameters.AddWithValue("@MitKasse", MitKassenUmsatz)
        SQLCommand.Parameters.AddWithValue("@MitRechnung", MitRechnungsUmsatz)
        SQLCommand.Parameters.AddWithValue("@MitLieferschein", MitLieferscheinUmsatz)
        SQLCommand.Parameters.AddWithValue("@AbDatum", VonDatum)
        SQLCommand.Parameters.AddWithValue("@WhereStr", WhereStr)
        SQLCommand.Parameters.AddWithValue("@BisDatum", BisDatum)
        SQLCommand.Parameters.AddWithValue("@LieferantNummer", LieferantNummer)
        Return SqlConnector.GetData(SQLCommand, False)
    End Function
    Public Function Get_AlterDerArtikel_Jahre(ByVal AuswertungsArt As eArtikelAlterAuswertungen, Optional LieferantNummer As Integer = -1) As DataTable
        Dim SQLCommand As SqlCommand
        SQLCommand = New SqlCommand
        SQLCommand.CommandTimeout = 60 * 30
        SQLCommand.Connection = SqlConnector.GetSqlCon
        SQLCommand.CommandType = CommandType.StoredProcedure
        SQLCommand.CommandText = "Statistik_GetAlterDerArtikel_Jahre"
        SQLCommand.Parameters.AddWithValue("@VonDatum", VonDatum)
        SQLCommand.Parameters.AddWithValue("@BisDatum", BisDatum)
        SQLCommand.Parameters.AddWithValue("@WhereStrAusgabe", WhereStr)
        SQLCommand.Parameters.AddWithValue("@LieferantNummer", LieferantNummer)
        SQLCommand.Parameters.AddWithValue("@AuswertungsArt", AuswertungsArt)

        Return SqlConnector.GetData(SQLCommand, False)
    End Function
End Class
