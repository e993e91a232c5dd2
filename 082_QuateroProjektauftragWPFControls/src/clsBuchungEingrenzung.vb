' Adapts the data-layer booking filter for WPF binding by turning its quantity source (MengeAus),
' order status and origin (Herkunft) into Visibility values and labels, and by raising
' PropertyChanged whenever one of them changes. The three MengeAus1..3 booleans act as radio
' buttons over the single MengeAus value, and each setter tells the UI which dependent Visibility
' properties to read again. AufmassBlattVisibility and the surcharge group table are computed once
' and cached; the cache flag is set back by the MengeAus1 and MengeAus3 setters. Instances come
' from the base-style constructors, from a copy of another filter, or from the base parameterless
' constructor followed by SetRegievorgang.
Option Compare Text
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag
Imports System.Windows

''' <summary>
''' View-model layer over the data-access filter; every notification, including those raised through
''' the base type, goes out through the single CallPropertyChanged event.
''' </summary>
Public Class clsBuchungEingrenzung
    Inherits Datenzugriff.clsBuchungEingrenzung
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' The origin kept in Herkunft: 1 order-based, 2 based on Regie positions.
    ''' </summary>
    Public Enum EnumEingrenzungHerkunft As Byte
        Auftrag = 1
        Angebot = 2
        ''' <summary>
        ''' Buchung shares the value 2 with Angebot, so a comparison against either name gives the
        ''' same result.
        ''' </summary>
        Buchung = 2
    End Enum

    ''' <summary>
    ''' Cached result of AufmassBlattVisibility; it is only recomputed while blnFirstVisibilityCheck
    ''' is True, and the MengeAus1 and MengeAus3 setters set that flag back to True.
    ''' </summary>
    Private intAufmassBlattVisibility As Windows.Visibility
    Private blnFirstVisibilityCheck As Boolean = True
    ''' <summary>
    ''' Uses Hidden rather than Collapsed, so the Aufmaß filter keeps its layout space when it is
    ''' not shown.
    ''' </summary>
    Public ReadOnly Property AufmassVisibility As Windows.Visibility
        Get
            ' The material requirement hides the Aufmaß filter whatever MengeAus holds, so the check runs
            ' before the MengeAus3 test.
            If Me.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf Then
                Return Visibility.Hidden
            End If
            If MengeAus3 Then
                Return Windows.Visibility.Visible
            Else
                Return Visibility.Hidden
            End If
        End Get
    End Property
    ''' <summary>
    ''' Example: after MengeAus3 is set to True with status Lieferschein, the next read finds
    ''' AufmassVisibility Visible and a status outside the excluded three, so it caches Visible.
    ''' With status Angebot, the cached value stays Collapsed. A value written through the setter
    ''' lasts only until the flag is next reset.
    ''' </summary>
    Public Property AufmassBlattVisibility As System.Windows.Visibility

        Get
            ' Later reads return the cached value even if AuftragStatus has changed in the
            ' meantime.
            If blnFirstVisibilityCheck Then
                blnFirstVisibilityCheck = False
                intAufmassBlattVisibility = Windows.Visibility.Collapsed
                If AufmassVisibility = Windows.Visibility.Visible Then
                    ' The Aufmaßblatt filter needs the Aufmaß filter to be visible and must not be
                    ' used for the material requirement, the offer or the blank form. In every other case it stays
                    ' Collapsed.
                    If Me.AuftragStatus <> evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf AndAlso
                            Me.AuftragStatus <> evrovanProjektauftrag.TypAuftragStatus.StatusAngebot AndAlso
                            Me.AuftragStatus <> evrovanProjektauftrag.TypAuftragStatus.StatusBlankett Then
                        intAufmassBlattVisibility = Windows.Visibility.Visible
                    End If
                End If
            End If
            Return intAufmassBlattVisibility
        End Get
        Set(ByVal value As System.Windows.Visibility)
            intAufmassBlattVisibility = value
            PropertyChanged("AufmassBlattVisibility")
        End Set
    End Property
    Public ReadOnly Property LieferscheinVisibility As Windows.Visibility
        Get
            ' The delivery-note range is only relevant when quantities come from the delivery-note
            ' column (MengeAus = 2).
            If MengeAus2 Then
                Return Windows.Visibility.Visible
            Else
                Return Visibility.Hidden
            End If
        End Get
    End Property
    Public ReadOnly Property NachtragKZVisibility As Windows.Visibility
        Get
            ' Nachtrag markers are shown only when at least one has been chosen. In
            ' an offer this further needs a SonstKey that names an offer which is a
            ' Nachtragsangebot.
            If Datenzugriff.evrovanProjektauftrag.GetStatusFürUnterpos(Me.AuftragStatus) = 40 Then
                If Me.GewählteNACHTRKZ.Liste.Count > 0 Then
                    Return Windows.Visibility.Visible
                End If
            ElseIf Me.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot AndAlso Me.SonstKey <> "" Then
                ' The Nothing check guards the IsNachtragsangebot access on the offer looked up by
                ' SonstKey.
                If Me.Projektauftrag.GetAngebot(Me.SonstKey) IsNot Nothing Then
                    If Me.Projektauftrag.GetAngebot(Me.SonstKey).IsNachtragsangebot Then
                        If Me.GewählteNACHTRKZ.Liste.Count > 0 Then
                            Return Windows.Visibility.Visible
                        End If
                    End If
                End If
            End If
            Return Windows.Visibility.Hidden
        End Get
    End Property
    Public ReadOnly Property BestellwesenVisibility As Windows.Visibility
        Get
            ' Always Visible, whatever the status or quantity source.
            Return Windows.Visibility.Visible
        End Get
    End Property

    ''' <summary>
    ''' Loaded on the first read of ZuschlagGruppen and kept for the lifetime of the instance; a
    ''' later change of Herkunft or AuftragNr does not reload it.
    ''' </summary>
    Dim objDTZuGr As DataTable
    ''' <summary>
    ''' For the Angebot origin (also reached through Buchung), all global groups are read, with
    ''' KleinZuschlag exposed under the column name Zuschlag. For Auftrag, the groups stored for
    ''' this AuftragNr come from the table adapter. For any other Herkunft, whatever is already
    ''' cached is returned, which is Nothing if nothing was ever loaded.
    ''' </summary>
    Private ReadOnly Property ZuschlagGruppen As DataTable
        Get
            If Me.Herkunft = EnumEingrenzungHerkunft.Angebot Then
                If objDTZuGr Is Nothing Then
                    objDTZuGr = Basis.Datenbank.SqlConnect.OpenDataset("SELECT Nummer,Bezeichnung,KleinZuschlag AS Zuschlag,[DM/MIN] FROM ZuschlagGruppen ORDER BY Nummer").Tables(0)
                End If
            ElseIf Me.Herkunft = EnumEingrenzungHerkunft.Auftrag Then
                If objDTZuGr Is Nothing Then
                    Dim taZuGr As New Datenzugriff.tblAuftrag_ZuschlaggruppenTableAdapters.Auftrag_ZuschlagGruppenTableAdapter()
                    objDTZuGr = taZuGr.GetDataBy(Me.AuftragNr)
                End If
            End If

            Return objDTZuGr
        End Get
    End Property

    Public ReadOnly Property VonZuschlagGruppen As DataView
        Get
            ' Each read copies the cached table, so the Von and Bis lists get separate views whose
            ' sorting, filtering and current row do not affect each other.
            Return ZuschlagGruppen.Copy.DefaultView
        End Get
    End Property
    Public ReadOnly Property BisZuschlagGruppen As DataView
        Get
            Return ZuschlagGruppen.Copy.DefaultView
        End Get
    End Property
    ''' <summary>
    ''' Nothing means the visibility is derived from the group count; any value set here takes
    ''' precedence.
    ''' </summary>
    Private objZuschlagGruppeVisibility_Manuell As Nullable(Of Windows.Visibility) = Nothing
    Public Property ZuschlagGruppeVisibility_Manuell As Nullable(Of Windows.Visibility)
        Get
            Return objZuschlagGruppeVisibility_Manuell
        End Get
        Set(ByVal value As Nullable(Of Windows.Visibility))
            objZuschlagGruppeVisibility_Manuell = value
            ' Notifies the derived ZuschlagGruppeVisibility, not this property, because that is
            ' what the view binds to.
            PropertyChanged("ZuschlagGruppeVisibility")
        End Set
    End Property
    ''' <summary>
    ''' Example: with no manual value and 0 group rows, this returns Hidden; with 3 rows, Visible;
    ''' with a manual value of Collapsed, it returns Collapsed whatever the row count.
    ''' </summary>
    Public ReadOnly Property ZuschlagGruppeVisibility As Windows.Visibility
        Get
            If ZuschlagGruppeVisibility_Manuell Is Nothing Then
                If ZuschlagGruppen.Rows.Count > 0 Then
                    Return Visibility.Visible
                Else
                    Return Visibility.Hidden
                End If
            Else
                Return ZuschlagGruppeVisibility_Manuell.Value
            End If

        End Get
    End Property

    Public Overrides Property Projektauftrag As Datenzugriff.clsProjektauftrag
        Get
            Return MyBase.Projektauftrag
        End Get
        Set(ByVal value As Datenzugriff.clsProjektauftrag)
            MyBase.Projektauftrag = value
        End Set
    End Property

    ''' <summary>
    ''' Starts Visible; the view can change it through the notifying setter.
    ''' </summary>
    Private intIgnorierteVisibility As Windows.Visibility = Windows.Visibility.Visible
    Public Property IgnorierteVisibility As Windows.Visibility
        Get
            Return intIgnorierteVisibility
        End Get
        Set(ByVal value As Windows.Visibility)
            intIgnorierteVisibility = value
            PropertyChanged("IgnorierteVisibility")
        End Set
    End Property
    ''' <summary>
    ''' The MengeAus1..3 setters and CopyFrom all write through here, so every change of the
    ''' quantity source notifies the Aufmaß-related properties.
    ''' </summary>
    Public Overrides Property MengeAus As Integer
        Get
            Return MyBase.MengeAus
        End Get
        Set(ByVal value As Integer)
            MyBase.MengeAus = value
            AufmassPropertyUpdate()
        End Set
    End Property
    ''' <summary>
    ''' Setting False leaves MengeAus unchanged, because the radio button that becomes checked
    ''' writes its own value; True selects source 1.
    ''' </summary>
    Public Property MengeAus1 As Boolean
        Get
            Return MengeAus = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                MengeAus = 1
            End If
            blnFirstVisibilityCheck = True
            PropertyChanged("MengeAus1")
            AufmassPropertyUpdate()
        End Set
    End Property
    ''' <summary>
    ''' AufmassBlattVisibility only yields a new value on the next read if blnFirstVisibilityCheck
    ''' was set back before this call.
    ''' </summary>
    Private Sub AufmassPropertyUpdate()
        PropertyChanged("AufmassVisibility")
        PropertyChanged("AufmassBlattVisibility")
        PropertyChanged("MitEingrenzungAufmass")
    End Sub
    ''' <summary>
    ''' Unlike MengeAus1 and MengeAus3, this setter does not reset blnFirstVisibilityCheck; it also
    ''' notifies LieferscheinVisibility, which depends on source 2.
    ''' </summary>
    Public Property MengeAus2 As Boolean
        Get
            Return MengeAus = 2
        End Get
        Set(ByVal value As Boolean)
            If value Then
                MengeAus = 2
            End If
            PropertyChanged("MengeAus2")
            PropertyChanged("LieferscheinVisibility")
            AufmassPropertyUpdate()
        End Set
    End Property
    ''' <summary>
    ''' Example: checking the Aufmaß option sets MengeAus to 3 and MitEingrenzungAufmass to True,
    ''' resets the cache flag and notifies the UI, so AufmassVisibility turns Visible unless the
    ''' status is material requirement. Unchecking clears MitEingrenzungAufmass but leaves MengeAus
    ''' unchanged.
    ''' </summary>
    Public Property MengeAus3 As Boolean
        Get
            Return MengeAus = 3
        End Get
        Set(ByVal value As Boolean)
            If value Then
                MengeAus = 3
                Me.MitEingrenzungAufmass = True
            Else
                Me.MitEingrenzungAufmass = False
            End If
            blnFirstVisibilityCheck = True
            PropertyChanged("MengeAus3")
            AufmassPropertyUpdate()
        End Set
    End Property

    ''' <summary>
    ''' Delegates to the base check of whether the delivery-note column may be chosen as quantity
    ''' source.
    ''' </summary>
    Public ReadOnly Property MengeAus2Moeglich As Boolean
        Get
            Return MengeAusLieferspalteMöglich()
        End Get
    End Property

    ''' <summary>
    ''' Private, yet WPF binding can subscribe to it because it implements
    ''' INotifyPropertyChanged.PropertyChanged.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Because this overrides the base method, a notification requested through the base type is
    ''' also raised on this event.
    ''' </summary>
    Public Overrides Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Only the base parameterless construction runs here; SetRegievorgang supplies the order
    ''' number, status and key afterwards.
    ''' </summary>
    Public Sub New(ByVal AuftragNr As String, ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, ByVal NurListeLaden As Boolean)
    End Sub
    ''' <summary>
    ''' Prepares the filter for Regie positions: one offer only, a connection from SqlConnect, the
    ''' Angebot origin and quantity source 1. Setting MengeAus also raises the Aufmaß notifications.
    ''' </summary>
    Public Sub SetRegievorgang(ByVal AuftragNr As String, ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, Druckdatum As Date?)
        MyBase.MehrereAngeboteMöglich = False
        Me.Connection = SqlConnect.GetSqlCon
        Me.Herkunft = EnumEingrenzungHerkunft.Angebot
        Me.ProgID = ProgID
        Me.AuftragNr = AuftragNr
        Me.AuftragStatus = AuftragStatus
        Me.SonstKey = SonstKey
        Me.MengeAus = 1
        ' Without a print date, only the flag is cleared and datDruckdatum keeps whatever value it
        ' had.
        If Druckdatum IsNot Nothing Then
            Me.datDruckdatum = Druckdatum.Value
            Me.blnGespeichertesDruckdatumVorhanden = True
        Else
            Me.blnGespeichertesDruckdatumVorhanden = False
        End If
        ' Raised by hand because the backing fields above are written directly, which bypasses any
        ' setter notification.
        PropertyChanged("GespeichertesDruckdatumVorhanden")

    End Sub
    Public Sub New(ByVal ProgID As String, ByVal AProjektauftrag As [Datenzugriff].clsProjektauftrag, NurListeLaden As Boolean)

        MyBase.New(ProgID, AProjektauftrag, NurListeLaden)

    End Sub
    Public Sub New(ByVal Con As SqlClient.SqlConnection, ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, ByVal MehrereAngeboteMöglich As Boolean, ByVal NurListeLaden As Boolean)

        ' This overload always sets the origin to Auftrag, so ZuschlagGruppen reads the order's
        ' own groups.
        MyBase.New(Con, ProgID, AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich, NurListeLaden, EnumEingrenzungHerkunft.Auftrag)

    End Sub
    Public Sub New()
        MyBase.New()

    End Sub
    ''' <summary>
    ''' The base is built from E's key values and origin, then CopyFrom takes over the ranges and
    ''' booking options.
    ''' </summary>
    Public Sub New(E As Datenzugriff.clsBuchungEingrenzung, NurListeLaden As Boolean)
        MyBase.New(E.Connection, E.ProgID, E.AuftragNr, E.AuftragStatus, E.SonstKey, E.MehrereAngeboteMöglich, NurListeLaden, E.Herkunft)
        CopyFrom(E)
    End Sub

#Region "Property Bezeichnungen"
    Public ReadOnly Property AuftragStatusBezeichnung As String
        Get
            ' Display text for the raw order status.
            Return evrovanProjektauftrag.AB_GetStringFromStatus(Me.AuftragStatus)
        End Get
    End Property
    Public ReadOnly Property MengeAus1Bezeichnung As String
        Get
            ' The switch runs on the status mapped for sub-positions, while the text uses the
            ' order's own status. For part invoices, credit notes and blank forms the SonstKey is added,
            ' for example "<status text> <SonstKey>".
            Select Case Datenzugriff.evrovanProjektauftrag.GetStatusFürUnterpos(Me.AuftragStatus)
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                    Return Datenzugriff.evrovanProjektauftrag.AB_GetStringFromStatus(Me.AuftragStatus)
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung
                    Return Datenzugriff.evrovanProjektauftrag.AB_GetStringFromStatus(Me.AuftragStatus)
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung,
                     evrovanProjektauftrag.TypAuftragStatus.StatusBlankett,
                     evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                    Return Datenzugriff.evrovanProjektauftrag.AB_GetStringFromStatus(Me.AuftragStatus) + " " + Me.SonstKey
                ' Any other mapped status has no label for quantity source 1.
                Case Else
                    Return ""
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Unlike MengeAus1Bezeichnung, this switch uses the raw status: Lieferschein, order
    ''' confirmation and final invoice get "Aufmaß", while the other listed statuses get
    ''' "Aufmaßspalte". Every other status gets an empty label.
    ''' </summary>
    Public ReadOnly Property MengeAus3Bezeichnung As String
        Get
            Select Case Me.AuftragStatus
                Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein,
                     evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung,
                     evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
                    Return "Aufmaß"
                Case evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf,
                     evrovanProjektauftrag.TypAuftragStatus.StatusAngebot,
                     evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung,
                     evrovanProjektauftrag.TypAuftragStatus.StatusBlankett,
                     evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                    Return "Aufmaßspalte"
                Case Else
                    Return ""
            End Select
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Returns the selected remarks as produced by the remark list, or an empty string when no
    ''' remark list is present.
    ''' </summary>
    Public ReadOnly Property GewaehlteAufmassBemerkungen As String
        Get
            If MyBase.AufmaßPosBemerkungen IsNot Nothing Then
                Return MyBase.AufmaßPosBemerkungen.GetSelAufmassPosBemerkungen
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns the base remark selection object, or Nothing when none is present.
    ''' </summary>
    Public ReadOnly Property AufmassBemerkungen As Datenzugriff.clsTMPAufmassPosBemerkungWahl
        Get
            If MyBase.AufmaßPosBemerkungen IsNot Nothing Then
                Return MyBase.AufmaßPosBemerkungen
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Copies the key values, the Von and Bis ranges, Nachtrag markers and stock and cost-control
    ''' booking options from E. Herkunft, Connection and MehrereAngeboteMöglich are not copied here;
    ''' the copy constructor passes them to the base constructor instead.
    ''' </summary>
    Public Sub CopyFrom(E As Datenzugriff.clsBuchungEingrenzung)
        Me.ProgID = E.ProgID
        Me.AuftragNr = E.AuftragNr
        Me.AuftragStatus = E.AuftragStatus
        Me.SonstKey = E.SonstKey

        Me.BisAufmaßblatt = E.BisAufmaßblatt
        Me.BisLfdNummer = E.BisLfdNummer
        Me.BisLieferschein = E.BisLieferschein
        Me.AufmaßPosBemerkungen = E.AufmaßPosBemerkungen

        Me.GewählteNACHTRKZ = E.GewählteNACHTRKZ
        Me.KostenüberwachungBuchen = E.KostenüberwachungBuchen
        Me.KostenüberwachungBuchungsDatum = E.KostenüberwachungBuchungsDatum
        Me.KostenüberwachungKST = E.KostenüberwachungKST
        Me.LagerBuchungsdatum = E.LagerBuchungsdatum
        Me.LagerAbgangBuchen = E.LagerAbgangBuchen
        Me.LagerBuchen = E.LagerBuchen
        Me.LagerFürAbgang = E.LagerFürAbgang
        Me.LagerFürMengePrüfen = E.LagerFürMengePrüfen
        Me.LagerFürZugang = E.LagerFürZugang
        Me.LagerMengePrüfen = E.LagerMengePrüfen
        Me.LagerZuAbgangBuchen = E.LagerZuAbgangBuchen
        Me.LagerZugangBuchen = E.LagerZugangBuchen
        ' Goes through the overridden MengeAus setter, so copying also raises the Aufmaß
        ' notifications.
        Me.MengeAus = E.MengeAus

        Me.VonAufmaßblatt = E.VonAufmaßblatt
        Me.VonLfdNummer = E.VonLfdNummer
        Me.VonLieferschein = E.VonLieferschein

        ' Written through MyBase after MengeAus has been copied.
        MyBase.MitEingrenzungAufmass = E.MitEingrenzungAufmass

    End Sub


End Class
