' Holds the order-module settings (Vorgaben) as bindable properties and keeps them in memory
' between loading and saving. Most flags are wrapped in VorgabeInt, VorgabeStr or VorgabeDouble
' objects. Some are created when the instance is built and others on first read. A few are cached
' from registry values in tri-state bytes, and some are read or written straight through static
' GetVorgabewert and SaveVorgabewert calls. WerteLaden refreshes the created wrappers, clears the
' registry caches and raises change notifications for every property. WerteSpeichern writes back
' only the wrappers and caches that were actually created or read. Option Compare Text makes the =
' and <> string comparisons below case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Datenbank
Imports System.Collections.ObjectModel
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.WPF
Imports System.ComponentModel
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.evrovanProjektauftrag

Public Class clsProjektauftragVorgaben
    Implements INotifyPropertyChanged


    ''' <summary>
    ''' Backing field for DataGridHeader; it stays Nothing until the getter first builds it.
    ''' </summary>
    Private objDataGridHeader As GlobalLocalVorgabe
    ''' <summary>
    ''' The event is private under its own name, so listeners can only attach through
    ''' INotifyPropertyChanged; it is raised only via the PropertyChanged method below.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected strABErläuterung As VorgabeStr
    ''' <summary>
    ''' These wrappers are created when the instance is built, so their properties read Wert
    ''' directly without a Nothing check, and WerteLaden and WerteSpeichern call Load and Save on
    ''' them unconditionally.
    ''' </summary>
    Protected blnAuchBeiGAEBBieter_ZeilenTypZuweisen As New VorgabeInt("AUFTR_GAEBBieterZeilentypAkt")
    Protected objArtZuSchl As New VorgabeInt("Artikel_ZuschlagsMultiAuchFuerListe")
    Protected objLagerbuchungInNegativbestandErlaubt As New VorgabeInt("AUFTR_LagerNegativBuchenErlaubt")
    Protected objAUFTR_UPosKalk As New VorgabeInt("AUFTR_UPosKalk")
    Protected objAUFTR_SachbearbProStatus As New VorgabeInt("AUFTR_SachbearbeiterProStatus")
    Protected objAUFTR_WarnungBeiSTLBTextÄnderung As New VorgabeInt("AUFTR_WarnungBeiSTLBTextÄnderung")
    Protected objAUFTR_LangtextAusgabeSetzen As New VorgabeInt("AUFTR_LangtextAusgabeSetzen")
    Protected objAUFTR_KalkBestaetigungNotwendig As New VorgabeInt("AuftragKalkPrüfen")
    Protected objAUFTR_GleicheArtikelAnzeigen As New VorgabeInt("AUFTR_PosVorhandenPrüfen")
    Protected objAUFTR_VerschMWSTSaetze As New VorgabeInt("AUFTR_VerschMWSTSaetze")
    Protected objArtikel_EignenHändlerBuchen As New VorgabeInt("Artikel_LagerEigenenHändlerBuchen")
    ''' <summary>
    ''' This wrapper uses the same key as objLagerbuchungInNegativbestandErlaubt but is a separate
    ''' instance, and WerteLaden and WerteSpeichern handle only the other one.
    ''' </summary>
    Protected objAUFTR_LagerNegativBuchen As New VorgabeInt("AUFTR_LagerNegativBuchenErlaubt")
    ''' <summary>
    ''' Wrappers declared without New are created lazily by their property getters, and the load and
    ''' save routines handle them only after that has happened.
    ''' </summary>
    Protected objAUFTR_AngeboSperrenNachDruck As VorgabeInt
    Protected objAUFTR_AngeboSperrenNachStatusWechsel As New VorgabeInt("AUFTR_Angebot_Sperren2")
    Protected objAUFTR_DBWarngrenze As VorgabeDouble
    ''' <summary>
    ''' The array has slots 0 to 4; only 1 to 4 are used, so the slot index equals the label number.
    ''' </summary>
    Protected objABAdrLabel(4) As VorgabeStr
    Protected objAUFTR_PosCopyMode As VorgabeInt
    Protected objRechnungenNachDruckSperren As VorgabeInt
    Protected objAUFTR_LeerpositionenAmEndeLoeschen As VorgabeInt
    Protected objAUFTR_CheckForUpdateSekunden As VorgabeInt
    Protected objAUFTR_SperreAufmassAppBlaetter As VorgabeInt
    Protected objAUFTR_KontrollAufmass As VorgabeInt

    ''' <summary>
    ''' Tri-state caches: 2 means not yet read, 1 means True and 0 means False; each getter resolves
    ''' the 2 once from its source.
    ''' </summary>
    Private m_blnAUFTR_LayoutSpeichern As Byte = 2
    Private bytZuschlag_LVMengeAutomatischInAufmass As Byte = 2
    Private Const cKeyPapieransichtLangtextanzeige As String = "NETPapierLangtextAnzeigen"
    Private Const cKeyNETLayoutSpeichern As String = "NETLayoutSpeichern"
    Private Const cKeyNETAktPosAutoLoad As String = "NETAktPosAutoLoad"
    Private m_bytPapieransichtLangtextanzeige As Byte = 2
    Private m_bytABRech_AuchAbzugMinderung As Byte = 2
    Private m_bytAUFTR_AktPosAutoLoad As Byte = 2
    Private objListePositionenKopieroptionen As clsPositionKopieroptionen
    ''' <summary>
    ''' Evaluated once when the instance is built; after that only the property setter changes it,
    ''' and WerteLaden does not refresh it.
    ''' </summary>
    Private blnMaterialEKRohstoffZuschlaegeKalkulieren As Boolean = (VorgabeInt.GetVorgabewert("Artikel_MitKupferzuschlag") <> 0)
    Private objZahlungsziel As VorgabeInt
    Private objSkontoziel As VorgabeInt
    Private objSkontosatz As VorgabeDouble
    Private objBearbeitungsStatus As VorgabeInt
    Private objMWSTSaetze As ObservableCollection(Of clsGlobalerMWSTSatz)
    Private Const cGesamtKalkZeileAusblenden As String = "GesamtKalkZeileAusblenden"
    Private bytPosBearbeiten_GesamtKalkZeileAusblenden As Byte = 2
    Private bytPosBearbeiten_LetztGewaehltePosColFuerSchnittstellen As Byte = 2


    Public Property DataGridHeader As GlobalLocalVorgabe
        Get
            ' Builds the header store on first access with ProgID, section "Auftrag" and key
            ' "PosBearbHeader", using the serialized DB image storage type for both of its storage
            ' slots.
            If objDataGridHeader Is Nothing Then
                objDataGridHeader = New GlobalLocalVorgabe(Globals.ProgID, "Auftrag", "PosBearbHeader", "", GlobalLocalVorgabe.TypSpeicherMoeglichkeiten.DB_Image_serialized, GlobalLocalVorgabe.TypSpeicherMoeglichkeiten.DB_Image_serialized)
            End If
            Return objDataGridHeader
        End Get
        Set(value As GlobalLocalVorgabe)
            objDataGridHeader = value
        End Set
    End Property

    ''' <summary>
    ''' Raises PropertyChanged once for every public property of the runtime type, including those
    ''' of derived classes and the indexed ones, so bound views re-read everything after a reload.
    ''' </summary>
    Public Sub NotifyAllPropertiesChanged()
        Dim objType As Type = Me.GetType()
        Dim pInfo() As Reflection.PropertyInfo = objType.GetProperties
        For Each pro As Reflection.PropertyInfo In pInfo
            PropertyChanged(pro.Name)
        Next
    End Sub

    ''' <summary>
    ''' Public so that callers outside the class can also announce a change under any name.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Public Property AUFTR_KontrollAufmass As Boolean
        Get
            ' Created on first read under the key spelled with ß, "AUFTR_KontrollAufmaß".
            If objAUFTR_KontrollAufmass Is Nothing Then
                objAUFTR_KontrollAufmass = New VorgabeInt("AUFTR_KontrollAufmaß")
            End If
            Return objAUFTR_KontrollAufmass.Wert <> 0
        End Get
        Set(value As Boolean)
            If value Then
                objAUFTR_KontrollAufmass.Wert = True
            Else
                objAUFTR_KontrollAufmass.Wert = False
            End If
        End Set
    End Property

    Public Property AUFTR_SperreAufmassAppBlaetter As Boolean
        Get
            ' Created with 1 as its second constructor argument; the getter treats only exactly 1
            ' as True, so a stored 2 reads as False.
            If objAUFTR_SperreAufmassAppBlaetter Is Nothing Then
                objAUFTR_SperreAufmassAppBlaetter = New VorgabeInt("AUFTR_SperreAufmassAppBlaetter", 1)
            End If
            Return objAUFTR_SperreAufmassAppBlaetter.Wert = 1
        End Get
        Set(value As Boolean)
            If value Then
                objAUFTR_SperreAufmassAppBlaetter.Wert = 1
            Else
                objAUFTR_SperreAufmassAppBlaetter.Wert = 0
            End If
        End Set
    End Property

    Public ReadOnly Property Debitoren_RgNrCheckUnterdrücken() As Boolean
        Get
            ' Not cached; every read goes to the store again.
            Return VorgabeInt.GetVorgabewert("Debitoren_RgNrCheckUnterdrücken") <> 0
        End Get
    End Property

    Public Property Zuschlag_LVMengeAutomatischInAufmass() As Boolean
        Get
            ' Resolves the tri-state cache from the store once; WerteLaden does not reset it, so
            ' later reads keep the first result.
            If bytZuschlag_LVMengeAutomatischInAufmass = 2 Then
                If VorgabeInt.GetVorgabewert("AUFTR_Aufmass_KopiereZuschlagPosLVMenge") <> 0 Then
                    bytZuschlag_LVMengeAutomatischInAufmass = 1
                Else
                    bytZuschlag_LVMengeAutomatischInAufmass = 0
                End If
            End If
            Return bytZuschlag_LVMengeAutomatischInAufmass = 1
        End Get
        Set(value As Boolean)
            ' Reading the property here forces the cache to load first; an unchanged value then
            ' skips the save and the notification.
            If value = Zuschlag_LVMengeAutomatischInAufmass Then Exit Property
            ' Written to the store immediately instead of waiting for WerteSpeichern.
            VorgabeInt.SaveVorgabewert("AUFTR_Aufmass_KopiereZuschlagPosLVMenge", CInt(IIf(value, 1, 0)))
            bytZuschlag_LVMengeAutomatischInAufmass = CByte(IIf(value, 1, 0))
            PropertyChanged("Zuschlag_LVMengeAutomatischInAufmass")
        End Set
    End Property

    Public Property AUFTR_LayoutSpeichern As Boolean
        Get
            If m_blnAUFTR_LayoutSpeichern = 2 Then
                ' Missing registry entries default to False.
                If RegistryBool.GetSetting(RegistrySection.Auftrag, cKeyNETLayoutSpeichern, False) Then
                    m_blnAUFTR_LayoutSpeichern = 1
                Else
                    m_blnAUFTR_LayoutSpeichern = 0
                End If
            End If
            Return m_blnAUFTR_LayoutSpeichern = 1
        End Get
        Set(value As Boolean)
            ' Changes only the cache; the registry is written in WerteSpeichern, and a WerteLaden
            ' that runs first resets the cache to 2 and discards the change.
            If value = True Then
                m_blnAUFTR_LayoutSpeichern = 1
            Else
                m_blnAUFTR_LayoutSpeichern = 0
            End If
        End Set
    End Property


    Public Property PapieransichtLangtextanzeige As Boolean
        Get
            If m_bytPapieransichtLangtextanzeige = 2 Then
                ' Unlike the layout flag, a missing registry entry here defaults to True.
                If RegistryBool.GetSetting(RegistrySection.Auftrag, cKeyPapieransichtLangtextanzeige, True) Then
                    m_bytPapieransichtLangtextanzeige = 1
                Else
                    m_bytPapieransichtLangtextanzeige = 0
                End If
            End If
            Return m_bytPapieransichtLangtextanzeige = 1
        End Get
        Set(value As Boolean)
            ' Only the cache changes; WerteSpeichern persists it while the byte is below 2.
            If value = True Then
                m_bytPapieransichtLangtextanzeige = 1
            Else
                m_bytPapieransichtLangtextanzeige = 0
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same tri-state caching as the properties, but read-only and never reset by WerteLaden.
    ''' </summary>
    Public Function ABRech_AuchAbzugMinderung() As Boolean
        If m_bytABRech_AuchAbzugMinderung = 2 Then
            If VorgabeInt.GetVorgabewert("AUFTR_ABRechAbzugMinderung") <> 0 Then
                m_bytABRech_AuchAbzugMinderung = 1
            Else
                m_bytABRech_AuchAbzugMinderung = 0
            End If
        End If
        Return m_bytABRech_AuchAbzugMinderung <> 0
    End Function

    Public Property AUFTR_AktPosAutoLoad As Boolean
        Get
            If m_bytAUFTR_AktPosAutoLoad = 2 Then
                ' A missing registry entry defaults to False; the setter changes only the cache,
                ' which WerteSpeichern writes out.
                If RegistryBool.GetSetting(RegistrySection.Auftrag, cKeyNETAktPosAutoLoad, False) Then
                    m_bytAUFTR_AktPosAutoLoad = 1
                Else
                    m_bytAUFTR_AktPosAutoLoad = 0
                End If
            End If
            Return m_bytAUFTR_AktPosAutoLoad = 1
        End Get
        Set(value As Boolean)
            If value = True Then
                m_bytAUFTR_AktPosAutoLoad = 1
            Else
                m_bytAUFTR_AktPosAutoLoad = 0
            End If
        End Set
    End Property

    ''' <summary>
    ''' The per-user registry value wins when it is positive. Otherwise, including when it is
    ''' missing and the "0" default applies, the global Vorgabe is read with "90" passed as its
    ''' default. For example, a registry value of 30 returns 30, while 0 or -5 falls through to the
    ''' Vorgabe.
    ''' </summary>
    Public Function TabHistorieAufbewahrungsTage() As Int32
        Dim intTage As Int32 = RegistryInt.GetSetting(RegistrySection.Auftrag, "AUFTR_User_TabHistorieTage", "0")
        If intTage <= 0 Then
            intTage = VorgabeInt.GetVorgabewert("AUFTR_TabHistorieTage", "90")
        End If
        Return intTage
    End Function
    Public Property PreiseVorDruckChecken As Boolean
        Get
            ' Not cached. The setter stores CInt(value), which is -1 for True in VB, and the <> 0
            ' test still reads that back as True.
            Return VorgabeInt.GetVorgabewert("AUFTR_PreiseVorDruckChecken") <> 0
        End Get
        Set(value As Boolean)
            VorgabeInt.SaveVorgabewert("AUFTR_PreiseVorDruckChecken", CInt(value))
        End Set
    End Property
    Public Property LeerpositionenAmEndeLoeschen As Boolean
        Get
            ' Both accessors create the wrapper on demand with default 0 and True as the third
            ' argument, so reading first is not required.
            If objAUFTR_LeerpositionenAmEndeLoeschen Is Nothing Then
                objAUFTR_LeerpositionenAmEndeLoeschen = New VorgabeInt("AUFTR_LeerPosLöschen", 0, True)
            End If
            Return objAUFTR_LeerpositionenAmEndeLoeschen.Wert <> 0
        End Get
        Set(value As Boolean)
            If objAUFTR_LeerpositionenAmEndeLoeschen Is Nothing Then
                objAUFTR_LeerpositionenAmEndeLoeschen = New VorgabeInt("AUFTR_LeerPosLöschen", 0, True)
            End If
            ' CInt(True) is -1 in VB; the getter only tests for nonzero.
            objAUFTR_LeerpositionenAmEndeLoeschen.Wert = CInt(value)
            PropertyChanged("LeerpositionenAmEndeLoeschen")
        End Set
    End Property
    Public Property RechnungenNachDruckSperren As Boolean
        Get
            ' Created on first read with default 0; the setter writes explicit 1 or 0 rather than
            ' CInt(value).
            If objRechnungenNachDruckSperren Is Nothing Then
                objRechnungenNachDruckSperren = New VorgabeInt("RechngAutomatischSperren", 0, True)
            End If
            Return objRechnungenNachDruckSperren.Wert <> 0
        End Get
        Set(value As Boolean)
            objRechnungenNachDruckSperren.Wert = CInt(IIf(value, 1, 0))
            PropertyChanged("RechngAutomatischSperren")
        End Set
    End Property

    Public ReadOnly Property ListePositionenKopieroptionen() As clsPositionKopieroptionen
        Get
            ' Built once and then reused for the lifetime of this instance.
            If objListePositionenKopieroptionen Is Nothing Then
                objListePositionenKopieroptionen = New clsPositionKopieroptionen
            End If
            Return objListePositionenKopieroptionen
        End Get
    End Property

    Public Property PosCopyMode As Integer
        Get
            ' Holds the ID of the chosen copy option; KopieroptionPositionen uses it to look up
            ' the matching entry.
            If objAUFTR_PosCopyMode Is Nothing Then
                objAUFTR_PosCopyMode = New VorgabeInt("AUFTR_PosCopyMode", 0, True)
            End If
            Return objAUFTR_PosCopyMode.Wert
        End Get
        Set(ByVal value As Integer)
            If objAUFTR_PosCopyMode Is Nothing Then
                objAUFTR_PosCopyMode = New VorgabeInt("AUFTR_PosCopyMode", 0, True)
            End If
            objAUFTR_PosCopyMode.Wert = value
            PropertyChanged("PosCopyMode")
        End Set
    End Property
    Public Property KopieroptionPositionen As ProjektRegieGlobals.TypPositionKopieroptionen
        Get
            ' Linear search for the option whose ID equals PosCopyMode. If nothing matches, for
            ' example on an empty list or an unknown ID, the result falls back to AllesKopieren.
            For Each MyPosKopieroption As clsPositionKopieroption In ListePositionenKopieroptionen
                If MyPosKopieroption.ID = PosCopyMode Then
                    Return MyPosKopieroption.Kopieroption
                End If
            Next
            Return ProjektRegieGlobals.TypPositionKopieroptionen.AllesKopieren
        End Get
        Set(ByVal value As ProjektRegieGlobals.TypPositionKopieroptionen)

        End Set
    End Property

    Public Property AngebotSperrenNachDruck As Boolean
        Get
            ' CheckPropertyNothing creates the wrapper through its ByRef parameter on first use,
            ' so the field is filled in by the call itself.
            Return CheckPropertyNothing("AUFTR_Angebot_Sperren1", 0, objAUFTR_AngeboSperrenNachDruck) <> 0
        End Get
        Set(value As Boolean)
            ' Called only to guarantee that the wrapper exists before Wert is assigned; its return
            ' value is ignored.
            CheckPropertyNothing("AUFTR_Angebot_Sperren1", 0, objAUFTR_AngeboSperrenNachDruck)
            objAUFTR_AngeboSperrenNachDruck.Wert = CInt(value)
            PropertyChanged("AngebotSperrenNachDruck")
        End Set
    End Property
    Public Property PaketPosGPAusgeben As Boolean
        Get
            Return VorgabeInt.GetVorgabewert("AUFTR_PaketPosGPAusgeben") <> 0
        End Get
        Set(value As Boolean)
            VorgabeInt.SaveVorgabewert("AUFTR_PaketPosGPAusgeben", CInt(IIf(value, 1, 0)))
        End Set
    End Property

    Public Property MaterialEKRohstoffZuschlaegeKalkulieren As Boolean
        Get
            Return blnMaterialEKRohstoffZuschlaegeKalkulieren
        End Get
        Set(value As Boolean)
            blnMaterialEKRohstoffZuschlaegeKalkulieren = value
            ' Updates the cached field and writes to the store straight away, storing -1 for True.
            VorgabeInt.SaveVorgabewert("Artikel_MitKupferzuschlag", CInt(value))
            PropertyChanged("MaterialEKRohstoffZuschlaegeKalkulieren")
        End Set
    End Property

    Public Property AngebotSperrenNachStatusWechsel As Boolean
        Get
            ' This field is already created by its initializer, so the helper only returns the
            ' current Wert here, and the False third argument is never used for it.
            Return CheckPropertyNothing("AUFTR_Angebot_Sperren2", 0, objAUFTR_AngeboSperrenNachStatusWechsel) <> 0
        End Get
        Set(value As Boolean)
            CheckPropertyNothing("AUFTR_Angebot_Sperren2", 0, objAUFTR_AngeboSperrenNachStatusWechsel)
            objAUFTR_AngeboSperrenNachStatusWechsel.Wert = CInt(value)
            PropertyChanged("AngebotSperrenNachStatusWechsel")
        End Set
    End Property
    ''' <summary>
    ''' Lazily creates the wrapper with the given key and default, passing False as the third
    ''' constructor argument, and returns its current Wert. AProp is ByRef so that the caller's
    ''' field receives the new instance.
    ''' </summary>
    Private Function CheckPropertyNothing(PropName As String, DefaultWert As Integer, ByRef AProp As VorgabeInt) As Integer
        If AProp Is Nothing Then
            AProp = New VorgabeInt(PropName, DefaultWert, False)
        End If
        Return AProp.Wert
    End Function

    Public Property ABAdrLabel1 As String
        Get
            ' Label 1 uses the store key "ABAdr1Label" with "&Kunde" as the default text.
            Return GetAdrLabel(1, "&Kunde").Wert
        End Get
        Set(value As String)
            SetAdrLabel(1, value)
            PropertyChanged("ABAdrLabel1")
        End Set
    End Property

    Public Property ABAdrLabel2 As String
        Get
            Return GetAdrLabel(2, "Bauhe&rr").Wert
        End Get
        Set(value As String)
            SetAdrLabel(2, value)
            PropertyChanged("ABAdrLabel2")
        End Set
    End Property

    Public Property ABAdrLabel3 As String
        Get
            Return GetAdrLabel(3, "Proj&ekt").Wert
        End Get
        Set(value As String)
            SetAdrLabel(3, value)
            PropertyChanged("ABAdrLabel3")
        End Set
    End Property

    Public Property ABAdrLabel4 As String
        Get
            Return GetAdrLabel(4, "P&ostanschrift").Wert
        End Get
        Set(value As String)
            SetAdrLabel(4, value)
            PropertyChanged("ABAdrLabel4")
        End Set
    End Property

    ''' <summary>
    ''' Builds the key from the number, for example 3 gives "ABAdr3Label". The default text applies
    ''' only when the wrapper is first created.
    ''' </summary>
    Private Function GetAdrLabel(Nr As Integer, DefaultLabel As String) As VorgabeStr
        If objABAdrLabel(Nr) Is Nothing Then
            objABAdrLabel(Nr) = New VorgabeStr("ABAdr" & Nr & "Label", DefaultLabel)
        End If
        Return objABAdrLabel(Nr)
    End Function
    Private Sub SetAdrLabel(Nr As Integer, Wert As String)
        ' When the label has never been read, the wrapper is created with the incoming value as
        ' its default.
        If objABAdrLabel(Nr) Is Nothing Then
            objABAdrLabel(Nr) = New VorgabeStr("ABAdr" & Nr & "Label", Wert)
        End If
        ' Under Option Compare Text this comparison ignores case, so changing "Kunde" to "KUNDE"
        ' is treated as no change and is not stored.
        If objABAdrLabel(Nr).Wert = Wert Then Exit Sub
        objABAdrLabel(Nr).Wert = Wert
    End Sub

    Public ReadOnly Property Artikel_LagerEigenenHändlerBuchen As Boolean
        Get
            Return (objArtikel_EignenHändlerBuchen.Wert <> 0)
        End Get
    End Property

    Public ReadOnly Property Auftrag_LagerNegativBestandErlaubt As Boolean
        Get
            Return (objAUFTR_LagerNegativBuchen.Wert <> 0)
        End Get
    End Property

    Public Property ABRechVorgabeErlaeuterung As String
        Get
            ' The default template contains the placeholders [RechnungNr] and [Datum], which
            ' ABRechErläuterungAufbauen fills in.
            If strABErläuterung Is Nothing Then
                strABErläuterung = New VorgabeStr("AUFTR_PH_ABRechText", "Abschlagsrechnung Nr. [RechnungNr] vom [Datum]")
            End If
            Return strABErläuterung.Wert
        End Get
        Set(value As String)
            ' Reading the property first creates the wrapper and compares case-insensitively; the
            ' notification is raised even when nothing was assigned.
            If ABRechVorgabeErlaeuterung = value Then
            Else
                strABErläuterung.Wert = value
            End If
            PropertyChanged("ABRechVorgabeErlaeuterung")
        End Set
    End Property

    ''' <summary>
    ''' Fills the template by case-insensitive replacement, with the date converted to text
    ''' implicitly. For example, RechNr "17" turns the default into "Abschlagsrechnung Nr. 17 vom "
    ''' followed by the date. [Datum] is replaced first, so a "[Datum]" inside RechNr would stay
    ''' literal.
    ''' </summary>
    Public Function ABRechErläuterungAufbauen(ByVal RechNr As String, ByVal Rechdatum As Date) As String
        Dim strErläuterung As String
        strErläuterung = Replace(ABRechVorgabeErlaeuterung, "[Datum]", Rechdatum, , , CompareMethod.Text)
        strErläuterung = Replace(strErläuterung, "[RechnungNr]", RechNr, , , CompareMethod.Text)
        Return strErläuterung
    End Function

    Public Property AuchBeiGAEBBieter_ZeilenTypZuweisen(ByVal AktZeilenTyp As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten) As Boolean
        Get
            ' When the flag is set, only the row types apaStandard, apaGAEBVoGesamtBetrag and
            ' apaGAEBVoBedarfsposition yield True, and all other types yield False. When the flag
            ' is clear, every type yields False.
            If blnAuchBeiGAEBBieter_ZeilenTypZuweisen.Wert Then
                Select Case AktZeilenTyp
                    Case evrovanProjektauftrag.AuftragPositionsarten.apaStandard, evrovanProjektauftrag.AuftragPositionsarten.apaGAEBVoGesamtBetrag
                        Return True
                End Select
                Return (AktZeilenTyp = evrovanProjektauftrag.AuftragPositionsarten.apaGAEBVoBedarfsposition)
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            ' The setter ignores the row-type argument and stores the single shared flag.
            blnAuchBeiGAEBBieter_ZeilenTypZuweisen.Wert = CInt(value)
            PropertyChanged("AuchBeiGAEBBieter_ZeilenTypZuweisen")
        End Set
    End Property
    Public ReadOnly Property Artikel_ZuschlagsMultiAuchFuerListe As Boolean
        Get
            ' The remaining boolean wrappers all follow one pattern: the getter tests Wert for
            ' nonzero, and the setter stores CInt(value), which is -1 or 0, and raises the
            ' property's name.
            Return (objArtZuSchl.Wert <> 0)
        End Get
    End Property
    Public Property LagerbuchungInNegativbestandErlaubt As Boolean
        Get
            Return (objLagerbuchungInNegativbestandErlaubt.Wert <> 0)
        End Get
        Set(value As Boolean)
            objLagerbuchungInNegativbestandErlaubt.Wert = CInt(value)
            PropertyChanged("LagerbuchungInNegativbestandErlaubt")
        End Set
    End Property
    Public Property AUFTR_UPosKalk As Boolean
        Get
            Return (objAUFTR_UPosKalk.Wert <> 0)
        End Get
        Set(ByVal value As Boolean)
            objAUFTR_UPosKalk.Wert = CInt(value)
            PropertyChanged("AUFTR_UPosKalk")
        End Set
    End Property
    Public Property MehrereMWSTSaetzeMoeglich As Boolean
        Get
            Return objAUFTR_VerschMWSTSaetze.Wert <> 0
        End Get
        Set(value As Boolean)
            objAUFTR_VerschMWSTSaetze.Wert = CInt(value)
            PropertyChanged("MehrereMWSTSaetzeMoeglich")
        End Set
    End Property
    Public Property AUFTR_SachbearbProStatus As Boolean
        Get
            Return (objAUFTR_SachbearbProStatus.Wert <> 0)
        End Get
        Set(value As Boolean)
            objAUFTR_SachbearbProStatus.Wert = CInt(value)
            PropertyChanged("AUFTR_SachbearbProStatus")
        End Set
    End Property
    Public Property LangtextAusgabeSetzen As Boolean
        Get
            Return (objAUFTR_LangtextAusgabeSetzen.Wert <> 0)
        End Get
        Set(value As Boolean)
            objAUFTR_LangtextAusgabeSetzen.Wert = CInt(value)
            PropertyChanged("LangtextAusgabeSetzen")
        End Set
    End Property
    Public Property WarnungBeiSTLBTextÄnderung As Boolean
        Get
            Return (objAUFTR_WarnungBeiSTLBTextÄnderung.Wert <> 0)
        End Get
        Set(value As Boolean)
            objAUFTR_WarnungBeiSTLBTextÄnderung.Wert = CInt(value)
            PropertyChanged("WarnungBeiSTLBTextÄnderung")
        End Set
    End Property

    Public Property KalkBestaetigungNotwendig As Boolean
        Get
            Return (objAUFTR_KalkBestaetigungNotwendig.Wert <> 0)
        End Get
        Set(value As Boolean)
            objAUFTR_KalkBestaetigungNotwendig.Wert = CInt(value)
            PropertyChanged("KalkBestaetigungNotwendig")
        End Set
    End Property

    Public Property GleicheArtikelAnzeigen As Boolean
        Get
            Return (objAUFTR_GleicheArtikelAnzeigen.Wert <> 0)
        End Get
        Set(value As Boolean)
            objAUFTR_GleicheArtikelAnzeigen.Wert = CInt(value)
            PropertyChanged("GleicheArtikelAnzeigen")
        End Set
    End Property

    Public Property Zahlungsziel As Integer
        Get
            If objZahlungsziel Is Nothing Then
                ' Zahlungsziel, Skontoziel, Skontosatz and BearbeitungsStatus each create their
                ' wrapper on first read.
                objZahlungsziel = New VorgabeInt("AUFTR_Zahlungziel")
            End If
            Return objZahlungsziel.Wert
        End Get
        Set(value As Integer)
            objZahlungsziel.Wert = value
            PropertyChanged("Zahlungsziel")
        End Set
    End Property

    Public Property Skontoziel As Integer
        Get
            If objSkontoziel Is Nothing Then
                objSkontoziel = New VorgabeInt("AUFTR_Skontoziel")
            End If
            Return objSkontoziel.Wert
        End Get
        Set(value As Integer)
            objSkontoziel.Wert = value
            PropertyChanged("Skontoziel")
        End Set
    End Property

    Public Property Skontosatz As Double
        Get
            If objSkontosatz Is Nothing Then
                objSkontosatz = New VorgabeDouble("AUFTR_SkontoSatz")
            End If
            Return objSkontosatz.Wert
        End Get
        Set(value As Double)
            objSkontosatz.Wert = value
            PropertyChanged("Skontosatz")
        End Set
    End Property

    Public Property BearbeitungsStatus As Integer
        Get
            If objBearbeitungsStatus Is Nothing Then
                objBearbeitungsStatus = New VorgabeInt("AUFTR_BearbStatus")
            End If
            Return objBearbeitungsStatus.Wert
        End Get
        Set(value As Integer)
            objBearbeitungsStatus.Wert = value
            PropertyChanged("BearbeitungsStatus")
        End Set
    End Property

    Public ReadOnly Property MWSTSatz(Art As Integer) As clsMWSTSatz
        Get
            ' Linear search by ID in the cached rate list. It returns Nothing when no rate
            ' matches, and Art 3 finds the "ohne" entry that MWSTSaetze puts first.
            For Each SteuerSatz As clsMWSTSatz In MWSTSaetze
                If SteuerSatz.ID = Art Then
                    Return SteuerSatz
                End If
            Next
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property ListeKonten() As tblKonto.KontoDataTable
        Get
            ' Creates a new table and adapter and fills the whole account table on every read, so
            ' listeners that re-read this property query the database each time.
            Dim tblKonten As New tblKonto.KontoDataTable
            Dim taKonten As New tblKontoTableAdapters.KontoTableAdapter()
            taKonten.Fill(tblKonten)
            Return tblKonten
        End Get
    End Property

    Public ReadOnly Property MWSTSaetze() As ObservableCollection(Of clsGlobalerMWSTSatz)
        Get
            ' The list is built once per instance; later reads return the same collection,
            ' including any rate overrides applied at build time.
            If objMWSTSaetze Is Nothing Then
                objMWSTSaetze = New ObservableCollection(Of clsGlobalerMWSTSatz)
                ' The entry with ID 3 labelled "ohne" is always first, even when no active rows
                ' come back.
                objMWSTSaetze.Add(New clsGlobalerMWSTSatz(3, 0, "ohne"))
                Dim myAdapter As New tblVorgabe_MWSTSaetzeTableAdapters.Vorgabe_MWSTSaetzeTableAdapter
                Dim tblMWStSätze As tblVorgabe_MWSTSaetze.Vorgabe_MWSTSaetzeDataTable = myAdapter.GetDataByAktiv(True)
                myAdapter = Nothing
                If tblMWStSätze.Rows.Count > 0 Then
                    For Each MyRow As tblVorgabe_MWSTSaetze.Vorgabe_MWSTSaetzeRow In tblMWStSätze.Rows
                        Dim neueMWstArt As New clsGlobalerMWSTSatz(MyRow)
                        ' The deviating rates apply only if they are active and the current time
                        ' lies within the inclusive Ab to Bis range at the moment the list is
                        ' built. ID 1 then takes the full rate and ID 2 the half rate, each
                        ' divided by 100, so 16 becomes 0.16.
                        If Globals.MwstAbweichend_Aktiv AndAlso
                            Globals.MwstAbweichend_Ab <= Date.Now AndAlso Globals.MwstAbweichend_Bis >= Date.Now Then
                            If neueMWstArt.ID = 1 Then
                                TryCast(neueMWstArt, clsMWSTSatz).MWSTSatzDezimal = Globals.MwstAbweichend_VollSatz / 100
                            ElseIf neueMWstArt.ID = 2 Then
                                TryCast(neueMWstArt, clsMWSTSatz).MWSTSatzDezimal = Globals.MwstAbweichend_HalbSatz / 100
                            End If
                        End If
                        objMWSTSaetze.Add(neueMWstArt)
                    Next
                End If
            End If
            Return objMWSTSaetze
        End Get
    End Property

    ''' <summary>
    ''' Reloads the wrappers that were created eagerly, and the lazy ones only if they already
    ''' exist. It then clears the three registry caches so they are read again, and finally notifies
    ''' all bindings.
    ''' </summary>
    Public Overridable Sub WerteLaden()
        If strABErläuterung IsNot Nothing Then strABErläuterung.Load()
        blnAuchBeiGAEBBieter_ZeilenTypZuweisen.Load()
        objArtZuSchl.Load()
        objLagerbuchungInNegativbestandErlaubt.Load()
        objAUFTR_UPosKalk.Load()
        objAUFTR_SachbearbProStatus.Load()
        objAUFTR_WarnungBeiSTLBTextÄnderung.Load()
        objAUFTR_LangtextAusgabeSetzen.Load()
        objAUFTR_KalkBestaetigungNotwendig.Load()
        objAUFTR_GleicheArtikelAnzeigen.Load()
        objAUFTR_VerschMWSTSaetze.Load()

        If objAUFTR_DBWarngrenze IsNot Nothing Then objAUFTR_DBWarngrenze.Load()
        If objAUFTR_LeerpositionenAmEndeLoeschen IsNot Nothing Then objAUFTR_LeerpositionenAmEndeLoeschen.Load()
        If objAUFTR_KontrollAufmass IsNot Nothing Then objAUFTR_KontrollAufmass.Load()
        ' Setting the caches back to 2 discards any unsaved registry-backed choices.
        m_blnAUFTR_LayoutSpeichern = 2
        m_bytAUFTR_AktPosAutoLoad = 2
        m_bytPapieransichtLangtextanzeige = 2

        NotifyAllPropertiesChanged()
    End Sub

    ''' <summary>
    ''' Persists every created wrapper. The registry caches are written only when they are below 2,
    ''' which means they were read or set; untouched settings stay as they are in the registry.
    ''' </summary>
    Public Overridable Sub WerteSpeichern()
        If strABErläuterung IsNot Nothing Then strABErläuterung.Save()
        If blnAuchBeiGAEBBieter_ZeilenTypZuweisen IsNot Nothing Then blnAuchBeiGAEBBieter_ZeilenTypZuweisen.Save()
        objArtZuSchl.Save()
        objLagerbuchungInNegativbestandErlaubt.Save()
        objAUFTR_UPosKalk.Save()
        objAUFTR_SachbearbProStatus.Save()
        objAUFTR_WarnungBeiSTLBTextÄnderung.Save()
        objAUFTR_LangtextAusgabeSetzen.Save()
        objAUFTR_KalkBestaetigungNotwendig.Save()
        objAUFTR_GleicheArtikelAnzeigen.Save()
        objAUFTR_VerschMWSTSaetze.Save()
        If objSkontosatz IsNot Nothing Then objSkontosatz.Save()
        If objSkontoziel IsNot Nothing Then objSkontoziel.Save()
        If objZahlungsziel IsNot Nothing Then objZahlungsziel.Save()
        If objAUFTR_CheckForUpdateSekunden IsNot Nothing Then objAUFTR_CheckForUpdateSekunden.Save()
        If objAUFTR_LeerpositionenAmEndeLoeschen IsNot Nothing Then objAUFTR_LeerpositionenAmEndeLoeschen.Save()

        If m_blnAUFTR_LayoutSpeichern < 2 Then RegistryBool.SaveSetting(RegistrySection.Auftrag, cKeyNETLayoutSpeichern, m_blnAUFTR_LayoutSpeichern = 1)
        If m_bytAUFTR_AktPosAutoLoad < 2 Then RegistryBool.SaveSetting(RegistrySection.Auftrag, cKeyNETAktPosAutoLoad, m_bytAUFTR_AktPosAutoLoad = 1)
        If m_bytPapieransichtLangtextanzeige < 2 Then RegistryBool.SaveSetting(RegistrySection.Auftrag, cKeyPapieransichtLangtextanzeige, m_bytPapieransichtLangtextanzeige = 1)
        If objAUFTR_KontrollAufmass IsNot Nothing Then objAUFTR_KontrollAufmass.Save()

        ' This setting's setter already writes the registry, so only the cache is cleared here,
        ' forcing the next read to pick up the stored value.
        bytPosBearbeiten_GesamtKalkZeileAusblenden = 2

    End Sub

    Public Property DBWarnGrenze As Double
        Get
            If objAUFTR_DBWarngrenze Is Nothing Then
                ' Created with 100 as its default on first read; the setter reads the property
                ' first so the wrapper exists, and assigns only when the value differs.
                objAUFTR_DBWarngrenze = New VorgabeDouble("AUFTR_DBWarnGrenze", 100)
            End If
            Return objAUFTR_DBWarngrenze.Wert
        End Get
        Set(value As Double)
            If DBWarnGrenze <> value Then objAUFTR_DBWarngrenze.Wert = value
            PropertyChanged("DBWarnGrenze")
        End Set
    End Property

    Public Property CheckForUpdateSekunden() As Int32
        Get
            ' The setter uses the same read-then-compare approach, and WerteSpeichern saves this
            ' wrapper only once it has been created.
            If objAUFTR_CheckForUpdateSekunden Is Nothing Then
                objAUFTR_CheckForUpdateSekunden = New VorgabeInt("AUFTR_CheckForUpdateSekunden")
            End If
            Return objAUFTR_CheckForUpdateSekunden.Wert
        End Get
        Set(value As Int32)
            If CheckForUpdateSekunden <> value Then objAUFTR_CheckForUpdateSekunden.Wert = value
            PropertyChanged("CheckForUpdateSekunden")
        End Set
    End Property


    Public Property PosBearbeiten_GesamtKalkZeileAusblenden As Boolean
        Get
            If bytPosBearbeiten_GesamtKalkZeileAusblenden = 2 Then
                ' "nix" marks a missing registry entry and leaves the cache at 0. Otherwise the
                ' text is converted with Convert.ToInt16 and any nonzero result means True, so "1"
                ' gives True and "0" gives False; non-numeric text raises a FormatException.
                Dim strVorgabe As String = RegistryStr.GetSetting(RegistrySection.Auftrag, cGesamtKalkZeileAusblenden, "nix")
                bytPosBearbeiten_GesamtKalkZeileAusblenden = 0
                If strVorgabe <> "nix" Then
                    If Convert.ToInt16(strVorgabe) Then bytPosBearbeiten_GesamtKalkZeileAusblenden = 1
                End If
            End If
            Return bytPosBearbeiten_GesamtKalkZeileAusblenden = 1
        End Get
        Set(value As Boolean)
            ' Writes 1 or 0 to the registry immediately and updates the cache, so WerteSpeichern
            ' has nothing left to save for this flag.
            RegistryInt.SaveSetting(RegistrySection.Auftrag, cGesamtKalkZeileAusblenden, CInt(IIf(value, 1, 0)))
            If value Then
                bytPosBearbeiten_GesamtKalkZeileAusblenden = 1
            Else
                bytPosBearbeiten_GesamtKalkZeileAusblenden = 0
            End If
            PropertyChanged("PosBearbeiten_GesamtKalkZeileAusblenden")
        End Set
    End Property

    Public Property PosBearbeiten_LetztGewaehltePosColFuerSchnittstellen As Boolean
        Get
            If bytPosBearbeiten_LetztGewaehltePosColFuerSchnittstellen = 2 Then
                ' Uses the same "nix" marker and Int16 conversion as the total-row setting, but
                ' with the literal key "LetztPosColFuerSchnittstellen".
                Dim strVorgabe As String = RegistryStr.GetSetting(RegistrySection.Auftrag, "LetztPosColFuerSchnittstellen", "nix")
                bytPosBearbeiten_LetztGewaehltePosColFuerSchnittstellen = 0
                If strVorgabe <> "nix" Then
                    If Convert.ToInt16(strVorgabe) Then bytPosBearbeiten_LetztGewaehltePosColFuerSchnittstellen = 1
                End If
            End If
            Return bytPosBearbeiten_LetztGewaehltePosColFuerSchnittstellen = 1
        End Get
        Set(value As Boolean)
            ' Persisted immediately; unlike the total-row flag, WerteSpeichern never resets this
            ' cache, so it keeps its value for the lifetime of the instance.
            RegistryInt.SaveSetting(RegistrySection.Auftrag, "LetztPosColFuerSchnittstellen", CInt(IIf(value, 1, 0)))
            If value Then
                Me.bytPosBearbeiten_LetztGewaehltePosColFuerSchnittstellen = 1
            Else
                Me.bytPosBearbeiten_LetztGewaehltePosColFuerSchnittstellen = 0
            End If
            PropertyChanged("PosBearbeiten_LetztGewaehltePosColFuerSchnittstellen")
        End Set
    End Property


End Class
