' Keeps track of which dealer filter, offer, installment invoice, delivery note and credit note is
' currently selected for a project order, and handles changes of the order status. Each "Nr"
' setter writes SonstKey and looks up the matching model in its list. It then calls the object
' property, whose setter raises SonstKeyChanged with the old and new key along with the property
' notifications. AngebotAnlegen stores a new offer row through a table adapter and selects it.
' Setting AuftragStatus runs AuftragStatusUpdate, which moves or sorts offer positions when the
' offer stage is left, saves, and then selects or creates the current document for the new status.
' Option Compare Text makes every string comparison here case-insensitive, so "all" matches "ALL"
' and "NIX" matches "nix".
Option Compare Text

Imports System.ComponentModel
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis
Imports Quatero.GOBD.Interfaces
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Interfaces
Imports quatero.Druckengine.Interfaces

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements IProjektRegieVorgang, IZUGFeRDErzeugung
    Implements IZUGFeRD_DateianhangVerarbeitung

#Region "Suchfeld bearbeiten"

    'Zwei Punkte Property anzeigen..

    Public Property AktSuchHKZ As String Implements IProjektRegieVorgang.AktSuchHKZ
        Get
            Return strAktSuchHKZ
        End Get
        Set(ByVal value As String)
            ' Nothing, empty strings and the value already held are ignored. Only a real change is
            ' stored in the registry under "SuchHaendler" and announced.
            If value IsNot Nothing Then
                If strAktSuchHKZ <> value AndAlso (value.ToString <> "") Then
                    strAktSuchHKZ = value
                    RegistryStr.SaveSetting(Registry.RegistrySection.Allgemeines,
                                            "SuchHaendler",
                                            value)
                    PropertyChanged("AktSuchHKZ")
                    PropertyChanged("AnzeigeSucheHaendler")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Builds the display text for the dealer filter. "ALL" yields only "Alle Händler", and a key
    ''' such as "0815" yields "0815 " followed by the dealer name. Any exception from the lookup
    ''' gives an empty string.
    ''' </summary>
    Public Property AnzeigeSuchHaendler As String
        Get
            Try
                If AktSuchHKZ = "ALL" Then
                    Return Händlername(AktSuchHKZ)
                Else
                    Return AktSuchHKZ & " " & Händlername(AktSuchHKZ)
                End If
            Catch ex As Exception

                Return ""
            End Try
        End Get
        Set(ByVal value As String)
            ' The incoming text is passed on as the dealer key, so the getter's combined "key
            ' name" form is not parsed back into a key.
            System.Diagnostics.Debug.Print("SuchHKZ='" & value & "'")
            AktSuchHKZ = value
        End Set
    End Property

    ''' <summary>
    ''' An empty key returns "" and "ALL" returns a fixed label without touching the cache. Other
    ''' keys are read from objColHändler under "K" plus the number, or else fetched from table
    ''' Händler and cached. A dealer that is not found is cached as "", so repeated lookups of an
    ''' unknown number skip the database. Single quotes are doubled to keep the SQL literal intact,
    ''' e.g. O'B becomes 'O''B'.
    ''' </summary>
    Public Function Händlername(ByVal HKZ As String) As String
        Dim strResult As String = ""
        If HKZ <> "" Then
            Try
                If HKZ = "ALL" Then
                    Return "Alle Händler"
                End If
                If objColHändler.Contains("K" & HKZ) Then
                    strResult = objColHändler.Item("K" & HKZ)
                Else
                    strResult = SqlConnect.DLookUp("Name", "Händler", "Nummer='" & HKZ.Replace("'", "''") & "'")
                    If strResult Is Nothing Then strResult = ""
                    objColHändler.Add(strResult, "K" & HKZ)
                End If
            Catch ex As Exception
                ' When the cached path throws, the lookup and the caching are repeated outside the
                ' cache check.
                strResult = SqlConnect.DLookUp("Name", "Händler", "Nummer='" & HKZ.Replace("'", "''") & "'")
                If strResult Is Nothing Then strResult = ""
                objColHändler.Add(strResult, "K" & HKZ)
            End Try
        End If
        Return strResult
    End Function

