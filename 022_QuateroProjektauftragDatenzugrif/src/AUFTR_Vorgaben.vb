' Keeps the print date of project order operations, the ABA status of Regie operations, order
' settings, and the opening, payment and closing texts of an operation, each reading and writing
' database rows. clsProjektauftragVorgangsart reads the print date of one operation from
' Auftrag_Druckdatum on first access and caches it, with 1900-01-01 meaning "not printed".
' clsRegieVorgang wraps a DataRow and writes a chosen ABA status into KleinteilKopf on request.
' clsBaseVorgaben and clsVorgaben map settings onto setting keys and custom properties, and
' clsVorgaben's Shared SetDBConnectString passes one connection string on to several data access
' modules. clsVorSchlußZahltext loads or creates the single Auftrag_Texte row of an operation and
' saves it only when it has changed. Option Compare Text makes every = and <> string comparison in
' this file case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Interfaces
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Artikel.Daten
Imports System.Data.SqlClient

''' <summary>
''' Identifies one order operation by AuftragNr, AuftragStatus and SonstKey and caches its print
''' date, using 1900-01-01 as the value for "no date".
''' </summary>
Public Class clsProjektauftragVorgangsart
       Inherits clsPositionenEingrenzung

	''' <summary>
	''' Set once the date has been read or assigned, so DruckDatum queries the database at most once
	''' per instance.
	''' </summary>
	Private blnDruckErmittelt As Boolean
	''' <summary>
	''' AnzeigeDruckdatum, VorgangGedruckt and AnzeigeFliesstext all compare against this value.
	''' </summary>
	Private datDruckdatum As Date = New Date(1900, 1, 1)
	Public Property AngebotNACHTRKZ As String = ""
	Public Property NACHTRKZBeachten As Boolean = False

	Public Property DruckDatum As Date
		Get
			If Not blnDruckErmittelt Then
				Dim dsDruckDatum As DataSet = Nothing
				Select Case AuftragStatus
					' For these statuses the print date is found by order number and status alone.
					' Single quotes in AuftragNr are doubled so that the value stays inside its
					' SQL literal.
					Case Global.Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.MinStatus, Global.Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, Global.Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf, Global.Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, Global.Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung : dsDruckDatum = evrovanProjektauftrag.OpenDataset(Connection, "SELECT Druckdatum FROM Auftrag_Druckdatum WHERE AuftragNr='" & Replace(AuftragNr, "'", "''") & "' AND Status=" & AuftragStatus)
					' Delivery notes, partial invoices and credit notes are also filtered by
					' SonstKey in the Nummer column, so each numbered document has its own print
					' date.
					Case Global.Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein, Global.Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung, Global.Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift : dsDruckDatum = evrovanProjektauftrag.OpenDataset(Connection, "SELECT Druckdatum FROM Auftrag_Druckdatum WHERE AuftragNr='" & Replace(AuftragNr, "'", "''") & "' AND Status=" & AuftragStatus & " AND Nummer='" & Replace(SonstKey, "'", "''") & "'")
				End Select
				' Only the first row is used. With no row, the cached value stays as it was, which
				' is 1900-01-01 unless it was set earlier. A DBNull date is also mapped to
				' 1900-01-01.
				If dsDruckDatum.Tables(0).Rows.Count > 0 Then
					If IsDBNull(dsDruckDatum.Tables(0).Rows(0)("Druckdatum")) Then
						datDruckdatum = New Date(1900, 1, 1)
					Else
						datDruckdatum = CDate(dsDruckDatum.Tables(0).Rows(0)("Druckdatum"))
					End If
				End If
				' Marks the lookup as done, so the database is not queried again for this
				' instance.
				blnDruckErmittelt = True
				Connection = Nothing
			End If
			Return datDruckdatum
		End Get
		Set(ByVal value As Date)
			' Assigning a date marks it as known, so a date passed in, as the last constructor
			' does, is never replaced by a database read.
			blnDruckErmittelt = True
			datDruckdatum = value
		End Set
	End Property
	Public ReadOnly Property AnzeigeDruckdatum As String
		Get
			' Returns an empty string for the 1900-01-01 value, and otherwise the short date in
			' the current culture.
			If DruckDatum = New Date(1900, 1, 1) Then
				Return ""
			Else
				Return DruckDatum.ToShortDateString
			End If
		End Get
	End Property
	Public ReadOnly Property VorgangGedruckt As Boolean
		Get
			' Only dates after 1900-01-01 count as printed.
			Return DruckDatum > New Date(1900, 1, 1)
		End Get
	End Property
	Public ReadOnly Property AnzeigeFliesstext As String
		Get
			' Reading DruckDatum here can trigger the lookup. For a SonstKey of "5" and a set
			' date, the result is "<status text>, 5, <date>". With an empty SonstKey and no date,
			' only the status text is returned.
			Return evrovanProjektauftrag.GetAuftragStatusText(Connection, AuftragStatus) &
			IIf(SonstKey <> "", ", " & SonstKey, "") &
			IIf(DruckDatum = New Date(1900, 1, 1), "", ", " & DruckDatum)
		End Get
	End Property
	''' <summary>
	''' Forwards to the six-parameter constructor with an empty NACHTRKZ and False.
	''' </summary>
	Public Sub New(ByVal ACon As SqlConnection, ByVal AuftragNr As String, ByVal Status As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String)
		Me.New(ACon, AuftragNr, Status, SonstKey, "", False)
	End Sub
	''' <summary>
	''' Stores only the keys and the connection. The print date is first read when DruckDatum is
	''' accessed.
	''' </summary>
	Public Sub New(ByVal ACon As SqlConnection, ByVal AuftragNr As String, ByVal Status As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, ByVal NACHTRKZ As String, ByVal NACHTRKZBeachten As Boolean)
		Me.AuftragNr = AuftragNr
		AuftragStatus = Status
		Me.SonstKey = SonstKey
		Connection = ACon
		AngebotNACHTRKZ = NachtragKZ
	End Sub
	''' <summary>
	''' Because the DruckDatum setter marks the date as known, this instance never queries
	''' Auftrag_Druckdatum for it.
	''' </summary>
	Public Sub New(ByVal ACon As SqlConnection, ByVal AuftragNr As String, ByVal Status As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, ByVal Druckdatum As Date)
		Me.AuftragNr = AuftragNr
		AuftragStatus = Status
		Me.SonstKey = SonstKey
		Me.DruckDatum = Druckdatum
		Connection = ACon
	End Sub
