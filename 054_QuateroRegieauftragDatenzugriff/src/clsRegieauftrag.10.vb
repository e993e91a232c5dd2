' Extends the order class with checks for linked project data in two project-folder integrations,
' defaults for new positions, and per-order extra values such as the e-invoice variant, the
' routing ID and the list of attached files. The extra values are stored as status/key/kind rows.
' GetSonstDatenRow and SetSonstDaten read and write them in memory, and SaveChangesSonstDaten
' writes them to the database through the table adapter. Setters raise change notifications for
' dependent properties so WPF bindings refresh. A separate converter maps a time of day to a
' period description and back. Option Compare Text makes =, <> and InStr ignore case, so "ap"
' matches "AP".
Option Compare Text

Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Windows.Data
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Quatero.Terminplaner
Imports Quatero.ProjektRegieauftrag.Basis.Enum
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Adressen.Allgemein


Partial Public Class clsRegieauftrag
    Implements IProjektRegieVorgang
    Implements quatero.Druckengine.Interfaces.IZUGFeRDErzeugung
    Implements ICheckAufFremdUpdate
    Implements Quatero.Basis.Interfaces.IZUGFeRD_DateianhangVerarbeitung

    Implements INotifyPropertyChanged

#Region "Events"

    ''' <summary>
    ''' Handler signatures for events raised elsewhere in the class: a status change passes the old
    ''' and new status, and a key change passes the status with the old and new key.
    ''' </summary>
    Public Delegate Sub AuftragStatusGewechseltEventHandler(Alt As evrovanProjektauftrag.TypAuftragStatus, Neu As evrovanProjektauftrag.TypAuftragStatus)

    Public Delegate Sub SonstKeyChangedEventHandler(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, AlterSonstKey As String, NeuerSonstKey As String)
    Public Delegate Sub VorgangDetailsChangedEventHandler()