#End Region

#Region "Angebote"

    ''' <summary>
    ''' "nix" marks "no offer chosen yet". On the first read the getter picks the NACHTRKZ of the
    ''' first offer in ListeAngebote whose row is not gesperrt. If every offer is locked or the list
    ''' is empty, the value stays "nix".
    ''' </summary>
    Public Overridable Property AktAngebotNACHTRKZ As String
        Get
            If strAktAngebotNACHTRKZ = "nix" Then
                For Each objAngebot As clsAngebotModel In ListeAngebote
                    If Not objAngebot.Row.gesperrt Then
                        strAktAngebotNACHTRKZ = objAngebot.NACHTRKZ
                        Exit For
                    End If
                Next
            End If
            Return strAktAngebotNACHTRKZ
        End Get
        Set(ByVal value As String)
            ' The old value is read through the getter, so a pending "nix" is resolved to a real
            ' key before it is passed as the old key to SonstKeyChanged.
            Dim strAlt As String = AktAngebotNACHTRKZ

            strAktAngebotNACHTRKZ = value
            PropertyChanged("AktAngebotNACHTRKZ",
                            False)
            PropertyChanged("AktAngebot",
                            False)
            RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusAngebot, strAlt, value)
            RaiseEvent AktPositionenChanged()
            RaiseEvent AllowAddDeleteChanged()
        End Set
    End Property

    ''' <summary>
    ''' Linear search of ListeAngebote for the current NACHTRKZ. It returns Nothing when nothing
    ''' matches, for example while the key is still "nix" because all offers are locked.
    ''' </summary>
    Public Property AktAngebot As clsAngebotModel
        Get
            Dim NACHTRKZ As String = AktAngebotNACHTRKZ
            For Each objAngebot As clsAngebotModel In ListeAngebote
                If objAngebot.NACHTRKZ = NACHTRKZ Then
                    Return objAngebot
                End If
            Next
            Return Nothing
        End Get
        Set(ByVal value As clsAngebotModel)
            ' Assigning Nothing leaves the selected key unchanged but still raises the change
            ' notification.
            If value IsNot Nothing Then
                AktAngebotNACHTRKZ = value.NACHTRKZ
            End If
            PropertyChanged("AktAngebot")
        End Set
    End Property
#End Region

#Region "AktAbschlagRechnung"
    Public Property AktABRechnung As clsABRechnungModel
        Get
            Return objAktABRechnung
        End Get
        Set(ByVal value As clsABRechnungModel)
            ' The old invoice number is captured before the field is replaced, so SonstKeyChanged
            ' can report old and new. Clearing the selection to Nothing raises no SonstKeyChanged.
            Dim strAltKey As String = ""
            If objAktABRechnung IsNot Nothing Then
                strAltKey = objAktABRechnung.RechnungNr
            End If
            objAktABRechnung = value

            PropertyChanged("AktABRechnung")

            RaiseEvent AllowAddDeleteChanged()
            RaiseEvent AuftragStatusGewechselt()
            'als Merkmal für die akt. Historie/Notizzeile benötigen wir für SonstKey einen Unterschied
            If objAktABRechnung IsNot Nothing Then
                RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusAbschlagRechnung, strAltKey, objAktABRechnung.RechnungNr)
            End If
            PropertyChanged("AktABRechnungNr")
        End Set
    End Property

    Public Overridable Property AktABRechnungNr As String
        Get
            ' The number is only reported while the order is in the installment-invoice status. In
            ' every other status the getter returns "" even if an invoice object is held.
            If AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung AndAlso objAktABRechnung IsNot Nothing Then
                Return objAktABRechnung.RechnungNr
            End If
            Return ""
        End Get
        Set(ByVal value As String)

            ' SonstKey is written before the lookup, so it holds the requested number even when no
            ' invoice in the list matches it.
            SonstKey = value
            PropertyChanged("AktABRechnungNr",
                            False)
            PropertyChanged("SonstKey",
                            False)

            ' A selection whose row is Deleted or Detached is also replaced. RowState is tested
            ' before RechnungNr, and OrElse stops early, so the number of a deleted row is never
            ' read. If no invoice matches, the old selection stays.
            If objAktABRechnung Is Nothing OrElse
                objAktABRechnung.Row.RowState = DataRowState.Deleted OrElse
                objAktABRechnung.Row.RowState = DataRowState.Detached OrElse
                objAktABRechnung.RechnungNr <> value Then

                For Each objABRechnung As clsABRechnungModel In ListeABRechnungen
                    If objABRechnung.RechnungNr = value Then
                        AktABRechnung = objABRechnung
                        Exit For
                    End If
                Next
            End If
        End Set
    End Property

#End Region

#Region "AktLieferschein"
    Public Property AktLieferschein As clsLieferscheinModel
        Get
            Return objAktLieferschein
        End Get
        Set(ByVal value As clsLieferscheinModel)
            ' Same pattern as AktABRechnung, except that here SonstKeyChanged fires before the
            ' property notifications.
            Dim strAltKey As String = ""
            If objAktLieferschein IsNot Nothing Then
                strAltKey = objAktLieferschein.LieferscheinNr
            End If
            objAktLieferschein = value
            'als Merkmal für die akt. Historie/Notizzeile benötigen wir für SonstKey einen Unterschied
            If objAktLieferschein IsNot Nothing Then
                RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusLieferschein, strAltKey, objAktLieferschein.LieferscheinNr)
            End If
            PropertyChanged("AktLieferschein")
            PropertyChanged("AktLieferscheinNr")
        End Set
    End Property

    Public Overridable Property AktLieferscheinNr As String
        Get
            ' Returns "" outside the delivery-note status.
            If AuftragStatus = TypAuftragStatus.StatusLieferschein AndAlso objAktLieferschein IsNot Nothing Then
                Return objAktLieferschein.LieferscheinNr
            End If
            Return ""
        End Get
        Set(ByVal value As String)

            SonstKey = value

            ' Unlike the invoice number setter, this does not check the row state of the current
            ' delivery note. The notifications and both events are raised whether or not a match
            ' was found.
            If objAktLieferschein Is Nothing OrElse
                objAktLieferschein.LieferscheinNr <> value Then

                For Each objLieferschein As clsLieferscheinModel In ListeLieferscheine
                    If objLieferschein.LieferscheinNr = value Then
                        AktLieferschein = objLieferschein
                        Exit For
                    End If
                Next
            End If
            PropertyChanged("AktLieferscheinNr",
                            False)

            RaiseEvent AllowAddDeleteChanged()
            RaiseEvent AuftragStatusGewechselt()

        End Set
    End Property
#End Region

#Region "AktGutschrift"
    Public Property AktGutschrift As clsGutschriftModel
        Get
            Return objAktGutschrift
        End Get
        Set(ByVal value As clsGutschriftModel)
            ' The old credit-note number is kept for SonstKeyChanged. Setting Nothing only clears
            ' the field and raises the property notifications.
            Dim strAltKey As String = ""
            If objAktGutschrift IsNot Nothing Then
                strAltKey = objAktGutschrift.GutschriftNr
            End If
            objAktGutschrift = value
            PropertyChanged("AktGutschrift")
            PropertyChanged("AktGutschriftNr")
            'als Merkmal für die akt. Historie/Notizzeile benötigen wir für SonstKey einen Unterschied
            If objAktGutschrift IsNot Nothing Then
                RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusGutschrift, strAltKey, objAktGutschrift.GutschriftNr)
            End If
        End Set
    End Property

    Public Overridable Property AktGutschriftNr As String
        Get
            If AuftragStatus = TypAuftragStatus.StatusGutschrift AndAlso objAktGutschrift IsNot Nothing Then
                Return objAktGutschrift.GutschriftNr
            End If
            Return ""
        End Get
        Set(ByVal value As String)

            ' Writes SonstKey and then switches AktGutschrift to the credit note with that number,
            ' if one exists. Only AllowAddDeleteChanged follows, not AuftragStatusGewechselt.
            Me.SonstKey = value

            If objAktGutschrift Is Nothing OrElse
                objAktGutschrift.GutschriftNr <> value Then
                For Each objGutschrift As clsGutschriftModel In ListeGutschriften
                    If objGutschrift.GutschriftNr = value Then
                        AktGutschrift = objGutschrift
                        Exit For
                    End If
                Next
            End If
            PropertyChanged("AktGutschriftNr",
                            False)

            RaiseEvent AllowAddDeleteChanged()

        End Set
    End Property
#End Region

    ''' <summary>
    ''' The status selection table is loaded once through GetDataFuerAuswahl and cached in
    ''' objAuftragStatus. Later reads return the same table without going to the database.
    ''' </summary>
    Public Overridable ReadOnly Property ListeAuftragStatus As tblAuftrag_Status.Auftrag_StatusDataTable
        Get
            If objAuftragStatus Is Nothing Then
                Dim taStatus As New tblAuftrag_StatusTableAdapters.Auftrag_StatusTableAdapter
                objAuftragStatus = taStatus.GetDataFuerAuswahl()
                taStatus = Nothing
            End If
            Return objAuftragStatus
        End Get
    End Property

    ''' <summary>
    ''' Empty hook that AngebotAnlegen calls with the new offer's NACHTRKZ after the offer has been
    ''' stored and selected.
    ''' </summary>
    Public Overridable Sub AfterAngebotAnlegen(NACHTRKZ As String)

    End Sub


    ''' <summary>
    ''' Derives the offer key from the last row in DTAngebote. With no rows, the first offer gets
    ''' NACHTRKZ "", and its AngebotNr comes from AuftragDaten when the argument is empty and the
    ''' order has one. Otherwise a last key of "" gives "001", and any other key is passed through
    ''' UtilString.IncString. LfdNr is the row count before the insert, so the offers get 0, 1, 2
    ''' and so on.
    ''' </summary>
    Public Overridable Function AngebotAnlegen(ByVal AngebotNr As String) As Boolean
        Dim ta As New tblAuftrag_AngeboteTableAdapters.Auftrag_AngeboteTableAdapter
        Dim Row = DTAngebote.NewAuftrag_AngeboteRow
        Dim strZ As String
        If DTAngebote.Rows.Count > 0 Then
            strZ = CStr(DTAngebote.Rows(DTAngebote.Rows.Count - 1)("NACHTRKZ"))
            If strZ = "" Then
                Row.NACHTRKZ = "001"
            Else
                Row.NACHTRKZ = UtilString.IncString(strZ)
            End If
            Row.AngebotNr = AngebotNr

        Else
            Row.NACHTRKZ = ""
            'AngebotNr beim zweiten, dritten etc. neu anzulegende Angebot erhalten
            If Not AuftragDaten Is Nothing AndAlso AuftragDaten.AngebotNr.Trim <> "" AndAlso AngebotNr = "" Then
                Row.AngebotNr = AuftragDaten.AngebotNr
            Else
                Row.AngebotNr = AngebotNr
            End If
        End If
        Row.NachtragZuNACHTRKZ = Row.NACHTRKZ
        Row.LfdNr = DTAngebote.Rows.Count
        Row.AuftragNr = Me.AuftragNr
        Row.AnlageDatum = Date.Today
        Row.LetztAenderDatum = Date.Today
        Row.Hauswährung = Hauswaehrung
        Row.Druckwährung = Druckwaehrung
        Row.MwStArt = MWST
        Row.MwStSatz = UST
        Row.Wechselkurs = Wechselkurs
        Row.WechselkursPJWährung = WechselkursPJWaehrung
        Row.Erläuterung = ""
        Row.MwStSatz = UST
        Row.MwStArt = MWST
        ' The model is built around the row before the row is added. The row has to be in
        ' DTAngebote before ta.Update so that it is inserted. The model has to be in ListeAngebote
        ' before AktAngebot is set, because that setter resolves by NACHTRKZ through the list.
        Dim objAngebot = CreateAngebotModel(Row)
        ' The clerk is set only when clerks are kept per status: the logged-in user or the
        ' configured default, depending on settings.
        If ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
            If ProjektRegieVorgaben.AUFTR_ProgBenutzerAlsSachbearbeiter Then
                objAngebot.Sachbearbeiter = ZugriffRecht.GetCurrentUserName
            Else
                objAngebot.Sachbearbeiter = ProjektRegieVorgaben.AUFTR_Sachbearbeiter
            End If
        End If
        ListeAngebote.Add(objAngebot)

        DTAngebote.AddAuftrag_AngeboteRow(Row)
        ta.Update(DTAngebote)
        AktAngebot = objAngebot
        ' After selecting the offer, this sets the project's offer date and registers a notes
        ' collection for the new key. It then writes the default print texts, calls the hook, and
        ' announces the new detail document.
        ProjektDaten.AngebotDatum = Date.Today
        Dim objDELNotierung As New clsAuftrag_DEL_NotierungenZuStatusCollection(Me, TypAuftragStatus.StatusAngebot, Row.NACHTRKZ)
        DELNotierungen.Add(objDELNotierung)

        evrovanProjektauftrag.AuftragDefaultDrucktexteEintragen(AuftragNr, TypAuftragStatus.StatusAngebot, Row.NACHTRKZ)
        Call AfterAngebotAnlegen(Row.NACHTRKZ.ToString)
        RaiseEvent DetailVorgangAngelegt(TypAuftragStatus.StatusAngebot, Row.NACHTRKZ.ToString)

        Return True
    End Function

