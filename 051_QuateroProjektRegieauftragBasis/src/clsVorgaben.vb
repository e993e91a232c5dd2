' Gives the rest of the partial class its program settings from several sources: lazily created
' Vorgabe objects, registry values, text templates, custom key/value rows, a cached currency
' table, VAT rates and the account list. Each lazily created Vorgabe object is built on first read
' and, in most properties, added to objColVorgabeObjekte. Custom properties go through objSQL,
' objCmdInsert and objCmdUpdate, which must already carry @Feldname (and @Wert) parameters before
' any call. Option Compare Text makes every string comparison here case-insensitive, which also
' decides when SetCustomProperty treats a value as unchanged.
Option Compare Text

Imports System.Data.SqlClient

Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben
Partial Public Class clsVorgaben

#Region "Declarations"

    Private objSQL As SqlDataAdapter
    Private objCmdLoad As SqlClient.SqlCommand
    Private objCmdInsert As SqlClient.SqlCommand
    Private objCmdDelete As SqlClient.SqlCommand
    Private objCmdUpdate As SqlClient.SqlCommand

    Private m_objAuftragSettings As Collection 'Auftragsvorgaben

    ''' <summary>
    ''' Currency cache filled by LoadWährungen; each currency is stored once under "K" plus its ID
    ''' and once under "B" plus its code, both keys pointing to the same inner Collection.
    ''' </summary>
    Private m_objWKZCol As Collection
    Private m_ZahlungZiel As Double
    Private m_SkontoZiel As Double
    Private m_SkontoProzent As Double


    Private m_blnLeiharbeiterKalkVorgabe As Boolean

#End Region

#Region "Allgemeine Vorgaben"

    'Allgemeine Vorgaben

    'Auftrags-/Aufmaßbearbeitung

    Protected objAUFTR_AngeboSperrenNachDruck As VorgabeInt
    Protected objAUFTR_DBWarngrenze As VorgabeDouble
    Protected objAUFTR_PosCopyMode As VorgabeInt
    Protected objRechnungenNachDruckSperren As VorgabeInt
    Protected objAUFTR_LeerpositionenAmEndeLoeschen As VorgabeInt
    Protected objAUFTR_CheckForUpdateSekunden As VorgabeInt
    Protected objAUFTR_CheckFälligkeiten As VorgabeInt
    Protected objREGIE_CheckFälligkeiten As VorgabeInt

    Protected objCheckErinnerungen As VorgabeInt

    Protected objREGIE_DefaultAdrUntergruppe As VorgabeInt

    Protected objHauptlager As VorgabeInt
    Protected objArtikel_MitKupferzuschlag As VorgabeInt

#End Region

#Region "Datenfeldobjekte Auftragsbearbeitung"

