' Extends the position filter with the print and booking options of an order dialog: print date,
' number of copies, blanket-offer and material-need modes, cost-monitoring and stock bookings, and
' delivery filters. A constructor or SetAuftrag must run first; it stores connection and keys,
' builds the Aufmaß remark and NACHTRKZ choices, and loads the stored MengeAus and print date from
' Auftrag_Druckdatum, or derives MengeAus from the positions when none is stored. Druckdatum then
' reads and writes the date through the attached Projektauftrag, redirected to another status by
' the two mode flags. Every setter raises PropertyChanged so bound controls refresh.
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

''' <summary>
''' druckgemeinsame Eigenschaften aller neuen Druckdialogeingrenzungen im Bereich Auftragsverwaltung
''' </summary>
Partial Public Class clsBuchungEingrenzung
    Inherits clsPositionenEingrenzung

#Region "AngebotAlsBlankettAusgeben"
    ''' <summary>
    ''' Optional callback, invoked with the new value each time AngebotAlsBlankettAusgeben is set,
    ''' before the change notifications.
    ''' </summary>
    Public Property CallAngebotAlsBlankettAusgebenChange As DelAngebotAlsBlankettAusgebenChange
    Private blnAngebotAlsBlankettAusgeben As Boolean = False
    ''' <summary>
    '''  =True: Liefert und schreibt das Druckdatum von MinStatus, sonst vom gewählten AuftragStatus
    ''' </summary>
    Public Property AngebotAlsBlankettAusgeben() As Boolean
        Get
            Return Me.blnAngebotAlsBlankettAusgeben
        End Get
        Set(ByVal value As Boolean)
            Me.blnAngebotAlsBlankettAusgeben = value
            If Not CallAngebotAlsBlankettAusgebenChange Is Nothing Then CallAngebotAlsBlankettAusgebenChange.Invoke(value)
            ' The flag decides which status Druckdatum reads, so the date and its string form are
            ' announced as changed too.
            PropertyChanged("AngebotAlsBlankettAusgeben")
            PropertyChanged("Druckdatum")
            PropertyChanged("DruckdatumString")
        End Set
    End Property
#End Region