#Region "Zahlungstermine"

    Public Property Abgabetermin As Date?
        Get
            ' A database null reads as Nothing. After the setter has stored the 1900-01-01
            ' placeholder, the getter returns that date rather than Nothing.
            If AuftragDaten.IsAbgabeterminNull Then
                Return Nothing
            Else
                Return AuftragDaten.Abgabetermin
            End If
        End Get
        Set(ByVal value As Date?)
            If value Is Nothing Then
                AuftragDaten.Abgabetermin = New Date(1900, 1, 1)    'Wert bei echtem null löst Exception aus.
            Else
                AuftragDaten.Abgabetermin = value
            End If
            PropertyChanged("Abgabetermin")
        End Set
    End Property

#End Region

#Region "Status und Statuswechsel"


    Public Property AbgabeterminErinnern As Boolean
        Get
            Return AuftragDaten.AbgabeTerminErinnern
        End Get
        Set(ByVal value As Boolean)
            AuftragDaten.AbgabeTerminErinnern = value
            PropertyChanged("AbgabeterminErinnern")
        End Set
    End Property

    Public Overridable Property AuftragStatus As TypAuftragStatus
        Get
            ' Without order data the status reads as StatusNichtFestgelegt. The setter, however,
            ' needs AuftragDaten.
            If Not AuftragDaten Is Nothing Then
                Return CType(AuftragDaten.Status, TypAuftragStatus)
            Else
                Return TypAuftragStatus.StatusNichtFestgelegt
            End If
        End Get
        Set(ByVal value As TypAuftragStatus)
            ' Assigning the current status does nothing. A real change stores the status,
            ' notifies, and runs AuftragStatusUpdate with the old and new values.
            If AuftragDaten.Status <> value Then
                Dim AuftragStatusAlt As TypAuftragStatus = AuftragDaten.Status
                AuftragDaten.Status = value
                PropertyChanged("AuftragStatus", True)
                PropertyChanged("AnzeigeSonstKey")

                AuftragStatusUpdate(AuftragStatusAlt, AuftragDaten.Status)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores the status without running AuftragStatusUpdate. AuftragStatusUpdate uses it to switch
    ''' the status for a moment without running itself again.
    ''' </summary>
    Public Overridable Property AuftragStatusDirekt As TypAuftragStatus
        Get
            If Not AuftragDaten Is Nothing Then
                Return CType(AuftragDaten.Status, TypAuftragStatus)
            Else
                Return TypAuftragStatus.StatusNichtFestgelegt
            End If
        End Get
        Set(ByVal value As TypAuftragStatus)
            If AuftragDaten.Status <> value Then
                AuftragDaten.Status = value
                PropertyChanged("AuftragStatus", True)
                PropertyChanged("AnzeigeSonstKey")

                'nachdem es nun auch Fälle gibt, bei denen eine Auftragsbestätigung in AB_Vorgaben nicht vorhanden ist, aber illegalerweise doch mal als Status vorgefunden wird.

            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer form for the interface. It goes through AuftragStatus, so the full status update
    ''' runs, and it also flags the project selection list for reload.
    ''' </summary>
    Private Property IProjektRegieVorgang_AuftragStatus As Integer Implements IProjektRegieVorgang.AuftragStatus
        Get
            Return AuftragStatus
        End Get
        Set(value As Integer)
            AuftragStatus = value
            blnProjektAuswahllisteReload = True
            PropertyChanged("AuftragStatusNr", True)
            PropertyChanged("AuftragStatusText")
        End Set
    End Property

    Public Overridable ReadOnly Property AuftragStatusText As String
        Get
            ' Read from the database on every access through the current SQL connection.
            Return GetAuftragStatusText(SqlConnect.GetSqlCon(), Me.AuftragStatus)
        End Get
    End Property


