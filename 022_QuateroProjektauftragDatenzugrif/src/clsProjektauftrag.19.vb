' Records status-change timestamps for a project order, converts prices between net and gross
' according to the order's VAT mode, and switches the background update checks of the position
' collections on and off. It also loads print texts, probes MemoMeister and Craftnote project
' data, raises property-change notifications by reflection, and tracks which files are sent as
' ZUGFeRD attachments. The second part loads all minute-price rows into an observable collection.
' Each row is wrapped in an object whose setters write straight into the DataRow and then raise
' PropertyChanged. Option Compare Text makes every string comparison and InStr in the file
' case-insensitive.
Option Compare Text
Imports Quatero.Basis.DataSets.tblAuftrag_Minutenpreise
Imports Quatero.Basis.DataSets.tblAuftrag_MinutenpreiseTableAdapters
Imports Quatero.Basis.DataSets
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_StatuswechselTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_SonstDatenTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_LiefertermineTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_StatusTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_TexteTableAdapters
Imports System.Collections.ObjectModel
Imports Quatero.Basis.DataSets.tblAuftrag_MWSTSaetze
Imports Quatero.Basis.DataSets.tblAuftrag_MWSTSaetzeTableAdapters
Imports Quatero.ProjektRegieauftrag.Basis
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.Datentypen

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements IProjektRegieVorgang
    Implements IDisposable
    Implements IZUGFeRDErzeugung
    Implements IZUGFeRD_DateianhangVerarbeitung
