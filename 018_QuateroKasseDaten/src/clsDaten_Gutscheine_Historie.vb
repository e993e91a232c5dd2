' Loads voucher and credit records into a bindable list of clsDaten_Gutscheine_Historie_Row
' wrappers. The rows come either from fixed views (open, done, all) or from the public filter
' properties. Every Get_ method runs in the same order: make sure the table adapter exists, clear
' dtGutscheine, fill it from the adapter, then rebuild Rows through colSetzen.
' GlobalVar.Filialmodul_Gutschein_Offline picks the path. Offline, the adapter is queried with an
' empty string as its last argument; otherwise GutscheinOnline.loadGutschriften is called first
' and the adapter is then queried with DiverseFunktionen.GetProgId.
Imports Quatero.Basis
Imports Belletra.Basis.Variables

Public Class clsDaten_Gutscheine_Historie

    Private dtGutscheine As Kasse_Gutschriften.Kasse_GutschriftenDataTable

    ''' <summary>
    ''' Public so a caller can supply its own adapter before loading; TableAdapterSetzen_Gutscheine
    ''' creates one only while this is still Nothing.
    ''' </summary>
    Public objGutscheineTableAdapter As Kasse_GutschriftenTableAdapters.Kasse_GutschriftenTableAdapter

    ''' <summary>
    ''' Created once and never replaced, so bindings to Rows stay attached across reloads.
    ''' </summary>
    Private objColGutscheine As New ObjectModel.ObservableCollection(Of clsDaten_Gutscheine_Historie_Row)

    Private Property GutscheinHandlerGesetzt As Boolean

    Public Property KassenNr As Integer
    Public Property GutschriftNr As Integer
    Public Property Erledigt As Boolean
    Public Property Erledigt2 As Boolean
    Public Property VonDatum As Date
    Public Property BisDatum As Date
    Public Property AdrNummer As Integer
    Public Property AdrSuchName As String = ""
    Public Property Bemerkung As String

    ''' <summary>
    ''' Rows vom Typ clsDaten_Gutscheine_Historie_Row
    ''' </summary>
    Public ReadOnly Property Rows() As ObjectModel.ObservableCollection(Of clsDaten_Gutscheine_Historie_Row)
        Get
            Return objColGutscheine
        End Get
    End Property

    Private Sub ItemsCollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)

    End Sub

    Private Sub TableAdapterSetzen_Gutscheine()
        If objGutscheineTableAdapter Is Nothing Then
            objGutscheineTableAdapter = New Kasse_GutschriftenTableAdapters.Kasse_GutschriftenTableAdapter
        End If
    End Sub

    ''' <summary>
    ''' Gutscheine des Verkaufs aus der Serverdatei erfassen
    ''' </summary>
    Private Sub colSetzen()
        ' Clear raises one Reset notification and each Add one Add notification, so bound views
        ' see the list rebuilt row by row from the current dtGutscheine.
        objColGutscheine.Clear()
        For Each Gut As Kasse_Gutschriften.Kasse_GutschriftenRow In dtGutscheine.Rows
            objColGutscheine.Add(New clsDaten_Gutscheine_Historie_Row(Gut))
        Next
        ' colSetzen runs on every load; the flag keeps the CollectionChanged handler from being
        ' subscribed more than once.
        If Not GutscheinHandlerGesetzt Then
            AddHandler objColGutscheine.CollectionChanged, AddressOf ItemsCollectionChanged
            GutscheinHandlerGesetzt = True
        End If
    End Sub

    ''' <summary>
    ''' Gutscheine anhand benutzerdefinierter Einstellungen anzeigen
    ''' </summary>
    Public Sub Get_Gutscheine_Parameter()
        TableAdapterSetzen_Gutscheine()
        dtGutscheine = Nothing
        If GlobalVar.Filialmodul_Gutschein_Offline Then
            ' Bemerkung is wrapped in percent signs, so an empty Bemerkung becomes "%%". Both
            ' adapter calls pass BisDatum before VonDatum.
            dtGutscheine = objGutscheineTableAdapter.GetGutscheine_MitParameter(Me.KassenNr, Me.AdrNummer, Me.Erledigt, Me.Erledigt2, Me.GutschriftNr, "%" & Me.Bemerkung & "%", Me.BisDatum, Me.VonDatum, "")
        Else
            ' In this branch the online load runs before the adapter query, and it receives
            ' Bemerkung without the percent signs.
            LoadGutschriftOnline_MitParameter(Me.KassenNr, Me.AdrNummer, Me.Erledigt, Me.Erledigt2, Me.GutschriftNr, Me.Bemerkung, Me.BisDatum, Me.VonDatum)
            dtGutscheine = objGutscheineTableAdapter.GetGutscheine_MitParameter(Me.KassenNr, Me.AdrNummer, Me.Erledigt, Me.Erledigt2, Me.GutschriftNr, "%" & Me.Bemerkung & "%", Me.BisDatum, Me.VonDatum, DiverseFunktionen.GetProgId)
        End If

        colSetzen()
    End Sub

    Public Sub LoadGutschriftOnline_MitParameter(KassenNr As Integer, AdrNummer As Integer, Erledigt As Boolean, Erledigt2 As Boolean, GutschriftNr As Integer, Bemerkung As String, BisDatum As Date, VonDatum As Date)

        ' Maps the two done flags to the online filter: False/True gives Alle, True/False gives
        ' OnlyDone, and False/False gives OnlyNotDone. With both True no branch matches, so
        ' ErledType keeps the enum's default value. With the Init defaults (both False) the filter
        ' is OnlyNotDone.
        Dim ErledType As GutscheinOnline.GutscheinErledigtEnum
        Dim text As String = ""

        If Erledigt = False And Erledigt2 = True Then
            ErledType = GutscheinOnline.GutscheinErledigtEnum.Alle
        ElseIf Erledigt = True And Erledigt2 = False Then
            ErledType = GutscheinOnline.GutscheinErledigtEnum.OnlyDone
        ElseIf Erledigt = False And Erledigt2 = False Then
            ErledType = GutscheinOnline.GutscheinErledigtEnum.OnlyNotDone
        End If

        ' A positive voucher number wins over the remark as search text. For example, GutschriftNr
        ' 1234 with Bemerkung "abc" searches "1234". With the Init default of -1 and an empty
        ' Bemerkung, the text stays empty.
        If GutschriftNr > 0 Then
            text = GutschriftNr.ToString
        ElseIf Bemerkung <> "" Then
            text = Bemerkung
        End If

        GutscheinOnline.loadGutschriften(ErledType, 0, text, "", VonDatum, BisDatum, AdrNummer)

    End Sub

    ''' <summary>
    ''' Offene Gutscheine anzeigen
    ''' </summary>
    Public Sub Get_Gutschein(Gut As Object)
        TableAdapterSetzen_Gutscheine()
        dtGutscheine = Nothing
        If GlobalVar.Filialmodul_Gutschein_Offline Then
            dtGutscheine = objGutscheineTableAdapter.GetOffeneGutscheine("")
        Else
            ' CDate of a bare time string yields midnight on the minimum Date, the same value as
            ' an unset Date variable.
            GutscheinOnline.loadGutschriften(GutscheinOnline.GutscheinErledigtEnum.OnlyNotDone, 0, "", "", CDate("00:00:00"), CDate("00:00:00"), 0)
            dtGutscheine = objGutscheineTableAdapter.GetOffeneGutscheine(DiverseFunktionen.GetProgId)
        End If
        colSetzen()
    End Sub

    ''' <summary>
    ''' Offene Gutscheine anzeigen
    ''' </summary>
    Public Sub Get_Gutscheine_Offen()
        TableAdapterSetzen_Gutscheine()
        dtGutscheine = Nothing
        If GlobalVar.Filialmodul_Gutschein_Offline Then
            dtGutscheine = objGutscheineTableAdapter.GetOffeneGutscheine("")
        Else
            ' Same online call as in Get_Gutschein except for the second argument, 100 instead of
            ' 0.
            GutscheinOnline.loadGutschriften(GutscheinOnline.GutscheinErledigtEnum.OnlyNotDone, 100, "", "", CDate("00:00:00"), CDate("00:00:00"), 0)
            dtGutscheine = objGutscheineTableAdapter.GetOffeneGutscheine(DiverseFunktionen.GetProgId)
        End If
        colSetzen()
    End Sub

    ''' <summary>
    ''' Erledigte Gutscheine anzeigen
    ''' </summary>
    Public Sub Get_Gutscheine_Erledigte()
        TableAdapterSetzen_Gutscheine()

        dtGutscheine = Nothing
        If GlobalVar.Filialmodul_Gutschein_Offline Then
            dtGutscheine = objGutscheineTableAdapter.GetErledigteGutscheine("")
        Else
            GutscheinOnline.loadGutschriften(GutscheinOnline.GutscheinErledigtEnum.OnlyDone, 0, "", "", CDate("00:00:00"), CDate("00:00:00"), 0)
            dtGutscheine = objGutscheineTableAdapter.GetErledigteGutscheine(DiverseFunktionen.GetProgId)
        End If
        colSetzen()
    End Sub

    ''' <summary>
    ''' Alle Gutscheine anzeigen
    ''' </summary>
    Public Sub Get_Gutscheine_Alle()
        TableAdapterSetzen_Gutscheine()

        dtGutscheine = Nothing
        If GlobalVar.Filialmodul_Gutschein_Offline Then
            dtGutscheine = objGutscheineTableAdapter.GetAlleGutscheine("")
        Else
            GutscheinOnline.loadGutschriften(GutscheinOnline.GutscheinErledigtEnum.Alle, 0, "", "", CDate("00:00:00"), CDate("00:00:00"), 0)
            dtGutscheine = objGutscheineTableAdapter.GetAlleGutscheine(DiverseFunktionen.GetProgId)
        End If
        colSetzen()
    End Sub

    Private Sub Init()
        KassenNr = -1
        AdrNummer = -1
        Erledigt = False
        Bemerkung = ""
        GutschriftNr = -1
        ' The string is converted to a Date using the current culture's date format.
        VonDatum = "01.01.2000"
        ' One day after today, so the range reaches past the current date.
        BisDatum = DateAdd(DateInterval.Day, 1, Date.Today)

    End Sub
    Public Sub New()
        Init()
    End Sub
End Class
