' Loads a project order by its number and keeps it as one object: the order row, the project row,
' up to four address objects and cached settings. The constructors that take an order number call
' SetAuftragDaten, which swaps in fresh Projekte and Auftrag tables and fills in missing currency
' and status values. It then reads the joined order/project row to settle the status, pick the
' newest sub-document and load the addresses, and saves when it filled in defaults.
' ZuschlagGruppeExist derives wage-cost figures from the minute-price and surcharge-group
' collections. With Option Compare Text, every string "=" here ignores case, including the
' SonstKey filters and the "nix" checks.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag
Imports Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftragSonstigeDaten
Imports Quatero.Projektauftrag.Datenzugriff.clsProjektauftrag.TypSyncMaterialZuBCT2


Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang
    Implements quatero.Druckengine.Interfaces.IZUGFeRDErzeugung
    Implements System.IDisposable
    Implements Quatero.Basis.Interfaces.IZUGFeRD_DateianhangVerarbeitung


    Private sbytPaketPosGPDrucken As SByte = -1
    Private intUseArbeitswerte As SByte = -1
    Private dblMinutenProArbeitswert As Double = -99
    Private dblPreisProArbeitswert As Double = -99
    Protected blnProjektAuswahllisteReload As Boolean = False
    Private strAufmassAppSendeHistorie As String = "nix"
    Private strZUGFeRD_Zeilenumbruchzeichen As String = "nix" ' Der Default "nix" steht für ungeklärt
    Private blnMehrereAngeboteMöglich As Boolean = False
    Private intEingabeMaterialLohnGetrennt As Integer = -1
    Private blnBeiUpd_EingabeMaterialLohnAusgabe As Boolean = False
    Private intEingabeMaterialLohnAusgabe As Integer = -1
    Private intEingabeTextausgabeVariante As Integer = -1
    Private intEingabeUebertraegeDruck As Integer = -1
    ''' <summary>
    ''' Read from the registry once per instance, when the object is built; "0000" is used when no
    ''' value is stored.
    ''' </summary>
    Private strAktSuchHKZ As String = quatero.Basis.Registry.RegistryStr.GetSetting(quatero.Basis.Registry.RegistrySection.Auftraege, "SuchHaendler", "0000")
    Private objColHändler As New Collection

    ''' <summary>
    ''' SetAuftragDaten compares AktAngebotNACHTRKZ with "nix" to decide whether an offer's SonstKey
    ''' is replaced.
    ''' </summary>
    Private strAktAngebotNACHTRKZ As String = "nix"
    Private blnAbschlagsrechnungenAusgabeBezAufbauenLäuft As Boolean = False
    Private blnSonstKeyUpdate As Boolean = False
    Private strSonstKey As String = ""

    Dim blnCheckBearbeitenErlaubt As Boolean = False
    Private objCheckBearbeitenErlaubtCol As New Collection
    Private intGoBDGesperrt As Short = -2 ' 0 = Nein, 1 = Ja, -1 = noch nicht geprüft, -2 initialisiert
    Private strProjektwaehrungText As String = ""
    Private strColAdrLabel() As String = {"", "", "", ""}
    Private blnColAdrLabelInit As Boolean = False
    Private blnInterneBemerkungAnzeigen As Boolean = False
    ''' <summary>
    ''' When False, SetAuftragDaten skips loading the customer address, unless a customer number was
    ''' just found by AdrKundeSuchen.
    ''' </summary>
    Public Property AdressenSofortLaden As Boolean = True


    Public Overridable Property InterneBemerkungAnzeigen() As Boolean
        Get
            Return blnInterneBemerkungAnzeigen
        End Get
        Set(ByVal value As Boolean)
            blnInterneBemerkungAnzeigen = value
            PropertyChanged("InterneBemerkungAnzeigen", False)
        End Set
    End Property


    ''' <summary>
    ''' Returns the first matching row in table order, or Nothing. It tries status, SonstKey and
    ''' group together first, then falls back to any row of the group whatever its status or key.
    ''' </summary>
    Public Function AuftragAdrRow(ByVal AAuftragStatus As TypAuftragStatus, ByVal SonstKey As String, ByVal Gruppe As TypAuftragAdresse) As tblAuftrag_Adr.Auftrag_AdrRow

        Dim y As tblAuftrag_Adr.Auftrag_AdrDataTable
        y = Me.TableAuftragAdr()


        ' For statuses where SonstKey matters, the stored key carries the status as a prefix made
        ' by Str. Str puts a leading space before non-negative numbers, so a status value of 30
        ' with key "A1" matches the stored key " 30A1".
        If (SonstKeyRelevant(AAuftragStatus, False)) Then ' Mit dieser Abfrage wurde bei Übergabe von Statusbezeichnung sonstKey nicht richtig umgewandelt (vorher Übergabe von Text)
            For Each sw In (From s As tblAuftrag_Adr.Auftrag_AdrRow In y.Rows Select s).Where(Function(s) s.AuftragStatus = CType(AAuftragStatus, Integer) AndAlso s.SonstKey = Str(AAuftragStatus) & SonstKey AndAlso s.Gruppe = CType(Gruppe, TypAuftragAdresse))
                Return sw
            Next
        Else
            For Each sw In (From s As tblAuftrag_Adr.Auftrag_AdrRow In y.Rows Select s).Where(Function(s) s.AuftragStatus = CType(AAuftragStatus, Integer) AndAlso s.SonstKey = SonstKey AndAlso s.Gruppe = CType(Gruppe, TypAuftragAdresse))
                Return sw
            Next
        End If

        ' Fallback when no status-specific row exists, so a general address of the group is still
        ' returned.
        For Each sw In (From s As tblAuftrag_Adr.Auftrag_AdrRow In y.Rows Select s).Where(Function(s) s.Gruppe = CType(Gruppe, TypAuftragAdresse))
            Return sw
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The address number is only used when the new object has no objAuftragAdrRow, so an
    ''' order-specific address row wins over the master address.
    ''' </summary>
    Public Overridable Function LoadAdresse(ByVal AdrArt As Integer, ByVal AdrNummer As Integer, ByVal AAuftragStatus As TypAuftragStatus, ByVal ASonstKey As String) As clsAuftragAdresse
        Dim objAdr As clsAuftragAdresse = CreateAdressObject(AdrArt, AAuftragStatus, ASonstKey)
        If (objAdr.objAuftragAdrRow Is Nothing) Then
            objAdr.LoadAdresse(AdrNummer, True)
        End If
        Return objAdr
    End Function

    ''' <summary>
    ''' Returns the object without loading it by number; SetAuftragDaten uses it when the stored
    ''' address number is zero or negative.
    ''' </summary>
    Public Overridable Function LoadAdresse(ByVal AdrArt As Integer, ByVal AAuftragStatus As TypAuftragStatus, ByVal ASonstKey As String) As clsAuftragAdresse
        Dim objAdr As clsAuftragAdresse = CreateAdressObject(AdrArt, AAuftragStatus, ASonstKey)
        Return objAdr
    End Function

    ''' <summary>
    ''' Overridable factory used by both LoadAdresse overloads, so a derived class can return its
    ''' own address subtype.
    ''' </summary>
    Public Overridable Function CreateAdressObject(ByVal AdrArt As Integer, ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String) As clsAuftragAdresse
        Dim objAdr As New clsAuftragAdresse(Me, AdrArt, AuftragStatus, SonstKey)
        Return objAdr
    End Function


    ''' <summary>
    ''' Uses the parameterless constructor, which sets the connection string but loads no order.
    ''' </summary>
    Public Overridable Function CreateProjektauftragModel() As quatero.Projektauftrag.Datenzugriff.clsProjektauftrag
        Dim objProjektauftragModel As New clsProjektauftrag
        Return objProjektauftragModel
    End Function


#Region "Controller Funktionen"
#Region "Laden von Datenbank"

    ''' <summary>
    ''' For partial invoices, credit notes and delivery notes, selects the entry with the highest
    ''' LfdNr. On equal LfdNr the first one in the list stays. An empty list sets the current entry
    ''' to Nothing. Errors are swallowed and leave the current entry unchanged. Other statuses are
    ''' left alone.
    ''' </summary>
    Private Sub SelectLastSonstKey()
        Select Case AuftragStatus
            Case TypAuftragStatus.StatusAbschlagRechnung
                Try
                    Dim objAkt As clsABRechnungModel = Nothing
                    For Each objAR As clsABRechnungModel In ListeABRechnungen
                        If objAkt Is Nothing OrElse objAR.LfdNr > objAkt.LfdNr Then
                            objAkt = objAR
                        End If
                    Next
                    AktABRechnung = objAkt
                Catch ex As Exception

                End Try
            Case TypAuftragStatus.StatusGutschrift
                Try
                    Dim objAkt As clsGutschriftModel = Nothing
                    For Each objGS As clsGutschriftModel In ListeGutschriften
                        If objAkt Is Nothing OrElse objGS.LfdNr > objAkt.LfdNr Then
                            objAkt = objGS
                        End If
                    Next
                    AktGutschrift = objAkt
                Catch ex As Exception

                End Try
            Case TypAuftragStatus.StatusLieferschein
                Try
                    Dim objAkt As clsLieferscheinModel = Nothing
                    For Each objLS As clsLieferscheinModel In ListeLieferscheine
                        If objAkt Is Nothing OrElse objLS.LfdNr > objAkt.LfdNr Then
                            objAkt = objLS
                        End If
                    Next
                    AktLieferschein = objAkt
                Catch ex As Exception

                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Passing status 0 never overwrites the status, because only positive values are applied. The
    ''' empty key makes the load select the newest sub-document.
    ''' </summary>
    Public Function SetAuftragDaten(ByVal AuftragNr As String) As Boolean
        Return SetAuftragDaten(AuftragNr, 0, "")
    End Function

    Protected Overridable Function AdrKundeSuchen() As Integer ' Rein um an andern Projekten testen zu können.
        Return 0
    End Function

    ''' <summary>
    ''' Re-reads the order with the number, status and key it currently holds.
    ''' </summary>
    Public Overridable Sub Reload()
        SetAuftragDaten(AuftragNr, AuftragStatus, SonstKey)
    End Sub

    ''' <summary>
    ''' Attached to ColumnChanged of both the project and the order table on every load; empty here,
    ''' for derived classes to override.
    ''' </summary>
    Protected Overridable Sub HandlerDataColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)

    End Sub

    Public Function SetAuftragDaten(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String) As Boolean
        Dim blnUpd As Boolean = False
        Me.AuftragNr = AuftragNr

        Try
            ' Detaches from the table about to be replaced, so the old table no longer calls into
            ' this object.
            If Not objProjekteDT Is Nothing Then
                RemoveHandler objProjekteDT.ColumnChanged, AddressOf HandlerDataColumnChanged
            End If

            Dim objAdp As New Datenzugriff.tblProjekteTableAdapters.ProjekteTableAdapter
            objProjekteDT = objAdp.GetDataByProjektNr(AuftragNr)
            objAdp = Nothing

            If Not objProjekteDT Is Nothing Then
                AddHandler objProjekteDT.ColumnChanged, AddressOf HandlerDataColumnChanged
            End If
        Catch ex As Exception

        End Try

        Try
            Using objAdp As New Datenzugriff.tblAuftragTableAdapters.AuftragTableAdapter
                objAuftragDT = objAdp.GetDataByAuftragNr(AuftragNr)
                AddHandler objAuftragDT.ColumnChanged, AddressOf HandlerDataColumnChanged
                Dim update As Boolean = False
                ' Missing currencies default to 1, and the row is written back only when at least
                ' one default or the status was filled in.
                If AuftragDaten.IsDruckwährungNull Then
                    AuftragDaten.Druckwährung = 1
                    update = True
                End If
                If AuftragDaten.IsHauswährungNull Then
                    AuftragDaten.Hauswährung = 1
                    update = True
                End If
                ' Here AuftragStatus is the parameter, Me.AuftragStatus the property. A passed
                ' status is written only if it is positive and the order's status is still
                ' undetermined.
                If AuftragStatus > 0 AndAlso Me.AuftragStatus = TypAuftragStatus.StatusNichtFestgelegt Then
                    AuftragDaten.Status = AuftragStatus
                    update = True
                End If
                If update Then
                    objAdp.Update(objAuftragDT)
                End If

            End Using

            ' These status changes come after the adapter update above, so they are not written by
            ' it.
            If MehrereAngeboteMöglich Then
                If Me.AuftragStatus = TypAuftragStatus.StatusMaterialBedarf Then
                    AuftragDaten.Status = 40
                ElseIf Me.AuftragStatus = TypAuftragStatus.MinStatus Then
                    AuftragDaten.Status = 20
                End If
            End If

            ' For offers, a SonstKey that was already chosen (AktAngebotNACHTRKZ no longer "nix")
            ' is kept, and the passed key is ignored.
            If Me.AuftragStatus = TypAuftragStatus.StatusAngebot Then
                If AktAngebotNACHTRKZ = "nix" Then
                    Me.SonstKey = SonstKey
                End If
            Else
                Me.SonstKey = SonstKey
            End If
        Catch ex As Exception
            ' Errors are reported only under a debugger; otherwise loading goes on silently with
            ' the joined query below.
            If Diagnostics.Debugger.IsAttached Then
                Diagnostics.Debug.Print("Fehler beim lesen aus Auftragstabelle" & vbCrLf & ex.Message)
            End If
        End Try

        ' Single quotes are doubled for the SQL literal, so O'Neil becomes O''Neil. With no
        ' matching row, the method notifies and returns False.
        Dim ds As DataSet = quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT Auftrag.*, Projekte.* FROM Auftrag INNER JOIN Projekte ON Auftrag.AuftragNr=Projekte.ProjektNr WHERE AuftragNr='" & AuftragNr.Replace("'", "''") & "'")
        If ds.Tables(0).Rows.Count > 0 Then
            Dim r As DataRow
            r = ds.Tables(0).Rows(0)

            If Me.AuftragStatus = TypAuftragStatus.StatusNichtFestgelegt Then
                Me.AuftragStatus = r("Status")
            End If
            ' Tests the passed key, not Me.SonstKey: an empty argument selects the newest
            ' sub-document.
            If SonstKey = "" Then
                SelectLastSonstKey()
            End If

            ' A null or missing customer number counts as 0. A customer found afterwards marks the
            ' order for saving.
            intAdrKunde = quatero.Basis.Datentypen.UtilInt.NZ(r("AdrKunde"), 0)
            If intAdrKunde = 0 Then
                intAdrKunde = AdrKundeSuchen()
                blnUpd = (intAdrKunde <> 0)
            End If
            If AdressenSofortLaden OrElse blnUpd Then
                Adresse1 = LoadAdresse(1, intAdrKunde, TypAuftragStatus.StatusNichtFestgelegt, "")
                If blnUpd Then
                    ProjektDaten.KundenSuchName = Adresse1.Suchname
                    ProjektDaten.AdrKunde = intAdrKunde
                End If
            End If

            ' Operator address (type 2): a positive number loads that address. Zero or a negative
            ' number only creates the object, without a lookup by number.
            intAdrBetreiber = 0
            If IsDBNull(r("Anlagedatum")) Then
                datAnlageDatum = Date.Today()
            Else
                datAnlageDatum = CDate(r("AnlageDatum"))
            End If
            If Not IsDBNull(r("AdrBetreiber")) Then intAdrBetreiber = CInt(r("AdrBetreiber"))
            If intAdrBetreiber <> 0 Then
                If intAdrBetreiber < 0 Then
                    objAdresse2 = LoadAdresse(2, TypAuftragStatus.StatusNichtFestgelegt, "")
                Else
                    objAdresse2 = LoadAdresse(2, intAdrBetreiber, TypAuftragStatus.StatusNichtFestgelegt, "")
                End If
            Else
                objAdresse2 = LoadAdresse(2, TypAuftragStatus.StatusNichtFestgelegt, "")
            End If
            objAdresse2.AdrArtBezeichnung = GetAdrLabel(2)
            objAdresse2.Projektauftrag = Me

            ' Site address (type 3) follows the same rule as the operator address.
            intAdrBaustelle = 0
            If Not IsDBNull(r("AdrBaustelle")) Then intAdrBaustelle = CInt(r("AdrBaustelle"))
            If intAdrBaustelle <> 0 Then
                If intAdrBaustelle < 0 Then
                    objAdresse3 = LoadAdresse(3, TypAuftragStatus.StatusNichtFestgelegt, "")
                Else
                    objAdresse3 = LoadAdresse(3, intAdrBaustelle, TypAuftragStatus.StatusNichtFestgelegt, "")
                End If
            Else
                objAdresse3 = LoadAdresse(3, TypAuftragStatus.StatusNichtFestgelegt, "")
            End If
            objAdresse3.AdrArtBezeichnung = GetAdrLabel(3)
            objAdresse3.Projektauftrag = Me

            ' Für AdrArtenEinblenden von Auftrag_Adr (Adresse aus Auftrag_Adr wird an Kunde geschickt)
            intAdrAnschrift = quatero.Basis.Datentypen.UtilInt.NZ(r("AdrAuftragAnschrift"), 0)
            ' With no stored recipient address, the project takes the customer number. Saving is
            ' needed only when that number is non-zero.
            If intAdrAnschrift = 0 Then
                ProjektDaten.AdrAuftragAnschrift = intAdrKunde
                blnUpd = (intAdrKunde <> 0)
            End If
            Adresse4 = LoadAdresse(4, intAdrAnschrift, TypAuftragStatus.StatusNichtFestgelegt, "")

            r = Nothing
            Dim strUeberschreiben As String = ""
            ' The stored value defaults to "0", which CBool turns into False.
            AuftragLoadSonstigeDaten(Me.AuftragNr, TypSonstigeAuftragsDaten.KeineLohnMinAusArtikelÜbernehmen, strUeberschreiben, "", 0, "0", False, False)
            ArtikelOhneLohnMinutenUebernehmen = CBool(strUeberschreiben)

            ' Defaults are filled and saved only while editing is allowed. Otherwise a customer
            ' found above stays unsaved. The VAT rate comes from the entry with ID 1, and only
            ' when none is set and the invoice carries VAT.
            If BearbeitungErlaubt Then
                If UST = 0 AndAlso RechnungMitMehrwertsteuer Then
                    For Each objSatz In MWSTSaetze
                        If objSatz.ID = 1 Then
                            UST = objSatz.MWSTSatzProzent
                            blnUpd = True
                            Exit For
                        End If
                    Next
                End If
                If blnUpd Then
                    SaveChanges()
                End If
            End If
            If GoDBGesperrt Then
            End If
            ' Listeners are notified on success and on failure alike.
            Me.NotifyAllPropertiesChanged()
            Return True
        End If
        Me.NotifyAllPropertiesChanged()
        Return False
    End Function