#Region "Propertiesveränderungsevent"
#End Region

    ''' <summary>
    ''' Handler signatures for the order's events. The detail-process delegates carry the order
    ''' status and the process key, and the SonstKey delegate carries the old and new key.
    ''' </summary>
    Public Delegate Sub AktPositionenChangedEventHandler()
    Public Delegate Sub AllowAddDeleteChangedEventHandler()
    Public Delegate Sub AuftragStatusGewechseltEventHandler()
    Public Delegate Sub DetailVorgangAngelegtEventHandler(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal Key As String)
    Public Delegate Sub DetailVorgangGelöschtEventHandler(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal Key As String)
    Public Delegate Sub SonstKeyChangedEventHandler(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal AlterSonstKey As String, ByVal NeuerSonstKey As String)

    ''' <summary>
    ''' KomplettBerücksichtigen uses -1, the integer value of VB True, so a Boolean converted to
    ''' this enum gives KomplettBerücksichtigen for True and NichtBerücksichtigen for False.
    ''' </summary>
    Public Enum TypZuAbschlagDBBeachtung As Integer
        NichtBerücksichtigen = 0
        KomplettBerücksichtigen = -1
        NurAufschlaganteilBerücksichtigen = 2
    End Enum

    'Zur Zwischenspeicherung der Hintergrundprüfungsdaten

    Public Sub SetStatuswechselDatum(ByVal AStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String)
        ' Loads the status-change table for AuftragNr on first use and keeps it cached. It stamps
        ' the current time on matching rows, or adds a new row when none matches, and then writes
        ' the table back to the database.
        Dim brfound As Boolean
        ' For statuses that need a SonstKey, an empty key records nothing, so no row is created
        ' without a key.
        If evrovanProjektauftrag.SonstKeyRelevant(AStatus, True) AndAlso SonstKey = "" Then Exit Sub
        If objDTAuftragStatuswechsel Is Nothing Then
            Dim dadaStatuswechsel As New Auftrag_StatuswechselTableAdapter
            objDTAuftragStatuswechsel = dadaStatuswechsel.GetDataByAuftragNr(AuftragNr)
            dadaStatuswechsel = Nothing
        End If
        For Each zRow In objDTAuftragStatuswechsel
            ' Every matching row is stamped, not just the first. When the key is relevant it must
            ' also match, and because of Option Compare Text "ab" matches "AB".
            If zRow.Status = AStatus AndAlso (Not evrovanProjektauftrag.SonstKeyRelevant(AStatus, True) OrElse SonstKey = zRow.SonstKey) Then
                zRow.WechselDatum = DateTime.Now
                brfound = True
            End If
        Next
        If Not brfound Then
            If evrovanProjektauftrag.SonstKeyRelevant(AStatus, True) Then
                objDTAuftragStatuswechsel.AddAuftrag_StatuswechselRow(AuftragNr, AStatus, SonstKey, DateTime.Now)
            Else
                ' Statuses without a relevant key are stored with "-" as the key, so there is one
                ' row per status.
                objDTAuftragStatuswechsel.AddAuftrag_StatuswechselRow(AuftragNr, AStatus, "-", DateTime.Now)
            End If
        End If
        ' If Update fails, the cached table is reloaded from the database. This discards the
        ' pending change, and the exception is not passed on, so the caller gets no sign of the
        ' failure.
        Try
            Dim dadaStatuswechsel As New Auftrag_StatuswechselTableAdapter
            dadaStatuswechsel.Update(objDTAuftragStatuswechsel)
            dadaStatuswechsel = Nothing
        Catch ex As Exception
            Dim dadaStatuswechsel As New Auftrag_StatuswechselTableAdapter
            objDTAuftragStatuswechsel = dadaStatuswechsel.GetDataByAuftragNr(AuftragNr)
            dadaStatuswechsel = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the net price for the active VAT mode, checked in this order: incl, mit, ohne/§13.
    ''' For example, with UST 19 in incl mode, 119 / 1.19 = 100 before SetNachkomma(…, 2). In the
    ''' other modes the price is already net and comes back unchanged. If no mode flag is set, an
    ''' exception is thrown.
    ''' </summary>
    Public Function BerechneNettopreis(ByVal APreis As Double) As Double
        If RechnungInclMehrwertsteuer Then
            Return SetNachkomma(APreis / (1 + (UST / 100)), 2)
        ElseIf RechnungMitMehrwertsteuer Then
            Return APreis
        ElseIf RechnungOhneMehrwertsteuer OrElse RechnungParagraph13 Then
            Return APreis
        Else
            Throw New Exception("hm")
        End If
    End Function
    ''' <summary>
    ''' Mirror of BerechneNettopreis. Only in mit mode is the VAT added, for example with UST 19,
    ''' 100 * 1.19 = 119 before SetNachkomma(…, 2). Incl, ohne and §13 prices are returned as given,
    ''' and no mode flag set throws.
    ''' </summary>
    Public Function BerechneBruttopreis(ByVal APreis As Double) As Double
        If RechnungInclMehrwertsteuer Then
            Return APreis
        ElseIf RechnungMitMehrwertsteuer Then
            Return SetNachkomma(APreis * (1 + (UST / 100)), 2)
        ElseIf RechnungOhneMehrwertsteuer OrElse RechnungParagraph13 Then
            Return APreis
        Else
            Throw New Exception("hm")
        End If
    End Function


    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Detaches the ColumnChanged and MWST CollectionChanged handlers so the tables no longer
        ' call back into this object. Only objProjekteDT is set to Nothing. disposedValue is set
        ' even when disposing is False, so any later call does nothing.
        If Not Me.disposedValue Then
            If disposing Then
                If objProjekteDT IsNot Nothing Then
                    RemoveHandler objProjekteDT.ColumnChanged, AddressOf HandlerDataColumnChanged
                    objProjekteDT = Nothing
                End If
                If objMWSTSaetze IsNot Nothing Then
                    RemoveHandler objMWSTSaetze.CollectionChanged, AddressOf MWSTCollectionChanged
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie Bereinigungscode in Dispose(disposing As Boolean) oben ein.
        Dispose(True)
    End Sub


    ''' <summary>
    ''' The invoice number is locked if editing the final-invoice status is not allowed. Otherwise
    ''' it is locked only when it is non-empty, already exists as a debtor record, and the global
    ''' number check is not suppressed.
    ''' </summary>
    Public ReadOnly Property RechnungNrGesperrt As Boolean
        Get
            If CheckBearbeitenErlaubt(evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, RechnungNr, "", False, False) Then
                If RechnungNr <> "" AndAlso Debitoren.Allgemein.DebitorBase.ExistsInDb(RechnungNr) AndAlso Not GlobaleVorgaben.Debitoren_RgNrCheckUnterdrücken Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        End Get
    End Property