#End Region

    Public ReadOnly Property MemoMeisterDatenVorhanden As Boolean
        Get
            ' The database is queried only when there is a project number, the integration is
            ' active and logged in, and the project order exists; otherwise the result is False
            ' without a query.
            If Me.RegieDaten.ProjektNummer <> "" _
               AndAlso App.Globals.MemoMeisterAktiv = True _
               AndAlso App.Globals.MemoMeisterLoggedIn = True _
               AndAlso evrovanProjektauftrag.AuftragExist(Me.RegieDaten.ProjektNummer) Then

                Dim strsql As String
                ' Typ=0 selects this integration's rows, while CraftnoteDatenVorhanden uses Typ=1
                ' in the same table. Single quotes are doubled so the project number fits inside
                ' the SQL literal; for example, O'Neil becomes O''Neil.
                strsql = "SELECT [ProjektNummer]
                                  FROM MeMe_ProjektInfos WHERE Typ=0 AND Art='P' AND ProjektNummer='" + Replace(Me.RegieDaten.ProjektNummer, "'", "''") + "'"

                Dim dt As DataTable

                dt = Datenbank.SqlConnect.OpenDataset(strsql).Tables(0)
                ' Any matching row counts as linked data; the column values are not read.
                Return dt.Rows.Count > 0
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property MemoMeisterAktiv As Boolean
        Get
            Return App.Globals.MemoMeisterAktiv AndAlso App.Globals.MemoMeisterLoggedIn
        End Get
    End Property
    Public ReadOnly Property MemoMeisterZielverzeichnis As String
        Get
            ' Both integrations use the same fixed target folder name.
            Return "01 Quatero Dokumente"
        End Get
    End Property

    Public ReadOnly Property CraftnoteAktiv As Boolean
        Get
            Return App.Globals.CraftnoteAktiv
        End Get
    End Property

    Public ReadOnly Property CraftnoteDatenVorhanden As Boolean
        Get
            ' Unlike the check above, this needs only the active flag and a project number, with
            ' no login or order-existence check.
            If Me.RegieDaten.ProjektNummer <> "" AndAlso
                App.Globals.CraftnoteAktiv Then
                Dim strsql As String
                strsql = "SELECT [ProjektNummer]
                        From MeMe_ProjektInfos Where Typ=1 AND Art='P' AND ProjektNummer ='" + Replace(Me.RegieDaten.ProjektNummer, "'", "''") + "'"
                Dim dt As DataTable

                dt = Datenbank.SqlConnect.OpenDataset(strsql).Tables(0)
                Return dt.Rows.Count > 0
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

    Public ReadOnly Property DigiProjektMappeDatenVorhanden As Boolean
        Get
            ' OrElse skips the second query when the first one already finds data.
            Return CraftnoteDatenVorhanden OrElse MemoMeisterDatenVorhanden
        End Get
    End Property

    ''' <summary>
    ''' Applies order defaults to a position before it goes into ZielCollection. Values the position
    ''' already has are kept for discount, HKZ and the first store assignment. Unit, multipliers and
    ''' copper price are overwritten.
    ''' </summary>
    Public Sub Position_VorgabenChecken(P As clsKleinteilElementeEntity, ZielCollection As clsKleinteilElementeCollection)
        P.Langtext_Drucken = False
        ' The discount is copied only when the customer-discount default is active, the position
        ' has no discount and the order has one, and only to working-time (AP) positions. The sign
        ' is flipped, so an order Rabatt of 10 gives P.Rabatt = -10.
        If ProjektRegieVorgaben.Regie_KundenRabatt <> 0 Then
            If P.Rabatt = 0 AndAlso Rabatt <> 0 Then
                If P.Kennziffer = "AP" Then ' #25789 nur für Arbeitszeit
                    P.Rabatt = Rabatt * -1
                End If
            End If
        End If
        If P.Lagernummer = 0 Then
            P.Lagernummer = ProjektRegieVorgaben.HauptLager
        End If

        If P.HKZ = "" Then
            P.HKZ = ZielCollection.VorgabeHKZ
        End If
        ' Because the test requires Kennziffer = "AW", only AW positions get a piece count of 1.
        If Not P.Kennziffer = "AP" AndAlso Not P.Kennziffer = "LP" AndAlso P.Kennziffer = "AW" AndAlso P.Kennziffer <> "ZU" AndAlso Not P.Kennziffer = "AA" Then
            P.Stueck = 1
        End If
        ' Surcharge positions (ZU, ZS) keep their own unit and multipliers. All other positions
        ' take the collection's default unit when one is set, and take the order's surcharge
        ' multiplier for both Multi and MultiZuschlag.
        If P.Kennziffer <> "ZU" AndAlso P.Kennziffer <> "ZS" Then
            If ZielCollection IsNot Nothing AndAlso ZielCollection.VorgabeMengeneinheit <> "" Then

                P.MengenEinheit = ZielCollection.VorgabeMengeneinheit
            End If
        End If
        If P.Kennziffer <> "ZU" AndAlso P.Kennziffer <> "ZS" Then
            P.Multi = RegieDaten.ZuschlagMulti
            P.MultiZuschlag = P.Multi
        End If

        If ProjektRegieVorgaben.Artikel_MitKupferzuschlag Then
            P.Kupferpreis = RegieDaten.Kupferpreis
        End If
        ' Beim regieauftrag auch immer einsetzen (dafür braucht man keine Vorgabe mehr)

        P.Lagernummer = GlobaleVorgaben.HauptLager

    End Sub

    ''' <summary>
    ''' Fills in only multipliers that are still 0, so values set by hand survive. Multi falls back
    ''' to the list multiplier and MultiZuschlag to the surcharge multiplier.
    ''' </summary>
    Public Sub PositionMultisPruefen(Pos As clsKleinteilElementeEntity)
        If Pos.Multi = 0 Then
            Pos.Multi = RegieDaten.ListeMulti
        End If
        If Pos.MultiZuschlag = 0 Then
            Pos.MultiZuschlag = RegieDaten.ZuschlagMulti
        End If
    End Sub

    Public Function GetSonstDatenRow(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String, WertID As evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten) _
       As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow

        ' Searches the in-memory table, not the database. If several rows share status, key and
        ' kind, the first is returned, and Nothing means no row yet.
        Dim mydata As System.Collections.Generic.List(Of tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow) _
            = (From s As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow In TableKleinteil_SonstDaten
              Where s.Status = AuftragStatus AndAlso s.SonstKey = SonstKey AndAlso s.WertID = WertID
              Select s).ToList
        If mydata.Count > 0 Then
            Return mydata.First
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Counterpart of GetSonstDatenRow: sets the value of the row with this status, key and kind,
    ''' adding the row when there is none. SaveChangesSonstDaten writes it.
    ''' </summary>
    Public Sub SetSonstDaten(AuftragStatus As Integer, SonstKey As String, WertID As evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten, Wert As String)
        Dim objRow As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow = GetSonstDatenRow(AuftragStatus, SonstKey, WertID)
        If objRow Is Nothing Then
            ' A new row is tied to the current AuftragNr and stays in memory until
            ' SaveChangesSonstDaten runs.
            TableKleinteil_SonstDaten.AddKleinteil_SonstDatenRow(AuftragNr, AuftragStatus, SonstKey, WertID, Wert)
        Else
            objRow.Wert = Wert
        End If
    End Sub

    Public Sub SaveChangesSonstDaten()
        If objTableKleinteil_SonstDaten IsNot Nothing Then
            ' Each attached document is written on its own line, followed by CRLF, including the
            ' last one. An empty list gives an empty string.
            Dim zufgferddateien As String = ""
            For Each d In ZUGFeRD_Dokumente
                zufgferddateien += d.ToString + vbCrLf
            Next

            If objRowZUGFeRD_Dokumente IsNot Nothing Then
                ' The value is assigned only when it differs or is null, so an unchanged list does
                ' not mark the row as modified.
                If objRowZUGFeRD_Dokumente.IsWertNull OrElse objRowZUGFeRD_Dokumente.Wert <> zufgferddateien Then
                    objRowZUGFeRD_Dokumente.Wert = zufgferddateien
                End If
            Else
                ' With no cached row, the list is stored under status 0 and an empty key.
                Me.SetSonstDaten(0, "",
                                 evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.WeitereZUGFeRD_Dateien,
                                 zufgferddateien)
            End If
            ' Update writes all added and modified rows of the table in one call. Nothing is saved
            ' when the table was never loaded.
            Using tadapter As New tblKleinteil_SonstDatenTableAdapters.Kleinteil_SonstDatenTableAdapter()
                tadapter.Update(objTableKleinteil_SonstDaten)
            End Using
        End If
    End Sub


    Public Property ZUGFeRD_Variante As Integer
        Get
            ' The variant is always kept under the offer status with an empty key. A missing, null
            ' or non-numeric value reads as 0.
            Dim dsonst As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow = GetSonstDatenRow(AuftragStatus.RegieAngebot,
                                                                                        "",
                                                                                        evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.ZUGFeRDVariante)

            If dsonst IsNot Nothing AndAlso Not dsonst.IsWertNull AndAlso IsNumeric(dsonst.Wert) Then
                Return CInt(dsonst.Wert)
            Else
                Return 0
            End If
        End Get
        Set(value As Integer)
            ' The integer is passed to the string parameter and stored as text, for example "5".
            SetSonstDaten(AuftragStatus.RegieAngebot,
                                                 "",
                                                 evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.ZUGFeRDVariante,
                                                 value)
            ' These notifications cover the properties whose results depend on the variant, so
            ' bound controls recompute them.
            PropertyChanged("ZUGFeRD_Variante")
            PropertyChanged("XRechnungErzeugen")
            PropertyChanged("XRechnung_LeitwegID_OK")
            PropertyChanged("LeitwegID_Fehler")
        End Set
    End Property

    Public Property ZUGFeRD2_1_Erzeugen As Boolean

        Get
            ' True for variants 5 and 9; any assignment, True or False, stores variant 5.
            Return ZUGFeRD_Variante = 5 OrElse ZUGFeRD_Variante = 9
        End Get
        Set(value As Boolean)
            ZUGFeRD_Variante = 5
        End Set
    End Property

    Public Property XRechnungErzeugen As Boolean
        Get
            ' Tests bit 8, so variants 8, 9, 12 and 17 all count; 9 therefore counts as both this
            ' format and ZUGFeRD 2.1.
            Return (ZUGFeRD_Variante And 8) = 8 OrElse ZUGFeRD_Variante = 17
        End Get
        Set(value As Boolean)
            ZUGFeRD_Variante = 8
        End Set
    End Property

    Public ReadOnly Property XRechnung_LeitwegID_OK As Boolean
        Get
            ' The check passes when no XRechnung is produced or when the routing-ID check reports
            ' no error.
            Return Not XRechnungErzeugen OrElse LeitwegID_Fehler Is Nothing
        End Get
    End Property

    Public Property LeitwegID As String
        Get
            Dim ld_db As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow = GetSonstDatenRow(AuftragStatus.RegieAngebot,
                                                                                            "",
                                                                                            evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.LeitwegID)
            If ld_db IsNot Nothing Then
                ' Returns Wert directly, so a row whose value is null is not turned into an empty
                ' string here.
                Return ld_db.Wert
            End If
            Return ""
        End Get
        Set(value As String)
            SetSonstDaten(AuftragStatus.RegieAngebot,
                                 "",
                                 evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.LeitwegID,
                                 value.ToString)
            PropertyChanged(cLeitwegID)
            PropertyChanged("LeitwegID_Fehler")
            PropertyChanged(cXRechnung_LeitwegID_OK)
        End Set
    End Property

    Public ReadOnly Property LeitwegID_Fehler As clsPositionFehlerWarnung
        Get
            ' diesen Test nur einmal durchführen sonst hängt die dazugehörige gui 
            If XRechnungErzeugen Then
                Dim ld_fehler As clsPositionFehlerWarnung = clsZUGFeRD_Tools.CheckLeitwegID(LeitwegID, False)
                ' The cached error object is replaced only when the check result differs in number
                ' or text. An unchanged result returns the same instance, and a check with no
                ' error clears the cache.
                If objLeitwegID_Fehler Is Nothing OrElse
                    ld_fehler Is Nothing OrElse
                    ld_fehler.FehlerNr <> objLeitwegID_Fehler.FehlerNr OrElse
                    ld_fehler.Meldungstext <> objLeitwegID_Fehler.Meldungstext Then
                    objLeitwegID_Fehler = ld_fehler
                End If
                Return objLeitwegID_Fehler
            End If
            ' Without XRechnung no check runs, and the cached error is left as it is.
            Return Nothing
        End Get
    End Property

    Public Function ZUGFeRD_Uebertragung_Moeglich() As Boolean Implements IZUGFeRD_DateianhangVerarbeitung.ZUGFeRD_Uebertragung_Moeglich
        Return XRechnungErzeugen OrElse ZUGFeRD2_1_Erzeugen
    End Function

    Public Function ZUGFeRD_Uebtragung(Dateiname As String) As Boolean Implements IZUGFeRD_DateianhangVerarbeitung.ZUGFeRD_Uebtragung
        ' Returns the document's transfer flag, and False for a file name that is not in the list.
        Dim gd As Quatero.ProjektRegieauftrag.Basis.clsZUGFeRD_Dateianhang = ZUGFeRD_Dokumente.FindDateiname(Dateiname)
        If gd IsNot Nothing Then
            Return gd.Uebertragen
        End If
        Return False
    End Function

    Public Function ZUGFeRD_GetDateianhangObjekt(Dateiname As String) As Interfaces.IZUGFeRD_Dateianhang _
        Implements Interfaces.IZUGFeRD_DateianhangVerarbeitung.ZUGFeRD_GetDateianhangObjekt
        Return ZUGFeRD_Dokumente.FindDateiname(Dateiname)
    End Function

    Public Sub ToggleZUGFeRD_Uebtragung(Dateien As System.Collections.IList) Implements IZUGFeRD_DateianhangVerarbeitung.ToggleZUGFeRD_Uebtragung
        If Dateien IsNot Nothing Then
            ' Every item must be a clsFile. A file not yet in the list is added with transfer
            ' switched on, and a listed file has its flag flipped.
            For Each datei As clsFile In Dateien
                Dim gd As Quatero.ProjektRegieauftrag.Basis.clsZUGFeRD_Dateianhang = ZUGFeRD_Dokumente.FindDateiname(datei.FullFilename)
                If gd Is Nothing Then
                    ZUGFeRD_Dokumente.Add(New Quatero.ProjektRegieauftrag.Basis.clsZUGFeRD_Dateianhang(Me, "", datei.FullFilename, "", "", "", True))
                Else
                    gd.Uebertragen = Not gd.Uebertragen
                End If
            Next
        End If
    End Sub

    Public Sub RaiseEvent_ZUGFeRDDatenChanged() Implements IProjektRegieVorgang.RaiseEvent_ZUGFeRDDatenChanged
        RaiseEvent ZUGFeRDDatenChanged()
    End Sub

End Class

Public Class clsUhrzeitToUmschreibungConverter
    Implements IValueConverter
    ''' <summary>
    ''' Periods are loaded once per converter instance, in the constructor.
    ''' </summary>
    Dim objDT As tblKT_ABA_Zeitraum.KT_ABA_ZeitraumDataTable

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements IValueConverter.Convert
        Dim uhrzeit As DateTime
        Try
            ' A value that cannot be converted to DateTime throws, and the empty Catch turns this
            ' into an empty string.
            uhrzeit = value
            For Each row As tblKT_ABA_Zeitraum.KT_ABA_ZeitraumRow In objDT.Rows

                ' Only the time of day is compared, and both ends are inclusive. With overlapping
                ' periods the first row in table order wins; for example, 12:00 matches a
                ' 08:00–12:00 row before a 12:00–13:00 row.
                If row.Von.TimeOfDay <= uhrzeit.TimeOfDay AndAlso uhrzeit.TimeOfDay <= row.Bis.TimeOfDay Then

                    Return row.Beschreibung
                End If
            Next

        Catch ex As Exception
        End Try
        Return ""
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
        If value IsNot Nothing Then

            For Each row As tblKT_ABA_Zeitraum.KT_ABA_ZeitraumRow In objDT.Rows
                ' A case-insensitive prefix match, so "vor" finds a period described as
                ' "Vormittag" and returns its start time.
                If InStr(row.Beschreibung, value, CompareMethod.Text) = 1 Then
                    Return row.Von
                End If
            Next
        End If
        ' Without a match or with a null value, midnight is returned.
        Return CDate("00:00")
    End Function

    Public Sub New()
        Dim mytadapter As New tblKT_ABA_ZeitraumTableAdapters.KT_ABA_ZeitraumTableAdapter
        objDT = mytadapter.GetData
        mytadapter = Nothing
    End Sub

End Class
