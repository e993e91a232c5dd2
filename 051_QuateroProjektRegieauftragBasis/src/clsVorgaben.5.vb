' Supplies the Regie settings of clsVorgaben as lazily loaded properties. Most properties wrap a
' Vorgaben.VorgabeInt or Vorgaben.VorgabeStr object that the getter or setter creates on first
' use. That object is added once to the class-wide objColVorgabeObjekte collection and is then
' read and written through its Wert member. A few flags instead cache their value in a plain field
' whose sentinel means "not yet read". These are filled on first get from the registry section
' REGIE_Installation or from a custom property. The two REGIE_GetGegenkonto functions map a VAT
' type code onto one of the counter-account properties further down, so they reuse those
' properties' lazy objects.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.App
Imports Quatero.Basis.Registry
Partial Public Class clsVorgaben
#Region "Properties für Vorgabedaten"


#Region "REGIE Eigenschaften"

    ''' <summary>
    ''' Abhängig vom Auftragsstatus Taktung und Schrittlänge festlegen.
    ''' <para>Ein '''Arbeitswert''' beschreibt die '''Länge''' eines '''technischen Arbeitsrhythmus''' bzw. '''Zyklus'''</para>
    ''' <para>Lt. Leiter Service und technischem Büro, 2016-06-17</para>
    ''' </summary>
    ''' <value>Taktung in Minuten für einen Arbeitsschritt. <para>Siehe Eintrag oben.</para></value>
    Public Property REGIE_MinutenProArbeitswert(FuerStatus As evrovanProjektauftrag.TypAuftragStatus) As Integer
        Get
            'Standard
            Dim objIntVorgabe As Vorgaben.VorgabeInt = Nothing
            ' Each listed status has its own lazily created VorgabeInt, so the three order types
            ' can carry different minute intervals. An object is added to objColVorgabeObjekte
            ' only in the branch that creates it, which keeps the collection at one entry per key
            ' however often the property is read.
            Select Case FuerStatus
                Case evrovanProjektauftrag.TypAuftragStatus.RegieArbeitsauftrag
                    If objREGIE_MinutenProArbeitswertArbeitsauftrag Is Nothing Then
                        objREGIE_MinutenProArbeitswertArbeitsauftrag = New Vorgaben.VorgabeInt("Regie_KDA_AW_Taktung", 0, False)
                        objColVorgabeObjekte.Add(objREGIE_MinutenProArbeitswertArbeitsauftrag)
                    End If
                    objIntVorgabe = objREGIE_MinutenProArbeitswertArbeitsauftrag
                Case evrovanProjektauftrag.TypAuftragStatus.RegieWartungsauftrag
                    If objREGIE_MinutenProArbeitswertWartungsauftrag Is Nothing Then
                        objREGIE_MinutenProArbeitswertWartungsauftrag = New Vorgaben.VorgabeInt("Regie_KDW_AW_Taktung", 0, False)
                        objColVorgabeObjekte.Add(objREGIE_MinutenProArbeitswertWartungsauftrag)
                    End If
                    objIntVorgabe = objREGIE_MinutenProArbeitswertWartungsauftrag
                Case evrovanProjektauftrag.TypAuftragStatus.RegieWartungsrechnung
                    If objREGIE_MinutenProArbeitswertWartungsrechnung Is Nothing Then
                        objREGIE_MinutenProArbeitswertWartungsrechnung = New Vorgaben.VorgabeInt("Regie_FKT_AW_Taktung", 0, False)
                        objColVorgabeObjekte.Add(objREGIE_MinutenProArbeitswertWartungsrechnung)
                    End If
                    objIntVorgabe = objREGIE_MinutenProArbeitswertWartungsrechnung
                ' Any other status value falls back to the same object as RegieWartungsrechnung.
                ' For example, a status that is not one of the three Regie cases reads the value
                ' stored under "Regie_FKT_AW_Taktung".
                Case Else
                    If objREGIE_MinutenProArbeitswertWartungsrechnung Is Nothing Then
                        objREGIE_MinutenProArbeitswertWartungsrechnung = New Vorgaben.VorgabeInt("Regie_FKT_AW_Taktung", 0, False)
                        objColVorgabeObjekte.Add(objREGIE_MinutenProArbeitswertWartungsrechnung)
                    End If
                    objIntVorgabe = objREGIE_MinutenProArbeitswertWartungsrechnung
            End Select
            ' Every branch, Case Else included, assigns objIntVorgabe, so it is not Nothing when
            ' Wert is read here.
            Return objIntVorgabe.Wert
        End Get
        Set(value As Integer)
            ' Uses the same status-to-object mapping as the getter, so a value written for one
            ' status is read back under that same status. Writing for an unlisted status changes
            ' the shared Wartungsrechnung value.
            Dim objIntVorgabe As Vorgaben.VorgabeInt = Nothing
            Select Case FuerStatus
                Case evrovanProjektauftrag.TypAuftragStatus.RegieArbeitsauftrag
                    If objREGIE_MinutenProArbeitswertArbeitsauftrag Is Nothing Then
                        objREGIE_MinutenProArbeitswertArbeitsauftrag = New Vorgaben.VorgabeInt("Regie_KDA_AW_Taktung", 0, False)
                        objColVorgabeObjekte.Add(objREGIE_MinutenProArbeitswertArbeitsauftrag)
                    End If
                    objIntVorgabe = objREGIE_MinutenProArbeitswertArbeitsauftrag
                Case evrovanProjektauftrag.TypAuftragStatus.RegieWartungsauftrag
                    If objREGIE_MinutenProArbeitswertWartungsauftrag Is Nothing Then
                        objREGIE_MinutenProArbeitswertWartungsauftrag = New Vorgaben.VorgabeInt("Regie_KDW_AW_Taktung", 0, False)
                        objColVorgabeObjekte.Add(objREGIE_MinutenProArbeitswertWartungsauftrag)
                    End If
                    objIntVorgabe = objREGIE_MinutenProArbeitswertWartungsauftrag
                Case evrovanProjektauftrag.TypAuftragStatus.RegieWartungsrechnung
                    If objREGIE_MinutenProArbeitswertWartungsrechnung Is Nothing Then
                        objREGIE_MinutenProArbeitswertWartungsrechnung = New Vorgaben.VorgabeInt("Regie_FKT_AW_Taktung", 0, False)
                        objColVorgabeObjekte.Add(objREGIE_MinutenProArbeitswertWartungsrechnung)
                    End If
                    objIntVorgabe = objREGIE_MinutenProArbeitswertWartungsrechnung
                Case Else
                    If objREGIE_MinutenProArbeitswertWartungsrechnung Is Nothing Then
                        objREGIE_MinutenProArbeitswertWartungsrechnung = New Vorgaben.VorgabeInt("Regie_FKT_AW_Taktung", 0, False)
                        objColVorgabeObjekte.Add(objREGIE_MinutenProArbeitswertWartungsrechnung)
                    End If
                    objIntVorgabe = objREGIE_MinutenProArbeitswertWartungsrechnung
            End Select
            objIntVorgabe.Wert = value
            ' The notification carries only the property name, not FuerStatus, so listeners are
            ' told that an interval changed but not which one.
            PropertyChanged("REGIE_MinutenProArbeitswert")
        End Set
    End Property


    ''' <summary>
    ''' Exposes the grid-header setting as a GlobalLocalVorgabe object rather than as a plain value.
    ''' The setter stores the object it is given and raises no PropertyChanged.
    ''' </summary>
    Public Property Regie_DataGridHeader As Vorgaben.GlobalLocalVorgabe
        Get
            If objDataGridHeaderRegie Is Nothing Then
                ' Built once from App.Globals.ProgID with section "Kleinteile", key
                ' "PosBearbHeader" and an empty fourth argument. The Standard option is passed for
                ' both TypSpeicherMoeglichkeiten arguments.
                objDataGridHeaderRegie = New Vorgaben.GlobalLocalVorgabe(App.Globals.ProgID, "Kleinteile", "PosBearbHeader", "", Vorgaben.GlobalLocalVorgabe.TypSpeicherMoeglichkeiten.Standard, Vorgaben.GlobalLocalVorgabe.TypSpeicherMoeglichkeiten.Standard)
            End If
            Return objDataGridHeader 'Intern muss die normale Eigenschaft wieder benutzt werden.
        End Get
        Set(value As Vorgaben.GlobalLocalVorgabe)
            objDataGridHeader = value
        End Set
    End Property


    ''' <summary>
    ''' Max. allgemeine Positionshistorielänge-Begrenzung
    ''' </summary>
    ''' <value>0=unbegrenzt, sonst Länge</value>
    Public Property Regie_MaxLenPosHistorie As Integer
        Get
            ' -1 marks the cache as not yet read. On the first get the value of WPF_MaxHistoryLen
            ' is loaded, with 500 as the default, and later gets return the cached number. Because
            ' 0 is a valid result ("unlimited" per the doc comment), only -1 triggers the registry
            ' read, so a stored 0 is kept and not replaced.
            If (intMaxLenPosHistorieRegie = -1) Then

                intMaxLenPosHistorieRegie = RegistryInt.GetSetting(RegistrySection.REGIE_Installation, "WPF_MaxHistoryLen", 500)

            End If
            Return intMaxLenPosHistorieRegie
        End Get
        Set(value As Integer)
            ' The setter changes only the cached field and does not write WPF_MaxHistoryLen back
            ' to the registry. The next get returns this value without rereading.
            intMaxLenPosHistorieRegie = value
            PropertyChanged("Regie_MaxLenPosHistorie")
        End Set
    End Property

    ''' <summary>
    ''' Flag kept as the custom property "LagerBuchen" rather than as a Vorgabe object. The cache
    ''' field holds -1 for not yet read, 0 for off and 1 for on.
    ''' </summary>
    Public Property Regie_LagerBuchenNachDruck As Boolean
        Get
            If bytRegie_LagerBuchenNachDruck = -1 Then 'noch gar nicht eingelesen

                Dim strValue As String = ""
                Try
                    ' The stored text must convert with CByte. Anything that cannot, such as "abc"
                    ' or "300", raises an exception, and the Catch below treats it as off.
                    strValue = GetCustomProperty("LagerBuchen", "0")
                    bytRegie_LagerBuchenNachDruck = CByte(strValue)
                Catch ex As Exception
                    ' Setting 0 here also marks the flag as read, so a failed conversion is not
                    ' retried on later gets.
                    bytRegie_LagerBuchenNachDruck = 0
                End Try
            End If
            ' Any stored number above 0 counts as on. For example, "1" and "5" both read as True,
            ' while "0" reads as False.
            Return bytRegie_LagerBuchenNachDruck > 0
        End Get
        Set(value As Boolean)
            ' The setter normalises the flag to 1 or 0 before storing it, so the getter's "> 0"
            ' test maps it straight back.
            If value Then
                bytRegie_LagerBuchenNachDruck = 1
            Else
                bytRegie_LagerBuchenNachDruck = 0
            End If
            ' Unlike the registry-backed flags in this file, this setter persists at once by
            ' writing "1" or "0" through SetCustomProperty.
            SetCustomProperty("LagerBuchen", bytRegie_LagerBuchenNachDruck.ToString)
        End Set
    End Property

    'SpeichereBeimBeenden
    Public Property Regie_LayoutSpeichern As Boolean
        Get
            ' 2 is the not-yet-read marker here. On first get the registry value
            ' NETLayoutSpeichern, with default 0, replaces it.
            If m_blnRegie_LayoutSpeichern = 2 Then 'noch gar nicht eingelesen
                m_blnRegie_LayoutSpeichern = RegistryInt.GetSetting(RegistrySection.REGIE_Installation, "NETLayoutSpeichern", 0)
            End If
            ' Only the value 1 is treated as True. Any other stored number, for example -1 or 5,
            ' reads as False.
            Return m_blnRegie_LayoutSpeichern = 1
        End Get
        Set(value As Boolean)
            ' The setter updates only the cached field. It neither writes NETLayoutSpeichern to
            ' the registry nor raises PropertyChanged.
            If value Then
                m_blnRegie_LayoutSpeichern = 1
            Else
                m_blnRegie_LayoutSpeichern = 0
            End If
        End Set
    End Property

    Public Property Regie_GleicheArtikelBeiKundeAnzeigen As Boolean
        Get
            ' 2 marks the flag as not yet read. Val turns the registry text into a number, so ""
            ' or "0" gives off, and a text with a non-zero leading number such as "1" or "3x"
            ' gives on. The result is normalised to 1 or 0, so the registry is read only once.
            If bytRegie_GleicheArtikelBeiKundeAnzeigen = 2 Then
                If Val(RegistryInt.GetSetting(RegistrySection.REGIE_Installation, "KT_GLeicherArtikelBeiKunde_Checken")) Then
                    bytRegie_GleicheArtikelBeiKundeAnzeigen = 1
                Else
                    bytRegie_GleicheArtikelBeiKundeAnzeigen = 0
                End If
            End If
            Return bytRegie_GleicheArtikelBeiKundeAnzeigen = 1

        End Get
        Set(value As Boolean)
            ' Only the cached 0/1 field changes here. The registry key
            ' KT_GLeicherArtikelBeiKunde_Checken is not written.
            If value Then
                bytRegie_GleicheArtikelBeiKundeAnzeigen = 1
            Else
                bytRegie_GleicheArtikelBeiKundeAnzeigen = 0
            End If
            PropertyChanged("Regie_GleicheArtikelBeiKundeAnzeigen")
        End Set
    End Property

    Public Property Regie_GleicheArtikelBeiKundeAnzeigen_AlleVorgaenge As Boolean
        Get
            ' Reads lazily in the same way as Regie_GleicheArtikelBeiKundeAnzeigen, but from the
            ' key KT_GleicheArtikelBeiKD_AlleVorgaenge. Each of the two flags keeps its own cache
            ' field.
            If bytRegie_GleicheArtikelBeiKundeAnzeigen_AlleVorgaenge = 2 Then
                If Val(RegistryInt.GetSetting(RegistrySection.REGIE_Installation, "KT_GleicheArtikelBeiKD_AlleVorgaenge")) Then
                    bytRegie_GleicheArtikelBeiKundeAnzeigen_AlleVorgaenge = 1
                Else
                    bytRegie_GleicheArtikelBeiKundeAnzeigen_AlleVorgaenge = 0
                End If
            End If
            Return bytRegie_GleicheArtikelBeiKundeAnzeigen_AlleVorgaenge = 1
        End Get
        Set(value As Boolean)
            ' As with the previous flag, the setter changes the cache and raises PropertyChanged
            ' but writes nothing to the registry.
            If value Then
                bytRegie_GleicheArtikelBeiKundeAnzeigen_AlleVorgaenge = 1
            Else
                bytRegie_GleicheArtikelBeiKundeAnzeigen_AlleVorgaenge = 0
            End If
            PropertyChanged("Regie_GleicheArtikelBeiKundeAnzeigen_AlleVorgaenge")
        End Set
    End Property

    ''' <summary>
    ''' Boolean view of the integer Vorgabe "Mareon2". The getter and setter both create and
    ''' register the object, so either may be called first.
    ''' </summary>
    Public Property Regie_Mareon2Schnittstelle As Boolean
        Get
            If objRegie_Mareon2Schnittstelle Is Nothing Then
                objRegie_Mareon2Schnittstelle = New Vorgaben.VorgabeInt("Mareon2")
                objColVorgabeObjekte.Add(objRegie_Mareon2Schnittstelle)
            End If
            ' CBool maps 0 to False and any other stored number to True.
            Return CBool(objRegie_Mareon2Schnittstelle.Wert)
        End Get
        Set(ByVal value As Boolean)
            If objRegie_Mareon2Schnittstelle Is Nothing Then
                objRegie_Mareon2Schnittstelle = New Vorgaben.VorgabeInt("Mareon2")
                objColVorgabeObjekte.Add(objRegie_Mareon2Schnittstelle)
            End If
            ' CInt(True) is -1 in Visual Basic, so True is stored as -1 and False as 0. The
            ' getter's CBool reads -1 back as True.
            objRegie_Mareon2Schnittstelle.Wert = CInt(value)
            PropertyChanged("Regie_Mareon2Schnittstelle")
        End Set
    End Property

    ''' <summary>
    ''' Stored the same way as Regie_Mareon2Schnittstelle, as -1 or 0 under its own key
    ''' "Mareon2_AutoZuAbschlag".
    ''' </summary>
    Public Property Regie_Mareon2_AutoZuAbschlag As Boolean
        Get
            If objRegie_Mareon2_AutoZuAbschlag Is Nothing Then
                objRegie_Mareon2_AutoZuAbschlag = New Vorgaben.VorgabeInt("Mareon2_AutoZuAbschlag")
                objColVorgabeObjekte.Add(objRegie_Mareon2_AutoZuAbschlag)
            End If
            Return CBool(objRegie_Mareon2_AutoZuAbschlag.Wert)
        End Get
        Set(ByVal value As Boolean)
            If objRegie_Mareon2_AutoZuAbschlag Is Nothing Then
                objRegie_Mareon2_AutoZuAbschlag = New Vorgaben.VorgabeInt("Mareon2_AutoZuAbschlag")
                objColVorgabeObjekte.Add(objRegie_Mareon2_AutoZuAbschlag)
            End If
            objRegie_Mareon2_AutoZuAbschlag.Wert = CInt(value)
            PropertyChanged("Regie_Mareon2_AutoZuAbschlag")
        End Set
    End Property

    ''' <summary>
    ''' Integer setting stored under "Artikel_RegieRunden". It is passed through without conversion
    ''' in both directions.
    ''' </summary>
    Public Property Artikel_RegieRunden As Integer
        Get
            If objArtikel_RegieRunden Is Nothing Then
                objArtikel_RegieRunden = New Vorgaben.VorgabeInt("Artikel_RegieRunden")
                objColVorgabeObjekte.Add(objArtikel_RegieRunden)
            End If
            Return objArtikel_RegieRunden.Wert
        End Get
        Set(ByVal value As Integer)
            If objArtikel_RegieRunden Is Nothing Then
                objArtikel_RegieRunden = New Vorgaben.VorgabeInt("Artikel_RegieRunden")
                objColVorgabeObjekte.Add(objArtikel_RegieRunden)
            End If
            objArtikel_RegieRunden.Wert = value
            PropertyChanged("Artikel_RegieRunden")
        End Set
    End Property

    ''' <summary>
    ''' Regie: Soll man die Stunden immer am Ende der Regieposition eintragen?
    ''' </summary>
    ''' <value>TRUE = Am Ende <para>FALSE = Am Anfang</para></value>
    Public Property Regie_StundenImmerAmEnde As Boolean
        Get
            ' The constant cKT_StundenImmerAmEndeKey serves both as the Vorgabe key and as the
            ' PropertyChanged name. Listeners therefore receive that key string rather than the
            ' property name.
            If objRegie_StundenImmerAmEnde Is Nothing Then
                objRegie_StundenImmerAmEnde = New Vorgaben.VorgabeInt(cKT_StundenImmerAmEndeKey)
                objColVorgabeObjekte.Add(objRegie_StundenImmerAmEnde)
            End If
            ' Testing "<> 0" gives the same result as CBool would: the -1 the setter writes for
            ' True, or any other non-zero value, reads as True.
            Return objRegie_StundenImmerAmEnde.Wert <> 0
        End Get
        Set(ByVal value As Boolean)
            If objRegie_StundenImmerAmEnde Is Nothing Then
                objRegie_StundenImmerAmEnde = New Vorgaben.VorgabeInt(cKT_StundenImmerAmEndeKey)
                objColVorgabeObjekte.Add(objRegie_StundenImmerAmEnde)
            End If
            ' True is stored as -1 and False as 0, because CInt(True) is -1.
            objRegie_StundenImmerAmEnde.Wert = CInt(value)
            PropertyChanged(cKT_StundenImmerAmEndeKey)
        End Set
    End Property

    Public Property REGIE_ABAStatus As String
        Get
            ' Same arrangement with a string Vorgabe. cREGIE_ABAStatus is both the storage key and
            ' the notification name.
            If objREGIE_ABAStatus Is Nothing Then
                objREGIE_ABAStatus = New Vorgaben.VorgabeStr(cREGIE_ABAStatus)
                objColVorgabeObjekte.Add(objREGIE_ABAStatus)
            End If
            Return objREGIE_ABAStatus.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_ABAStatus Is Nothing Then
                objREGIE_ABAStatus = New Vorgaben.VorgabeStr(cREGIE_ABAStatus)
                objColVorgabeObjekte.Add(objREGIE_ABAStatus)
            End If
            objREGIE_ABAStatus.Wert = value
            PropertyChanged(cREGIE_ABAStatus)
        End Set
    End Property

    Public Property Regie_AusführlichesLog As Boolean
        Get
            ' Boolean over the integer key "Regie_AusführlichesLog". Any non-zero stored value
            ' reads as True, and the setter writes -1 for True.
            If objRegie_AusführlichesLog Is Nothing Then
                objRegie_AusführlichesLog = New Vorgaben.VorgabeInt("Regie_AusführlichesLog")
                objColVorgabeObjekte.Add(objRegie_AusführlichesLog)
            End If
            Return objRegie_AusführlichesLog.Wert <> 0
        End Get
        Set(ByVal value As Boolean)
            If objRegie_AusführlichesLog Is Nothing Then
                objRegie_AusführlichesLog = New Vorgaben.VorgabeInt("Regie_AusführlichesLog")
                objColVorgabeObjekte.Add(objRegie_AusführlichesLog)
            End If
            objRegie_AusführlichesLog.Wert = CInt(value)
            PropertyChanged("Regie_AusführlichesLog")
        End Set
    End Property

    Public Property Regie_BeschreibungMitKontakt As Boolean
        Get
            ' Boolean over the integer key "Regie_BeschreibungMitKontakt", converted with CBool
            ' and CInt like the Mareon2 flags.
            If objRegie_BeschreibungMitKontakt Is Nothing Then
                objRegie_BeschreibungMitKontakt = New Vorgaben.VorgabeInt("Regie_BeschreibungMitKontakt")
                objColVorgabeObjekte.Add(objRegie_BeschreibungMitKontakt)
            End If
            Return CBool(objRegie_BeschreibungMitKontakt.Wert)
        End Get
        Set(ByVal value As Boolean)
            If objRegie_BeschreibungMitKontakt Is Nothing Then
                objRegie_BeschreibungMitKontakt = New Vorgaben.VorgabeInt("Regie_BeschreibungMitKontakt")
                objColVorgabeObjekte.Add(objRegie_BeschreibungMitKontakt)
            End If
            objRegie_BeschreibungMitKontakt.Wert = CInt(value)
            PropertyChanged("Regie_BeschreibungMitKontakt")
        End Set
    End Property

    Public Property REGIE_BetreffText As String
        Get
            ' String setting whose key equals the property name, so the storage key and the
            ' notification name coincide.
            If objREGIE_BetreffText Is Nothing Then
                objREGIE_BetreffText = New Vorgaben.VorgabeStr("REGIE_BetreffText")
                objColVorgabeObjekte.Add(objREGIE_BetreffText)
            End If
            Return objREGIE_BetreffText.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_BetreffText Is Nothing Then
                objREGIE_BetreffText = New Vorgaben.VorgabeStr("REGIE_BetreffText")
                objColVorgabeObjekte.Add(objREGIE_BetreffText)
            End If
            objREGIE_BetreffText.Wert = value
            PropertyChanged("REGIE_BetreffText")
        End Set
    End Property

    ''' <summary>
    ''' Drucklayout in MAREON
    ''' </summary>
    ''' <remarks>Diese Vorgabe gilt für die Regiebuchhaltung.</remarks>
    Public Property REGIE_Druckvorlage_ABA As Integer
        Get
            ' Integer template number stored under "REGIE_Druckvorlage_ABA" and returned
            ' unchanged. It is kept apart from the WAA template below.
            If objREGIE_Druckvorlage_ABA Is Nothing Then
                objREGIE_Druckvorlage_ABA = New Vorgaben.VorgabeInt("REGIE_Druckvorlage_ABA")
                objColVorgabeObjekte.Add(objREGIE_Druckvorlage_ABA)
            End If
            Return objREGIE_Druckvorlage_ABA.Wert
        End Get
        Set(ByVal value As Integer)
            If objREGIE_Druckvorlage_ABA Is Nothing Then
                objREGIE_Druckvorlage_ABA = New Vorgaben.VorgabeInt("REGIE_Druckvorlage_ABA")
                objColVorgabeObjekte.Add(objREGIE_Druckvorlage_ABA)
            End If
            objREGIE_Druckvorlage_ABA.Wert = value
            PropertyChanged("REGIE_Druckvorlage_ABA")
        End Set
    End Property

    Public Property REGIE_Druckvorlage_WAA As Integer
        Get
            ' Integer template number stored under "REGIE_Druckvorlage_WAA" and handled exactly
            ' like the ABA template.
            If objREGIE_Druckvorlage_WAA Is Nothing Then
                objREGIE_Druckvorlage_WAA = New Vorgaben.VorgabeInt("REGIE_Druckvorlage_WAA")
                objColVorgabeObjekte.Add(objREGIE_Druckvorlage_WAA)
            End If
            Return objREGIE_Druckvorlage_WAA.Wert
        End Get
        Set(ByVal value As Integer)
            If objREGIE_Druckvorlage_WAA Is Nothing Then
                objREGIE_Druckvorlage_WAA = New Vorgaben.VorgabeInt("REGIE_Druckvorlage_WAA")
                objColVorgabeObjekte.Add(objREGIE_Druckvorlage_WAA)
            End If
            objREGIE_Druckvorlage_WAA.Wert = value
            PropertyChanged("REGIE_Druckvorlage_WAA")
        End Set
    End Property


    Public Property Regie_EingabeSchema_Vorgabe As String
        Get
            ' String setting stored under "Regie_EingabeSchema_Vorgabe" and passed through
            ' unchanged in both directions.
            If objRegie_EingabeSchema_Vorgabe Is Nothing Then
                objRegie_EingabeSchema_Vorgabe = New Vorgaben.VorgabeStr("Regie_EingabeSchema_Vorgabe")
                objColVorgabeObjekte.Add(objRegie_EingabeSchema_Vorgabe)
            End If
            Return objRegie_EingabeSchema_Vorgabe.Wert
        End Get
        Set(ByVal value As String)
            If objRegie_EingabeSchema_Vorgabe Is Nothing Then
                objRegie_EingabeSchema_Vorgabe = New Vorgaben.VorgabeStr("Regie_EingabeSchema_Vorgabe")
                objColVorgabeObjekte.Add(objRegie_EingabeSchema_Vorgabe)
            End If
            objRegie_EingabeSchema_Vorgabe.Wert = value
            PropertyChanged("Regie_EingabeSchema_Vorgabe")
        End Set
    End Property

    Public Property REGIE_Fahrtzone As Integer
        Get
            ' Only the getter creates and registers this Vorgabe. The setter below relies on it
            ' for that.
            If objREGIE_Fahrtzone Is Nothing Then
                objREGIE_Fahrtzone = New Vorgaben.VorgabeInt("REGIE_Fahrtzone")
                objColVorgabeObjekte.Add(objREGIE_Fahrtzone)
            End If
            Return objREGIE_Fahrtzone.Wert
        End Get
        Set(ByVal value As Integer)
            ' Reading REGIE_Fahrtzone through its getter first ensures that objREGIE_Fahrtzone
            ' exists, which the next line needs because this setter has no Is Nothing check of its
            ' own. An equal value skips the write: for example, setting 3 when 3 is stored leaves
            ' Wert untouched.
            If REGIE_Fahrtzone <> value Then
                objREGIE_Fahrtzone.Wert = value
            End If
            ' The notification is raised whether or not the value actually changed.
            PropertyChanged("REGIE_Fahrtzone")
        End Set
    End Property

    ''' <summary>
    ''' Picks the counter account for a VAT type code by calling the matching lazy property below,
    ''' so the account object is created on first lookup. Codes that are not listed, such as 1 or a
    ''' negative number, return the general REGIE_GegenKonto.
    ''' </summary>
    Public Function REGIE_GetGegenkonto(ByVal MWSTArt As Integer) As String
        Select Case MWSTArt
            Case 0 'cTYP_MWST_Mit_MWST
                Return REGIE_GegenKontoMitMwst
            Case 2 'cTYP_MWST_Inkl_MWST
                Return REGIE_GegenKontoInclMWSt
            Case 3 'cTYP_MWST_Kein_MWST
                Return REGIE_GegenKontoOhneMwst
            Case 4 'cTYP_MWST_Para13b
                Return REGIE_GegenKontoPara13b
            Case Else
                Return REGIE_GegenKonto
        End Select
    End Function

    ''' <summary>
    ''' Applies the same code mapping as REGIE_GetGegenkonto but uses the _Wartung properties. Its
    ''' fallback is still the general REGIE_GegenKonto, so for code 1 both functions return the same
    ''' account.
    ''' </summary>
    Public Function REGIE_GetGegenkontoWartung(ByVal MWSTArt As Integer) As String
        Select Case MWSTArt
            Case 0 'cTYP_MWST_Mit_MWST
                Return REGIE_GegenKontoMitMwst_Wartung
            Case 2 'cTYP_MWST_Inkl_MWST
                Return REGIE_GegenKontoInclMWSt_Wartung
            Case 3 'cTYP_MWST_Kein_MWST
                Return REGIE_GegenKontoOhneMWSt_Wartung
            Case 4 'cTYP_MWST_Para13b
                Return REGIE_GegenKontoPara13b_Wartung
            Case Else
                Return REGIE_GegenKonto
        End Select
    End Function


    ''' <summary>
    ''' General counter account. Both REGIE_GetGegenkonto functions return it for any VAT code they
    ''' do not list.
    ''' </summary>
    Public Property REGIE_GegenKonto As String
        Get
            If objREGIE_GegenKonto Is Nothing Then
                objREGIE_GegenKonto = New Vorgaben.VorgabeStr("REGIE_GegenKonto")
                objColVorgabeObjekte.Add(objREGIE_GegenKonto)
            End If
            Return objREGIE_GegenKonto.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_GegenKonto Is Nothing Then
                objREGIE_GegenKonto = New Vorgaben.VorgabeStr("REGIE_GegenKonto")
                objColVorgabeObjekte.Add(objREGIE_GegenKonto)
            End If
            objREGIE_GegenKonto.Wert = value
            PropertyChanged("REGIE_GegenKonto")
        End Set
    End Property

    ''' <summary>
    ''' Returned by REGIE_GetGegenkonto for VAT code 2.
    ''' </summary>
    Public Property REGIE_GegenKontoInclMWSt As String
        Get
            If objREGIE_GegenKontoInclMWSt Is Nothing Then
                objREGIE_GegenKontoInclMWSt = New Vorgaben.VorgabeStr("REGIE_GegenKontoInclMWSt")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoInclMWSt)
            End If
            Return objREGIE_GegenKontoInclMWSt.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_GegenKontoInclMWSt Is Nothing Then
                objREGIE_GegenKontoInclMWSt = New Vorgaben.VorgabeStr("REGIE_GegenKontoInclMWSt")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoInclMWSt)
            End If
            objREGIE_GegenKontoInclMWSt.Wert = value
            PropertyChanged("REGIE_GegenKontoInclMWSt")
        End Set
    End Property

    ''' <summary>
    ''' Returned by REGIE_GetGegenkontoWartung for VAT code 2.
    ''' </summary>
    Public Property REGIE_GegenKontoInclMWSt_Wartung As String
        Get
            If objREGIE_GegenKontoInclMWSt_Wartung Is Nothing Then
                objREGIE_GegenKontoInclMWSt_Wartung = New Vorgaben.VorgabeStr("REGIE_GegenKontoInclMWSt_Wartung")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoInclMWSt_Wartung)
            End If
            Return objREGIE_GegenKontoInclMWSt_Wartung.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_GegenKontoInclMWSt_Wartung Is Nothing Then
                objREGIE_GegenKontoInclMWSt_Wartung = New Vorgaben.VorgabeStr("REGIE_GegenKontoInclMWSt_Wartung")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoInclMWSt_Wartung)
            End If
            objREGIE_GegenKontoInclMWSt_Wartung.Wert = value
            PropertyChanged("REGIE_GegenKontoInclMWSt_Wartung")
        End Set
    End Property


    ''' <summary>
    ''' Returned by REGIE_GetGegenkonto for VAT code 0.
    ''' </summary>
    Public Property REGIE_GegenKontoMitMwst As String
        Get
            If objREGIE_GegenKontoMitMwst Is Nothing Then
                objREGIE_GegenKontoMitMwst = New Vorgaben.VorgabeStr("REGIE_GegenKontoMitMwst")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoMitMwst)
            End If
            Return objREGIE_GegenKontoMitMwst.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_GegenKontoMitMwst Is Nothing Then
                objREGIE_GegenKontoMitMwst = New Vorgaben.VorgabeStr("REGIE_GegenKontoMitMwst")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoMitMwst)
            End If
            objREGIE_GegenKontoMitMwst.Wert = value
            PropertyChanged("REGIE_GegenKontoMitMwst")
        End Set
    End Property
    ''' <summary>
    ''' Returned by REGIE_GetGegenkontoWartung for VAT code 0.
    ''' </summary>
    Public Property REGIE_GegenKontoMitMwst_Wartung As String
        Get
            If objREGIE_GegenKontoMitMwst_Wartung Is Nothing Then
                objREGIE_GegenKontoMitMwst_Wartung = New Vorgaben.VorgabeStr("REGIE_GegenKontoMitMwst_Wartung")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoMitMwst_Wartung)
            End If
            Return objREGIE_GegenKontoMitMwst_Wartung.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_GegenKontoMitMwst_Wartung Is Nothing Then
                objREGIE_GegenKontoMitMwst_Wartung = New Vorgaben.VorgabeStr("REGIE_GegenKontoMitMwst_Wartung")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoMitMwst_Wartung)
            End If
            objREGIE_GegenKontoMitMwst_Wartung.Wert = value
            PropertyChanged("REGIE_GegenKontoMitMwst_Wartung")
        End Set
    End Property

    ''' <summary>
    ''' Returned by REGIE_GetGegenkonto for VAT code 3.
    ''' </summary>
    Public Property REGIE_GegenKontoOhneMwst As String
        Get
            If objREGIE_GegenKontoOhneMwst Is Nothing Then
                objREGIE_GegenKontoOhneMwst = New Vorgaben.VorgabeStr("REGIE_GegenKontoOhneMwst")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoOhneMwst)
            End If
            Return objREGIE_GegenKontoOhneMwst.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_GegenKontoOhneMwst Is Nothing Then
                objREGIE_GegenKontoOhneMwst = New Vorgaben.VorgabeStr("REGIE_GegenKontoOhneMwst")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoOhneMwst)
            End If
            objREGIE_GegenKontoOhneMwst.Wert = value
            PropertyChanged("REGIE_GegenKontoOhneMwst")
        End Set
    End Property

    ''' <summary>
    ''' Returned by REGIE_GetGegenkontoWartung for VAT code 3. Its key spells "MWSt" with that
    ''' casing, unlike the non-maintenance "REGIE_GegenKontoOhneMwst".
    ''' </summary>
    Public Property REGIE_GegenKontoOhneMWSt_Wartung As String
        Get
            If objREGIE_GegenKontoOhneMWSt_Wartung Is Nothing Then
                objREGIE_GegenKontoOhneMWSt_Wartung = New Vorgaben.VorgabeStr("REGIE_GegenKontoOhneMWSt_Wartung")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoOhneMWSt_Wartung)
            End If
            Return objREGIE_GegenKontoOhneMWSt_Wartung.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_GegenKontoOhneMWSt_Wartung Is Nothing Then
                objREGIE_GegenKontoOhneMWSt_Wartung = New Vorgaben.VorgabeStr("REGIE_GegenKontoOhneMWSt_Wartung")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoOhneMWSt_Wartung)
            End If
            objREGIE_GegenKontoOhneMWSt_Wartung.Wert = value
            PropertyChanged("REGIE_GegenKontoOhneMWSt_Wartung")
        End Set
    End Property


    ''' <summary>
    ''' Returned by REGIE_GetGegenkonto for VAT code 4.
    ''' </summary>
    Public Property REGIE_GegenKontoPara13b As String
        Get
            If objREGIE_GegenKontoPara13b Is Nothing Then
                objREGIE_GegenKontoPara13b = New Vorgaben.VorgabeStr("REGIE_GegenKontoPara13b")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoPara13b)
            End If
            Return objREGIE_GegenKontoPara13b.Wert
        End Get
        Set(ByVal value As String)
            If objREGIE_GegenKontoPara13b Is Nothing Then
                objREGIE_GegenKontoPara13b = New Vorgaben.VorgabeStr("REGIE_GegenKontoPara13b")
                objColVorgabeObjekte.Add(objREGIE_GegenKontoPara13b)
            End If
            objREGIE_GegenKontoPara13b.Wert = value
            PropertyChanged("REGIE_GegenKontoPara13b")
        End Set
    End Property

#End Region


#End Region


End Class