#Region "Hintergrunddatencheck"

    ''' <summary>
    ''' Appends one pair {collection, current CheckFremdupdates flag} per position collection. Call
    ''' it before HintergrundDatencheckDeAktivieren so the restore below can bring back the earlier
    ''' flags.
    ''' </summary>
    Public Sub SaveHintergrundDatencheckEinstellungen()
        If PositionenZuStatusCollection IsNot Nothing Then
            If objColHintergrundDaten Is Nothing Then
                ' The list is never cleared here, so repeated saves pile up entries. The restore
                ' applies them in order, so for each collection the most recent save wins.
                objColHintergrundDaten = New Collection
            End If
            For Each ColPosDEL As clsPositionCollection In PositionenZuStatusCollection
                objColHintergrundDaten.Add({ColPosDEL, ColPosDEL.CheckFremdupdates})
            Next
        End If
    End Sub
    ''' <summary>
    ''' Writes each saved flag back to its collection. The elements are object arrays, so A(0) and
    ''' A(1) are late-bound. It does nothing if nothing was saved or there are no collections.
    ''' </summary>
    Public Sub RestoreintergrundDatencheckEinstellungen()
        If PositionenZuStatusCollection IsNot Nothing AndAlso objColHintergrundDaten IsNot Nothing Then
            For Each A In objColHintergrundDaten
                DirectCast(A(0), clsPositionCollection).CheckFremdupdates = A(1)
            Next
        End If
    End Sub
    Public Sub HintergrundDatencheckDeAktivieren(ByVal Aktivieren As Boolean)
        ' A global check interval of 0 seconds forces checks off, even when they are asked for.
        If Aktivieren AndAlso GlobaleVorgaben.CheckForUpdateSekunden = 0 Then Aktivieren = False
        If PositionenZuStatusCollection IsNot Nothing Then
            For Each ColPosDEL As clsPositionCollection In PositionenZuStatusCollection
                ColPosDEL.CheckFremdupdates = Aktivieren
            Next
        End If
    End Sub

#End Region

#Region "DruckText"
    ''' <summary>
    ''' The print texts for all statuses of the order are queried once and cached as the table's
    ''' DefaultView. Later changes in the database are not seen by this instance.
    ''' </summary>
    Public ReadOnly Property AuftragDrucktexte As DataView
        Get
            If objDTAuftragTexte Is Nothing Then
                ' PKey joins the status number, converted to varchar, with the text's LfdNr, for
                ' example status 12 and LfdNr "3" give "12;3". Single quotes in AuftragNr are
                ' doubled so the number stays one SQL string literal.
                Dim objDSTemp As DataSet = Basis.Datenbank.SqlConnect.OpenDataset($"SELECT Auftrag_Status.StatusText, CONVERT(varchar(3), Auftrag_Status.StatusNr,0) + ';' + Auftrag_Texte.LfdNr AS PKey , Auftrag_Texte.LfdNr, Auftrag_Texte.VText, Auftrag_Texte.SText, Auftrag_Texte.ZText FROM Auftrag_Texte INNER JOIN Auftrag_Status ON Auftrag_Texte.Status = Auftrag_Status.StatusNr WHERE Auftrag_Texte.AuftragNr='{Replace(AuftragNr, "'", "''")}'")
                Dim objDTTemp As DataTable = objDSTemp.Tables(0)
                objDTAuftragTexte = objDTTemp.DefaultView
            End If
            Return objDTAuftragTexte
        End Get
    End Property

#End Region

#Region "MemoMeisterLogik"
    ''' <summary>
    ''' Queries the database on every read with no caching. It needs MemoMeister to be both active
    ''' and logged in, and it looks for project rows of Typ 0.
    ''' </summary>
    Public ReadOnly Property MemoMeisterDatenVorhanden As Boolean
        Get
            If Basis.App.Globals.MemoMeisterAktiv AndAlso Basis.App.Globals.MemoMeisterLoggedIn Then

                Dim objDSTemp As DataSet = Basis.Datenbank.SqlConnect.OpenDataset($"SELECT [ProjektNummer]
                                  FROM MeMe_ProjektInfos WHERE Typ=0 AND Art='P' AND ProjektNummer='{Replace(AuftragNr, "'", "''")}'")
                Dim objDTTemp As DataTable = objDSTemp.Tables(0)
                Return objDTTemp.Rows.Count > 0
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same active-and-logged-in condition as MemoMeisterDatenVorhanden, but without a database
    ''' query.
    ''' </summary>
    Public ReadOnly Property MemoMeisterAktiv As Boolean
        Get
            Return Basis.App.Globals.MemoMeisterAktiv AndAlso Basis.App.Globals.MemoMeisterLoggedIn
        End Get
    End Property
    Public ReadOnly Property MemoMeisterZielverzeichnis As String
        Get
            Return "01 Quatero Dokumente"
        End Get
    End Property


#End Region

#Region "CraftnoteLogik"
    Public ReadOnly Property CraftnoteAktiv As Boolean
        Get
            Return Basis.App.Globals.CraftnoteAktiv
        End Get
    End Property
    ''' <summary>
    ''' Same lookup as MemoMeisterDatenVorhanden but for Typ 1 rows. It depends only on the
    ''' Craftnote switch, with no login check.
    ''' </summary>
    Public ReadOnly Property CraftnoteDatenVorhanden As Boolean
        Get
            If Basis.App.Globals.CraftnoteAktiv Then
                Dim objDSTemp As DataSet = Basis.Datenbank.SqlConnect.OpenDataset($"SELECT [ProjektNummer]
                        From MeMe_ProjektInfos Where Typ=1 AND Art='P' AND ProjektNummer ='{Replace(AuftragNr, "'", "''")}'")
                Dim objDTTemp As DataTable = objDSTemp.Tables(0)
                Return objDTTemp.Rows.Count > 0
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property CraftnoteZielverzeichnis As String
        Get
            Return "01 Quatero Dokumente"
        End Get
    End Property

#End Region

    ''' <summary>
    ''' OrElse skips the MemoMeister query when Craftnote data is already found, so at most two
    ''' queries run per read.
    ''' </summary>
    Public ReadOnly Property DigiProjektMappeDatenVorhanden As Boolean
        Get
            Return Me.CraftnoteDatenVorhanden OrElse Me.MemoMeisterDatenVorhanden
        End Get
    End Property

    ''' <summary>
    ''' Overridable hooks with empty bodies, so a derived class can supply its own wizard. Calling
    ''' them on this class does nothing.
    ''' </summary>
    Public Overridable Sub OpenAngebotWizzard()
    End Sub

    Public Overridable Sub OpenLieferscheinWizzard(ByVal FürLieferscheinNr As String)
    End Sub
    Public Overridable Sub OpenABRechnungWizzard(ByVal FürRechNr As String)
    End Sub
    Public Overridable Sub OpenGutschriftWizzard(ByVal FürGutschriftNr As String)
    End Sub

    ''' <summary>
    ''' Raises PropertyChanged for every public property typed Double, String, Byte, Integer or
    ''' Boolean. Properties of other types, such as DataView or collections, are skipped, so their
    ''' bindings are not refreshed here.
    ''' </summary>
    Public Overrides Sub NotifyAllPropertiesChanged()
        Dim ReflectionObject As Type = Me.GetType
        Dim Properties() As Reflection.PropertyInfo = ReflectionObject.GetProperties()
        For Each aProp In Properties
            Select Case aProp.PropertyType
                Case GetType(Double), GetType(String), GetType(Byte), GetType(Integer), GetType(Boolean)
                    PropertyChanged(aProp.Name)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Same filter as NotifyAllPropertiesChanged, restricted to names where InStr returns 1,
    ''' meaning they start with the prefix ignoring case. For example, "craft" matches
    ''' CraftnoteAktiv and CraftnoteDatenVorhanden.
    ''' </summary>
    Public Sub NotifyGefiltertPropertiesChanged(NameBeginntMit As String)
        Dim ReflectionObject As Type = Me.GetType
        Dim Properties() As Reflection.PropertyInfo = ReflectionObject.GetProperties()
        For Each aProp In Properties
            Select Case aProp.PropertyType
                Case GetType(Double), GetType(String), GetType(Byte), GetType(Integer), GetType(Boolean)
                    If InStr(aProp.Name, NameBeginntMit, vbTextCompare) = 1 Then
                        PropertyChanged(aProp.Name)
                    End If
            End Select
        Next
    End Sub


#Region "ZUGFeRD ueber Dateiausgabe"
    ''' <summary>
    ''' Files not registered as a ZUGFeRD attachment report False. Registered ones report their own
    ''' Uebertragen flag.
    ''' </summary>
    Public Function ZUGFeRD_Uebtragung(Dateiname As String) As Boolean Implements IZUGFeRD_DateianhangVerarbeitung.ZUGFeRD_Uebtragung
        Dim Dateianhang = ZUGFeRD_Dokumente.FindDateiname(Dateiname)
        If Dateianhang Is Nothing Then
            Return False
        Else
            Return Dateianhang.Uebertragen
        End If
    End Function

    ''' <summary>
    ''' Every item must be a clsFile, or the cast in the loop throws. An unknown file is added as a
    ''' new attachment, with True as the last constructor argument. A known file has its Uebertragen
    ''' flag flipped, so calling twice restores the old state.
    ''' </summary>
    Public Sub ToggleZUGFeRD_Uebtragung(Dateien As System.Collections.IList) Implements IZUGFeRD_DateianhangVerarbeitung.ToggleZUGFeRD_Uebtragung
        If Dateien IsNot Nothing Then
            For Each aFile As Basis.WPF.clsFile In Dateien
                Dim Dateianhang = ZUGFeRD_Dokumente.FindDateiname(aFile.FullFilename)
                If Dateianhang Is Nothing Then
                    ZUGFeRD_Dokumente.Add(New ProjektRegieauftrag.Basis.clsZUGFeRD_Dateianhang(Me, "", aFile.FullFilename, "", "", "", True))
                Else
                    Dateianhang.Uebertragen = Not Dateianhang.Uebertragen
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Attachments can be sent only when an XRechnung or a ZUGFeRD 2.1 document is produced.
    ''' </summary>
    Public Function ZUGFeRD_Uebertragung_Moeglich() As Boolean Implements IZUGFeRD_DateianhangVerarbeitung.ZUGFeRD_Uebertragung_Moeglich
        Return XRechnungErzeugen OrElse ZUGFeRD2_1_Erzeugen
    End Function

    ''' <summary>
    ''' Returns Nothing when the file is not registered, so callers must check the result.
    ''' </summary>
    Public Function ZUGFeRD_GetDateianhangObjekt(Dateiname As String) As IZUGFeRD_Dateianhang Implements IZUGFeRD_DateianhangVerarbeitung.ZUGFeRD_GetDateianhangObjekt
        Return ZUGFeRD_Dokumente.FindDateiname(Dateiname)
    End Function