#Region "AuftragAlsMatBedarfAusgeben"
    Private objCallAuftragAlsMatBedarfAusgeben As DelAuftragAlsMatBedarfAusgebenChange
    Public Property CallAuftragAlsMatBedarfAusgeben As DelAuftragAlsMatBedarfAusgebenChange
    Private blnAuftragAlsMatBedarfAusgeben As Boolean = False
    ''' <summary>
    '''  =True: Liefert und schreibt das Druckdatum von StatusMaterialBedarf, sonst vom gewählten AuftragStatus
    ''' </summary>
    Public Property AuftragAlsMatBedarfAusgeben() As Boolean
        Get
            Return Me.blnAuftragAlsMatBedarfAusgeben
        End Get
        Set(ByVal value As Boolean)
            Me.blnAuftragAlsMatBedarfAusgeben = value
            ' Same pattern as the blanket flag: callback first, then the flag and both date
            ' notifications, since this flag redirects Druckdatum to StatusMaterialBedarf.
            If Not CallAuftragAlsMatBedarfAusgeben Is Nothing Then CallAuftragAlsMatBedarfAusgeben.Invoke(value)
            PropertyChanged("AuftragAlsMatBedarfAusgeben")
            PropertyChanged("Druckdatum")
            PropertyChanged("DruckdatumString")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The booking options below are plain stored values: each setter keeps the value without
    ''' checks and raises PropertyChanged with its own property name.
    ''' </summary>
    Private blnKostenüberwachungBuchen As Boolean

#Region "KostenüberwachungBuchen"
    Public Overridable Property KostenüberwachungBuchen() As Boolean
        Get
            Return Me.blnKostenüberwachungBuchen
        End Get
        Set(ByVal value As Boolean)
            Me.blnKostenüberwachungBuchen = value
            PropertyChanged("KostenüberwachungBuchen")
        End Set
    End Property
#End Region
    Private strKostenüberwachungKST As String
#Region "KostenüberwachungKST"
    Public Overridable Property KostenüberwachungKST() As String
        Get
            Return Me.strKostenüberwachungKST
        End Get
        Set(ByVal value As String)
            Me.strKostenüberwachungKST = value
            PropertyChanged("KostenüberwachungKST")
        End Set
    End Property
#End Region
    Private datKostenüberwachungBuchungsDatum As System.DateTime
#Region "KostenüberwachungBuchungsDatum"
    Public Overridable Property KostenüberwachungBuchungsDatum() As System.DateTime
        Get
            Return Me.datKostenüberwachungBuchungsDatum
        End Get
        Set(ByVal value As System.DateTime)
            Me.datKostenüberwachungBuchungsDatum = value
            PropertyChanged("KostenüberwachungBuchungsDatum")
        End Set
    End Property
#End Region

    Private blnLagerBuchen As Boolean
#Region "LagerBuchen"
    Public Overridable Property LagerBuchen() As Boolean
        Get
            Return Me.blnLagerBuchen
        End Get
        Set(ByVal value As Boolean)
            Me.blnLagerBuchen = value
            PropertyChanged("LagerBuchen")
        End Set
    End Property
#End Region
    Private blnLagerAbgangBuchen As Boolean
#Region "LagerAbgangBuchen"
    Public Overridable Property LagerAbgangBuchen() As Boolean
        Get
            Return Me.blnLagerAbgangBuchen
        End Get
        Set(ByVal value As Boolean)
            Me.blnLagerAbgangBuchen = value
            PropertyChanged("LagerAbgangBuchen")
        End Set
    End Property
#End Region
    Private blnLagerZugangBuchen As Boolean
#Region "LagerZugangBuchen"
    Public Overridable Property LagerZugangBuchen() As Boolean
        Get
            Return Me.blnLagerZugangBuchen
        End Get
        Set(ByVal value As Boolean)
            Me.blnLagerZugangBuchen = value
            PropertyChanged("LagerZugangBuchen")
        End Set
    End Property
#End Region
    Private blnLagerZuAbgangBuchen As Boolean
#Region "LagerZuAbgangBuchen"
    Public Overridable Property LagerZuAbgangBuchen() As Boolean
        Get
            Return Me.blnLagerZuAbgangBuchen
        End Get
        Set(ByVal value As Boolean)
            Me.blnLagerZuAbgangBuchen = value
            PropertyChanged("LagerZuAbgangBuchen")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Stock numbers for outgoing, incoming and quantity-check bookings; 0 until set.
    ''' </summary>
    Private intLagerFürAbgang As Integer
#Region "LagerFürAbgang"
    Public Overridable Property LagerFürAbgang() As Integer
        Get
            Return Me.intLagerFürAbgang
        End Get
        Set(ByVal value As Integer)
            Me.intLagerFürAbgang = value
            PropertyChanged("LagerFürAbgang")
        End Set
    End Property
#End Region
    Private intLagerFürZugang As Integer
#Region "LagerFür"
    Public Overridable Property LagerFürZugang() As Integer
        Get
            Return Me.intLagerFürZugang
        End Get
        Set(ByVal value As Integer)
            Me.intLagerFürZugang = value
            PropertyChanged("LagerFürZugang")
        End Set
    End Property
#End Region
    Private blnLagerMengePrüfen As Boolean
#Region "LagerMengePrüfen"
    Public Overridable Property LagerMengePrüfen() As Boolean
        Get
            Return Me.blnLagerMengePrüfen
        End Get
        Set(ByVal value As Boolean)
            Me.blnLagerMengePrüfen = value
            PropertyChanged("LagerMengePrüfen")
        End Set
    End Property
#End Region
    Private intLagerFürMengePrüfen As Integer
#Region "LagerFürMengePrüfen"
    Public Overridable Property LagerFürMengePrüfen() As Integer
        Get
            Return Me.intLagerFürMengePrüfen
        End Get
        Set(ByVal value As Integer)
            Me.intLagerFürMengePrüfen = value
            PropertyChanged("LagerFürMengePrüfen")
        End Set
    End Property
#End Region
    Private datLagerBuchungsdatum As System.DateTime
#Region "LagerBuchungsdatum"
    Public Overridable Property LagerBuchungsdatum() As System.DateTime
        Get
            Return Me.datLagerBuchungsdatum
        End Get
        Set(ByVal value As System.DateTime)
            Me.datLagerBuchungsdatum = value
            PropertyChanged("LagerBuchungsdatum")
        End Set
    End Property
