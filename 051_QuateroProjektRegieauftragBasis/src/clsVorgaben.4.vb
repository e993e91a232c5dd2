' Exposes order, invoice and Regie settings of clsVorgaben as typed properties. Most of them wrap
' a VorgabeInt, VorgabeStr or VorgabeDouble. A getter creates that wrapper on first use under a
' fixed key and registers it in objColVorgabeObjekte, so each key gets one wrapper per instance,
' and integer flags are read as Boolean by testing against zero. Setters write the wrapper's Wert
' and mostly raise PropertyChanged for bound views. Other values take different routes: copy modes
' are stored as text through AUFTR_GetCustomProperty/AUFTR_SetCustomProperty, two Regie flags live
' in RegistryInt, and the Regie text defaults are queried from tblVorgaben under a "REGIE_" prefix
' on each call. Option Compare Text makes the string comparisons in this file case-insensitive.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Extensions.Panels
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Win
Imports Quatero.ProjektRegieauftrag.Alleinstehend_Forms
Imports Quatero.ProjektRegieauftrag.AuftragAuftragLoader.AuftragLoader
Imports System.Drawing
Imports Quatero.Basis.Vorgabe.WPF
Imports Quatero.Basis.WPF.Menus
Imports Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals

Partial Public Class clsVorgaben

#Region "fertig lokale Vorgaben"
    ''' <summary>
    ''' Eine Default 1 erzeugt eine Automatische Sperre der Rechnung sobald sie gedruckt aus der Maske heraus wird.
    ''' Regie kann es nicht einstellen.
    ''' </summary>
    Public Property RechnungenNachDruckSperren As Boolean
        Get
            ' Created on first read with default 0. The setter assigns Wert without this check, so
            ' the getter has to have run once before a write.
            If objRechnungenNachDruckSperren Is Nothing Then
                objRechnungenNachDruckSperren = New VorgabeInt("RechngAutomatischSperren", 0, True)
                objColVorgabeObjekte.Add(objRechnungenNachDruckSperren)
            End If
            ' Any non-zero stored value reads as True, while the setter below only ever stores 1
            ' or 0.
            Return objRechnungenNachDruckSperren.Wert <> 0
        End Get
        Set(value As Boolean)
            objRechnungenNachDruckSperren.Wert = IIf(value, 1, 0)
            PropertyChanged("RechngAutomatischSperren")
        End Set
    End Property
    ''' <summary>
    ''' Built once with the prefix "AUFTR_" and then cached. Unlike the Vorgabe wrappers it is not
    ''' added to objColVorgabeObjekte. Overridable, so a derived class can supply its own list.
    ''' </summary>
    Public Overridable ReadOnly Property ListePositionenKopieroptionen As clsPositionKopieroptionen
        Get
            If objListePositionenKopieroptionen Is Nothing Then
                objListePositionenKopieroptionen = New clsPositionKopieroptionen("AUFTR_")
            End If
            Return objListePositionenKopieroptionen
        End Get
    End Property

#Region "Auftragskopieren von tblsysstring"