#Region "IZUGFeRDErzeugung"

    ''' <summary>
    ''' Lets code that holds only the IProjektRegieVorgang interface raise ZUGFeRDDatenChanged on
    ''' this order.
    ''' </summary>
    Public Sub RaiseEvent_ZUGFeRDDatenChanged() Implements IProjektRegieVorgang.RaiseEvent_ZUGFeRDDatenChanged
        RaiseEvent ZUGFeRDDatenChanged()
    End Sub

#End Region

#End Region

End Class


''' <summary>
''' Holds one wrapper per minute-price row, loaded once when the collection is created.
''' </summary>
Public Class clsProjektauftragMinutenpreisCollection
    Inherits ObservableCollection(Of clsProjektauftragMinutenpreis)

    ''' <summary>
    ''' Keeps the connection passed to the constructor for callers of the collection.
    ''' </summary>
    Public Property Connection As SqlClient.SqlConnection

    Public Sub New(ByVal ACon As SqlClient.SqlConnection)
        Dim objProjektauftragMinutenpreisDT As New Auftrag_MinutenPreiseDataTable
        Dim objProjektauftragMinutenpreisDataADapter As New Auftrag_MinutenPreiseTableAdapter
        Dim objProjektauftragMinutenpreis As clsProjektauftragMinutenpreis

        Connection = ACon

        ' Fill runs the adapter's own query into a fresh table, so each collection works on its
        ' own copy of the rows.
        objProjektauftragMinutenpreisDataADapter.Fill(objProjektauftragMinutenpreisDT)

        For Each objProjektauftragMinutenpreisDR As Auftrag_MinutenPreiseRow In objProjektauftragMinutenpreisDT.Rows
            objProjektauftragMinutenpreis = New clsProjektauftragMinutenpreis(objProjektauftragMinutenpreisDR)
            ' MyBase.Add raises CollectionChanged for each row. No handler can be attached yet
            ' during construction, so nothing reacts to this loading.
            MyBase.Add(objProjektauftragMinutenpreis)
        Next

    End Sub