#End Region

    Private objArtikel_Mareon_HKZ As VorgabeStr

    Private Const cAUFTR_LastAufmaßPosMerken As String = "AUFTR_LastAufmaßPosMerken"
    Private Const Key_Artikel_MitKupferzuschlag As String = "Artikel_MitKupferzuschlag"
    Private Const cAUFTR_Aufmass_KopierePaketPosLVMenge As String = "AUFTR_Aufmass_KopierePaketPosLVMenge"
    Private Const cAUFTR_Aufmass_KopiereZuschlagPosLVMenge As String = "AUFTR_Aufmass_KopiereZuschlagPosLVMenge"
    Private objAUFTR_NettoRechbetragText As VorgabeStr
    Private Const cAUFTR_VorgabeKommission As String = "AUFTR_VorgabeKommission"
    Private Const cKey_AUFTR_BearbStatusSRNachDebi As String = "AUFTR_BearbStatusSRNachDebi"
    Private objDataGridHeader As GlobalLocalVorgabe
    Private objAUFTR_GleicheArtikelBeiKundeAnzeigen As VorgabeInt
    Private objListePositionenKopieroptionen As clsPositionKopieroptionen
    Private objZahlungsziel As VorgabeInt
    Private objSkontoziel As VorgabeInt
    Private objSkontosatz As VorgabeDouble
    Private objBearbeitungsStatus As VorgabeInt
    Private Const cInfoBlattWert As String = "RegieInfoBlattDrucken"
    Private Const cKT_ABA_AusgefuehrtAlsVortext As String = "KT_ABA_AusgefuehrtAlsVortext"
    Private Const cRegieRundungKey As String = "Artikel_RegieRunden"
    Protected objREGIE_BearbStatusSRNachDebi As VorgabeInt
    Private Const cKey_REGIE_BearbStatusSRNachDebi As String = "REGIE_BearbStatusSRNachDebi"
    Private Const cKey_SonstKey_Automatisch_Vergeben As String = "Allg_Nummern_automatisch"
    Private objREGIE_SonstKey_Automatisch_Vergeben As VorgabeInt
    Private Const cKey_SammelRechungTextÜberCFG As String = "SammelRechungTextÜberCFG"
    Private objREGIE_SammelRechnungTextÜberCFG As VorgabeInt
    Private objREGIE_ABANachRechnungÜberCFG As VorgabeInt
    Private objREGIE_UseRundungstabelle As VorgabeInt
    Private objREGIE_UseArbeitswerte As VorgabeInt
    Private objREGIE_MinutenProArbeitswertArbeitsauftrag As VorgabeInt
    Private objREGIE_MinutenProArbeitswertWartungsauftrag As VorgabeInt
    Private objREGIE_MinutenProArbeitswertWartungsrechnung As VorgabeInt
    Private objDataGridHeaderRegie As GlobalLocalVorgabe
    Private objRegie_Mareon2Schnittstelle As VorgabeInt
    Private objRegie_Mareon2_AutoZuAbschlag As VorgabeInt
    Private Const cArtikel_RegieRunden As String = "Artikel_RegieRunden"
    Private objArtikel_RegieRunden As VorgabeInt
    Private Const cKT_StundenImmerAmEndeKey As String = "KT_StundenImmerAmEnde"
    Private objRegie_StundenImmerAmEnde As VorgabeInt
    Private Const cREGIE_ABAStatus As String = "REGIE_ABAStatus"
    Private objREGIE_ABAStatus As VorgabeStr
    Private objRegie_AusführlichesLog As VorgabeInt
    Private objRegie_BeschreibungMitKontakt As VorgabeInt
    Private objREGIE_BetreffText As VorgabeStr
    Private objREGIE_Druckvorlage_ABA As VorgabeInt
    Private objREGIE_Druckvorlage_WAA As VorgabeInt
    Private objRegie_EingabeSchema_Vorgabe As VorgabeStr
    Private objREGIE_Fahrtzone As VorgabeInt
    Private objREGIE_GegenKonto As VorgabeStr
    Private objREGIE_GegenKontoInclMWSt As VorgabeStr
    Private objREGIE_GegenKontoInclMWSt_Wartung As VorgabeStr
    Private objREGIE_GegenKontoMitMwst As VorgabeStr
    Private objREGIE_GegenKontoMitMwst_Wartung As VorgabeStr
    Private objREGIE_GegenKontoOhneMwst As VorgabeStr
    Private objREGIE_GegenKontoOhneMWSt_Wartung As VorgabeStr
    Private objREGIE_GegenKontoPara13b As VorgabeStr
    Private objREGIE_GegenKontoPara13b_Wartung As VorgabeStr
    Private objRegie_IDBankverbindung As VorgabeInt
    Private objRegie_KundenRabatt As VorgabeDouble
    Private objREGIE_LohnEK As VorgabeDouble
    Private objRegie_LohnProMinute As VorgabeDouble
    Private objRegie_Monteur As VorgabeInt
    Private objRegie_MwstAusgabe As VorgabeInt
    Private objRegie_NichtGedrucktSetzenBeiÄnderungDatum As VorgabeInt
    Private objRegie_Para35Drucken As VorgabeInt
    Private objREGIE_PDFAutomHyperlink As VorgabeInt
    Private objREGIE_ProgBenutzerAlsSachb As VorgabeInt
    Private objRegie_Rabatt_Text As VorgabeStr
    Private objRegie_RabattArtikel_Text As VorgabeStr
    Private objREGIE_Schlußtext As VorgabeStr
    Private objREGIE_SkontoSatz As VorgabeDouble
    Private objREGIE_SkontoZiel As VorgabeInt
    Private objRegie_Stunden_Text As VorgabeStr
    Private objRegie_Stunden_Vorgabe As VorgabeDouble
    Private objREGIE_ZahlBedingung As VorgabeStr
    Private objREGIE_ZahlungZiel As VorgabeInt
    Private objRegie_Zuschlag_Text As VorgabeStr
    Private objRegie_ZuschlagArtikel_Text As VorgabeStr
    Private objRegieBeschreibungText_1 As VorgabeStr
    Private objRegieBeschreibungText_2 As VorgabeStr
    Private objRegieBeschreibungText_3 As VorgabeStr
    Private objRegieHistorieNachKunde As VorgabeInt
    Private objRegieRechEindeutigInStatistik As VorgabeInt
    Private objAllg_Nummern_automatisch As VorgabeInt
    Private objRegie_KDA_AW_Taktung As VorgabeInt
    Private objRegie_KDW_AW_Taktung As VorgabeInt
    Private objRegie_FKT_AW_Taktung As VorgabeInt
    Private objRegie_KT_ABA_StundenRundenAuf As VorgabeInt
    Private objRegie_KT_OutlookÜberTerminart As VorgabeInt
    Private objRegie_WartungsAuftragMitLöschKZ As VorgabeInt
    Private objRegie_ABA_AusgeführteArbeiten_kopieren As VorgabeInt
    Private objRegie_KT_ABA_Status_NachABA As VorgabeStr
    Private objRegie_KT_ABA_Status_NachSammelRg As VorgabeStr
    Private objRegie_NurAngelegteMonteure As VorgabeInt
    Protected strABErläuterung As VorgabeStr


    ''' <summary>
    ''' Reads the value from the Allgemein registry section and falls back to the given default when
    ''' the key is not set.
    ''' </summary>
    Public Function UGSPfad() As String
        Return RegistryStr.GetSetting(RegistrySection.Allgemein, "UGSPfad", "C:\UGS")
    End Function

    ''' <summary>
    ''' The same lookup with an empty string as the fallback, so callers must handle "".
    ''' </summary>
    Public Function UGLPfad() As String
        Return RegistryStr.GetSetting(RegistrySection.Allgemein, "GC_UGL_Pfad", "")
    End Function

    ''' <summary>
    ''' The setting object is created on first read with default 1 and registered, so later reads
    ''' reuse the same object.
    ''' </summary>
    Public ReadOnly Property HauptLager() As Integer
        Get
            If objHauptlager Is Nothing Then
                objHauptlager = New VorgabeInt("Hauptlager", 1, False)
                objColVorgabeObjekte.Add(objHauptlager)
            End If
            Return objHauptlager.Wert
        End Get
    End Property

    Public Function Artikel_MitKupferzuschlag() As Boolean
        If objArtikel_MitKupferzuschlag Is Nothing Then
            objArtikel_MitKupferzuschlag = New VorgabeInt(Key_Artikel_MitKupferzuschlag, 0, False)
            objColVorgabeObjekte.Add(objArtikel_MitKupferzuschlag)
        End If
        ' Any nonzero stored value counts as True, so 0 is the only value that turns the surcharge
        ' off.
        Return objArtikel_MitKupferzuschlag.Wert <> 0
    End Function

    Public ReadOnly Property Artikel_NotizAnzeigen() As Boolean
        Get
            ' The value 2 marks "not yet read": the registry is queried once, and any later read
            ' uses the cached byte.
            If bytArtikel_NotizAnzeigen = 2 Then bytArtikel_NotizAnzeigen = CSByte(RegistryInt.GetSetting(RegistrySection.Artikel, "ArtikelInfoBeiAufrufAnzeigen", 0))
            Return bytArtikel_NotizAnzeigen <> 0
        End Get
    End Property

    Public ReadOnly Property MaxMWSTID() As Byte
        Get
            Return 3
        End Get
    End Property

    Public Property CheckErinnerungen() As Boolean
        Get
            'Prüfung Erinnerungen anzeigen beim Starten
            If objCheckErinnerungen Is Nothing Then
                ' Default 0, so reminders are off until the setting is changed.
                objCheckErinnerungen = New VorgabeInt("CheckErinnerungen", 0, True)
                objColVorgabeObjekte.Add(objCheckErinnerungen)
            End If
            ' The stored number is converted to Boolean on return, so any nonzero value reads as
            ' True.
            Return objCheckErinnerungen.Wert
        End Get
        Set(ByVal blnWert As Boolean)
            ' Reading the property first skips writing an unchanged value and also makes sure
            ' objCheckErinnerungen exists before the assignment below.
            If CheckErinnerungen = blnWert Then Return
            objCheckErinnerungen.Wert = blnWert
        End Set
    End Property

#Region "MWStSaetze globale"
    ''' <summary>
    ''' The three public wrappers pass the text kind to GetVorgabeText: 1 for opening text, 2 for
    ''' closing text, 3 for payment text.
    ''' </summary>
    Public Function GetVorgabe_Vortext(ByVal TextNummer As String) As String
        Return GetVorgabeText(1, TextNummer)
    End Function
    Public Function GetVorgabe_Schlusstext(ByVal TextNummer As String) As String
        Return GetVorgabeText(2, TextNummer)
    End Function
    Public Function GetVorgabe_Zahltext(ByVal TextNummer As String) As String
        Return GetVorgabeText(3, TextNummer)
    End Function

    Private Function GetVorgabeText(ByVal Textart As Byte, ByVal TextNummer As String) As String
        Dim objVorSchlusstext_ As tblVorSchlussText.VorSchlussTextDataTable
        Using VorSchlusstextTA_ As New tblVorSchlussTextTableAdapters.VorSchlussTextTableAdapter()
            ' The adapter is disposed when the Using block ends, but the filled table it returned
            ' stays usable afterwards.
            objVorSchlusstext_ = VorSchlusstextTA_.GetDataByNummer_Kennung(TextNummer, Textart)
        End Using

        ' If several rows match number and kind, only the first is used. If no row matches, the
        ' result is an empty string, not Nothing.
        If objVorSchlusstext_.Rows.Count > 0 Then
            Return CType(objVorSchlusstext_.Rows(0), Quatero.Basis.DataSets.tblVorSchlussText.VorSchlussTextRow).Text
        Else
            Return ""
        End If
    End Function

    Public ReadOnly Property Debitoren_RgNrCheckUnterdrücken() As Boolean
        Get
            Dim blnCheck As Integer
            ' No setting object is cached here, so every read queries the stored value again.
            blnCheck = VorgabeInt.GetVorgabewert("Debitoren_RgNrCheckUnterdrücken", 0)
            Return (blnCheck <> 0)
        End Get
    End Property


    Property Artikel_Mareon_HKZ() As String
        Get
            If objArtikel_Mareon_HKZ Is Nothing Then
                objArtikel_Mareon_HKZ = New VorgabeStr("Artikel_Mareon_HKZ", "", False)
                objColVorgabeObjekte.Add(objArtikel_Mareon_HKZ)
            End If
            Return objArtikel_Mareon_HKZ.Wert
        End Get
        Set(ByVal Value As String)
            ' The setter also creates the object if the getter has not run yet, so the value can
            ' be assigned before the first read.
            If objArtikel_Mareon_HKZ Is Nothing Then objArtikel_Mareon_HKZ = New VorgabeStr("Artikel_Mareon_HKZ", "", False)
            objArtikel_Mareon_HKZ.Wert = Value
        End Set
    End Property

#End Region
#Region "Custom Properties"
    ''' <summary>
    ''' Return codes: 1 for a new row, 2 for unchanged, 3 for an updated row, 0 for an error. The
    ''' lookup of the old value runs outside the Try block, so its failures are not turned into 0.
    ''' </summary>
    Public Function SetCustomProperty(ByVal strKey As String, ByVal Wert As String) As Integer
        'Return Value: 1 = WErt neu, 2=unverändert, 3=Wert aktualisiert, 0=Fehler
        Dim strAltWert As String = GetCustomProperty(strKey)
        Dim ds As New DataSet(Me.GetTabellenName)
        ' Because of Option Compare Text, "ABC" and "abc" count as equal and nothing is written.
        ' An empty new value also returns 2 here when no row exists.
        If strAltWert = Wert Then Return 2
        Try
            ' An empty old value can mean either a missing row or a stored empty value, so the row
            ' is fetched again to choose between update and insert. Example: key without row and
            ' Wert "5" leads to insert and returns 1; a row holding "" leads to update and returns
            ' 3.
            If strAltWert = "" Then
                objSQL.SelectCommand.Parameters.Item("@Feldname").Value = strKey
                ' A new DataSet per call keeps rows from earlier fills out of Tables(0).
                objSQL.Fill(ds)
                If ds.Tables(0).Rows.Count > 0 Then
                    Dim oRW As DataRow = ds.Tables(0).Rows(0)
                    If oRW.Item("Wert").ToString = Wert Then
                        Return 2
                    Else
                        objCmdUpdate.Parameters.Item("@Feldname").Value = strKey
                        objCmdUpdate.Parameters.Item("@Wert").Value = Wert
                        objCmdUpdate.ExecuteNonQuery()
                        Return 3
                    End If
                Else
                    objCmdInsert.Parameters.Item("@Feldname").Value = strKey
                    objCmdInsert.Parameters.Item("@Wert").Value = Wert
                    objCmdInsert.ExecuteNonQuery()
                    Return 1
                End If
            Else
                objCmdUpdate.Parameters.Item("@Feldname").Value = strKey
                objCmdUpdate.Parameters.Item("@Wert").Value = Wert
                objCmdUpdate.ExecuteNonQuery()
                Return 3
            End If
        Catch
            ' Fehler
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Each call runs the select and returns the Wert column of the first row as text; a missing
    ''' row gives "", so a stored empty value and a missing row cannot be told apart here.
    ''' </summary>
    Public Function GetCustomProperty(ByVal strKey As String) As String
        Dim DS As New DataSet(GetTabellenName)
        Dim oRW As DataRow
        Dim strValue As String

        objSQL.SelectCommand.Parameters.Item("@Feldname").Value = strKey
        objSQL.Fill(DS)

        If (DS.Tables(0).Rows.Count > 0) Then
            oRW = DS.Tables(0).Rows(0)
            strValue = oRW.Item("Wert").ToString
            Return strValue
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Unlike the one-argument overload, a missing key is inserted with DefaultWert, so later reads
    ''' find the row and get the stored value.
    ''' </summary>
    Public Function GetCustomProperty(ByVal strKey As String,
                                      ByVal DefaultWert As String) As String
        Dim DS As New DataSet(GetTabellenName)
        Dim oRW As DataRow
        Dim strValue As String

        objSQL.SelectCommand.Parameters.Item("@Feldname").Value = strKey
        objSQL.Fill(DS)

        If (DS.Tables(0).Rows.Count > 0) Then
            oRW = DS.Tables(0).Rows(0)
            strValue = oRW.Item("Wert").ToString
            Return strValue
        Else
            objCmdInsert.Parameters.Item("@Feldname").Value = strKey
            objCmdInsert.Parameters.Item("@Wert").Value = DefaultWert
            objCmdInsert.ExecuteNonQuery()
            ' Insert failures are not caught here and reach the caller.
            Return DefaultWert
        End If
    End Function
#End Region

#Region "Währungen"

    Public Function GetWaehrungBez(ByVal intWährung As Integer) As String
        'Gibt die Bezeichnung einer Währung zurück
        '
        Select Case intWährung
            ' IDs 0 and 1 are answered directly without touching the cache, so they work even
            ' before LoadWährungen has run.
            Case 0
                GetWaehrungBez = "DEM"
                Exit Function
            Case 1
                GetWaehrungBez = "EUR"
                Exit Function
        End Select
        'Falls die Währung noch nicht geladen ist, wird
        'versucht die Währungen neu abzurufen
        On Error Resume Next
        ' Other IDs are looked up under the key "K" plus the ID; for example, 7 looks up "K7" and
        ' takes the inner item "B".
        GetWaehrungBez = m_objWKZCol("K" & intWährung).Item("B")
        ' A missing key raises error 5, which triggers one reload and a second lookup. If that
        ' lookup fails as well, Resume Next leaves the result as Nothing.
        If Err.Number = 5 Then 'Währung noch nicht geladen, jetzt holen
            LoadWährungen()
            GetWaehrungBez = m_objWKZCol("K" & intWährung).Item("B")
        End If
        On Error GoTo 0
    End Function
    ''' <summary>
    ''' Rebuilds the cache from scratch every time, so a reload discards all earlier entries before
    ''' the database is read.
    ''' </summary>
    Public Sub LoadWährungen()
        Dim objDS As DataSet
        Dim DR As DataRow
        Dim objColEntry As Collection
        m_objWKZCol = New Collection
        'Defaultwährungen in Col eintragen
        objColEntry = New Collection
        objColEntry.Add("EUR", "B")
        ' Inner keys: "B" holds the currency code, "F" the factor taken from FaktorEUR, and "ID"
        ' the currency ID.
        objColEntry.Add(1, "F")
        objColEntry.Add(1, "ID")
        m_objWKZCol.Add(objColEntry, "K" & 1)
        m_objWKZCol.Add(objColEntry, "BEUR")

        objColEntry = New Collection
        objColEntry.Add("DEM", "B")
        objColEntry.Add(1.95583, "F")
        objColEntry.Add(0, "ID")
        m_objWKZCol.Add(objColEntry, "K" & 0)
        m_objWKZCol.Add(objColEntry, "BDEM")
        On Error GoTo err_LoadWährungen
        ' IDs 0 and 1 are excluded because they were already added above, and Collection.Add
        ' raises an error on a key that already exists.
        objDS = OpenDataset(GetSqlConNeu, "SELECT * FROM Währungen WHERE WKZID<>0 AND WKZID<>1")
        For Each DR In objDS.Tables(0).Rows
            objColEntry = New Collection
            objColEntry.Add(DR.Item("WKZ"), "B")
            objColEntry.Add(DR.Item("FaktorEUR"), "F")
            objColEntry.Add(DR.Item("WKZID"), "ID")

            ' A duplicate ID or code, compared without regard to case, raises an error here. The
            ' error handler then stops the loop, so only the currencies added so far stay in the
            ' cache.
            m_objWKZCol.Add(objColEntry, "K" & DR.Item("WKZID"))
            m_objWKZCol.Add(objColEntry, "B" & DR.Item("WKZ"))
        Next
exit_LoadWährungen:
        objDS = Nothing
        Exit Sub
err_LoadWährungen:
        Resume exit_LoadWährungen
    End Sub
#End Region

#Region "MWSt-Sätze"
    Private objMWSTSaetze As ObjectModel.ObservableCollection(Of clsGlobalerMWSTSatz)

    ''' <summary>
    ''' Default property, so an instance can be indexed directly by VAT type. The search walks
    ''' MWSTSaetze linearly, returns the first entry whose ID equals Art, and returns Nothing when
    ''' none matches.
    ''' </summary>
    Default Public ReadOnly Property MWSTSatz(ByVal Art As Integer) As clsMWSTSatz
        Get
            For Each objMWSatz As clsGlobalerMWSTSatz In Me.MWSTSaetze
                If objMWSatz.ID = Art Then Return objMWSatz
            Next
            Return Nothing
        End Get
    End Property
#End Region

#Region "tblKonto"
    Public ReadOnly Property ListeKonten() As tblKonto.KontoDataTable
        Get
            ' A new table is built and filled on every read, so each access queries the database
            ' again; callers that need the list several times should keep the returned table.
            Dim ktTable_ As New tblKonto.KontoDataTable
            Dim taKonto_ As New tblKontoTableAdapters.KontoTableAdapter()
            taKonto_.Fill(ktTable_)
            Return ktTable_
        End Get
End Property
#End Region


End Class