#End Region

#Region "Collections"
    ''' <summary>
    ''' Created on first access and then reused.
    ''' </summary>
    Public ReadOnly Property AuftragMinutenpreise() As clsProjektauftragMinutenpreisCollection
        Get
            If objMinuten Is Nothing Then
                objMinuten = New clsProjektauftragMinutenpreisCollection(Me.Connection)
            End If
            Return objMinuten
        End Get
    End Property
    Public ReadOnly Property ZuschlagGruppen() As clsProjektauftragZuschlaggruppeCollection
        Get
            If objZuschlagGruppen Is Nothing Then
                objZuschlagGruppen = New clsProjektauftragZuschlaggruppeCollection(Me)
            End If
            Return objZuschlagGruppen
        End Get
    End Property
    ''' <summary>
    ''' The outputs start from the order's default values. The incoming Ret_DMproMin is replaced by
    ''' the order's rate when it is zero or less. A minute-price entry with exactly that rate
    ''' overrides the outputs. Returns True only when the surcharge group exists, but the cost
    ''' outputs are filled either way.
    ''' </summary>
    Public Function ZuschlagGruppeExist(ByVal ZuschlagGruppe As String, ByRef Ret_Multi As Double, ByRef Ret_DMproMin As Double, ByRef Ret_Gemein As Double, ByRef Ret_LohnGeb As Double, ByRef Ret_AuslösungProStd_Hauswährung As Double) As Boolean Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang.ZuschlagGruppeExist
        If objZuschlagGruppen Is Nothing Then
            objZuschlagGruppen = New clsProjektauftragZuschlaggruppeCollection(Me)
        End If
        If objMinuten Is Nothing Then
            objMinuten = New clsProjektauftragMinutenpreisCollection(Me.Connection)
        End If
        Ret_Gemein = Me.AuftragDaten.GemeinkostenVorgabe
        Ret_LohnGeb = Me.AuftragDaten.LohngebundeneKostenVorgabe
        Ret_AuslösungProStd_Hauswährung = Me.AuftragDaten.AuslösungProStdVorgabe
        If Ret_DMproMin <= 0 Then
            Ret_DMproMin = Me.AuftragDaten.MontageDMProMin
        End If
        For i As Int16 = 0 To objMinuten.Count - 1
            If objMinuten(i).MontageProMinuteDaten = Ret_DMproMin Then
                Ret_Gemein = objMinuten(i).Gemeinkosten
                Ret_LohnGeb = objMinuten(i).LohngebundeneKosten
                ' Sonderkosten plus weekly allowance per productive hour. For example, 2 + 5 days
                ' × 30 / (40 − 0) = 5.75. When working hours equal travel hours, the divisor
                ' becomes 1 instead of 0.
                Ret_AuslösungProStd_Hauswährung = objMinuten(i).Sonderkosten + (objMinuten(i).AuslösetageProWoche * objMinuten(i).AuslösungProTag / IIf(objMinuten(i).ArbeitsstdProWoche - objMinuten(i).FahrStdProWoche = 0, 1, objMinuten(i).ArbeitsstdProWoche - objMinuten(i).FahrStdProWoche))
                Exit For
            End If
        Next
        Dim objZuschlGr As clsProjektauftragZuschlaggruppe = objZuschlagGruppen.Find(ZuschlagGruppe)
        If Not objZuschlGr Is Nothing Then
            Ret_Multi = objZuschlGr.Zuschlag
            ' The group's own minute price replaces the rate only after the costs above were taken
            ' from the previous rate.
            If objZuschlGr.PreisProLohnminute > 0 Then
                Ret_DMproMin = objZuschlGr.PreisProLohnminute
            End If
            Return True
        End If
        Return False
    End Function
#End Region
#End Region

    ''' <summary>
    ''' Any change of a property other than these three stamps today's date as last change, provided
    ''' the order row is modified. Errors, for example with no row loaded, are ignored.
    ''' </summary>
    Public Overrides Sub PropertyChanged(ByVal Name As String)
        If Name <> "AuftragStatus" AndAlso Name <> "InAuftragGewechselt" AndAlso Name <> "LetzteAenderung" Then
            Try
                If AuftragDaten IsNot Nothing AndAlso AuftragDaten.RowState = DataRowState.Modified Then
                    LetzteAenderung = Date.Today
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Public Overrides Sub Delete()

    End Sub

    Public Sub New()
        Dim objSettings As My.MySettings = My.MySettings.Default
        Try
            ' A failure here only shows a message box. The object is still built and loading
            ' continues.
            clsVorgaben.SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString())
        Catch ex As Exception
            MsgBox("Fehler bei DBConnect setzen: " & ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Public Sub New(ByVal C As System.Data.SqlClient.SqlConnection)
        Me.New()
    End Sub

    ''' <summary>
    ''' Loads the order with its addresses loaded immediately.
    ''' </summary>
    Public Sub New(ByVal AuftragNr As String)
        Me.New(AuftragNr, True)
    End Sub

    ''' <summary>
    ''' The flag is set before loading, because SetAuftragDaten reads it during this first load.
    ''' </summary>
    Public Sub New(ByVal AuftragNr As String, ByVal AdressenSofortLaden As Boolean)
        Me.New()
        Me.AdressenSofortLaden = AdressenSofortLaden
        SetAuftragDaten(AuftragNr)
    End Sub

    Public Overrides Sub ReadFromDataRow(ByVal Row As DataRow)

    End Sub

    ''' <summary>
    ''' Stamps the date only while the order row is in Modified state, like PropertyChanged, but
    ''' without catching errors.
    ''' </summary>
    Public Sub SetLetztAenderDatum()
        If AuftragDaten.RowState = DataRowState.Modified Then
            LetzteAenderung = Date.Today
        End If
    End Sub
End Class