End Class

''' <summary>
''' Wraps one minute-price DataRow. Every setter writes straight into the row and then raises
''' PropertyChanged under the property's name. Changes stay in the in-memory table until some caller
''' saves it.
''' </summary>
Public Class clsProjektauftragMinutenpreis
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling

    Private objRow As Auftrag_MinutenPreiseRow

    ''' <summary>
    ''' Lists and combo boxes show the rounded minute price as the item's text.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return MontageProMinuteDaten
    End Function

    Public Property LfdNr As Integer
        Get
            Return objRow.LfdNr
        End Get
        Set(ByVal value As Integer)
            objRow.LfdNr = value
            PropertyChanged("LfdNr")
        End Set
    End Property
    Public Property MonteureAnzahl1 As Integer
        Get
            Return objRow.MonteuereAnzahl1
        End Get
        Set(ByVal value As Integer)
            objRow.MonteuereAnzahl1 = value
            PropertyChanged("MonteureAnzahl1")
        End Set
    End Property
    Public Property MonteureAnzahl2 As Integer
        Get
            Return objRow.MonteuereAnzahl2
        End Get
        Set(ByVal value As Integer)
            objRow.MonteuereAnzahl2 = value
            PropertyChanged("MonteureAnzahl2")
        End Set
    End Property
    Public Property MonteureAnzahl3 As Integer
        Get
            Return objRow.MonteuereAnzahl3
        End Get
        Set(ByVal value As Integer)
            objRow.MonteuereAnzahl3 = value
            PropertyChanged("MonteureAnzahl3")
        End Set
    End Property
    Public Property MonteureAnzahl4 As Integer
        Get
            Return objRow.MonteuereAnzahl4
        End Get
        Set(ByVal value As Integer)
            objRow.MonteuereAnzahl4 = value
            PropertyChanged("MonteureAnzahl4")
        End Set
    End Property
    Public Property MonteureAnzahl5 As Integer
        Get
            Return objRow.MonteuereAnzahl5
        End Get
        Set(ByVal value As Integer)
            objRow.MonteuereAnzahl5 = value
            PropertyChanged("MonteureAnzahl5")
        End Set
    End Property
    Public Property StundenLohn1 As Double
        Get
            Return objRow.StundenLohn1
        End Get
        Set(ByVal value As Double)
            objRow.StundenLohn1 = value
            PropertyChanged("StundenLohn1")
        End Set
    End Property
    Public Property StundenLohn2 As Double
        Get
            Return objRow.StundenLohn2
        End Get
        Set(ByVal value As Double)
            objRow.StundenLohn2 = value
            PropertyChanged("StundenLohn2")
        End Set
    End Property
    Public Property StundenLohn3 As Double
        Get
            Return objRow.StundenLohn3
        End Get
        Set(ByVal value As Double)
            objRow.StundenLohn3 = value
            PropertyChanged("StundenLohn3")
        End Set
    End Property
    Public Property StundenLohn4 As Double
        Get
            Return objRow.StundenLohn4
        End Get
        Set(ByVal value As Double)
            ' Writes through the untyped column indexer by name instead of the typed accessor. If
            ' the column is renamed, this fails only at runtime.
            objRow("StundenLohn4") = value
            PropertyChanged("StundenLohn4")
        End Set
    End Property
    Public Property StundenLohn5 As Double
        Get
            Return objRow.StundenLohn5
        End Get
        Set(ByVal value As Double)
            objRow.StundenLohn5 = value
            PropertyChanged("StundenLohn5")
        End Set
    End Property
    Public Property DurchschnittDaten As Double
        Get
            Return objRow.DurchschnittDaten
        End Get
        Set(ByVal value As Double)
            objRow.DurchschnittDaten = value
            PropertyChanged("DurchschnittDaten")
        End Set
    End Property
    Public Property LohngebundeneKosten As Double
        Get
            Return objRow.LohngebundeneKosten
        End Get
        Set(ByVal value As Double)
            objRow.LohngebundeneKosten = value
            PropertyChanged("LohngebundeneKosten")
        End Set
    End Property
    Public Property Gemeinkosten As Double
        Get
            Return objRow.Gemeinkosten
        End Get
        Set(ByVal value As Double)
            objRow.Gemeinkosten = value
            PropertyChanged("Gemeinkosten")
        End Set
    End Property
    Public Property AuslösetageProWoche As Double
        Get
            Return objRow.AuslösetageProWoche
        End Get
        Set(ByVal value As Double)
            objRow.AuslösetageProWoche = value
            PropertyChanged("AuslösetageProWoche")
        End Set
    End Property
    Public Property AuslösungProTag As Double
        Get
            Return objRow.AuslösungProTag
        End Get
        Set(ByVal value As Double)
            objRow.AuslösungProTag = value
            PropertyChanged("AuslösungProTag")
        End Set
    End Property
    ''' <summary>
    ''' Derived value with no column of its own. It equals Sonderkosten plus the weekly allowance
    ''' spread over working hours minus travel hours, using 1 when that difference is 0. For
    ''' example, Sonderkosten 2, 5 days at 30, and 40 − 10 hours give 2 + 150 / 30 = 7.
    ''' </summary>
    Public Property AuslösungProStd As Double
        Get
            Return Sonderkosten + ((AuslösetageProWoche * AuslösungProTag) / IIf(ArbeitsstdProWoche - FahrStdProWoche = 0.0, 1, (ArbeitsstdProWoche - FahrStdProWoche)))
        End Get
        Set(ByVal value As Double)
            ' Inverse of the getter: it solves for AuslösungProTag, for example 7 gives (7 − 2) *
            ' 30 / 5 = 30. With 0 allowance days, the divisor 1 stores (value − Sonderkosten) *
            ' hours, but the getter then returns only Sonderkosten.
            AuslösungProTag = ((value - Sonderkosten) * IIf(ArbeitsstdProWoche - FahrStdProWoche = 0.0, 1, (ArbeitsstdProWoche - FahrStdProWoche))) / IIf(AuslösetageProWoche = 0, 1, AuslösetageProWoche)
            PropertyChanged("AuslösungProStd")
        End Set
    End Property
    Public Property ArbeitsstdProWoche As Double
        Get
            Return objRow.ArbeitsstdProWoche
        End Get
        Set(ByVal value As Double)
            objRow.ArbeitsstdProWoche = value
            PropertyChanged("ArbeitsstdProWoche")
        End Set
    End Property
    Public Property FahrStdProWoche As Double
        Get
            Return objRow.FahrStdProWoche
        End Get
        Set(ByVal value As Double)
            objRow.FahrStdProWoche = value
            PropertyChanged("FahrStdProWoche")
        End Set
    End Property
    Public Property Sonderkosten As Double
        Get
            Return objRow.Sonderkosten
        End Get
        Set(ByVal value As Double)
            objRow.Sonderkosten = value
            PropertyChanged("Sonderkosten")
        End Set
    End Property
    Public Property GruppenMinuten As Boolean
        Get
            Return objRow.GruppenMinuten
        End Get
        Set(ByVal value As Boolean)
            objRow.GruppenMinuten = value
            PropertyChanged("GruppenMinuten")
        End Set
    End Property
    ''' <summary>
    ''' The value is rounded to two places on both read and write. Math.Round rounds halves to even,
    ''' so 0.125 is stored as 0.12.
    ''' </summary>
    Public Property MontageProMinuteDaten As Double
        Get
            Return Math.Round(objRow.MontageProMinuteDaten, 2)
        End Get
        Set(ByVal value As Double)
            objRow.MontageProMinuteDaten = Math.Round(value, 2)
            PropertyChanged("MontageProMinuteDaten")
        End Set
    End Property

    Public Property Bemerkung As String
        Get
            Return objRow.Bemerkung
        End Get
        Set(ByVal value As String)
            objRow.Bemerkung = value
            PropertyChanged("Bemerkung")
        End Set
    End Property


    Public Overrides Sub Delete()
    End Sub

    ''' <summary>
    ''' The row stays owned by its DataTable. The wrapper keeps only a reference, so edits made
    ''' through it show up in that table.
    ''' </summary>
    Public Sub New(ByVal R As Auftrag_MinutenPreiseRow)
        objRow = R
    End Sub

End Class