End Class
''' <summary>
''' A Regie operation backed by a DataRow. Its properties read and write row columns directly and
''' raise PropertyChanged. ZielABA_Status lives only in memory until VorgangAbschliessen writes it.
''' </summary>
Public Class clsRegieVorgang
       Inherits Global.Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling

       Private objRow As DataRow
	Private strZielABA_Status As String = ""

	''' <summary>
	''' Reads every description from KT_ABA_Status in PK order through the shared SqlConnect. An
	''' empty table gives an empty collection.
	''' </summary>
	Public Shared Function ListeABA_Status() As Collection(Of String)
		Dim colRet As New Collection(Of String)
		Dim ds As DataSet = Global.Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT * FROM KT_ABA_Status ORDER BY PK")
		For Each r As DataRow In ds.Tables(0).Rows
			colRet.Add(r("Bezeichnung").ToString)
		Next
		Return colRet
	End Function
	Public Property AuftragNr As String
		Get
			Return objRow("Nummer")
		End Get
		Set(ByVal value As String)
			' Raises the notification under the column name "Nummer", not the property name.
			objRow("Nummer") = value : PropertyChanged("Nummer")
		End Set
	End Property
	Public Property AuftragStatus As Integer
		Get
			Return objRow("Art")
		End Get
		Set(ByVal value As Integer)
			objRow("Art") = value : PropertyChanged("AuftragStatus")
		End Set
	End Property
	Public ReadOnly Property AuftragStatusText As String
		Get
			' Choose is 1-based, so Art 0 gives "Angebot" and Art 7 gives "Auftrag". Outside 0 to
			' 7, Choose returns Nothing, and CStr turns that into an empty string.
			Return CStr(Choose(AuftragStatus + 1, "Angebot", "Lieferschein", "Sammelrechnung", "Gutschrift", "Arbeitsauftrag", "Wartungsauftrag", "Wartungsrechnung", "Auftrag"))
		End Get
	End Property
	Public Property Abgeschlossen As Boolean
		Get
			Return CBool(objRow("Abgeschlossen"))
		End Get
		Set(ByVal value As Boolean)
			objRow("Abgeschlossen") = value : PropertyChanged("Abgeschlossen")
		End Set
	End Property
	Public Property Bezeichnung As String
		Get
			' ToString makes a DBNull description read as an empty string.
			Return objRow("Bezeichnung").ToString
		End Get
		Set(ByVal value As String)
			objRow("Bezeichnung") = value : PropertyChanged("Bezeichnung")
		End Set
	End Property
	Public Property ZielABA_Status As String
		Get
			Return strZielABA_Status
		End Get
		Set(ByVal value As String)
			strZielABA_Status = value : PropertyChanged("ZielABA_Status")
		End Set
	End Property

	''' <summary>
	''' Sets KleinteilKopf.ABA_Status to ZielABA_Status for the row whose Nummer equals AuftragNr,
	''' sending Nothing as an empty string. Con must already be open. Errors are shown in a message
	''' box and not rethrown, so the caller cannot tell whether the update succeeded.
	''' </summary>
	Public Sub VorgangAbschliessen(ByVal Con As SqlClient.SqlConnection)
		Dim Command As New SqlCommand
		Try
			Command.CommandType = CommandType.Text
			Command.CommandText = "UPDATE KleinteilKopf SET ABA_Status=@ABA_Status WHERE Nummer=@Nummer"
			Command.Parameters.AddWithValue("@ABA_Status", If(ZielABA_Status, ""))
			Command.Parameters.AddWithValue("@Nummer", If(AuftragNr, ""))
			Command.Connection = Con
			Command.ExecuteNonQuery()
		Catch ex As Exception
			MsgBox("Fehler bei Aktualisierung des Regie ABA-Status:" & ex.Message)
		End Try

	End Sub

	Public Overrides Sub Delete()
		'Nothing to do
	End Sub
	''' <summary>
	''' Keeps the row by reference, so the setters change the caller's row directly.
	''' </summary>
	Public Sub New(ByVal R As DataRow)
		objRow = R
	End Sub
   End Class


   ''' <summary>
   ''' Base for order settings. A subclass names its table through GetTabellenName, and the
   ''' properties map onto setting keys.
   ''' </summary>
   Public MustInherit Class clsBaseVorgaben
       Inherits Global.Quatero.ProjektRegieauftrag.Basis.clsVorgaben

       Private objCmdLoad As SqlCommand
       Private objCmdInsert As SqlCommand
       Private objCmdDelete As SqlCommand
       Private objCmdUpdate As SqlCommand

       Private m_objAuftragSettings As Collection
       Private m_objWKZCol As Collection
       Private strRegistryFirma As String
       Private strRessBezeichnung As String

       Public objCon As SqlConnection
       Public objSQL As SqlDataAdapter

       Private m_ZahlungZiel As Double
       Private m_SkontoZiel As Double
       Private m_SkontoProzent As Double

       Private m_blnLeiharbeiterKalkVorgabe As Boolean

       Friend MustOverride Function GetTabellenName() As String

       Public Property StdLohnKalkArt As Integer
           Get
               ' Unlike the next two properties, the setter raises no change notification.
               Return CInt(GetAuftragSetting("StdLohnKalkArt"))
           End Get
           Set(ByVal value As Integer)
               SetAuftragSetting("StdLohnKalkArt", value)
           End Set
       End Property
       Public Property UnterpositionenKalkulieren As Double
           Get
               ' Uses the key "UPosKalk", which Init also reads into AUFTR_UPosKalk.
               Return CDbl(GetAuftragSetting("UPosKalk"))
           End Get
           Set(ByVal value As Double)
               SetAuftragSetting("UPosKalk", value) : PropertyChanged("UnterpositionenKalkulieren")
           End Set
       End Property
       Public Property VorgabeMinutenWahl As String
           Get
               Return CStr(GetAuftragSetting("VorgabeMinutenWahl"))
           End Get
           Set(ByVal value As String)
               SetAuftragSetting("VorgabeMinutenWahl", value) : PropertyChanged("VorgabeMinutenWahl")
           End Set
       End Property
       Public Property ArtikelAufVorkommenPrüfen As Boolean
           Get
               ' Getter and setter use different members and keys. The setter writes CInt(value),
               ' so True is stored as -1 and False as 0.
               Return CBool(GetAuftragSetting("PosVorhandenPrüfen"))
           End Get
           Set(ByVal value As Boolean)
               AUFTR_SetCustomProperty("AUFTR_PosVorhandenPrüfen", CInt(value)) 'STRING !!! Kommt ein Fehler in der Regie
           End Set
       End Property
       Protected Overridable Function MaxLenWert() As Integer
           Return 200
       End Function

       ''' <summary>
       ''' Stores only the connection. The settings are loaded later through Init.
       ''' </summary>
       Public Sub New(ByVal MyConn As SqlConnection)
           objCon = MyConn
       End Sub
   End Class

   ''' <summary>
   ''' Concrete settings for the table "Vorgaben". Adds INotifyPropertyChanged so bound views get
   ''' change events.
   ''' </summary>
   Public Class clsVorgaben
       Inherits clsBaseVorgaben

       Implements INotifyPropertyChanged

       ''' <summary>
       ''' -1 means "not loaded yet". The first getter call reads the setting with a default of 0,
       ''' and later calls use the cached value.
       ''' </summary>
       Private intAuftragKalkulatorBetrieb As Integer = -1
       Public Property AuftragKalkulatorBetrieb As Boolean
           Get
               If intAuftragKalkulatorBetrieb = -1 Then
                   intAuftragKalkulatorBetrieb = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("AuftragKalkulatorBetrieb", 0)
               End If
               Return intAuftragKalkulatorBetrieb <> 0
           End Get
           Set(ByVal value As Boolean)
               ' CInt(True) is -1, so the stored value is -1 or 0. The getter treats any nonzero
               ' value as True.
               intAuftragKalkulatorBetrieb = CInt(value)
               Quatero.Basis.Vorgaben.VorgabeInt.SaveVorgabewert("AuftragKalkulatorBetrieb", intAuftragKalkulatorBetrieb)
           End Set
       End Property

       Private blnZuschlagMultiAuchFürListenpreis As Boolean

       Public Property Aufmass_PaketPosLVMengeAlsAufmass As Boolean
       Public Property Aufmass_ZuschlagPosLVMengeAlsAufmass As Boolean
       Public Property Artikel_VKFaktor_Warengruppen As Double

       ''' <summary>
       ''' Caches several flags after the base initialisation. Custom property strings are parsed
       ''' with CDbl and any nonzero value counts as True: "0" gives False and "1" gives True.
       ''' Artikel_ZuschlagsMultiAuchFürListe therefore reflects the value from the last Init call.
       ''' </summary>
       Public Overrides Sub Init()
           MyBase.Init()
           blnZuschlagMultiAuchFürListenpreis = CDbl(GetCustomProperty("Artikel_ZuschlagsMultiAuchFuerListe", "0")) <> 0
           Aufmass_PaketPosLVMengeAlsAufmass = GetAuftragSetting("Aufmass_KopierePaketPosLVMenge") <> 0
           Aufmass_ZuschlagPosLVMengeAlsAufmass = GetAuftragSetting("Aufmass_KopiereZuschlagPosLVMenge") <> 0

           AUFTR_UPosKalk = GetAuftragSetting("UPosKalk") <> 0
           Artikel_VKFaktor_Warengruppen = CDbl(GetCustomProperty("Artikel_VKFaktor_Warengruppen", "0"))
       End Sub

       Public Property DotNet_ÜbertragNachHStufenZ As Boolean
           Get
               ' Read again on every access, unlike the flags cached in Init. The setter stores
               ' "1" or "0".
               Return CDbl(GetCustomProperty("DotNet_ÜbertragNachHStufenZ", "0")) <> 0
           End Get
           Set(ByVal value As Boolean)
               SetCustomProperty("DotNet_ÜbertragNachHStufenZ", IIf(value, "1", "0"))
           End Set
       End Property
       Public ReadOnly Property Artikel_ZuschlagsMultiAuchFürListe As Boolean
           Get
               Return blnZuschlagMultiAuchFürListenpreis
           End Get
       End Property


       Public Sub New(ByVal Con As SqlConnection)
           MyBase.New(Con)

           Try
               ' Brings every Auftrag_DruckForm row into line with
               ' MaterialEKRohstoffZuschlaegeKalkulieren and saves the table. Any exception is
               ' swallowed, so construction still completes.
               Dim adpVorgaben As New tblAuftrag_DruckformTableAdapters.Auftrag_DruckFormTableAdapter
               Dim tblVorgaben As tblAuftrag_Druckform.Auftrag_DruckFormDataTable = adpVorgaben.GetData
               For Each row As tblAuftrag_Druckform.Auftrag_DruckFormRow In tblVorgaben.Rows
                   ' VB evaluates (a = b) = False, which means a <> b. With RohstoffeKalkulieren
                   ' True and the setting False: (True = False) = False gives True, so the row is
                   ' overwritten.
                   If row.RohstoffeKalkulieren = MaterialEKRohstoffZuschlaegeKalkulieren = False Then
                       row.RohstoffeKalkulieren = MaterialEKRohstoffZuschlaegeKalkulieren
                   End If
               Next
               adpVorgaben.Update(tblVorgaben)
               adpVorgaben = Nothing
           Catch ex As Exception
           End Try
       End Sub