#Region "Positionen"
    ''' <summary>
    ''' Int aus tblsysstring immer Prozessuniabhängig verfügbar vor Anmeldung und aus der MDE wie auch von Regie gesetzt.
    ''' </summary>
    ''' <returns>int</returns>
    Public Property PosCopyMode As Integer
        Get
            ' The mode is the ID that KopieroptionPositionen searches for in
            ' ListePositionenKopieroptionen. It defaults to 0.
            If objAUFTR_PosCopyMode Is Nothing Then
                objAUFTR_PosCopyMode = New VorgabeInt("AUFTR_PosCopyMode", 0, True)
                objColVorgabeObjekte.Add(objAUFTR_PosCopyMode)
            End If
            Return objAUFTR_PosCopyMode.Wert
        End Get
        Set(ByVal value As Integer)
            ' The setter also creates the wrapper on demand, so PosCopyMode can be written before
            ' it has ever been read.
            If objAUFTR_PosCopyMode Is Nothing Then
                objAUFTR_PosCopyMode = New VorgabeInt("AUFTR_PosCopyMode", 0, True)
                objColVorgabeObjekte.Add(objAUFTR_PosCopyMode)
            End If

            objAUFTR_PosCopyMode.Wert = value
            PropertyChanged("PosCopyMode")
        End Set
    End Property
    ''' <summary>
    ''' Über PosCopyMode wird festgelegt, aus welcher Einstellungsliste ObjListePositionenKopieroptionen zugewiesen wird.
    ''' </summary>
    ''' <returns>Liefert die aufgrund der Modus (cboPosCopyMode) deterministisch feststehende Position
    ''' </returns>
    Public Property KopieroptionPositionen As TypPositionKopieroptionen

        Get
            ' Linear search for the entry whose ID equals the current PosCopyMode, which is
            ' re-read through its getter on each pass. Example: PosCopyMode 2 returns the
            ' Kopieroption of the entry with ID 2. If IDs repeat, the first match wins.
            For Each KopieOption As clsPositionKopieroption In ListePositionenKopieroptionen
                If KopieOption.ID = PosCopyMode Then
                    Return KopieOption.Kopieroption
                End If
            Next
            ' When no entry matches, including when the list is empty, the getter falls back to
            ' copying everything.
            Return TypPositionKopieroptionen.AllesKopieren
        End Get
        Set(ByVal value As TypPositionKopieroptionen)
            'Belassen wir es zunächst allein bei übernehmen
        End Set
    End Property
#End Region
#End Region
#End Region
#Region "lokale Vorgaben von Regie wie tblAusstehend und Print"

    Public Property AngebotSperrenNachDruck As Boolean
        Get
            ' CheckPropertyNothing receives the key, the default 0 and the field, and its result
            ' is returned as the flag.
            Return CheckPropertyNothing("AUFTR_Angebot_Sperren1", 0, objAUFTR_AngeboSperrenNachDruck)
        End Get
        Set(value As Boolean)
            ' The setter makes the same call as the getter before assigning Wert, so a write
            ' prepares the field the same way a read does, whichever accessor runs first.
            CheckPropertyNothing("AUFTR_Angebot_Sperren1", 0, objAUFTR_AngeboSperrenNachDruck)
            objAUFTR_AngeboSperrenNachDruck.Wert = value
            PropertyChanged("AngebotSperrenNachDruck")
        End Set
    End Property
    Public Property AngebotSperrenNachStatusWechsel As Boolean
        Get
            Return CheckPropertyNothing("AUFTR_Angebot_Sperren2", 0, objAUFTR_AngeboSperrenNachStatusWechsel)
        End Get
        Set(value As Boolean)
            ' Same pattern as AngebotSperrenNachDruck, with a separate key and field.
            CheckPropertyNothing("AUFTR_Angebot_Sperren2", 0, objAUFTR_AngeboSperrenNachStatusWechsel)
            objAUFTR_AngeboSperrenNachStatusWechsel.Wert = value
            PropertyChanged("AngebotSperrenNachStatusWechsel")
        End Set
    End Property
    ''' <summary>
    ''' Default für Labels der Adressfelder von ABADR1 ...4
    ''' </summary>
    ''' <returns>strings</returns>
    Public Property ABAdrLabel1 As String
        Get
            ' Label 1 is stored under "ABAdr1Label". The string passed here is only the default
            ' used when the wrapper is first created.
            Return GetAdrLabel(1, "&Kunde").Wert
        End Get
        Set(ByVal value As String)
            SetAdrLabel(1, value)
            PropertyChanged("ABAdrLabel1")
        End Set
    End Property
    Public Property ABAdrLabel2 As String
        Get
            Return GetAdrLabel(2, "Bauhe&rr").Wert
        End Get
        Set(ByVal value As String)
            SetAdrLabel(2, value)
            PropertyChanged("ABAdrLabel2")
        End Set
    End Property
    Public Property ABAdrLabel3 As String
        Get
            Return GetAdrLabel(3, "Proj&ekt").Wert
        End Get
        Set(ByVal value As String)
            SetAdrLabel(3, value)
            PropertyChanged("ABAdrLabel3")
        End Set
    End Property
    Public Property ABAdrLabel4 As String
        Get
            Return GetAdrLabel(4, "P&ostanschrift").Wert
        End Get
        Set(ByVal value As String)
            SetAdrLabel(4, value)
            PropertyChanged("ABAdrLabel4")
        End Set
    End Property
    ''' <summary>
    ''' lädt die Defaults in die sysstrings
    ''' </summary>
    Private Function GetAdrLabel(ByVal Nr As Integer, ByVal DefaultLabel As String) As VorgabeStr
        ' objABAdrLabel is indexed by the label number, and the key embeds that number. Example:
        ' Nr 3 gives the key "ABAdr3Label" with the default "Proj&ekt" from ABAdrLabel3.
        If objABAdrLabel(Nr) Is Nothing Then
            objABAdrLabel(Nr) = New VorgabeStr("ABAdr" & Nr & "Label", DefaultLabel)
            objColVorgabeObjekte.Add(objABAdrLabel(Nr))
        End If
        Return objABAdrLabel(Nr)
    End Function
    Private Sub SetAdrLabel(ByVal Nr As Integer, ByVal Wert As String)
        If objABAdrLabel(Nr) Is Nothing Then
            ' If the label was never read, the wrapper is created with the new value as its
            ' default. The comparison below then finds the two equal and does not assign Wert.
            objABAdrLabel(Nr) = New VorgabeStr("ABAdr" & Nr & "Label", Wert)
            objColVorgabeObjekte.Add(objABAdrLabel(Nr))
        End If
        ' Wert is written only when the text differs. Under Option Compare Text a change of letter
        ' case alone, such as "kunde" for "Kunde", counts as equal and is not stored.
        If objABAdrLabel(Nr).Wert <> Wert Then objABAdrLabel(Nr).Wert = Wert
    End Sub

    ''' <summary>
    ''' ' aus Buchung und lokal aus Auftrag
    ''' </summary>
    Public ReadOnly Property Auftrag_LagerNegativBestandErlaubt As Boolean
        Get
            ' This getter, like the other getters below that read their field directly, does not
            ' create its wrapper. The field must therefore already hold an object when it runs.
            Return objAUFTR_LagerNegativBuchen.Wert <> 0
        End Get
    End Property
    'AUFTR_PH_ABRechText - Vorgabewert, mit PH RechnungNr, Datum
    Public Property ABRechVorgabeErlaeuterung As String
        Get
            If strABErläuterung Is Nothing Then
                ' The default template carries the placeholders [RechnungNr] and [Datum], which
                ' ABRechErläuterungAufbauen fills in.
                strABErläuterung = New VorgabeStr("AUFTR_PH_ABRechText", "Abschlagsrechnung Nr. [RechnungNr] vom [Datum]")
                objColVorgabeObjekte.Add(strABErläuterung)
            End If
            Return strABErläuterung.Wert
        End Get
        Set(ByVal value As String)
            ' Comparing through the getter first creates strABErläuterung if needed, so the field
            ' holds an object when Wert is assigned. PropertyChanged is raised even when nothing
            ' changed.
            If ABRechVorgabeErlaeuterung <> value Then
                strABErläuterung.Wert = value
            End If
            PropertyChanged("ABRechVorgabeErlaeuterung")
        End Set
    End Property
    Public Function ABRechErläuterungAufbauen(ByVal RechNr As String, ByVal Rechdatum As Date) As String
        ' Placeholders are replaced in two passes, date first. Example: the default template with
        ' RechNr "A-17" gives "Abschlagsrechnung Nr. A-17 vom " followed by the date as text. The
        ' Date becomes text through VB's implicit conversion, which follows the current culture. A
        ' placeholder missing from the template is simply not filled.
        Dim strTemp As String = Replace(ABRechVorgabeErlaeuterung, "[Datum]", Rechdatum)
        strTemp = Replace(strTemp, "[RechnungNr]", RechNr)
        Return strTemp
    End Function

#End Region
#Region "alle nDropDown"
    ''' <summary>
    ''' Vorgabeart verständliche regie properties
    ''' </summary>
    Public Property AuchBeiGAEBBieter_ZeilenTypZuweisen(AktZeilenTyp As evrovanProjektauftrag.AuftragPositionsarten) As Boolean
        Get
            ' A stored 0 turns the assignment off for every row type. Otherwise only title,
            ' text-block and standard position rows get True, and all other row types get False.
            If blnAuchBeiGAEBBieter_ZeilenTypZuweisen.Wert = 0 Then
                Return False
            End If
            Select Case AktZeilenTyp
                Case evrovanProjektauftrag.AuftragPositionsarten.Z_Titel, evrovanProjektauftrag.AuftragPositionsarten.Z_Textbaustein, evrovanProjektauftrag.AuftragPositionsarten.Z_Pos ' für Titel und Standard
                    Return True
            End Select
            Return False
        End Get
        Set(value As Boolean)
            ' The row-type argument plays no part in the write: one stored flag covers all row
            ' types.
            blnAuchBeiGAEBBieter_ZeilenTypZuweisen.Wert = value
            PropertyChanged("AuchBeiGAEBBieter_ZeilenTypZuweisen")
        End Set
    End Property

    Public ReadOnly Property Artikel_ZuschlagsMultiAuchFuerListe As Boolean
        Get
            Return objArtZuSchl.Wert <> 0
        End Get
    End Property
    Public Property LagerbuchungInNegativbestandErlaubt As Boolean
        Get
            Return objLagerbuchungInNegativbestandErlaubt.Wert <> 0
        End Get
        Set(value As Boolean)
            objLagerbuchungInNegativbestandErlaubt.Wert = value
            PropertyChanged("LagerbuchungInNegativbestandErlaubt")
        End Set
    End Property
    ''' <summary>
    ''' Regie grundsätzliche Nutzung
    ''' </summary>

    Public Property AUFTR_UPosKalk As Boolean
        Get
            ' Same direct-read pattern as above: any non-zero Wert reads as True.
            Return objAUFTR_UPosKalk.Wert <> 0
        End Get
        Set(value As Boolean)
            objAUFTR_UPosKalk.Wert = value
            PropertyChanged("AUFTR_UPosKalk")
        End Set
    End Property

    Public Property MehrereMWSTSaetzeMoeglich As Boolean
        Get
            ' Kept apart from RegieMehrereMWSTSaetzeMoeglich. Each of the two reads and writes its
            ' own field.
            Return objAUFTR_VerschMWSTSaetze.Wert <> 0
        End Get
        Set(value As Boolean)
            objAUFTR_VerschMWSTSaetze.Wert = value
            PropertyChanged("MehrereMWSTSaetzeMoeglich")
        End Set
    End Property
    Public Property RegieMehrereMWSTSaetzeMoeglich As Boolean
        Get
            Return objRegie_VerschMWSTSaetze.Wert <> 0
        End Get
        Set(value As Boolean)
            objRegie_VerschMWSTSaetze.Wert = value
            PropertyChanged("RegieMehrereMWSTSaetzeMoeglich")
        End Set
    End Property
    Public Property AUFTR_SachbearbProStatus As Boolean
        Get
            Return objAUFTR_SachbearbProStatus.Wert <> 0
        End Get
        Set(value As Boolean)
            objAUFTR_SachbearbProStatus.Wert = value
            PropertyChanged("AUFTR_SachbearbProStatus")
        End Set
    End Property
    Public Property AUFTR_Sachbearbeiter As String
        Get
            Return GetAuftragSetting("Sachbearbeiter")
        End Get
        Set(value As String)
        End Set
    End Property
    ''' <summary>
    ''' Anfänglicher Zustand Langtextausgabe regie und mde
    ''' </summary>
    ''' <returns>int 1 lokal</returns>
    Public Property LangtextAusgabeSetzen As Boolean
        Get
            Return objAUFTR_LangtextAusgabeSetzen.Wert <> 0
        End Get
        Set(value As Boolean)
            objAUFTR_LangtextAusgabeSetzen.Wert = value
            PropertyChanged("LangtextAusgabeSetzen")
        End Set
    End Property
    Public Property WarnungBeiSTLBTextÄnderung As Boolean
        Get
            Return objAUFTR_WarnungBeiSTLBTextÄnderung.Wert <> 0
        End Get
        Set(value As Boolean)
            objAUFTR_WarnungBeiSTLBTextÄnderung.Wert = value
            PropertyChanged("WarnungBeiSTLBTextÄnderung")
        End Set
    End Property
    ''' <summary>
    ''' immer anzeigen somit funtioniert einstellung regie trotz umlegung
    ''' </summary>
    ''' <returns>int 1 lokal</returns>
    Public Property KalkBestaetigungNotwendig As Boolean
        Get
            Return objAUFTR_KalkBestaetigungNotwendig.Wert <> 0
        End Get
        Set(value As Boolean)
            objAUFTR_KalkBestaetigungNotwendig.Wert = value
            PropertyChanged("KalkBestaetigungNotwendig")
        End Set
    End Property
#Region "Kleine Defaults für Kalkulation "
    Public Property Zahlungsziel As Integer
        Get
            ' Zahlungsziel, Skontoziel, Skontosatz and BearbeitungsStatus are created on first
            ' read with default 0, without the third constructor argument that the flags above
            ' pass. Their setters assign Wert directly, so each must have been read once before it
            ' is written.
            If objZahlungsziel Is Nothing Then
                objZahlungsziel = New VorgabeInt("AUFTR_Zahlungziel", 0)
                objColVorgabeObjekte.Add(objZahlungsziel)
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
                objSkontoziel = New VorgabeInt("AUFTR_Skontoziel", 0)
                objColVorgabeObjekte.Add(objSkontoziel)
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
                objSkontosatz = New VorgabeDouble("AUFTR_SkontoSatz", 0)
                objColVorgabeObjekte.Add(objSkontosatz)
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
                objBearbeitungsStatus = New VorgabeInt("AUFTR_BearbStatus", 0)
                objColVorgabeObjekte.Add(objBearbeitungsStatus)
            End If
            Return objBearbeitungsStatus.Wert
        End Get
        Set(value As Integer)
            objBearbeitungsStatus.Wert = value
            PropertyChanged("BearbeitungsStatus")
        End Set
    End Property
    Public Property DBWarnGrenze As Double
        Get
            If objAUFTR_DBWarngrenze Is Nothing Then
                ' The warning limit defaults to 100.0 when the wrapper is first created.
                objAUFTR_DBWarngrenze = New VorgabeDouble("AUFTR_DBWarnGrenze", 100.0)
                objColVorgabeObjekte.Add(objAUFTR_DBWarngrenze)
            End If
            Return objAUFTR_DBWarngrenze.Wert
        End Get
        Set(value As Double)
            ' Comparing through the getter creates the wrapper, so the field exists when Wert is
            ' assigned. An unchanged value skips the write, but PropertyChanged is still raised.
            If Not DBWarnGrenze = value Then objAUFTR_DBWarngrenze.Wert = value
            PropertyChanged("DBWarnGrenze")
        End Set
    End Property
    Public Property CheckForUpdateSekunden As Integer
        Get
            If objAUFTR_CheckForUpdateSekunden Is Nothing Then
                ' Defaults to 0. The setter uses the same compare-through-getter step as
                ' DBWarnGrenze.
                objAUFTR_CheckForUpdateSekunden = New VorgabeInt("AUFTR_CheckForUpdateSekunden", 0)
                objColVorgabeObjekte.Add(objAUFTR_CheckForUpdateSekunden)
            End If
            Return objAUFTR_CheckForUpdateSekunden.Wert
        End Get
        Set(value As Integer)
            If Not CheckForUpdateSekunden = value Then objAUFTR_CheckForUpdateSekunden.Wert = value
            PropertyChanged("CheckForUpdateSekunden")
        End Set
    End Property
#End Region
    Public Property AngebotCopyMode As Integer
        Get
            ' Copy modes are stored as text custom properties with default "1" and converted with
            ' CInt. Stored text that is not numeric makes CInt throw an InvalidCastException. The
            ' setters write the number back as text via CStr.
            Return CInt(AUFTR_GetCustomProperty("AngebotCopyMode", "1"))
        End Get
        Set(value As Integer)
            AUFTR_SetCustomProperty("AngebotCopyMode", CStr(value))
            PropertyChanged("AngebotCopyMode")
        End Set
    End Property
    Public Property AuftragCopyMode As Integer
        Get
            Return CInt(AUFTR_GetCustomProperty("AuftragCopyMode", "1"))
        End Get
        Set(value As Integer)
            AUFTR_SetCustomProperty("AuftragCopyMode", CStr(value))
            PropertyChanged("AuftragCopyMode")
        End Set
    End Property
    Public Property ABRechCopyMode As Integer
        Get
            Return CInt(AUFTR_GetCustomProperty("ABRechCopyMode", "1"))
        End Get
        Set(value As Integer)
            AUFTR_SetCustomProperty("ABRechCopyMode", CStr(value))
            PropertyChanged("ABRechCopyMode")
        End Set
    End Property
    Public Property GutschriftCopyMode As Integer
        Get
            Return CInt(AUFTR_GetCustomProperty("GutschriftCopyMode", "1"))
        End Get
        Set(value As Integer)
            AUFTR_SetCustomProperty("GutschriftCopyMode", CStr(value))
            PropertyChanged("GutschriftCopyMode")
        End Set
    End Property
    Public Property LieferscheinCopyMode As Integer
        Get
            Return CInt(AUFTR_GetCustomProperty("LieferscheinCopyMode", "1"))
        End Get
        Set(value As Integer)
            AUFTR_SetCustomProperty("LieferscheinCopyMode", CStr(value))
            PropertyChanged("LieferscheinCopyMode")
        End Set
    End Property
    Public Property AufmassCopyMode As Integer
        Get
            ' The stored key is spelled "AufmaßCopyMode", while the notification uses
            ' "AufmassCopyMode". Renaming the key would stop existing values from being found.
            Return CInt(AUFTR_GetCustomProperty("AufmaßCopyMode", "1"))
        End Get
        Set(value As Integer)
            AUFTR_SetCustomProperty("AufmaßCopyMode", CStr(value))
            PropertyChanged("AufmassCopyMode")
        End Set
    End Property
    Public Property RALDERELCopyMode As Integer
        Get
            Return CInt(AUFTR_GetCustomProperty("RALDERELCopyMode", "1"))
        End Get
        Set(value As Integer)
            AUFTR_SetCustomProperty("RALDERELCopyMode", CStr(value))
            PropertyChanged("RALDERELCopyMode")
        End Set
    End Property
    ''' <summary>
    ''' True wenn beim kopieren eines ganzen Auftrags auch die Adresszuordnungen entfernt werden sollen
    ''' </summary>
    Public Property AuftragNachKopierenAdrEntfernen As Boolean
        Get
            ' CBool on the stored text: "0" gives False and any other number, such as "-1" or "1",
            ' gives True. When nothing is stored, the default is "0".
            Return CBool(AUFTR_GetCustomProperty("KopierenDelAdr", "0"))
        End Get
        Set(value As Boolean)
            ' CInt(True) is -1 in VB, so True is stored as "-1" and False as "0", and the getter
            ' reads both back correctly.
            AUFTR_SetCustomProperty("KopierenDelAdr", CStr(CInt(value)))
            PropertyChanged("AuftragNachKopierenAdrEntfernen")
        End Set
    End Property
    ''' <summary>
    ''' True wenn beim kopieren eines ganzen Auftrags auch entsperrt werden soll.
    ''' </summary>
    Public Property AuftragNachKopierenEntsperren As Boolean
        Get
            Return CBool(AUFTR_GetCustomProperty("KopierenEntsperren", "0"))
        End Get
        Set(value As Boolean)
            AUFTR_SetCustomProperty("KopierenEntsperren", CStr(CInt(value)))
            PropertyChanged("AuftragNachKopierenEntsperren")
        End Set
    End Property
#Region "REGIE"

    Public Property Regie_InfoBlattDrucken As Boolean
        Get
            ' Read from registry section Regie_Defaults under the name in cInfoBlattWert, with
            ' default 0. CBool turns any non-zero value into True.
            Return CBool(RegistryInt.GetSetting(RegistrySection.Regie_Defaults, cInfoBlattWert, 0))
        End Get
        Set(value As Boolean)
            ' True is written as CInt(True), which is -1, and the getter's CBool reads that back
            ' as True. No PropertyChanged is raised for these registry values.
            RegistryInt.SaveSetting(RegistrySection.Regie_Defaults, cInfoBlattWert, CInt(value), 0)
        End Set
    End Property
    Public Property REGIE_AusgefuehrteArbeitenAlsVortext As Boolean
        Get
            ' Same registry pattern, under the name in cKT_ABA_AusgefuehrtAlsVortext.
            Return CBool(RegistryInt.GetSetting(RegistrySection.Regie_Defaults, cKT_ABA_AusgefuehrtAlsVortext, 0))
        End Get
        Set(value As Boolean)
            RegistryInt.SaveSetting(RegistrySection.Regie_Defaults, cKT_ABA_AusgefuehrtAlsVortext, CInt(value), 0)
        End Set
    End Property

    ''' <summary>
    ''' Adradialog Anzeige initial default Auswahl
    ''' </summary>
    ''' <returns>integer</returns>
    Public Property REGIE_DefaultAdrUntergruppe As Integer
        Get
            If objREGIE_DefaultAdrUntergruppe Is Nothing Then
                ' Created on first read with default -1.
                objREGIE_DefaultAdrUntergruppe = New VorgabeInt("REGIE_DefaultAdrUntergruppe", -1, True)
                objColVorgabeObjekte.Add(objREGIE_DefaultAdrUntergruppe)
            End If
            Return objREGIE_DefaultAdrUntergruppe.Wert
        End Get
        Set(value As Integer)
            ' Reading through the getter first creates the wrapper, and an equal value returns
            ' before any write. This setter raises no PropertyChanged.
            If REGIE_DefaultAdrUntergruppe = value Then Exit Property
            objREGIE_DefaultAdrUntergruppe.Wert = value
        End Set
    End Property
    Public Property REGIE_CheckFaelligkeiten As Boolean
        Get
            If objREGIE_CheckFälligkeiten Is Nothing Then
                objREGIE_CheckFälligkeiten = New VorgabeInt("REGIE_CheckFälligkeiten", 0, True)
                objColVorgabeObjekte.Add(objREGIE_CheckFälligkeiten)
            End If
            Return objREGIE_CheckFälligkeiten.Wert <> 0
        End Get
        Set(value As Boolean)
            ' Same early exit through the getter as REGIE_DefaultAdrUntergruppe. Assigning the
            ' Boolean relies on the Wert setter's conversion, and no notification is raised.
            If REGIE_CheckFaelligkeiten = value Then Exit Property
            objREGIE_CheckFälligkeiten.Wert = value
        End Set
    End Property
#Region "REGIE only nur in Regiekonstanten"
    Public Function Regie_Kurztext_Teilrechnung(ZeileNr As Integer) As String
        Dim strTemp As String = Regie_LoadVorgabe("TR_Text" & ZeileNr, "")
        If strTemp = "" AndAlso ZeileNr = 1 Then
            Return "Teilrechnung"
        Else
            Return strTemp
        End If
    End Function
    ''' <summary>
    ''' Declared without an As clause, so the return type is Object. The value is the text stored
    ''' under "REGIE_ZU_BestNr", or "Zuschlag" when there is no row.
    ''' </summary>
    Public Function Regie_Bestellnummer_Zuschlag()
        Return Regie_LoadVorgabe("ZU_BestNr", "Zuschlag")
    End Function
    ''' <summary>
    ''' Same as Regie_Bestellnummer_Zuschlag, for the key "REGIE_ZW_BestNr" with fallback
    ''' "Zwischensumme".
    ''' </summary>
    Public Function Regie_Bestellnummer_Zwischensumme()
        Return Regie_LoadVorgabe("ZW_BestNr", "Zwischensumme")
    End Function
    ''' <summary>
    ''' Lädt aus tblVorgaben mit der Struktur 1_*, 2_* ... 
    ''' </summary>
    ''' <param name="FürStatus"></param>
    ''' <returns>String
    ''' </returns>
    Public Function Regie_VorgabeTextNummer_Vortext(FürStatus As evrovanProjektauftrag.TypAuftragStatus) As String

        Return Regie_VorgabeTextNummer(FürStatus, "BetreffText")
    End Function

    Public Function Regie_VorgabeTextNummer_Schlusstext(FürStatus As evrovanProjektauftrag.TypAuftragStatus) As String
        Return Regie_VorgabeTextNummer(FürStatus, "Schlußtext")
    End Function
    Public Function Regie_VorgabeTextNummer_Zahltext(FürStatus As evrovanProjektauftrag.TypAuftragStatus) As String
        Return Regie_VorgabeTextNummer(FürStatus, "ZahlBedingung")
    End Function
    Private Function Regie_VorgabeTextNummer(FürStatus As evrovanProjektauftrag.TypAuftragStatus, TextArt As String) As String
        ' The & operator turns the status enum into its numeric value. A status with value 3 and
        ' "Schlußtext" therefore gives "3_Schlußtext", which is looked up as the row
        ' "REGIE_3_Schlußtext". A missing row yields an empty string.
        Return Regie_LoadVorgabe(FürStatus & "_" & TextArt, "")
    End Function
    ''' <summary>
    ''' Each call creates a table adapter and runs a query. Nothing is cached, so repeated calls go
    ''' to the database every time.
    ''' </summary>
    Private Function Regie_LoadVorgabe(Key As String, Optional ByVal DefaultWert As String = "") As String
        Dim dt As DataSets.tblVorgaben.VorgabenDataTable
        Using da As New DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
            ' Using disposes the adapter right after the query, and the filled DataTable stays
            ' usable afterwards.
            dt = da.GetDataByFeldname("REGIE_" & Key)
        End Using
        ' If several rows share the field name, the first row's "Wert" is returned through NZ. If
        ' there is no row, DefaultWert is returned.
        If dt.Rows.Count > 0 Then
            Return NZ(dt.Rows(0)("Wert"))
        Else
            Return DefaultWert
        End If

    End Function
    Public Property REGIE_BearbStatusRechnungNachDebi As Integer
        Get
            ' Created from the key constant alone. Both accessors create it on demand, so get and
            ' set work in either order. The setter raises no PropertyChanged.
            If objREGIE_BearbStatusSRNachDebi Is Nothing Then
                objREGIE_BearbStatusSRNachDebi = New VorgabeInt(cKey_REGIE_BearbStatusSRNachDebi)
                objColVorgabeObjekte.Add(objREGIE_BearbStatusSRNachDebi)
            End If
            Return objREGIE_BearbStatusSRNachDebi.Wert
        End Get
        Set(value As Integer)
            If objREGIE_BearbStatusSRNachDebi Is Nothing Then
                objREGIE_BearbStatusSRNachDebi = New VorgabeInt(cKey_REGIE_BearbStatusSRNachDebi)
                objColVorgabeObjekte.Add(objREGIE_BearbStatusSRNachDebi)
            End If
            objREGIE_BearbStatusSRNachDebi.Wert = value
        End Set
    End Property

    Public Property REGIE_SonstKey_Automatisch_Vergeben As Boolean
        Get
            ' Both accessors create the wrapper on demand, and the setter stores exactly 1 or 0
            ' rather than converting the Boolean.
            If objREGIE_SonstKey_Automatisch_Vergeben Is Nothing Then
                objREGIE_SonstKey_Automatisch_Vergeben = New VorgabeInt(cKey_SonstKey_Automatisch_Vergeben)
                objColVorgabeObjekte.Add(objREGIE_SonstKey_Automatisch_Vergeben)
            End If
            Return objREGIE_SonstKey_Automatisch_Vergeben.Wert <> 0
        End Get
        Set(value As Boolean)
            If objREGIE_SonstKey_Automatisch_Vergeben Is Nothing Then
                objREGIE_SonstKey_Automatisch_Vergeben = New VorgabeInt(cKey_SonstKey_Automatisch_Vergeben)
                objColVorgabeObjekte.Add(objREGIE_SonstKey_Automatisch_Vergeben)
            End If
            If value Then
                objREGIE_SonstKey_Automatisch_Vergeben.Wert = 1
            Else
                objREGIE_SonstKey_Automatisch_Vergeben.Wert = 0
            End If
            PropertyChanged("REGIE_SonstKey_Automatisch_Vergeben")
        End Set
    End Property
    Public Property REGIE_SammelRechnungTextÜberCFG As Boolean
        Get
            If objREGIE_SammelRechnungTextÜberCFG Is Nothing Then
                ' Same on-demand creation in both accessors, keyed by the constant
                ' cKey_SammelRechungTextÜberCFG.
                objREGIE_SammelRechnungTextÜberCFG = New VorgabeInt(cKey_SammelRechungTextÜberCFG)
                objColVorgabeObjekte.Add(objREGIE_SammelRechnungTextÜberCFG)
            End If
            Return objREGIE_SammelRechnungTextÜberCFG.Wert <> 0
        End Get
        Set(value As Boolean)
            If objREGIE_SammelRechnungTextÜberCFG Is Nothing Then
                objREGIE_SammelRechnungTextÜberCFG = New VorgabeInt(cKey_SammelRechungTextÜberCFG)
                objColVorgabeObjekte.Add(objREGIE_SammelRechnungTextÜberCFG)
            End If
            If value Then
                objREGIE_SammelRechnungTextÜberCFG.Wert = 1
            Else
                objREGIE_SammelRechnungTextÜberCFG.Wert = 0
            End If
            PropertyChanged("REGIE_SammelRechnungTextÜberCFG")
        End Set
    End Property
    Public Property REGIE_ABANachRechnungÜberCFG As Boolean
        Get
            If objREGIE_ABANachRechnungÜberCFG Is Nothing Then
                ' Keyed by the literal "ABANachRechungÜberCFG" instead of a constant, with the
                ' same creation in both accessors.
                objREGIE_ABANachRechnungÜberCFG = New VorgabeInt("ABANachRechungÜberCFG")
                objColVorgabeObjekte.Add(objREGIE_ABANachRechnungÜberCFG)
            End If
            Return objREGIE_ABANachRechnungÜberCFG.Wert <> 0
        End Get
        Set(value As Boolean)
            If objREGIE_ABANachRechnungÜberCFG Is Nothing Then
                objREGIE_ABANachRechnungÜberCFG = New VorgabeInt("ABANachRechungÜberCFG")
                objColVorgabeObjekte.Add(objREGIE_ABANachRechnungÜberCFG)
            End If
            If value Then
                objREGIE_ABANachRechnungÜberCFG.Wert = 1
            Else
                objREGIE_ABANachRechnungÜberCFG.Wert = 0
            End If
            PropertyChanged("REGIE_ABANachRechnungÜberCFG")
        End Set
    End Property

    ''' <summary>
    ''' Rundung
    ''' </summary>
    Public Property REGIE_UseRundungstabelle As Boolean
        Get
            If objREGIE_UseRundungstabelle Is Nothing Then
                objREGIE_UseRundungstabelle = New VorgabeInt("Artikel_RegieRunden")
                objColVorgabeObjekte.Add(objREGIE_UseRundungstabelle)
            End If
            ' Only the exact value 1 counts as True here, unlike the non-zero tests elsewhere,
            ' which is why the setter writes exactly 1 or 0. A stored 2 would read as False.
            Return objREGIE_UseRundungstabelle.Wert = 1
        End Get
        Set(value As Boolean)
            If objREGIE_UseRundungstabelle Is Nothing Then
                objREGIE_UseRundungstabelle = New VorgabeInt("Artikel_RegieRunden")
                objColVorgabeObjekte.Add(objREGIE_UseRundungstabelle)
            End If
            If value Then
                objREGIE_UseRundungstabelle.Wert = 1
            Else
                objREGIE_UseRundungstabelle.Wert = 0
            End If
            PropertyChanged("Artikel_RegieRunden")
        End Set
    End Property
    Public Property REGIE_UseArbeitswerte As Boolean
        Get
            If objREGIE_UseArbeitswerte Is Nothing Then
                objREGIE_UseArbeitswerte = New VorgabeInt("Regie_ArbZeit_Art")
                objColVorgabeObjekte.Add(objREGIE_UseArbeitswerte)
            End If
            ' Key "Regie_ArbZeit_Art". Any non-zero value reads as True, and the setter stores 1
            ' or 0.
            Return objREGIE_UseArbeitswerte.Wert <> 0
        End Get
        Set(value As Boolean)
            If objREGIE_UseArbeitswerte Is Nothing Then
                objREGIE_UseArbeitswerte = New VorgabeInt("Regie_ArbZeit_Art")
                objColVorgabeObjekte.Add(objREGIE_UseArbeitswerte)
            End If
            If value Then
                objREGIE_UseArbeitswerte.Wert = 1
            Else
                objREGIE_UseArbeitswerte.Wert = 0
            End If
            PropertyChanged("REGIE_UseArbeitswerte")
        End Set
    End Property
#End Region
#End Region
#End Region


End Class