#End Region

    ''' <summary>
    ''' Has two separate Try blocks. An error in the first is only printed to debug output, so the
    ''' saving and events after it are skipped, but the second block still selects the document.
    ''' Errors in the second block are swallowed silently.
    ''' </summary>
    Public Overridable Sub AuftragStatusUpdate(AuftragStatusAlt As TypAuftragStatus,
                                               AuftragStatusNeu As TypAuftragStatus)

        Try
            RefreshCheckBearbeitenErlaubt()
            SetStatuswechselDatum(AuftragStatusNeu, SonstKey)
            ' Entering the order confirmation, final invoice or delivery note status sets
            ' InAuftragGewechselt once, only while it is null, and clears NeuPositionieren.
            If AuftragStatusNeu = TypAuftragStatus.StatusAuftragBestätigung OrElse
               AuftragStatusNeu = TypAuftragStatus.StatusSchlußRechnung OrElse
               AuftragStatusNeu = TypAuftragStatus.StatusLieferschein Then
                Try
                    If AuftragDaten.IsInAuftragGewechseltNull Then
                        AuftragDaten.InAuftragGewechselt = Date.Today
                    End If
                Catch ex As Exception

                End Try

                AuftragDaten.NeuPositionieren = 0

                'bei einigen Statuswechsel können Sonderbehandlungen anstehen: wenn z.B. der letzte Angebotsstatus zur Auftragsbestätigung wechselt..
                If AuftragStatusAlt = TypAuftragStatus.StatusAngebot OrElse AuftragStatusAlt = TypAuftragStatus.MinStatus Then 'MinStatuskann der Fall sein, wenn ein neues Projekt angelegt wird!

                    'neu positioniert und mehrere Angebote merkt sich die entsprechende Row

                    If PositionenZuStatusLoaded(AuftragStatusNeu, "", Nothing, False) Then PositionenZuStatus(AuftragStatusNeu, "", CType(Nothing, clsPositionenEingrenzung), False, True).SaveDataTableToDB()

                    ' With several offers, the current offer's positions are sorted into the order
                    ' confirmation in memory. The CheckFremdupdates flags of both collections are
                    ' saved here and restored afterwards.
                    If MehrereAngeboteMöglich Then
                        'den akt. Angebotsnachtragskz
                        Dim NachtragszaehlerString As String = GetAngebotNACHTRKZFürAuftrag()

                        'Check Fremdupdates für alle bearbeiteten: eigentlich nicht möglich, aber ist denkbar, wenn zunächst auftragB und dann Angebot bearbeitet wurde, 
                        'dann in Angebot häufen sich sonst die Fremdupdates/Löschungen....
                        Dim blnCheckAB As Boolean = PositionenZuStatus(TypAuftragStatus.StatusAuftragBestätigung, "", False).CheckFremdupdates
                        Dim blnCheckAngebot As Boolean = PositionenZuStatus(TypAuftragStatus.StatusAngebot, NachtragszaehlerString, False).CheckFremdupdates

                        ' bei Übergang zu Lieferschein ist Umweg über AufstragsBestätigung nötig. andernfalls 
                        ' werden Positionen in Auftragsangebot kopiert statt sortiert.
                        If AuftragStatus = TypAuftragStatus.StatusLieferschein Then
                            ' The confirmation status is set through AuftragStatusDirekt, and the
                            ' delivery-note status is restored the same way, so no nested status
                            ' update runs.
                            AuftragStatusDirekt = TypAuftragStatus.StatusAuftragBestätigung
                            clsPositionCollection.AngebotPositionenEindeutigEinsortierbar(PositionenZuStatus(TypAuftragStatus.StatusAngebot, NachtragszaehlerString, False), PositionenZuStatus(TypAuftragStatus.StatusAuftragBestätigung, "", False), False)
                            AuftragStatusDirekt = TypAuftragStatus.StatusLieferschein
                        Else
                            clsPositionCollection.AngebotPositionenEindeutigEinsortierbar(PositionenZuStatus(TypAuftragStatus.StatusAngebot, NachtragszaehlerString, False), PositionenZuStatus(TypAuftragStatus.StatusAuftragBestätigung, "", False), False)
                        End If

                        PositionenZuStatus(TypAuftragStatus.StatusAuftragBestätigung, "", False).CheckFremdupdates = blnCheckAB
                        PositionenZuStatus(TypAuftragStatus.StatusAngebot, NachtragszaehlerString, False).CheckFremdupdates = blnCheckAngebot
                    Else
                        ' With a single offer, the positions are moved in the database with an
                        ' empty NACHTRKZ. An already loaded collection for the new status is then
                        ' reloaded so it matches the database.
                        evrovanProjektauftrag.Move_Auftrag_Positionen_Angebot_In_Auftrag_Positionen(Connection, AuftragNr, "")

                        If PositionenZuStatusLoaded(AuftragStatusNeu, "", Nothing, False) Then PositionenZuStatus(AuftragStatusNeu, "", CType(Nothing, clsPositionenEingrenzung), False, False).ReloadData(True)
                    End If

                    ' When the global setting asks for it, every offer is marked as locked for
                    ' editing, along with the order's offer flag.
                    If GlobaleVorgaben.AngebotSperrenNachStatusWechsel Then
                        For Each objAngebot As clsAngebotModel In ListeAngebote
                            objAngebot.BearbeitungGesperrt = True
                        Next
                        AuftragDaten.AngebotGesperrt = True
                    End If

                End If
            End If

            PropertyChanged("ZUGFeRD_MWSTInfo")

            ' Reselects the last SonstKey, refreshes all bindings and saves before the events
            ' fire. SonstKeyChanged is raised with the same key as old and new, so listeners
            ' refresh even though the key did not change.
            SelectLastSonstKey()

            NotifyAllPropertiesChanged()

            SaveChanges()

            'raise event changed für hhpjs control !
            RaiseEvent_SonstKeyChanged(AuftragStatusNeu, SonstKey, SonstKey)
            RaiseEvent AuftragStatusGewechselt()
            RaiseEvent AllowAddDeleteChanged()
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Try
            'hier passiert wohl irgendwas ziemlich komisches beim Statuswechsel: Die gesamte letzte Zeile bezieht sich auf irgendein
            ' tablistevisit Fühlt sich nicht wirklich rund an, und ich verstehe nicht was das Ziel des gesamten Ablaufes ist. 
            Select Case AuftragStatusNeu

                ' For installment invoices, credit notes and delivery notes, an empty list opens
                ' the matching wizard with an empty key. Otherwise the first entry is selected if
                ' nothing is selected yet.
                Case TypAuftragStatus.StatusAbschlagRechnung
                    If ListeABRechnungen.Count() = 0 Then
                        OpenABRechnungWizzard("")
                    Else
                        If AktABRechnung Is Nothing Then
                            AktABRechnung = ListeABRechnungen.Item(0)
                        End If
                    End If

                Case TypAuftragStatus.StatusGutschrift

                    If ListeGutschriften.Count() = 0 Then
                        OpenGutschriftWizzard("")
                    Else
                        If AktGutschrift Is Nothing Then
                            AktGutschrift = ListeGutschriften.Item(0)
                        End If
                    End If

                Case TypAuftragStatus.StatusLieferschein

                    If ListeLieferscheine.Count() = 0 Then
                        OpenLieferscheinWizzard("")
                    Else
                        If AktLieferschein Is Nothing Then
                            AktLieferschein = ListeLieferscheine.Item(0)
                        End If
                    End If

                ' For order confirmation and final invoice with per-status clerks, an empty clerk
                ' is filled from the user or the default. The offer's clerk is taken over only if
                ' the field is still empty after that. For example, with an empty default and
                ' offer clerk "X", the offer's "X" differs from "", the question is asked, and "X"
                ' is copied.
                Case TypAuftragStatus.StatusAuftragBestätigung, TypAuftragStatus.StatusSchlußRechnung
                    If ProjektRegieVorgaben.AUFTR_SachbearbProStatus AndAlso Sachbearbeiter = "" Then
                        If ProjektRegieVorgaben.AUFTR_ProgBenutzerAlsSachbearbeiter Then
                            Sachbearbeiter = ZugriffRecht.GetCurrentUserName
                        Else
                            Sachbearbeiter = ProjektRegieVorgaben.AUFTR_Sachbearbeiter
                        End If
                        'ohne letzte Abfrage erfolgt Abfrage immer wenn ein Status wieder verlassen wird
                        If AuftragStatusAlt = TypAuftragStatus.StatusAngebot AndAlso
                            GetSachbearbeiterZuStatus(AuftragStatusAlt, AktAngebotNACHTRKZ) <> Sachbearbeiter AndAlso
                            Sachbearbeiter = "" AndAlso SachbearbeiterInStatusUebernehmenFrage(AuftragStatusAlt, AuftragStatusNeu) Then

                            Sachbearbeiter = GetSachbearbeiterZuStatus(AuftragStatusAlt, AktAngebotNACHTRKZ)

                        End If

                    End If

            End Select


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' In this class the answer is always True, so the offer's clerk is copied without asking. An
    ''' override can return False to stop the copy.
    ''' </summary>
    Public Overridable Function SachbearbeiterInStatusUebernehmenFrage(auftragStatusAlt As TypAuftragStatus, auftragStatusNeu As TypAuftragStatus) As Boolean
        Return True
    End Function

End Class
