' Supplies application-wide defaults for orders and work orders as properties on a partial class.
' Each property is backed by a lazily created setting object, a registry value or a cached field.
' Most setting-backed getters create their VorgabeInt or VorgabeStr on first read and add it to
' objColVorgabeObjekte, so WerteLaden and WerteSpeichern reach it through that collection as well
' as through the fields they load and save by name. A property that was never read has no backing
' object yet, which is why most calls on these fields check for Nothing first. The VAT rate list
' is built once from the database and adjusted by the deviating-rate settings in App.Globals.
Imports System.Collections.ObjectModel

Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

Partial Public Class clsVorgaben

    ' 13.04.2021: Abweichende MWST Sätze auch für Rohstoffe
    Public ReadOnly Property MWSTSaetze() As ObservableCollection(Of clsGlobalerMWSTSatz)
        Get
            ' The list is built only on the first read and then cached. Later reads return the
            ' same collection, so rate rows or a date window that change after the first read are
            ' not picked up by this getter.
            If objMWSTSaetze Is Nothing Then
                objMWSTSaetze = New ObservableCollection(Of clsGlobalerMWSTSatz)
                ' A fixed entry built from 3, 0 and "ohne" always comes first, ahead of the
                ' database rows, so the list has at least one entry even when no active rows
                ' exist.
                objMWSTSaetze.Add(New clsGlobalerMWSTSatz(3, 0, "ohne"))

                Dim MWStSätze As New Quatero.Basis.DataSets.tblVorgabe_MWSTSaetzeTableAdapters.Vorgabe_MWSTSaetzeTableAdapter
                ' Only rows returned for the active flag True become entries; the table is the
                ' only thing used after this call.
                Dim tblVorgabe_MWSTSaetze As Quatero.Basis.DataSets.tblVorgabe_MWSTSaetze.Vorgabe_MWSTSaetzeDataTable = MWStSätze.GetDataByAktiv(True)
                MWStSätze = Nothing

                ' With zero rows the list keeps only the fixed first entry.
                If tblVorgabe_MWSTSaetze.Rows.Count > 0 Then
                    For Each Row As Quatero.Basis.DataSets.tblVorgabe_MWSTSaetze.Vorgabe_MWSTSaetzeRow In tblVorgabe_MWSTSaetze.Rows
                        ' The deviating-rate override below is applied to this new object only;
                        ' nothing here writes back to the table.
                        Dim neu As New clsGlobalerMWSTSatz(Row)
                        ' 13.04.2021: Abweichende MWST Sätze auch für Rohstoffe
                        If Quatero.Basis.App.Globals.MwstAbweichend_Aktiv Then
                            ' Both ends of the window are inclusive, and Date.Today has no time
                            ' part, so the override applies on every day from MwstAbweichend_Ab
                            ' through MwstAbweichend_Bis.
                            If Quatero.Basis.App.Globals.MwstAbweichend_Ab <= Date.Today AndAlso Date.Today <= Quatero.Basis.App.Globals.MwstAbweichend_Bis Then
                                ' Only entries with ID 1 and ID 2 are overridden; every other ID
                                ' keeps the rate it was built with from its row.
                                If neu.ID = 1 Then
                                    ' The global setting holds a percentage, so it is divided by
                                    ' 100; for example, a full rate of 16 becomes 0.16 here.
                                    neu.MWSTSatzDezimal = Quatero.Basis.App.Globals.MwstAbweichend_VollSatz / 100
                                ElseIf neu.ID = 2 Then
                                    neu.MWSTSatzDezimal = Quatero.Basis.App.Globals.MwstAbweichend_HalbSatz / 100
                                End If
                            End If
                        End If
                        ' Entries are added in the order the table returns them, each after any
                        ' override has been applied.
                        objMWSTSaetze.Add(neu)
                    Next
                End If


            End If
            Return objMWSTSaetze
        End Get
    End Property

    Const Key_AUFTR_CheckForUpdate = "AUFTR_CheckForUpdate"
    Const Key_REGIE_CheckForUpdate = "REGIE_CheckForUpdate"

    Const Key_GAEB_OrdNrAuto = "GAEB_OrdNrAuto"

    ' 25.10.2013

    Friend Const Key_MaterialEKRohstoffZuschlaegeKalkulieren = "MaterialEKRohstoffZuschlaegeKalkulieren"

    ''' <summary>
    ''' Rereads stored values into the backing objects: a fixed list of fields is loaded by name,
    ''' then every object registered in objColVorgabeObjekte is loaded.
    ''' </summary>
    Public Overridable Sub WerteLaden()

        ' 10.06.2013
        ' Ab-Email
        If Not strABErläuterung Is Nothing Then
            strABErläuterung.Load()
        End If

        ' These loads run without a Nothing check, unlike the guarded calls further down, so these
        ' fields must already exist when WerteLaden is called.
        blnAuchBeiGAEBBieter_ZeilenTypZuweisen.Load()

        ' Artikel-Zuschlagschlüssel
        objArtZuSchl.Load()

        ' Lagerbuchung in Negativbestand
        objLagerbuchungInNegativbestandErlaubt.Load()


        objAUFTR_UPosKalk.Load()

        objAUFTR_SachbearbProStatus.Load()
        objAUFTR_WarnungBeiSTLBTextÄnderung.Load()

        objAUFTR_LangtextAusgabeSetzen.Load()

        objAUFTR_KalkBestaetigungNotwendig.Load()
        objAUFTR_GleicheArtikelAnzeigen.Load()
        objAUFTR_VerschMWSTSaetze.Load()

        ' 20.01.2010
        If Not objAUFTR_DBWarngrenze Is Nothing Then objAUFTR_DBWarngrenze.Load()
        ' Guarded calls load only objects that already exist, usually because their property
        ' getter has been read; an object not yet created is skipped.
        If Not objAUFTR_LeerpositionenAmEndeLoeschen Is Nothing Then objAUFTR_LeerpositionenAmEndeLoeschen.Load()
        ' 26.01.2011:
        If Not objSkontosatz Is Nothing Then objSkontosatz.Load()
        If Not objSkontoziel Is Nothing Then objSkontoziel.Load()
        If Not objZahlungsziel Is Nothing Then objZahlungsziel.Load()
        ' 01.06.2011:
        If Not objAUFTR_CheckForUpdateSekunden Is Nothing Then objAUFTR_CheckForUpdateSekunden.Load()

        If Not objAUFTR_LeerpositionenAmEndeLoeschen Is Nothing Then objAUFTR_LeerpositionenAmEndeLoeschen.Load()
        If Not objAUFTR_MinutenProArbeitswerte Is Nothing Then objAUFTR_MinutenProArbeitswerte.Load()
        If Not objAUFTR_UseArbeitswerte Is Nothing Then objAUFTR_UseArbeitswerte.Load()

        ' 12.10.2010
        If dblRegie_MultiVorgabe <> -1 Then dblRegie_MultiVorgabe = RegistryDouble.GetSetting(RegistrySection.Regie_Vorgaben, "MultiVorgabe", 1.0)
        ' Both multiplier fields are read from the Regie_Vorgaben registry section with 1.0 as the
        ' fallback, unless the field currently holds -1.
        If dblRegie_MultiListeVorgabe <> -1 Then dblRegie_MultiListeVorgabe = RegistryDouble.GetSetting(RegistrySection.Regie_Vorgaben, "MultiListeVorgabe", 1.0)

        ' 04.05.2011
        If Not objRegie_Mareon2Schnittstelle Is Nothing Then objRegie_Mareon2Schnittstelle.Load()
        If Not objRegie_Mareon2_AutoZuAbschlag Is Nothing Then objRegie_Mareon2_AutoZuAbschlag.Load()

        ' 19.03.2012
        If Not objREGIE_MinutenProArbeitswertArbeitsauftrag Is Nothing Then objREGIE_MinutenProArbeitswertArbeitsauftrag.Load()
        If Not objREGIE_MinutenProArbeitswertWartungsauftrag Is Nothing Then objREGIE_MinutenProArbeitswertWartungsauftrag.Load()
        If Not objREGIE_MinutenProArbeitswertWartungsrechnung Is Nothing Then objREGIE_MinutenProArbeitswertWartungsrechnung.Load()
        If Not objREGIE_UseArbeitswerte Is Nothing Then objREGIE_UseArbeitswerte.Load()

        ' 04.07.2012
        If Not objAUFTR_RegieEinfgArt Is Nothing Then objAUFTR_RegieEinfgArt.Load()

        ' 15.10.2012: Bearbeitungsstatus nach Rechnungsdruck
        If Not objAUFTR_BearbStatusSRNachDebi Is Nothing Then objAUFTR_BearbStatusSRNachDebi.Load()
        If Not objREGIE_BearbStatusSRNachDebi Is Nothing Then objREGIE_BearbStatusSRNachDebi.Load()

        If Not objAUFTR_VorgabeKommission Is Nothing Then objAUFTR_VorgabeKommission.Load()

        If Not objAUFTR_NettoRechbetragText Is Nothing Then objAUFTR_NettoRechbetragText.Load()

        ' The getters in this file register their objects here, so those objects are loaded
        ' through this loop. Some of them, such as objAUFTR_NettoRechbetragText and
        ' objAUFTR_VorgabeKommission, are also loaded by name above, so Load runs on them twice.
        For Each tmpVorgabe As Vorgabe In objColVorgabeObjekte
            tmpVorgabe.Load()
        Next

    End Sub

    ''' <summary>
    ''' Writes the current values back: named fields are saved first, then every object in
    ''' objColVorgabeObjekte, mirroring the order used in WerteLaden.
    ''' </summary>
    Public Overridable Sub WerteSpeichern()

        ' ProgBenutzerAlsSachbearb speichern
        ' 07.06.2013
        If Not strABErläuterung Is Nothing Then strABErläuterung.Save()

        If Not blnAuchBeiGAEBBieter_ZeilenTypZuweisen Is Nothing Then blnAuchBeiGAEBBieter_ZeilenTypZuweisen.Save()

        ' 27.02.2013: NEU:
        objArtZuSchl.Save()

        ' Lagerbuchung in Negativbestand
        objLagerbuchungInNegativbestandErlaubt.Save()

        ' Like the unguarded loads, these saves expect their fields to exist already.
        objAUFTR_UPosKalk.Save()

        objAUFTR_SachbearbProStatus.Save()
        objAUFTR_WarnungBeiSTLBTextÄnderung.Save()

        objAUFTR_LangtextAusgabeSetzen.Save()

        objAUFTR_KalkBestaetigungNotwendig.Save()
        objAUFTR_GleicheArtikelAnzeigen.Save()

        objAUFTR_VerschMWSTSaetze.Save()

        ' objRegie_VerschMWSTSaetze is saved here but has no matching named load in WerteLaden.
        objRegie_VerschMWSTSaetze.Save()

        ' 26.01.2011:
        If Not objSkontosatz Is Nothing Then objSkontosatz.Save()
        If Not objSkontoziel Is Nothing Then objSkontoziel.Save()
        If Not objZahlungsziel Is Nothing Then objZahlungsziel.Save()

        ' 01.06.2011:        
        If Not objAUFTR_CheckForUpdateSekunden Is Nothing Then objAUFTR_CheckForUpdateSekunden.Save()

        If Not objAUFTR_LeerpositionenAmEndeLoeschen Is Nothing Then objAUFTR_LeerpositionenAmEndeLoeschen.Save()

        If Not objAUFTR_MinutenProArbeitswerte Is Nothing Then objAUFTR_MinutenProArbeitswerte.Save()
        If Not objAUFTR_UseArbeitswerte Is Nothing Then objAUFTR_UseArbeitswerte.Save()

        ' 12.10.2010: 
        If dblRegie_MultiVorgabe <> -1 Then RegistryDouble.SaveSetting(RegistrySection.Regie_Vorgaben, "MultiVorgabe", dblRegie_MultiVorgabe)
        If dblRegie_MultiListeVorgabe <> 1 Then RegistryDouble.SaveSetting(RegistrySection.Regie_Vorgaben, "MultiListeVorgabe", dblRegie_MultiListeVorgabe)

        ' 04.05.2011
        If Not objRegie_Mareon2Schnittstelle Is Nothing Then objRegie_Mareon2Schnittstelle.Save()
        If Not objRegie_Mareon2_AutoZuAbschlag Is Nothing Then objRegie_Mareon2_AutoZuAbschlag.Save()


        ' 19.03.2012
        If Not objREGIE_MinutenProArbeitswertArbeitsauftrag Is Nothing Then objREGIE_MinutenProArbeitswertArbeitsauftrag.Save()
        If Not objREGIE_MinutenProArbeitswertWartungsauftrag Is Nothing Then objREGIE_MinutenProArbeitswertWartungsauftrag.Save()
        If Not objREGIE_MinutenProArbeitswertWartungsrechnung Is Nothing Then objREGIE_MinutenProArbeitswertWartungsrechnung.Save()
        If Not objREGIE_UseArbeitswerte Is Nothing Then objREGIE_UseArbeitswerte.Save()

        ' 04.07.2012
        If Not objArtikel_Mareon_HKZ Is Nothing Then objArtikel_Mareon_HKZ.Save()
        If Not objAUFTR_RegieEinfgArt Is Nothing Then objAUFTR_RegieEinfgArt.Save()

        ' 15.10.201: Bearbeitungsstatus nach Rechnungsdruck
        If objAUFTR_BearbStatusSRNachDebi IsNot Nothing Then objAUFTR_BearbStatusSRNachDebi.Save()
        If objREGIE_BearbStatusSRNachDebi IsNot Nothing Then objREGIE_BearbStatusSRNachDebi.Save()

        If Not objAUFTR_VorgabeKommission Is Nothing Then objAUFTR_VorgabeKommission.Save()

        ' The history lengths are written only when positive, so the -1 marker meaning "not yet
        ' read" and 0 never reach the registry, and a property that was never touched leaves its
        ' registry value unchanged.
        If intMaxLenPosHistorie > 0 Then RegistryInt.SaveSetting(RegistrySection.Auftr_Vorgaben, "WPF_MaxHistoryLen", intMaxLenPosHistorie)
        If intMaxLenPosHistorieRegie > 0 Then RegistryInt.SaveSetting(RegistrySection.Regie_Vorgaben, "WPF_MaxHistoryLen", intMaxLenPosHistorieRegie)

        ' NEU:
        If Not objAUFTR_CheckFälligkeiten Is Nothing Then objAUFTR_CheckFälligkeiten.Save()
        If Not objREGIE_CheckFälligkeiten Is Nothing Then objREGIE_CheckFälligkeiten.Save()

        If Not objAUFTR_NettoRechbetragText Is Nothing Then objAUFTR_NettoRechbetragText.Save()

        ' Objects registered by the getters are saved here; those also saved by name above are
        ' saved twice.
        For Each tmpVorgabe As Vorgabe In objColVorgabeObjekte
            tmpVorgabe.Save()
        Next

    End Sub

    ''' <summary>
    ''' Schreibgeschützter Zugriff auf App-Globals
    ''' </summary>
    Public ReadOnly Property MWSTSatz_voll() As Double
        Get
            ' Reads App.Globals on every call and returns the plain full rate, so a deviating full
            ' rate applied in MWSTSaetze is not reflected here.
            Return Quatero.Basis.App.Globals.MwstVollSatz
        End Get
    End Property


    Dim objAUFTR_DefaultZUGFeRD_Variante As VorgabeInt
    ' 05.03.2021: NEU: ---------------
    Public Property AUFTR_DefaultZUGFeRD_Variante() As Integer
        Get
            ' Created on first read with the key "AUFTR_DefaultZUGFeRD_Variante" and default 0,
            ' then registered so that WerteLaden and WerteSpeichern include it.
            If objAUFTR_DefaultZUGFeRD_Variante Is Nothing Then
                objAUFTR_DefaultZUGFeRD_Variante = New VorgabeInt("AUFTR_DefaultZUGFeRD_Variante", 0, False)
                objColVorgabeObjekte.Add(objAUFTR_DefaultZUGFeRD_Variante)
            End If
            Return objAUFTR_DefaultZUGFeRD_Variante.Wert
        End Get
        Set(ByVal Value As Integer)
            ' The comparison reads the getter first, which also creates the backing object when
            ' the setter runs before any read.
            If AUFTR_DefaultZUGFeRD_Variante <> Value Then
                objAUFTR_DefaultZUGFeRD_Variante.Wert = Value
            End If

            ' PropertyChanged is called even when the value did not change.
            Me.PropertyChanged("AUFTR_DefaultZUGFeRD_Variante")
        End Set
    End Property
    ' --------------------------------

    Dim objAUFTR_PreisArtikelInUposUebernehmen As VorgabeInt
    ' 20.01.2021: NEU: ---------------
    Public Property AUFTR_PreisArtikelInUposUebernehmen() As Boolean
        Get
            If objAUFTR_PreisArtikelInUposUebernehmen Is Nothing Then
                objAUFTR_PreisArtikelInUposUebernehmen = New VorgabeInt("AUFTR_PreisArtikelInUposUebernehmen", 0, False)
                objColVorgabeObjekte.Add(objAUFTR_PreisArtikelInUposUebernehmen)
            End If
            ' The value is stored as an integer, and any nonzero value reads as True.
            Return (objAUFTR_PreisArtikelInUposUebernehmen.Wert <> 0)
        End Get
        Set(ByVal Value As Boolean)
            If AUFTR_PreisArtikelInUposUebernehmen <> Value Then
                ' Assigning a Boolean to the integer Wert stores -1 for True and 0 for False; the
                ' getter's <> 0 test reads -1 back as True.
                objAUFTR_PreisArtikelInUposUebernehmen.Wert = Value
            End If

            Me.PropertyChanged("AUFTR_PreisArtikelInUposUebernehmen")
        End Set
    End Property
    ' --------------------------------

    ' 12.06.2020: Kalkulation im Leis_Pos direkt übernehmen
    Dim objAUFTR_PosOhneBerechnungMitKalkulieren As VorgabeInt
    ' 12.06.2020: NEU: ---------------
    Public Property AUFTR_PosOhneBerechnungMitKalkulieren() As Boolean
        Get
            ' The default here is 1, so this reads True until a different value is stored.
            If objAUFTR_PosOhneBerechnungMitKalkulieren Is Nothing Then
                ' 20.01.2021: Default 1
                objAUFTR_PosOhneBerechnungMitKalkulieren = New VorgabeInt("AUFTR_PosOhneBerechnungMitKalkulieren", 1, False)
                objColVorgabeObjekte.Add(objAUFTR_PosOhneBerechnungMitKalkulieren)
            End If
            Return (objAUFTR_PosOhneBerechnungMitKalkulieren.Wert <> 0)
        End Get
        Set(ByVal Value As Boolean)
            If AUFTR_PosOhneBerechnungMitKalkulieren <> Value Then
                objAUFTR_PosOhneBerechnungMitKalkulieren.Wert = Value
            End If

            Me.PropertyChanged("AUFTR_PosOhneBerechnungMitKalkulieren")
        End Set
    End Property
    ' --------------------------------

    ' 17.05.2019: 
    ''' <value><c>1</c> wenn Leiharbeiter kalkuliert werden soll,
    ''' sonst <c>0</c></value>
    ''' <returns>Leiharbeiter mitkalk: MitKalk: 1
    '''</returns>
    Public Property LeiharbeiterKalkulation() As Boolean
        Get
            ' Backed by a plain field rather than a registered setting object, so WerteLaden and
            ' WerteSpeichern do not handle it; the value is persisted only by the setter.
            Return m_blnLeiharbeiterKalkVorgabe
        End Get
        Set(ByVal Value As Boolean)
            If m_blnLeiharbeiterKalkVorgabe <> Value Then

                ' The value is saved immediately, and only when it changes; CInt(True) stores -1.
                m_blnLeiharbeiterKalkVorgabe = Value
                ' Gleichzeitig speichern
                VorgabeInt.SaveVorgabewert("AUFTR_LeiharbeiterKalk", CInt(Value))

            End If

            Me.PropertyChanged("LeiharbeiterKalkulation")
        End Set
    End Property

    ' 12.06.2020: Last-AufmaßPosition um 1 erhöhen.
    Dim objAUFTR_LastAufmaßPosMerken As VorgabeInt
    ' 12.06.2020: NEU: ---------------
    Public Property AUFTR_LastAufmaßPosMerken() As Boolean
        Get
            ' The key comes from the constant cAUFTR_LastAufmaßPosMerken.
            If objAUFTR_LastAufmaßPosMerken Is Nothing Then
                objAUFTR_LastAufmaßPosMerken = New VorgabeInt(cAUFTR_LastAufmaßPosMerken, 0, False)
                objColVorgabeObjekte.Add(objAUFTR_LastAufmaßPosMerken)
            End If
            Return (objAUFTR_LastAufmaßPosMerken.Wert <> 0)
        End Get
        Set(ByVal Value As Boolean)
            If AUFTR_LastAufmaßPosMerken <> Value Then
                objAUFTR_LastAufmaßPosMerken.Wert = Value
            End If

            ' The notification name is the constant's text, not a literal property name.
            Me.PropertyChanged(cAUFTR_LastAufmaßPosMerken)
        End Set
    End Property


    ''' <value><c>True</c> in EK-Kalkulation Rohstoff-Zuschläge mitkalkuliert werden sollen,
    ''' sonst <c>False</c></value>
    ''' <returns><c>True</c> wenn in EK-Kalkulation Rohstoff-Zuschläge mitkalkuliert werden sollen,
    '''  sonst <c>False </c></returns>
    Public Property MaterialEKRohstoffZuschlaegeKalkulieren() As Boolean
        Get
            ' Not registered in objColVorgabeObjekte; it is persisted only by the setter below.
            Return blnMaterialEKRohstoffZuschlaegeKalkulieren
        End Get
        Set(ByVal Value As Boolean)
            ' Unlike the other setters, this one saves on every call, even when the value is
            ' unchanged, using CInt(Value), which is -1 for True.
            blnMaterialEKRohstoffZuschlaegeKalkulieren = Value

            ' Gleichzeitig speichern
            VorgabeInt.SaveVorgabewert(Key_MaterialEKRohstoffZuschlaegeKalkulieren, CInt(Value))

            Me.PropertyChanged("MaterialEKRohstoffZuschlaegeKalkulieren")
        End Set
    End Property

    ' NEU:
    Private objAUFTR_ProgBenutzerAlsSachb As VorgabeInt
    ''' <summary>
    ''' Created with True as the third constructor argument, where the earlier properties pass
    ''' False; this setter calls no PropertyChanged.
    ''' </summary>
    Public Property AUFTR_ProgBenutzerAlsSachbearbeiter() As Boolean
        Get
            If objAUFTR_ProgBenutzerAlsSachb Is Nothing Then
                objAUFTR_ProgBenutzerAlsSachb = New VorgabeInt("AUFTR_ProgBenutzerAlsSachb", 0, True)
                objColVorgabeObjekte.Add(objAUFTR_ProgBenutzerAlsSachb)
            End If
            Return Not objAUFTR_ProgBenutzerAlsSachb.Wert = 0
        End Get
        Set(ByVal Value As Boolean)
            ' Equal values exit early; the comparison also creates the backing object through the
            ' getter.
            If AUFTR_ProgBenutzerAlsSachbearbeiter = Value Then Exit Property
            ' CInt(True) is -1, which the getter's Not ... = 0 test reads back as True.
            objAUFTR_ProgBenutzerAlsSachb.Wert = CInt(Value)
        End Set
    End Property

    ' 19.04.2010
    Dim objAUFTR_DefaultAdrUntergruppe As VorgabeInt
    Public Property AUFTR_DefaultAdrUntergruppe() As Integer
        Get
            If objAUFTR_DefaultAdrUntergruppe Is Nothing Then
                ' The default is -1 rather than 0.
                objAUFTR_DefaultAdrUntergruppe = New VorgabeInt("AUFTR_DefaultAdrUntergruppe", -1, True)
                objColVorgabeObjekte.Add(objAUFTR_DefaultAdrUntergruppe)
            End If
            Return objAUFTR_DefaultAdrUntergruppe.Wert
        End Get
        Set(ByVal Value As Integer)
            If AUFTR_DefaultAdrUntergruppe = Value Then Exit Property
            objAUFTR_DefaultAdrUntergruppe.Wert = Value
        End Set
    End Property

    ' 23.10.2012
    Public Property AUFTR_CheckFaelligkeiten() As Boolean
        Get
            ' The field is also saved by name in WerteSpeichern and, once created here, again
            ' through the collection loop.
            If objAUFTR_CheckFälligkeiten Is Nothing Then
                objAUFTR_CheckFälligkeiten = New VorgabeInt("AUFT_CheckFälligkeiten", 0, True)
                objColVorgabeObjekte.Add(objAUFTR_CheckFälligkeiten)
            End If
            Return Not objAUFTR_CheckFälligkeiten.Wert = 0
        End Get
        Set(ByVal Value As Boolean)
            If AUFTR_CheckFaelligkeiten = Value Then Exit Property
            objAUFTR_CheckFälligkeiten.Wert = CInt(Value)
        End Set
    End Property

    ' 04.05.2013
    Dim objAUFTR_Aufmass_KopierePaketPosLVMenge As VorgabeInt
    Public Property AUFTR_Aufmass_KopierePaketPosLVMenge() As Boolean
        Get
            If objAUFTR_Aufmass_KopierePaketPosLVMenge Is Nothing Then
                objAUFTR_Aufmass_KopierePaketPosLVMenge = New VorgabeInt(cAUFTR_Aufmass_KopierePaketPosLVMenge, 0, True)
                objColVorgabeObjekte.Add(objAUFTR_Aufmass_KopierePaketPosLVMenge)
            End If
            Return objAUFTR_Aufmass_KopierePaketPosLVMenge.Wert <> 0
        End Get
        Set(ByVal Value As Boolean)

            ' Reading the getter in this comparison creates the backing object before Wert is
            ' assigned.
            If AUFTR_Aufmass_KopierePaketPosLVMenge = Value Then Exit Property
            objAUFTR_Aufmass_KopierePaketPosLVMenge.Wert = CInt(Value)

        End Set
    End Property

    ' 14.08.2013
    Dim objAUFTR_Aufmass_KopiereZuschlagPosLVMenge As VorgabeInt
    Public Property AUFTR_Aufmass_KopiereZuschlagPosLVMenge() As Boolean
        Get
            If objAUFTR_Aufmass_KopiereZuschlagPosLVMenge Is Nothing Then
                objAUFTR_Aufmass_KopiereZuschlagPosLVMenge = New VorgabeInt(cAUFTR_Aufmass_KopiereZuschlagPosLVMenge, 0, True)
                objColVorgabeObjekte.Add(objAUFTR_Aufmass_KopiereZuschlagPosLVMenge)
            End If
            Return objAUFTR_Aufmass_KopiereZuschlagPosLVMenge.Wert <> 0
        End Get
        Set(ByVal Value As Boolean)

            ' Same pattern as the property above: compare via the getter, then store CInt(Value),
            ' which is -1 for True.
            If AUFTR_Aufmass_KopiereZuschlagPosLVMenge = Value Then Exit Property
            objAUFTR_Aufmass_KopiereZuschlagPosLVMenge.Wert = CInt(Value)

        End Set
    End Property

    ' 19.01.2021: Zusatzfeld für Debi: Netto-Rechbetrag
    Public Property AUFTR_NettoRechbetragText() As String
        Get
            ' This is a string setting (VorgabeStr) and is also loaded and saved by name in
            ' WerteLaden and WerteSpeichern.
            If objAUFTR_NettoRechbetragText Is Nothing Then
                objAUFTR_NettoRechbetragText = New VorgabeStr("AUFTR_PH_NettoRechbetrag", "", True)
                objColVorgabeObjekte.Add(objAUFTR_NettoRechbetragText)
            End If
            Return objAUFTR_NettoRechbetragText.Wert

        End Get
        Set(ByVal value As String)
            ' This setter does not create the object, so the getter must have been read before the
            ' setter is used.
            objAUFTR_NettoRechbetragText.Wert = value
        End Set
    End Property

    ' 11.01.2018:
    Dim objAUFTR_VorgabeKommission As VorgabeInt
    Public Property AUFTR_VorgabeKommission() As Integer
        Get
            If objAUFTR_VorgabeKommission Is Nothing Then
                ' The key comes from the constant cAUFTR_VorgabeKommission; the setter stores a
                ' value only when it differs from the current one.
                objAUFTR_VorgabeKommission = New VorgabeInt(cAUFTR_VorgabeKommission, 0, True)
                objColVorgabeObjekte.Add(objAUFTR_VorgabeKommission)
            End If
            Return objAUFTR_VorgabeKommission.Wert
        End Get
        Set(ByVal Value As Integer)

            If AUFTR_VorgabeKommission = Value Then Exit Property
            objAUFTR_VorgabeKommission.Wert = Value

        End Set
    End Property

    ' 28.02.2020
    Dim objAUFTR_StapelCFGTestmodus As VorgabeInt
    Public Property AUFTR_StapelCFGTestmodus() As Integer
        Get
            If objAUFTR_StapelCFGTestmodus Is Nothing Then
                ' The default 2 acts as an undecided marker that is resolved right after creation.
                objAUFTR_StapelCFGTestmodus = New VorgabeInt("AUFTR_StapelCFGTestmodus", 2, True)
                objColVorgabeObjekte.Add(objAUFTR_StapelCFGTestmodus)
                ' Only a value of 2 after creation is replaced: with a debugger attached it
                ' becomes 1, otherwise 0. A stored 0 or 1 is kept as it is.
                If objAUFTR_StapelCFGTestmodus.Wert = 2 Then
                    If Debugger.IsAttached Then
                        objAUFTR_StapelCFGTestmodus.Wert = 1
                    Else
                        objAUFTR_StapelCFGTestmodus.Wert = 0
                    End If
                End If
            End If
            ' The setter assigns without comparing or creating the object, so it needs a prior
            ' read of this getter.
            Return objAUFTR_StapelCFGTestmodus.Wert
        End Get
        Set(ByVal Value As Integer)

            ' Immer setzen
            objAUFTR_StapelCFGTestmodus.Wert = Value

        End Set
    End Property

    ' 05.11.2012
    Dim objAUFTR_RegieEinfgArt As VorgabeInt
    Public Property AUFTR_RegievorgangEinfuegeArt() As Integer
        Get
            If objAUFTR_RegieEinfgArt Is Nothing Then
                ' The default is 1; the setter assigns directly and needs the object to exist from
                ' a prior read.
                objAUFTR_RegieEinfgArt = New VorgabeInt("AUFTR_RegieEinfgArt", 1, False)
                objColVorgabeObjekte.Add(objAUFTR_RegieEinfgArt)
            End If
            Return objAUFTR_RegieEinfgArt.Wert
        End Get
        Set(ByVal Value As Integer)
            objAUFTR_RegieEinfgArt.Wert = Value
        End Set
    End Property

    ' 20.04.2011
    Private objAUFTR_SperreAufmassAppBlaetter As VorgabeInt
    Public Property AUFTR_SperreAufmassAppBlaetter() As Boolean
        Get
            If objAUFTR_SperreAufmassAppBlaetter Is Nothing Then
                objAUFTR_SperreAufmassAppBlaetter = New VorgabeInt("AUFTR_SperreAufmassAppBlaetter", 1, False)
                objColVorgabeObjekte.Add(objAUFTR_SperreAufmassAppBlaetter)
            End If
            ' Only exactly 1 counts as True; any other value, such as -1, reads as False, which is
            ' why the setter writes 1 or 0 explicitly instead of CInt(Value).
            Return objAUFTR_SperreAufmassAppBlaetter.Wert = 1
        End Get
        Set(ByVal Value As Boolean)
            ' The setter does not create the backing object, so it needs a prior read of the
            ' getter.
            If Value = True Then
                objAUFTR_SperreAufmassAppBlaetter.Wert = 1
            Else
                objAUFTR_SperreAufmassAppBlaetter.Wert = 0
            End If
        End Set
    End Property

    ' 01.06.2011
    Private objAUFTR_UseArbeitswerte As VorgabeInt
    Public Property AUFTR_UseArbeitswerte() As Boolean
        Get
            If objAUFTR_UseArbeitswerte Is Nothing Then
                objAUFTR_UseArbeitswerte = New VorgabeInt("Projekt_ArbZeit_Art", 1, False)
                objColVorgabeObjekte.Add(objAUFTR_UseArbeitswerte)
            End If
            ' As above, only exactly 1 reads as True, and the setter below writes 1 or 0
            ' explicitly to match.
            Return objAUFTR_UseArbeitswerte.Wert = 1
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                objAUFTR_UseArbeitswerte.Wert = 1
            Else
                objAUFTR_UseArbeitswerte.Wert = 0
            End If
        End Set
    End Property
    '' 01.06.2011
    Private objAUFTR_MinutenProArbeitswerte As VorgabeInt
    Public Property AUFTR_MinutenProArbeitswert() As Integer
        Get
            If objAUFTR_MinutenProArbeitswerte Is Nothing Then
                objAUFTR_MinutenProArbeitswerte = New VorgabeInt("Projekt_FKT_AW_Taktung", 0, False)
                objColVorgabeObjekte.Add(objAUFTR_MinutenProArbeitswerte)
            End If
            Return objAUFTR_MinutenProArbeitswerte.Wert
        End Get
        Set(ByVal Value As Integer)
            ' This setter creates and registers the object itself, so it works even before any
            ' read.
            If objAUFTR_MinutenProArbeitswerte Is Nothing Then
                objAUFTR_MinutenProArbeitswerte = New VorgabeInt("Projekt_FKT_AW_Taktung", 0, False)
                objColVorgabeObjekte.Add(objAUFTR_MinutenProArbeitswerte)
            End If

            objAUFTR_MinutenProArbeitswerte.Wert = Value

        End Set
    End Property

    ' 25.10.2013
    Private objAUFTR_BearbStatusSRNachDebi As VorgabeInt
    Public Property AUFTR_BearbStatusSRNachDebi() As Integer
        Get
            If objAUFTR_BearbStatusSRNachDebi Is Nothing Then
                objAUFTR_BearbStatusSRNachDebi = New VorgabeInt(cKey_AUFTR_BearbStatusSRNachDebi, 0, False)
                objColVorgabeObjekte.Add(objAUFTR_BearbStatusSRNachDebi)
            End If
            Return objAUFTR_BearbStatusSRNachDebi.Wert
        End Get
        Set(ByVal Value As Integer)
            ' Like the setter above, it creates and registers the object when needed before
            ' assigning.
            If objAUFTR_BearbStatusSRNachDebi Is Nothing Then
                objAUFTR_BearbStatusSRNachDebi = New VorgabeInt(cKey_AUFTR_BearbStatusSRNachDebi, 0, False)
                objColVorgabeObjekte.Add(objAUFTR_BearbStatusSRNachDebi)
            End If

            objAUFTR_BearbStatusSRNachDebi.Wert = Value

        End Set
    End Property

    Public Property AUFTR_DataGridHeader() As GlobalLocalVorgabe
        Get
            ' Created on first read from App.Globals.ProgID and the names "Auftrag" and
            ' "PosBearbHeader". It is not added to objColVorgabeObjekte, so WerteLaden and
            ' WerteSpeichern do not touch it.
            If objDataGridHeader Is Nothing Then objDataGridHeader = New GlobalLocalVorgabe(App.Globals.ProgID, "Auftrag", "PosBearbHeader")
            Return objDataGridHeader
        End Get
        Set(ByVal Value As GlobalLocalVorgabe)
            ' Assigning Nothing makes the next read create a fresh instance.
            objDataGridHeader = Value
        End Set
    End Property

    ' 12.02.2013
    Dim intMaxLenPosHistorie As Integer = -1
    Public Property AUFTR_MaxLenPosHistorie() As Integer
        Get
            ' -1 marks "not yet read"; the first read takes the registry value, or 500 when none
            ' exists. Setting -1 forces a new registry read on the next get.
            If intMaxLenPosHistorie = -1 Then intMaxLenPosHistorie = RegistryInt.GetSetting(RegistrySection.Auftr_Vorgaben, "WPF_MaxHistoryLen", 500)
            Return intMaxLenPosHistorie
        End Get
        Set(ByVal Value As Integer)
            ' This only updates the cached field; WerteSpeichern writes it to the registry later,
            ' and only when it is above 0.
            intMaxLenPosHistorie = Value
            Me.PropertyChanged("AUFTR_MaxLenPosHistorie")
        End Set
    End Property

    ' 12.03.2013
    Dim m_blnAUFTR_LayoutSpeichern As Byte = 2
    Public Property AUFTR_LayoutSpeichern() As Boolean
        Get
            ' The Byte field is a three-state cache: 2 means not yet read, 1 is True and 0 is
            ' False. The registry integer is converted to Byte, so a stored value such as 5 reads
            ' as False, and a value outside 0 to 255 raises an OverflowException.
            If m_blnAUFTR_LayoutSpeichern = 2 Then m_blnAUFTR_LayoutSpeichern = RegistryInt.GetSetting(RegistrySection.Auftr_Vorgaben, "NETLayoutSpeichern", 0)
            Return m_blnAUFTR_LayoutSpeichern = 1
        End Get
        Set(ByVal value As Boolean)
            ' The setter only changes the cached byte; WerteSpeichern does not write it anywhere.
            If value Then
                m_blnAUFTR_LayoutSpeichern = 1
            Else
                m_blnAUFTR_LayoutSpeichern = 0
            End If
        End Set
    End Property

    ' 19.11.2019: NEU
    Public Property AUFTR_GleicheArtikelBeiKundeAnzeigen() As Boolean
        Get
            If objAUFTR_GleicheArtikelBeiKundeAnzeigen Is Nothing Then
                ' Created with the two-argument VorgabeInt constructor under the key
                ' "AUFTR_PosVorhandenPrüfen", unlike the three-argument calls elsewhere.
                objAUFTR_GleicheArtikelBeiKundeAnzeigen = New VorgabeInt("AUFTR_PosVorhandenPrüfen", 0)
                objColVorgabeObjekte.Add(objAUFTR_GleicheArtikelBeiKundeAnzeigen)
            End If
            Return objAUFTR_GleicheArtikelBeiKundeAnzeigen.Wert <> 0
        End Get
        Set(ByVal Value As Boolean)
            ' The setter creates the object itself when needed, stores CInt(Value) (-1 for True),
            ' and always calls PropertyChanged, without comparing to the current value.
            If objAUFTR_GleicheArtikelBeiKundeAnzeigen Is Nothing Then
                objAUFTR_GleicheArtikelBeiKundeAnzeigen = New VorgabeInt("AUFTR_PosVorhandenPrüfen", 0)
                objColVorgabeObjekte.Add(objAUFTR_GleicheArtikelBeiKundeAnzeigen)
            End If
            objAUFTR_GleicheArtikelBeiKundeAnzeigen.Wert = CInt(Value)
            PropertyChanged("AUFTR_GleicheArtikelBeiKundeAnzeigen")
        End Set
    End Property

    ''' <summary>
    ''' Every key is prefixed with "AUFTR_", so a Setting of "X" becomes "AUFTR_X", both for
    ''' SetCustomProperty and for the cache lookup.
    ''' </summary>
    Public Sub SetAuftragSetting(Setting As String, Wert As String)

        SetCustomProperty("AUFTR_" & Setting, Wert)

        ' After the new value is set, any entry under the same key is removed from
        ' m_objAuftragSettings, so the cache no longer holds the old value; with no cache present,
        ' only SetCustomProperty runs.
        If Not m_objAuftragSettings Is Nothing Then
            If m_objAuftragSettings.Contains("AUFTR_" & Setting) Then
                m_objAuftragSettings.Remove("AUFTR_" & Setting)
            End If
        End If

    End Sub

End Class