#Region "Basismethoden"

       Friend Overrides Function GetTabellenName() As String
           Return "Vorgaben"
       End Function

       ''' <summary>
       ''' Writes My.Settings "DBConnect" only when the value differs (case-insensitive here), then
       ''' passes the string to six modules in turn. Each step has its own Try, so one failure does
       ''' not stop the rest. Errors from the setting and the first two modules appear in message
       ''' boxes, and errors from the other four are ignored.
       ''' </summary>
       Public Shared Sub SetDBConnectString(ByVal SQLConnectString As String)
           With My.Settings
               Try
                   If .Item("DBConnect") <> SQLConnectString Then .Item("DBConnect") = SQLConnectString
               Catch ex As Exception
                   MsgBox("Fehler bei DBConnect setzen: " & ex.Message)
               End Try
           End With
           Try
               Global.Quatero.Kostenueberwachung.Datenzugriff.DBConnect.SetDBConnectString(SQLConnectString)
           Catch ex As Exception
               MsgBox("Fehler Kostenueberwachung SetDBConnection " & ex.Message)
           End Try
           Try
               Global.Quatero.Artikel.Daten.clsDBConnect.SetDBConnectString(SQLConnectString)
           Catch ex As Exception
               MsgBox("Fehler Artikel.Daten.SetDBConnection " & ex.Message)
           End Try
           Try
               Global.Quatero.ProjektRegieauftrag.Basis.DBConnect.SetDBConnectString(SQLConnectString)
           Catch ex As Exception
           End Try
           Try
               Global.Quatero.Basis.DataSets.clsDBConnect.SetDBConnectString(SQLConnectString)
           Catch ex As Exception
           End Try
           Try
               Global.Quatero.Regieauftrag.Datenzugriff.DBConnect.SetDBConnectString(SQLConnectString)
           Catch ex As Exception
           End Try
           Try
               Global.Quatero.Terminplaner.Allgemein.clsDBConnect.SetDBConnectString(SQLConnectString)
           Catch ex As Exception
           End Try
       End Sub
       Private Event CallNotifyPropertyChanged_PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
       ''' <summary>
       ''' Runs the base notification first, then raises the interface event so
       ''' INotifyPropertyChanged listeners also see the change.
       ''' </summary>
       Public Overrides Sub PropertyChanged(ByVal Name As String)
           MyBase.PropertyChanged(Name)
           RaiseEvent CallNotifyPropertyChanged_PropertyChanged(Me, New PropertyChangedEventArgs(Name))
       End Sub