#End Region

#Region "Vorgangsherkunft"
    ''' <summary>
    ''' wenn auftragsbasierend 1 
    ''' wenn regipositionsbasierend 2 
    ''' </summary>
    Public Property Herkunft As Byte = 1
#End Region
    Public Sub InitVonBisEingrenzungen()
        Dim Ds As DataSet
        ' Herkunft 1 takes ranges from the order positions, Aufmaß sheets and delivery notes; any
        ' other value takes only the position range from KleinteilElemente.
        If Me.Herkunft = 1 Then
            ' Rows(0) is read without a count check, so the order must have at least one position;
            ' the second query sorts LfdNummer descending to get the last one. Both use the
            ' current AuftragNr, AuftragStatus, SonstKey and MehrereAngeboteMöglich, so SetAuftrag
            ' must have run.
            Ds = OpenDataset(Connection, AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich, "TOP 1 LfdNummer"))
            Me.VonLfdNummer = CStr(Ds.Tables(0).Rows(0).Item("LfdNummer"))
            Ds = OpenDataset(Connection, AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, "TOP 1 LfdNummer", "", "", "LfdNummer DESC", MehrereAngeboteMöglich))
            Me.BisLfdNummer = CStr(Ds.Tables(0).Rows(0).Item("LfdNummer"))

            ' Control sheets, those with a KontrolleZuBlattNr, are left out. Von and Bis take the
            ' first and last rows in the order the server returns them; with no rows both keep
            ' their previous values.
            Ds = OpenDataset(Connection, "SELECT BlattNr,Datum,Erläuterung FROM Auftrag_Aufmaß WHERE Aufmass_AuftragNr='" & Replace(AuftragNr, "'", "''") & "' AND ISNULL(KontrolleZuBlattNr,'')=''")
            If Ds.Tables(0).Rows.Count > 0 Then
                Me.VonAufmaßblatt = Ds.Tables(0).Rows(0).Item("BlattNr").ToString
                Me.BisAufmaßblatt = Ds.Tables(0).Rows(Ds.Tables(0).Rows.Count - 1).Item("BlattNr").ToString
            End If

            ' Delivery notes follow the same first-and-last-row rule.
            Ds = OpenDataset(Connection, "SELECT LieferscheinNr FROM Auftrag_Lieferschein WHERE Lieferschein_AuftragNr='" & Replace(AuftragNr, "'", "''") & "'")
            If Ds.Tables(0).Rows.Count > 0 Then
                Me.VonLieferschein = Ds.Tables(0).Rows(0).Item("LieferscheinNr").ToString
                Me.BisLieferschein = Ds.Tables(0).Rows(Ds.Tables(0).Rows.Count - 1).Item("LieferscheinNr").ToString
            End If
        Else
            ' Regie-based lists key KleinteilElemente by KopfNummer; ascending and descending TOP
            ' 1 queries give the lowest and highest LaufendeNummer, and an empty list makes
            ' Rows(0) throw.
            Ds = OpenDataset(Connection, "SELECT TOP 1 LaufendeNummer FROM KleinteilElemente WHERE KopfNummer='" & Replace(AuftragNr, "'", "''") & "' ORDER BY LaufendeNummer ASC")
            Me.VonLfdNummer = CStr(Ds.Tables(0).Rows(0).Item("LaufendeNummer"))
            Ds = OpenDataset(Connection, "SELECT TOP 1 LaufendeNummer FROM KleinteilElemente WHERE KopfNummer='" & Replace(AuftragNr, "'", "''") & "' ORDER BY LaufendeNummer DESC")
            Me.BisLfdNummer = CStr(Ds.Tables(0).Rows(0).Item("LaufendeNummer"))
        End If
    End Sub