#End Region

   End Class
   ''' <summary>
   ''' Holds the opening (VText), payment (ZText) and closing (SText) texts of one order operation
   ''' in a single Auftrag_Texte row.
   ''' </summary>
   Public Class clsVorSchlußZahltext
       Inherits Global.Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling

       Public objRow As tblAuftrag_Texte.Auftrag_TexteRow
       Public Property Projektauftrag As clsProjektauftrag
       Public Property Vortext() As String
           Get
               Return objRow.VText.ToString
           End Get
           Set(ByVal value As String)
               objRow.VText = value : PropertyChanged("Vortext")
           End Set
       End Property
       Public Property Zahltext() As String
           Get
               Return objRow.ZText.ToString
           End Get
           Set(ByVal value As String)
               objRow.ZText = value : PropertyChanged("Zahltext")
           End Set
       End Property
       Public Property Schlußtext() As String
           Get
               Return objRow.SText.ToString
           End Get
           Set(ByVal value As String)
               objRow.SText = value : PropertyChanged("Schlußtext")
           End Set
       End Property

       Public Sub New()
           'Nothing to do
       End Sub
       Public Overrides Sub SaveChanges()
           ' Saves only when a row is loaded and has changes, so an unchanged row causes no
           ' database write.
           If objRow IsNot Nothing AndAlso objRow.RowState <> DataRowState.Unchanged Then
               Dim AdpVorschlusszahltext As New tblAuftrag_TexteTableAdapters.Auftrag_TexteTableAdapter
               AdpVorschlusszahltext.Update(objRow)
               AdpVorschlusszahltext = Nothing
           End If
       End Sub
       Public Sub New(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String)
           Me.New()

           Dim AdpVorschLußZahltext As New tblAuftrag_TexteTableAdapters.Auftrag_TexteTableAdapter
           Dim tblVorschlusszahltext As New tblAuftrag_Texte.Auftrag_TexteDataTable

           ' Statuses 10, 20, 30, 40 and 70 are looked up by order and status only. All other
           ' statuses are also matched on SonstKey.
           If AuftragStatus = 10 Or AuftragStatus = 20 Or AuftragStatus = 30 Or AuftragStatus = 40 Or AuftragStatus = 70 Then
               'Keine Sonderbehandlung nötig!!!
               AdpVorschLußZahltext.FillByOhneSonstKey(tblVorschlusszahltext, AuftragNr, AuftragStatus)
           Else : AdpVorschLußZahltext.FillBy(tblVorschlusszahltext, AuftragNr, AuftragStatus, SonstKey)
           End If
           ' When nothing is found, an empty row with the given keys is added and saved at once.
           ' This guarantees that Rows(0) exists below, and with several matches the first one is
           ' used.
           If tblVorschlusszahltext.Rows.Count = 0 Then 'kein Vorschlusszahltext vorhanden, neu anlegen
               tblVorschlusszahltext.AddAuftrag_TexteRow(AuftragNr, AuftragStatus, SonstKey, "", "", "")
               AdpVorschLußZahltext.Update(tblVorschlusszahltext)
           End If
           ReadFromDataRow(tblVorschlusszahltext.Rows(0))
       End Sub
       ''' <summary>
       ''' Keeps the row by reference, so the property setters change it and SaveChanges writes it.
       ''' </summary>
       Public Overrides Sub ReadFromDataRow(ByVal Row As DataRow)
           objRow = Row
       End Sub
       Public Overrides Sub Delete()
           'Nothing to do
       End Sub
   End Class