#Region "Druckdatum Kopf"
    ''' <summary>
    ''' Local date, today by default; the getter returns it only when no Projektauftrag is attached,
    ''' and the setter uses it to detect a change.
    ''' </summary>
    Protected datDruckdatum As System.DateTime = Date.Today
    Public Property Druckdatum() As System.DateTime
        Get
            If Not Me.Projektauftrag Is Nothing Then
                ' Example: for StatusAngebot with AngebotAlsBlankettAusgeben set, the date read
                ' for the offer's own status is replaced by the date stored for MinStatus; for
                ' StatusAuftragBestätigung with AuftragAlsMatBedarfAusgeben set, by the
                ' StatusMaterialBedarf date. Other statuses keep their own date.
                Druckdatum = Me.Projektauftrag.GetDruckdatum(Me.AuftragStatus, Me.SonstKey, False)
                If Me.AuftragStatus = TypAuftragStatus.StatusAngebot Then
                    If Me.AngebotAlsBlankettAusgeben Then Druckdatum = Me.Projektauftrag.GetDruckdatum(TypAuftragStatus.MinStatus, Me.SonstKey, False)
                ElseIf Me.AuftragStatus = TypAuftragStatus.StatusAuftragBestätigung Then
                    If Me.AuftragAlsMatBedarfAusgeben Then Druckdatum = Me.Projektauftrag.GetDruckdatum(TypAuftragStatus.StatusMaterialBedarf, Me.SonstKey, False)
                End If
                ' The sentinel value in this comparison counts as no stored date, so today is
                ' shown instead.
                If Druckdatum = #12/31/1899# Then Druckdatum = Date.Today
                Return Druckdatum
            Else
                Return datDruckdatum
            End If
        End Get
        Set(ByVal value As System.DateTime)
            ' The check is against the local field, not the value the getter shows, so with a
            ' Projektauftrag attached a value equal to the displayed date is still written when
            ' the field differs.
            If datDruckdatum <> value Then
                datDruckdatum = value
                If Not Me.Projektauftrag Is Nothing Then
                    ' Writing back happens only while CheckBearbeitenErlaubt allows editing;
                    ' otherwise only the local field changes and the notifications still fire. The
                    ' same status redirection as in the getter picks the status to write, and
                    ' MengeAus is stored along with the date.
                    If Me.Projektauftrag.CheckBearbeitenErlaubt(Me.AuftragStatus, Me.SonstKey, "") Then
                        If Me.AuftragStatus = TypAuftragStatus.StatusAngebot Then
                            If AngebotAlsBlankettAusgeben Then
                                Me.Projektauftrag.SetDruckdatum(TypAuftragStatus.MinStatus, Me.SonstKey, MengeAus, datDruckdatum)
                            Else
                                Me.Projektauftrag.SetDruckdatum(Me.AuftragStatus, Me.SonstKey, MengeAus, datDruckdatum)
                            End If
                        ElseIf Me.AuftragStatus = TypAuftragStatus.StatusAuftragBestätigung Then
                            If AuftragAlsMatBedarfAusgeben Then
                                Me.Projektauftrag.SetDruckdatum(TypAuftragStatus.StatusMaterialBedarf, Me.SonstKey, MengeAus, datDruckdatum)
                            Else
                                Me.Projektauftrag.SetDruckdatum(Me.AuftragStatus, Me.SonstKey, MengeAus, datDruckdatum)
                            End If
                        Else
                            Me.Projektauftrag.SetDruckdatum(Me.AuftragStatus, Me.SonstKey, MengeAus, datDruckdatum)
                        End If
                    End If
                End If
                PropertyChanged("Druckdatum")
                PropertyChanged("DruckdatumString")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Dient der DatePicker Darstellung
    ''' </summary>
    Public Property DruckdatumString() As String
        Get
            ' Day and month with leading zeros and a four-digit year, separated by dots.
            Return Format(Me.Druckdatum, "dd.MM.yyyy")
        End Get
        Set(ByVal value As String)
            ' The string is converted to a Date implicitly using the current culture; text that
            ' cannot be parsed throws InvalidCastException, and a valid date goes through the full
            ' Druckdatum setter.
            Druckdatum = value
        End Set
    End Property
#End Region
#Region "AnzahlExemplare"
    ''' <summary>
    ''' -1 until a value is set.
    ''' </summary>
    Protected intAnzahlExemplare As Integer = -1
    Public Property AnzahlExemplare() As Integer
        Get
            Return Me.intAnzahlExemplare
        End Get
        Set(ByVal value As Integer)
            Me.intAnzahlExemplare = value
            PropertyChanged("AnzahlExemplare")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Stored and announced like the booking options; no logic here combines the two flags.
    ''' </summary>
    Private blnBestellwesen_Geliefert As Boolean
#Region "Bestellwesen_Geliefert"
    Public Property Bestellwesen_Geliefert() As Boolean
        Get
            Return Me.blnBestellwesen_Geliefert
        End Get
        Set(ByVal value As Boolean)
            Me.blnBestellwesen_Geliefert = value
            PropertyChanged("Bestellwesen_Geliefert")
        End Set
    End Property
#End Region
    Private blnBestellwesen_NichtGeliefert As Boolean
#Region "Bestellwesen_NichtGeliefert"
    Public Property Bestellwesen_NichtGeliefert() As Boolean
        Get
            Return Me.blnBestellwesen_NichtGeliefert
        End Get
        Set(ByVal value As Boolean)
            Me.blnBestellwesen_NichtGeliefert = value
            PropertyChanged("Bestellwesen_NichtGeliefert")
        End Set
    End Property
#End Region

    Public Sub New(ByVal P As clsProjektauftrag, ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, _
                   ByVal SonstKey As String, ByVal NurListeLaden As Boolean)
        ' The chained constructor runs SetAuftrag while Projektauftrag is still Nothing, so the
        ' NACHTRKZ choice is built from ProgID and keys; P is attached only afterwards, from then
        ' on driving Druckdatum.
        Me.New(SqlConnect.GetSqlCon, App.Globals.ProgID, P.AuftragNr, AuftragStatus, SonstKey, P.MehrereAngeboteMöglich, NurListeLaden)
        Me.Projektauftrag = P
    End Sub

    Protected blnGespeichertesDruckdatumVorhanden As Boolean
    Public Sub New(ByVal ProgID As String, ByVal AProjektauftrag As clsProjektauftrag, ByVal NurListeLaden As Boolean)
        ' This SetAuftrag overload attaches the Projektauftrag before loading, so its NACHTRKZ
        ' choice is built from the Projektauftrag itself.
        SetAuftrag(ProgID, AProjektauftrag, NurListeLaden)
    End Sub

    Public Sub New(ByVal Con As SqlClient.SqlConnection, ByVal ProgID As String, ByVal AuftragNr As String, _
                    ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, _
                    MehrereAngeboteMöglich As Boolean, ByVal NurListeLaden As Boolean, Optional Herkunft As Byte = 1)
        ' Only Herkunft 1 loads print settings and choice lists; for any other origin just the
        ' connection and keys are stored, leaving MengeAus and the stored print date unset.
        ' Herkunft is assigned after SetAuftrag, which therefore runs with the default value 1.
        If Herkunft = 1 Then
            SetAuftrag(Con, ProgID, AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich, NurListeLaden)
        Else
            Me.Connection = Con
            Me.ProgID = ProgID
            Me.AuftragNr = AuftragNr
            Me.AuftragStatus = AuftragStatus
            Me.SonstKey = SonstKey
        End If
        Me.Herkunft = Herkunft
    End Sub
    Public Sub New()

    End Sub

    Public Overridable Sub SetAuftrag(ByVal ProgID As String, _
         ByVal AProjektauftrag As clsProjektauftrag, ByVal NurListeLaden As Boolean)
        ' The connection comes from SqlConnect.GetSqlCon, and order number, status, SonstKey and
        ' the multiple-offer flag are all taken from the Projektauftrag.
        Me.Projektauftrag = AProjektauftrag
        SetAuftrag(SqlConnect.GetSqlCon, ProgID, Me.Projektauftrag.AuftragNr, Me.Projektauftrag.AuftragStatus, Me.Projektauftrag.SonstKey, Me.Projektauftrag.MehrereAngeboteMöglich, NurListeLaden)
    End Sub
    Public Overridable Sub SetAuftrag(ByVal Con As SqlClient.SqlConnection, ByVal ProgID As String, ByVal AuftragNr As String, _
                    ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, _
                    MehrereAngeboteMöglich As Boolean, ByVal NurListeLaden As Boolean)
        Dim Ad As New tblAuftrag_DruckdatumTableAdapters.Auftrag_DruckdatumTableAdapter
        Dim DsDruck As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable
        Me.MehrereAngeboteMöglich = MehrereAngeboteMöglich
        ' The condition reduces to: offer status with multiple offers allowed, or a status whose
        ' SonstKey is relevant. Example: an offer with MehrereAngeboteMöglich True looks up the
        ' row for AuftragNr, status and SonstKey; an order confirmation without relevant SonstKey
        ' looks up by AuftragNr and status only.
        If Not (AuftragStatus <> TypAuftragStatus.StatusAngebot OrElse Not MehrereAngeboteMöglich) OrElse SonstKeyRelevant(AuftragStatus, False) Then
            DsDruck = Ad.GetDataBy(AuftragNr, AuftragStatus, SonstKey)
        Else
            DsDruck = Ad.GetDataByAuftragNr_AuftragStatus(AuftragNr, AuftragStatus)
        End If
        ' The keys are stored only after the lookup, which uses the parameters directly; the
        ' position query further down relies on these fields.
        Me.Connection = Con
        Me.ProgID = ProgID
        Me.AuftragNr = AuftragNr
        Me.AuftragStatus = AuftragStatus
        Me.SonstKey = SonstKey
        Me.AufmaßPosBemerkungen = New clsTMPAufmassPosBemerkungWahl(Con, ProgID, AuftragNr)
        If Not Me.Projektauftrag Is Nothing Then
            Me.Projektauftrag.MehrereAngeboteMöglich = MehrereAngeboteMöglich
            Me.GewählteNACHTRKZ = New clsTMPAuftrag_NACHTRKZ_Wahl(Me.Projektauftrag, AuftragStatus, SonstKey, NurListeLaden)
        Else
            Me.GewählteNACHTRKZ = New clsTMPAuftrag_NACHTRKZ_Wahl(ProgID, AuftragNr, AuftragStatus, SonstKey, Me.MehrereAngeboteMöglich, NurListeLaden)
        End If
        If DsDruck.Rows.Count > 0 Then
            ' A stored row wins: a NULL MengeAus falls back to 1 and a NULL print date to today.
            MengeAus = UtilInt.NZ(DsDruck.Rows(0).Item("MengeAus"), 1)
            datDruckdatum = UtilDate.NZ(DsDruck.Rows(0).Item("DruckDatum"), Date.Today)
            blnGespeichertesDruckdatumVorhanden = True
        Else
            ' Without a stored row MengeAus defaults from the positions: any position with
            ' MengeAufmass not 0 and Zeilentyp 0, 130 or from 50 to 69 gives 3, otherwise 1.
            ' Example: a single position of Zeilentyp 55 with measured quantity 2 gives 3; one of
            ' Zeilentyp 70 gives 1.
            Dim Ds As DataSet = OpenDataset(Connection, AB_GetPositionenSourceSQL(Me.AuftragNr, Me.AuftragStatus, Me.SonstKey, "AuftragNr", " AND MengeAufmass<>0" _
                                                                                  & " AND ((Zeilentyp>=50 AND " _
                                                                                  & "Zeilentyp<" & 70 _
                                                                                  & ") OR Zeilentyp=0 OR Zeilentyp=" & 130 & ")", "", "", Me.MehrereAngeboteMöglich))
            If Ds.Tables(0).Rows.Count > 0 Then
                MengeAus = 3
            Else
                MengeAus = 1
            End If
            blnGespeichertesDruckdatumVorhanden = False
        End If
        ' Announced after every load, since the flag depends on whether a stored row was found.
        PropertyChanged("GespeichertesDruckdatumVorhanden")
    End Sub
    Public ReadOnly Property GespeichertesDruckdatumVorhanden() As Boolean
        Get
            Return Me.blnGespeichertesDruckdatumVorhanden
        End Get
    End Property

    ''' <summary>
    ''' Signatures of the two mode callbacks; each receives the new flag value.
    ''' </summary>
    Public Delegate Sub DelAngebotAlsBlankettAusgebenChange(ByVal AlsBlankettAusgeben As Boolean)
    Public Delegate Sub DelAuftragAlsMatBedarfAusgebenChange(ByVal AlsMatBedarfAusgeben As Boolean)

End Class
