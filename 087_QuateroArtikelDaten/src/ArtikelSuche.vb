' Configures and runs an article search through the stored procedure GetArtikel_SuchenRs, either
' writing the hits into a result table (Artikel_UGSTabelleFüllen) or returning them as a DataTable
' (GetArtikel_SuchenRs). The constructor loads defaults from VorgabenVerwalten.globalVorgaben,
' callers then adjust the public properties, and every search first runs SuchParameterbesetzen,
' which turns SuchBegriff into the key words Suchen1 to Suchen5, the SuchIndex bit mask and the
' sort text. The asynchronous path keeps the running evrovanAsyncCommand in m_objAsyncQrySuche,
' and its finished or cancel callback hands control back to the window through
' m_delGridsAktualisieren. Option Compare Text makes the string comparisons here case-insensitive,
' so a prefix such as "bn=" is handled like "BN=".
Option Compare Text

Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities
Imports System.Data.SqlClient

''' <summary>
''' An instance keeps its state between searches, and SuchParameterbesetzen writes back into
''' SuchBegriff, m_HKZ, SuchIndex and m_MaxAnzahlArtikel. A second search on the same object
''' therefore starts from the rewritten values, not from what the caller set originally.
''' </summary>
Public Class ArtikelSuche
	''' <summary>
	''' Holds the running asynchronous command from AsyncSucheStarten until ArtikelSuchenFertig or
	''' ArtikelSuchenAbbruch releases it by setting it back to Nothing.
	''' </summary>
	Private m_objAsyncQrySuche As evrovanAsyncCommand
	''' <summary>
	''' Set to True when AsyncSucheStarten begins and set to False only in ArtikelSuchenAbbruch.
	''' </summary>
	Private m_blnArtikelSucheLäuft As Boolean

	Enum SuchIndexe
		cnstBestellNrSuche = 1
		cnstArtikelNrSuche = 2
		cnstMatchcodeSuche = 4
		cnstText1Suche = 8
		cnstText2Suche = 16
		cnstText3Suche = 32
		cnstAlternativeArtikelNr = 64
		cnstEuroArtikelNr = 128
		cnstID = 256
		cnstAllAusserID = 255
	End Enum

	Enum AnzeigeArtArtikel
		Aktive = 0
		AuchGelöschte = 1
		Gelöschte = 2
	End Enum

	Enum AufrufModul
		Artikel = 0
		Regie = 1
		Projekt = 2
	End Enum

	''' <summary>
	''' SuchParameterbesetzen turns the member name into ORDER BY text with Enum.GetName, so the
	''' names must match result columns. Kurztext is mapped to Text1, and Brutto and ListenVK are
	''' both mapped to Artikel.Brutto.
	''' </summary>
	Public Enum eSucheSortieren
		HKZ = 1
		BestellNr = 2
		ArtikelNummer = 3
		Matchcode = 4
		EuroArtikelnr = 5
		AlternativeArtikelNr = 6
		HerstellerNr = 7
		Kurztext = 8
		Brutto = 9
		Netto = 10
		Werks = 11
		Ek = 12
		ListenVK = 13
		PreisArt = 14
		Text1 = 15
	End Enum

	Public Delegate Sub ArtikelSucheCallBack(ByVal ArtikelDaten As ArtikelSuche)

	Private m_HKZ_Eigen As String
	Private m_InEigenerHKZSuchen As Boolean
	Private m_ArtikelStufe As Short
	Private m_PositionsNummer As Short
	Private m_MakroSetMerker As String
	Private m_ArtikelID As Integer
	Private m_HKZ, m_BestellNr As String
	Private m_MaxAnzahlArtikel As Integer
	Private m_MakroNummer As String
	Private m_ArtikelDaten As ArtikelSucheCallBack
	Private m_ArtikelSuchenBeiEingabe, m_AbAktuelledieNaechsten100 As Boolean
	Private m_LagerNummer As Integer
	Private m_SuchBegriff As String
	Private m_AlleHändler As Boolean
	Private m_NeuerSuchVorgang As Boolean
	Public m_ProgId As String
	Private m_ZurückBlättern As Boolean
	Private m_AnzeigeArt As Integer
	Private m_ArtikelUGS_Schreiben As Boolean
	Private m_AufrufVonModul As Integer
	Private m_GefundeneZumUebernehmenMarkieren As Boolean
	Private m_Filter_HKZ As String
	Private m_Filter_BestellNr As String
	Private m_Filter_ArtikelNr As String
	Private m_Filter_Kurztext As String
	Private m_Filter_Matchcode As String
	Private m_Filter_Warengruppe As String
	Private m_Filter_Rabattgruppe As String
	Private m_Filter_VonPreis As Double
	Private m_Filter_BisPreis As Double
	Private m_SuchErgebnisFiltern As Boolean
	Private m_FreieSuchAbfrage As String
	Private m_Filter_Bestand As Boolean
	Private m_Filter_Verkauft As Boolean
	'Ek 
	Private m_Filter_VonEk As Double
	Private m_Filter_BisEk As Double
	Private m_WhereBedingung As String
	Private m_LöschenDatum As DateTime

	Private bsArtikel As New BindingSource

	Property DatenSourceFürOpenFestlegen As Sätze.DatenSourceBeimLesen
	''' <summary>
	''' Working search keys that SuchParameterbesetzen clears and rebuilds on every search. In the
	''' quoted and word-split cases each key is cut to 18 characters.
	''' </summary>
	Private Property Suchen1 As String
	Private Property Suchen2 As String
	Private Property Suchen3 As String
	Private Property Suchen4 As String
	Private Property Suchen5 As String
	''' <summary>
	''' Starts from the ArtikelSuchenUnscharfesSuchwort default and is reset to False by
	''' Artikel_UGSTabelleFüllen. SuchParameterbesetzen can only switch it on, which it does when
	''' the term contains a double quote, a percent sign or an apostrophe.
	''' </summary>
	Private Property SuchNurLike As Boolean
	''' <summary>
	''' Set by SuchParameterbesetzen for terms containing "*". Typing searches force it to False and
	''' the "next 100" mode forces it to True.
	''' </summary>
	Private Property SternchenSuche As Boolean

	Private Property SortierungAusgabe As String

	Property Artikel_UGSLöschen As Boolean = False
	''' <summary>
	''' Wraps the public field m_ArtikelSuchIndizes, so code can also change the mask without going
	''' through this property.
	''' </summary>
	Public Property SuchIndex() As SuchIndexe
		Get
			Return m_ArtikelSuchIndizes
		End Get
		Set(Value As SuchIndexe)
			m_ArtikelSuchIndizes = Value
		End Set
	End Property
	Public Property UnscharfeSuche As Boolean

	Public Property EkPreiseAnzeigen As Boolean
	Public Property LangTextLesen As Boolean

	' Sortierung
	Public Property SortierungSuche() As eSucheSortieren
		Get
			Return m_SucheSortieren
		End Get
		Set(ByVal Value As eSucheSortieren)
			m_SucheSortieren = Value
			If UtilInt.NumLeer(m_SucheSortieren) Then
				m_SucheSortieren = eSucheSortieren.BestellNr
			End If
		End Set
	End Property						' Sortierung

	Public Property EinkaufBerechnen() As Boolean
		Get
			Return m_MitEkBerechnung
		End Get
		Set(ByVal Value As Boolean)
			m_MitEkBerechnung = Value
		End Set
	End Property

	Public Property SucheSortieren_Absteigend() As Boolean
		Get
			Return m_SucheSortieren_Absteigend
		End Get
		Set(ByVal Value As Boolean)
			m_SucheSortieren_Absteigend = Value
		End Set
	End Property						' Sortierung

	Public Property AnzeigeArt() As Integer
		Get
			Return m_AnzeigeArt
		End Get
		Set(ByVal Value As Integer)
			m_AnzeigeArt = Value
		End Set
	End Property

	Public Property LöschenDatum() As DateTime
		Get
			Return m_LöschenDatum
		End Get
		Set(ByVal Value As DateTime)
			m_LöschenDatum = Value
		End Set
	End Property

	Public WriteOnly Property ZurückBlättern() As Boolean
		Set(ByVal Value As Boolean)
			m_ZurückBlättern = Value
		End Set
	End Property

Public WriteOnly Property ArtikelUGS_Schreiben() As Boolean
	Set(ByVal Value As Boolean)
		m_ArtikelUGS_Schreiben = Value
	End Set
End Property

Public WriteOnly Property NeuerSuchVorgang() As Boolean
	Set(ByVal Value As Boolean)
		m_NeuerSuchVorgang = Value
	End Set
End Property

Public Property AlleHändler() As Boolean
	Get
		Return m_AlleHändler
	End Get
	Set(ByVal Value As Boolean)
		m_AlleHändler = Value
	End Set
End Property


''' <summary>
''' Exposed as Long but stored as Integer. CInt throws an OverflowException for values outside the
''' Int32 range.
''' </summary>
Public Property LagerNummer() As Long
	Get
		Return CLng(m_LagerNummer)
	End Get
	Set(ByVal Value As Long)
		m_LagerNummer = CInt(Value)
	End Set
End Property


	Public Property NurLagerArtikel As Boolean

Public WriteOnly Property ArtikelSuchenBeiEingabe() As Boolean
	Set(ByVal Value As Boolean)
		m_ArtikelSuchenBeiEingabe = Value
	End Set
End Property

Public WriteOnly Property AbAktuelledieNaechsten100() As Boolean
	Set(ByVal Value As Boolean)
		m_AbAktuelledieNaechsten100 = Value
	End Set
End Property

Public Property SuchBegriff() As String
	Get
		Return m_SuchBegriff
	End Get
	Set(ByVal Value As String)
		m_SuchBegriff = Value
	End Set
End Property

Public Property ArtikelID() As Int32
	Get
		Return m_ArtikelID
	End Get
	Set(ByVal Value As Int32)
		m_ArtikelID = Value
	End Set
End Property

''' <summary>
''' Exposed as String over a Boolean field. The getter returns the text "True" or "False", and the
''' setter converts the assigned text to Boolean, which throws InvalidCastException for text that is
''' neither a Boolean word nor a number.
''' </summary>
Public Property InEigenerHKZSuchen() As String
	Get

		Return m_InEigenerHKZSuchen
	End Get
	Set(ByVal Value As String)
		m_InEigenerHKZSuchen = Value
	End Set
End Property

Public Property HKZ_Eigen() As String
	Get

		Return m_HKZ_Eigen
	End Get
	Set(ByVal Value As String)
		m_HKZ_Eigen = Value
	End Set
End Property


Public Property HKZ() As String
	Get

		Return m_HKZ
	End Get
	Set(ByVal Value As String)
		m_HKZ = Value
	End Set
End Property

Public Property Bestellnr() As String
	Get

		Return m_BestellNr
	End Get
	Set(ByVal Value As String)
		m_BestellNr = Value
	End Set
End Property

Public Property MakroNummer() As String
	Get
		Return m_MakroNummer
	End Get
	Set(ByVal Value As String)
		m_MakroNummer = Value
	End Set
End Property


''' <summary>
''' Stored as Integer, so CInt overflows above the Int32 range. SuchParameterbesetzen overrides the
''' value with 50 for typing searches and with -1 for the "next 100" mode.
''' </summary>
Public Property MaxAnzahlArtikel() As Long
	Get
		Return CLng(m_MaxAnzahlArtikel)
	End Get
	Set(ByVal Value As Long)
		m_MaxAnzahlArtikel = CInt(Value)
	End Set
End Property

Public Property FreieSuchAbfrage() As String
	Get
		Return m_FreieSuchAbfrage
	End Get
	Set(ByVal Value As String)
		m_FreieSuchAbfrage = Value
	End Set
End Property

	''' <summary>
	''' Exposed as String over a Boolean field, with the same text conversion on get and set as
	''' InEigenerHKZSuchen.
	''' </summary>
	Public Property SuchErgebnisFiltern() As String
		Get
			Return m_SuchErgebnisFiltern
		End Get
		Set(ByVal Value As String)
			m_SuchErgebnisFiltern = Value
		End Set
	End Property

	Public Property Filter_HKZ() As String
		Get
			Return m_Filter_HKZ
		End Get
		Set(ByVal Value As String)
			m_Filter_HKZ = Value
		End Set
	End Property

	Public Property Filter_BestellNr() As String
		Get
			Return m_Filter_BestellNr
		End Get
		Set(ByVal Value As String)
			m_Filter_BestellNr = Value
		End Set
	End Property

	Public Property Filter_ArtikelNr() As String
		Get
			Return m_Filter_ArtikelNr
		End Get
		Set(ByVal Value As String)
			m_Filter_ArtikelNr = Value
		End Set
	End Property

	Public Property Filter_Kurztext() As String
		Get
			Return m_Filter_Kurztext
		End Get
		Set(ByVal Value As String)
			m_Filter_Kurztext = Value
		End Set
	End Property

	Public Property Filter_Matchcode() As String
		Get
			Return m_Filter_Matchcode
		End Get
		Set(ByVal Value As String)
			m_Filter_Matchcode = Value
		End Set
	End Property

	Public Property Filter_Warengruppe() As String
		Get
			Return m_Filter_Warengruppe
		End Get
		Set(ByVal Value As String)
			m_Filter_Warengruppe = Value
		End Set
	End Property

	Public Property Filter_Rabattgruppe() As String
		Get
			Return m_Filter_Rabattgruppe
		End Get
		Set(ByVal Value As String)
			m_Filter_Rabattgruppe = Value
		End Set
	End Property

	Public Property Filter_VonPreis() As Double
		Get
			Return m_Filter_VonPreis
		End Get
		Set(ByVal Value As Double)
			m_Filter_VonPreis = Value
		End Set
	End Property

	Public Property Filter_BisPreis() As Double
		Get
			Return m_Filter_BisPreis
		End Get
		Set(ByVal Value As Double)
			m_Filter_BisPreis = Value
		End Set
	End Property

	Public Property Filter_Verkauft() As Boolean
		Get
			Return m_Filter_Verkauft
		End Get
		Set(ByVal Value As Boolean)
			m_Filter_Verkauft = Value
		End Set
	End Property

	Public Property Filter_Bestand() As Boolean
		Get
			Return m_Filter_Bestand
		End Get
		Set(ByVal Value As Boolean)
			m_Filter_Bestand = Value
		End Set
	End Property

	Public Property Filter_VonEk() As Double
		Get
			Return m_Filter_VonEk
		End Get
		Set(ByVal Value As Double)
			m_Filter_VonEk = Value
		End Set
	End Property

	Public Property Filter_BisEk() As Double
		Get
			Return m_Filter_BisEk
		End Get
		Set(ByVal Value As Double)
			m_Filter_BisEk = Value
		End Set
	End Property

	Public Property WhereBedingung() As String
		Get
			Return m_WhereBedingung
		End Get
		Set(ByVal Value As String)
			m_WhereBedingung = UtilString.NZ(Value)
		End Set
	End Property

Public Property VollTextSuche As Boolean = False

Public Property Lager_VerplantMitReferenzArtikel As Boolean = False
Public Property Lager_VerplantVonBestandAbziehen As Boolean = False

	Public Property MakroMengenMulti As Int32

	Public Property DatenAufEinmalBereitstellen As Boolean

''' <summary>
''' Assigning True immediately runs ArtikelSuchenFertig, which refreshes the grids and closes any
''' running asynchronous command. Assigning False only clears the flag, and the synchronous path of
''' Artikel_UGSTabelleFüllen does that after it has honoured the stop.
''' </summary>
Public Property ArtikelSuchenStoppen() As Boolean
	Get

		Return m_ArtikelSuchenStoppen
	End Get
	Set(ByVal Value As Boolean)
		m_ArtikelSuchenStoppen = Value
		If m_ArtikelSuchenStoppen Then
			ArtikelSuchenFertig()
		End If
	End Set
End Property

Public WriteOnly Property GefundeneZumUebernehmenMarkieren() As Boolean
	Set(ByVal Value As Boolean)
		m_GefundeneZumUebernehmenMarkieren = Value
	End Set
End Property

Public WriteOnly Property AufrufVonModul() As AufrufModul
	Set(ByVal Value As AufrufModul)
		m_AufrufVonModul = Value
	End Set
End Property


Private m_ArtikelSuchenStoppen As Boolean

       Public Property MitVKZahlen As Boolean
Private m_VonVkDatum As Date
''' <summary>
''' When UtilDate.NZ treats the stored date as empty, the getter returns the moment 365 days before
''' now, so sales figures cover the past year by default.
''' </summary>
Property VonVkDatum As DateTime
	Get
		Return UtilDate.NZ(m_VonVkDatum, DateAdd(DateInterval.Day, -365, Now))
	End Get
	Set(ByVal value As DateTime)
		m_VonVkDatum = value
	End Set
End Property
Private m_BisVkDatum As Date
''' <summary>
''' The getter falls back to the current time in the same way, giving an open end date up to now.
''' </summary>
Property BisVkDatum As DateTime
	Get
		Return UtilDate.NZ(m_BisVkDatum, DateTime.Now)
	End Get
	Set(ByVal value As DateTime)
		m_BisVkDatum = value
	End Set
End Property
''' <summary>
''' Reads the Händler table in one of three shapes. Without MitAnzahl it lists every row ordered by
''' Sortierung. With MitAnzahl, a LEFT JOIN to Artikel grouped per Händler.Nummer adds the article
''' count as Anzahl, where COUNT ignores the NULLs of Händler rows without articles and yields 0 for
''' them.
''' </summary>
Function GetHändlerSource(Optional ByVal MitAnzahl As Boolean = False, Optional NurGelöschteErmitteln As Boolean = False) As DataTable

	Dim tblHändler As DataTable
	Dim cmd As SqlClient.SqlCommand

	cmd = New SqlClient.SqlCommand
	cmd.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
	cmd.CommandTimeout = 90

	If Not MitAnzahl Then
		cmd.CommandText = "SELECT Händler.Nummer as HKZ, Name,KundenNummer, Sortierung FROM Händler ORDER BY Sortierung"
	Else
		If NurGelöschteErmitteln Then
			' The WHERE on Artikel.Gelöscht drops joined rows whose Artikel side is NULL, so in
			' this variant only Händler with at least one deleted article appear, and Anzahl
			' counts only the deleted ones.
			cmd.CommandText = "SELECT Händler.Nummer as HKZ, max([Name]) as [Name], Max(KundenNummer) AS Kundennummer, COUNT(Artikel.Nummer) as Anzahl, Max(Sortierung) As Sortierung" & _
					" From Händler LEFT JOIN Artikel on (Händler.Nummer=Artikel.HKZ) " & _
					" WHERE Artikel.Gelöscht<>0 " & _
					" Group BY Händler.Nummer,Händler.Sortierung" & _
					" ORDER BY Händler.Sortierung"
		Else
			cmd.CommandText = "SELECT Händler.Nummer as HKZ, max([Name]) as [Name], Max(KundenNummer) AS Kundennummer, COUNT(Artikel.Nummer) as Anzahl, Max(Sortierung) As Sortierung" & _
					" From Händler LEFT JOIN Artikel on (Händler.Nummer=Artikel.HKZ) " & _
					" Group BY Händler.Nummer,Händler.Sortierung" & _
					" ORDER BY Händler.Sortierung"
		End If
	End If

	' The command uses the shared connection from GetSqlCon, unlike the asynchronous search, which
	' opens its own.
	tblHändler = Artikel_GlobalVar.SqlConnector.GetData(cmd)

	If tblHändler Is Nothing Then
		Return Nothing
	Else
		Return tblHändler
	End If
End Function

''' <summary>
''' Registered as the cancel callback of the asynchronous command. It calls the grid callback with
''' OhneFormatierung and Abgebrochen both True, then cancels the query and drops the command
''' reference so that ArtikelSuchenFertig has nothing left to close.
''' </summary>
Private Sub ArtikelSuchenAbbruch()
	m_blnArtikelSucheLäuft = False
	If m_delGridsAktualisieren IsNot Nothing Then
		m_delGridsAktualisieren(True, True)
	End If

	If Not m_objAsyncQrySuche Is Nothing Then
		m_objAsyncQrySuche.CancelQueryClick()
		m_objAsyncQrySuche = Nothing
	End If
End Sub

Public Delegate Sub del_NachSucheImFensterAusführen()

''' <summary>
''' Registered as the finished callback and also run when ArtikelSuchenStoppen is set to True. It
''' calls the grid callback with (False, False) and closes the command through its own Invoke, so
''' Close runs wherever that object marshals its calls.
''' </summary>
Private Sub ArtikelSuchenFertig()
	If m_delGridsAktualisieren IsNot Nothing Then
		m_delGridsAktualisieren(False, False)
	End If


	If Not m_objAsyncQrySuche Is Nothing Then
		m_objAsyncQrySuche.Invoke(New del_SyncCLose(AddressOf SyncClose), m_objAsyncQrySuche)
		m_objAsyncQrySuche = Nothing
	End If
End Sub
Private Delegate Sub del_SyncCLose(ByVal hm_objAsyncQrySuche As evrovanAsyncCommand)

Private Sub SyncAbbruch(ByVal hm_objAsyncQrySuche As evrovanAsyncCommand)
	hm_objAsyncQrySuche.CancelQueryClick()
	hm_objAsyncQrySuche.Close()
End Sub
Private Sub SyncClose(ByVal hm_objAsyncQrySuche As evrovanAsyncCommand)
	hm_objAsyncQrySuche.Close()
End Sub
Private m_MitEkBerechnung As Boolean
Private Property m_SucheSortieren As eSucheSortieren
Private m_SucheSortieren_Absteigend As Boolean
Public m_ArtikelSuchIndizes As SuchIndexe

Private m_delGridsAktualisieren As ArtikelSuchFensterGridsCallBack
Private Const FaktorEuro As Double = 1.95583
''' <summary>
''' Upper index for the key-word array. SuchFeld(MaxSuchwörter) has slots 0 to 5, and only slots 1
''' to 5 are read back.
''' </summary>
Private Const MaxSuchwörter As Integer = 5
Delegate Sub ArtikelSuchFensterGridsCallBack(ByVal OhneFormatierung As Boolean, ByVal Abgebrochen As Boolean)

''' <summary>
''' Returns True when the term contains a double quote (34), a percent sign (37) or an apostrophe
''' (39). For example, Kabel% returns True and Kabel returns False. A True result switches the
''' search to LIKE-only matching.
''' </summary>
Private Function SuchWortSucheAusschalten(ByVal SuchString As String) As Boolean
	If Not (InStr(SuchString, Chr(34)) <= 0 AndAlso InStr(SuchString, Chr(37)) <= 0) OrElse InStr(SuchString, Chr(39)) > 0 Then
		Return True
	Else
		Return False
	End If
End Function

''' <summary>
''' Turns each apostrophe into [''] and then repeatedly collapses double spaces while the text is
''' longer than two characters. For example, "a   b" (three spaces) becomes "a b" after two passes,
''' while a bare two-space string is left as it is.
''' </summary>
Private Function SuchbegriffSonderZeichenErsetzen(ByVal SuchString As String) As String
	SuchString = Replace(SuchString, "'", "['']")
	If Not UtilString.IsStringLeer(SuchString) Then
		While (UtilInt.NZ(InStr(SuchString, "  "), 0)) > 0 And SuchString.Length > 2
			SuchString = Replace(SuchString, "  ", " ")
		End While
	End If
	Return SuchString
End Function



''' <summary>
''' Derives all search inputs from SuchBegriff and the flags. A field prefix takes precedence over
''' "*", which takes precedence over quoted or word-split terms. After that come the LIKE switch,
''' the default HKZ "ALL", the sort text, and the overrides for macro, typing and "next 100" modes,
''' which run last so that they win.
''' </summary>
Private Sub SuchParameterbesetzen()
	Dim SuchFeld(MaxSuchwörter) As String
	Dim intPos As Integer

	SternchenSuche = False

	Suchen1 = ""
	Suchen2 = ""
	Suchen3 = ""
	Suchen4 = ""
	Suchen5 = ""

	Try
		SuchBegriff = SuchbegriffSonderZeichenErsetzen(SuchBegriff)
     ' InStr starts at the second character, so a leading "=" alone does not count as a prefix.
     ' For BN=4711, SuchIndex becomes 1 and the term becomes 4711. A prefix not listed leaves
     ' SuchIndex unchanged but still drops the first three characters. Mid keeps at most 30
     ' characters.
     If UtilString.NZ(InStr(2, UtilString.NZ(SuchBegriff), "="), 0) <> 0 Then
			Select Case Left(SuchBegriff, 3)
				Case "BN="
					SuchIndex = SuchIndexe.cnstBestellNrSuche
				Case "AN="
					SuchIndex = SuchIndexe.cnstArtikelNrSuche
				Case "MA="
					SuchIndex = SuchIndexe.cnstMatchcodeSuche
				Case "K1="
					SuchIndex = SuchIndexe.cnstText1Suche
				Case "K2="
					SuchIndex = SuchIndexe.cnstText2Suche
				Case "K3="
					SuchIndex = SuchIndexe.cnstText3Suche
				Case "AL="
					SuchIndex = SuchIndexe.cnstAlternativeArtikelNr
				Case "EA="
					SuchIndex = SuchIndexe.cnstEuroArtikelNr
			End Select
			SuchBegriff = Mid(SuchBegriff, 4, 30)
			Suchen1 = SuchBegriff
		ElseIf UtilString.NZ(InStr(1, UtilString.NZ(SuchBegriff), "*"), 0) <> 0 Then
			SuchIndex = SuchIndexe.cnstBestellNrSuche
			If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz1 Then SuchIndex = SuchIndex + 8
			If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz2 Then SuchIndex = SuchIndex + 16
			SternchenSuche = True
			intPos = InStr(1, UtilString.NZ(SuchBegriff), "*")
			If intPos = 1 Then
				SuchBegriff = Mid(SuchBegriff, 2, 30)
			Else
				' 30 - (30 - intPos + 1) equals intPos - 1, so the text before the star is kept.
				' For example, Kab* gives intPos 4 and the term Kab, while *kab drops only the
				' leading star.
				intPos = 30 - (30 - intPos + 1)
				SuchBegriff = Mid(SuchBegriff, 1, intPos)
			End If
			Suchen1 = SuchBegriff
		Else

			If Not UtilString.IsStringLeer(SuchBegriff) Then
				' A term wrapped in double quotes is searched as one phrase in Suchen1. Because
				' the quotes stay in SuchBegriff, SuchWortSucheAusschalten later returns True and
				' SuchNurLike is switched on.
				If Left(SuchBegriff, 1) = Chr(34) And Right(SuchBegriff, 1) = Chr(34) And SuchBegriff.Length > 2 Then
					Suchen1 = Left(Mid(SuchBegriff, 2, SuchBegriff.Length - 2), 18)           ' eingeschränkt um Keysize overflow zu vermeiden
				Else
					' SharedFunktionen.SucheZerpflücken fills SuchFeld slots 1 to 5 from the term.
					' Empty slots become "" through NZ before each is cut to 18 characters.
					SharedFunktionen.SucheZerpflücken(SuchBegriff, SuchFeld, MaxSuchwörter)
					Suchen1 = Left(UtilString.NZ(SuchFeld(1), ""), 18)
					Suchen2 = Left(UtilString.NZ(SuchFeld(2), ""), 18)
					Suchen3 = Left(UtilString.NZ(SuchFeld(3), ""), 18)
					Suchen4 = Left(UtilString.NZ(SuchFeld(4), ""), 18)
					Suchen5 = Left(UtilString.NZ(SuchFeld(5), ""), 18)
				End If
			End If
		End If

		If SuchWortSucheAusschalten(SuchBegriff) Then
			SuchNurLike = True
		End If

		' An empty HKZ is replaced with "ALL", which is written back into the field and therefore
		' stays for later searches.
		If UtilString.IsStringLeer(m_HKZ) Then
			m_HKZ = "ALL"
		End If

		SortierungAusgabe = System.Enum.GetName(GetType(eSucheSortieren), m_SucheSortieren)
		If UtilString.NZ(SortierungAusgabe, "") = "Kurztext" Then
			SortierungAusgabe = "Text1"
		End If

		If UtilString.NZ(SortierungAusgabe, "") = "Brutto" Then
			SortierungAusgabe = "Artikel.Brutto"
		End If

		If UtilString.NZ(SortierungAusgabe, "") = "ListenVK" Then
			SortierungAusgabe = "Artikel.Brutto"
		End If

		If m_SucheSortieren_Absteigend Then
			SortierungAusgabe = SortierungAusgabe & " DESC"
		End If


		' A macro search ignores all key words and hands HKZ and macro number to
		' SharedFunktionen.MakroArtikelPrüfen before the procedure runs.
		If Not UtilString.IsStringLeer(MakroNummer) Then
			Suchen1 = ""
			Suchen2 = ""
			Suchen3 = ""
			Suchen4 = ""
			Suchen5 = ""
			SharedFunktionen.MakroArtikelPrüfen(m_HKZ, MakroNummer, True)                 ' Wenn Makro zuweisen
		End If

		' Typing searches always count as new searches, return at most 50 rows, drop star mode and
		' sort by Text1 without DESC. This replaces whatever sort was prepared above.
		If m_ArtikelSuchenBeiEingabe Then
			m_NeuerSuchVorgang = True
			m_MaxAnzahlArtikel = 50
			SternchenSuche = False
			SortierungAusgabe = System.Enum.GetName(GetType(eSucheSortieren), eSucheSortieren.Text1)
		End If

		' Runs after the typing block, so when both flags are set the -1 limit and star mode win.
		If m_AbAktuelledieNaechsten100 Then
			m_MaxAnzahlArtikel = -1
			SternchenSuche = True
		End If

		If m_SuchErgebnisFiltern Then
			m_SuchErgebnisFiltern = False
		End If
	Catch ex As Exception
		MsgBox(ex.ToString())
	End Try

End Sub

''' <summary>
''' Runs the asynchronous search on a fresh connection from GetSqlConNeu, opened if needed.
''' Parameter values are passed to the builder as strings. The command gets an 18000-second timeout
''' and the cancel and finished callbacks before StartQuery. It returns False only when building or
''' starting throws, and Artikel_UGSTabelleFüllen does not check the result.
''' </summary>
Private Function AsyncSucheStarten(Optional ByVal MitMeldungsFenster As Boolean = True) As Boolean
	Dim blnOK As Boolean = True
	Dim intArtikelIndizes As Integer
	Dim pcbuilder As Quatero.Basis.Datenbank.EvrovanSqlCommandBuilder

	SuchParameterbesetzen()

	pcbuilder = New Quatero.Basis.Datenbank.EvrovanSqlCommandBuilder()

	m_blnArtikelSucheLäuft = True

	pcbuilder.Connection = Artikel_GlobalVar.SqlConnector.GetSqlConNeu()
	If Not pcbuilder.Connection.State = ConnectionState.Open Then
		pcbuilder.Connection.Open()
	End If

	If IsNumeric(SuchIndex) Then
		intArtikelIndizes = CInt(SuchIndex)
	Else
		' Falls back to the mask of all eight search fields (255) when SuchIndex is not numeric.
		intArtikelIndizes = SuchIndexe.cnstAllAusserID  ' Alle Suchindizes
	End If

	Try

		pcbuilder.AddParameter("@IN_Nummer", SqlDbType.Int, "0")
		pcbuilder.AddParameter("@IN_HKZ", SqlDbType.NVarChar, 4, m_HKZ)
		pcbuilder.AddParameter("@IN_Schlüssel_1", SqlDbType.NVarChar, 20, Suchen1)

		pcbuilder.AddParameter("@IN_Schlüssel_2", SqlDbType.NVarChar, 20, Suchen2)
		pcbuilder.AddParameter("@IN_Schlüssel_3", SqlDbType.NVarChar, 20, Suchen3)
		pcbuilder.AddParameter("@IN_Schlüssel_4", SqlDbType.NVarChar, 20, Suchen4)
		pcbuilder.AddParameter("@IN_SuchArt", SqlDbType.Int, intArtikelIndizes.ToString)
		pcbuilder.AddParameter("@IN_MaxAnzahlArtikel", SqlDbType.Int, m_MaxAnzahlArtikel.ToString)
		pcbuilder.AddParameter("@IN_NurLikeSuche", SqlDbType.Bit, SuchNurLike.ToString)
		pcbuilder.AddParameter("@IN_MakroNummer", SqlDbType.NVarChar, 15, UtilString.NZ(m_MakroNummer, ""))
		pcbuilder.AddParameter("@IN_UnscharfeSuche", SqlDbType.Bit, UnscharfeSuche.ToString)   ' UnscharfeSuche
		pcbuilder.AddParameter("@IN_NurLagerArtikel", SqlDbType.Bit, NurLagerArtikel.ToString)
		pcbuilder.AddParameter("@IN_LagerNummer", SqlDbType.Int, m_LagerNummer.ToString)
		pcbuilder.AddParameter("@IN_SternchenSuche", SqlDbType.Bit, SternchenSuche.ToString)
		pcbuilder.AddParameter("@IN_NeueSuche", SqlDbType.Bit, m_NeuerSuchVorgang.ToString)
		pcbuilder.AddParameter("@IN_Sortierung", SqlDbType.NVarChar, 100, SortierungAusgabe)
		pcbuilder.AddParameter("@IN_ProgID", SqlDbType.NVarChar, 20, m_ProgId)
		pcbuilder.AddParameter("@IN_Zurück", SqlDbType.Bit, m_ZurückBlättern.ToString)
		pcbuilder.AddParameter("@IN_MitEinkaufspreis", SqlDbType.Bit, m_MitEkBerechnung.ToString)
		pcbuilder.AddParameter("@IN_AnzeigeArt", SqlDbType.Int, m_AnzeigeArt.ToString)
		pcbuilder.AddParameter("@IN_LöschenDatum", SqlDbType.DateTime, m_LöschenDatum.ToString)
		pcbuilder.AddParameter("@IN_InEigenemHKZSuchen", SqlDbType.Bit, m_InEigenerHKZSuchen.ToString)
		pcbuilder.AddParameter("@IN_EigeneHKZ", SqlDbType.NVarChar, 4, m_HKZ_Eigen)
		pcbuilder.AddParameter("@IN_ArtikelUGS_Schreiben", SqlDbType.Bit, m_ArtikelUGS_Schreiben.ToString)
		'Neue Where Parameter
		pcbuilder.AddParameter("@IN_Filter_BestellNr", SqlDbType.NVarChar, 15, m_Filter_BestellNr)
		pcbuilder.AddParameter("@IN_Filter_ArtikelNr", SqlDbType.NVarChar, 15, m_Filter_ArtikelNr)
		pcbuilder.AddParameter("@IN_Filter_Kurztext", SqlDbType.NVarChar, 40, m_Filter_Kurztext)
		pcbuilder.AddParameter("@IN_Filter_Matchcode", SqlDbType.NVarChar, 40, m_Filter_Matchcode)
		pcbuilder.AddParameter("@IN_Filter_Warengruppe", SqlDbType.NVarChar, 3, m_Filter_Warengruppe)
		pcbuilder.AddParameter("@IN_Filter_Rabattgruppe", SqlDbType.NVarChar, 4, m_Filter_Rabattgruppe)
		pcbuilder.AddParameter("@IN_Filter_VonPreis", SqlDbType.Float, m_Filter_VonPreis.ToString)
		pcbuilder.AddParameter("@IN_Filter_BisPreis", SqlDbType.Float, m_Filter_BisPreis.ToString)
		pcbuilder.AddParameter("@IN_VorhandeneDatenFiltern", SqlDbType.Bit, m_SuchErgebnisFiltern.ToString)
		pcbuilder.AddParameter("@IN_FreieSuchAbfrage", SqlDbType.NVarChar, 2000, UtilString.NZ(m_FreieSuchAbfrage, ""))
		pcbuilder.AddParameter("@IN_MakroMengenMulti", SqlDbType.Int, MakroMengenMulti.ToString)
		pcbuilder.AddParameter("@IN_Filter_HKZ", SqlDbType.NVarChar, 4, m_Filter_HKZ)
		pcbuilder.AddParameter("@IN_GefundeneZumUebernehmenMarkieren", SqlDbType.Bit, m_GefundeneZumUebernehmenMarkieren.ToString)
		pcbuilder.AddParameter("@IN_Filter_Verkauft", SqlDbType.Bit, m_Filter_Verkauft.ToString)
		pcbuilder.AddParameter("@IN_Filter_Bestand", SqlDbType.Bit, m_Filter_Bestand.ToString)
		pcbuilder.AddParameter("@IN_Filter_VonEK", SqlDbType.Float, m_Filter_VonEk.ToString)
		pcbuilder.AddParameter("@IN_Filter_BisEk", SqlDbType.Float, m_Filter_BisEk.ToString)
		'm_WhereBedingung
		pcbuilder.AddParameter("@IN_WhereBedingung", SqlDbType.NVarChar, 500, m_WhereBedingung)
		pcbuilder.AddParameter("@IN_VollTextSuche", SqlDbType.Bit, VollTextSuche.ToString)

		pcbuilder.AddParameter("@IN_Lager_VerplantMitReferenzArtikel", SqlDbType.Bit, Lager_VerplantMitReferenzArtikel.ToString)
		pcbuilder.AddParameter("@IN_Lager_VerplantVonBestandAbziehen", SqlDbType.Bit, Lager_VerplantVonBestandAbziehen.ToString)

		' The command must be stored in m_objAsyncQrySuche before the callbacks are registered,
		' because both callbacks work on that field rather than on a parameter.
		m_objAsyncQrySuche = New evrovanAsyncCommand
		m_objAsyncQrySuche.Connection = pcbuilder.Connection
		m_objAsyncQrySuche.Command = pcbuilder.GetStoredProcCommand("GetArtikel_SuchenRs")
		m_objAsyncQrySuche.CallBackCancelQuery(New evrovanAsyncCommand.CancelQuery(AddressOf ArtikelSuchenAbbruch))
		m_objAsyncQrySuche.CallBackQueryFinished(New evrovanAsyncCommand.QueryFinished(AddressOf ArtikelSuchenFertig))

		m_objAsyncQrySuche.Command.CommandTimeout = 18000

		m_objAsyncQrySuche.StartQuery("Suche läuft", MitMeldungsFenster, True)

	Catch ex As Exception
		MsgBox(ex.ToString())
		blnOK = False
	End Try
	Return blnOK
End Function

''' <summary>
''' Reads the print-stack articles for this program instance, sorted by the column named in
''' Sortierung (BestellNr by default), with a 300-second timeout on the shared connection.
''' </summary>
Public Function GetArtikel_FromDruckStapel(Optional ByVal Sortierung As String = "BestellNr") As DataTable
	Dim cmd As SqlClient.SqlCommand
	cmd = New SqlClient.SqlCommand
	cmd.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
	cmd.CommandTimeout = 300
	cmd.CommandType = CommandType.StoredProcedure
	cmd.CommandText = "GetArtikel_FromDruckStapel"
	cmd.Parameters.AddWithValue("@IN_ProgID", m_ProgId)
	cmd.Parameters.AddWithValue("@IN_SortierFeld", Sortierung)
	Return Artikel_GlobalVar.SqlConnector.GetData(cmd)
End Function

''' <summary>
''' Fills a synchronous command for GetArtikel_SuchenRs with the same parameter set as
''' AsyncSucheStarten, but with typed values through AddWithValue. A parameter added to the
''' procedure has to be added in both methods. The shared connection from GetSqlCon is used, and
''' blnOK is never changed from True.
''' </summary>
Private Function SuchenStoredParameterBesetzen(ByRef cmd As SqlCommand) As Boolean
	Dim blnOK As Boolean = True
	SuchParameterbesetzen()
	Try
		cmd.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
		cmd.CommandTimeout = 300
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "GetArtikel_SuchenRs"
		cmd.Parameters.AddWithValue("@IN_Nummer", 0)
		cmd.Parameters.AddWithValue("@IN_HKZ", UtilString.NZ(m_HKZ))
		cmd.Parameters.AddWithValue("@IN_Schlüssel_1", UtilString.NZ(Suchen1))
		cmd.Parameters.AddWithValue("@IN_Schlüssel_2", UtilString.NZ(Suchen2))
		cmd.Parameters.AddWithValue("@IN_Schlüssel_3", UtilString.NZ(Suchen3))
		cmd.Parameters.AddWithValue("@IN_Schlüssel_4", UtilString.NZ(Suchen4))
		cmd.Parameters.AddWithValue("@IN_SuchArt", SuchIndex)
		cmd.Parameters.AddWithValue("@IN_MaxAnzahlArtikel", m_MaxAnzahlArtikel)
		cmd.Parameters.AddWithValue("@IN_NurLikeSuche", SuchNurLike)
		cmd.Parameters.AddWithValue("@IN_MakroNummer", UtilString.NZ(m_MakroNummer, ""))
		cmd.Parameters.AddWithValue("@IN_UnscharfeSuche", UnscharfeSuche)
		cmd.Parameters.AddWithValue("@IN_NurLagerArtikel", NurLagerArtikel)
		cmd.Parameters.AddWithValue("@IN_LagerNummer", m_LagerNummer)
		cmd.Parameters.AddWithValue("@IN_SternchenSuche", SternchenSuche)
		cmd.Parameters.AddWithValue("@IN_NeueSuche", m_NeuerSuchVorgang)
		cmd.Parameters.AddWithValue("@IN_Sortierung", SortierungAusgabe)
		cmd.Parameters.AddWithValue("@IN_ProgID", m_ProgId)
		cmd.Parameters.AddWithValue("@IN_Zurück", m_ZurückBlättern)
		cmd.Parameters.AddWithValue("@IN_MitEinkaufspreis", m_MitEkBerechnung)
		cmd.Parameters.AddWithValue("@IN_AnzeigeArt", m_AnzeigeArt)
		cmd.Parameters.AddWithValue("@IN_LöschenDatum", m_LöschenDatum)
		cmd.Parameters.AddWithValue("@IN_InEigenemHKZSuchen", m_InEigenerHKZSuchen)
		cmd.Parameters.AddWithValue("@IN_EigeneHKZ", m_HKZ_Eigen)
		cmd.Parameters.AddWithValue("@IN_ArtikelUGS_Schreiben", m_ArtikelUGS_Schreiben)
		'//Zusatzparameter
		cmd.Parameters.AddWithValue("@IN_Filter_BestellNr", UtilString.NZ(m_Filter_BestellNr))
		cmd.Parameters.AddWithValue("@IN_Filter_ArtikelNr", UtilString.NZ(m_Filter_ArtikelNr))
		cmd.Parameters.AddWithValue("@IN_Filter_Kurztext", UtilString.NZ(m_Filter_Kurztext))
		cmd.Parameters.AddWithValue("@IN_Filter_Matchcode", UtilString.NZ(m_Filter_Matchcode))
		cmd.Parameters.AddWithValue("@IN_Filter_Warengruppe", UtilString.NZ(m_Filter_Warengruppe))
		cmd.Parameters.AddWithValue("@IN_Filter_Rabattgruppe", UtilString.NZ(m_Filter_Rabattgruppe))
		cmd.Parameters.AddWithValue("@IN_Filter_VonPreis", m_Filter_VonPreis)
		cmd.Parameters.AddWithValue("@IN_Filter_BisPreis", m_Filter_BisPreis)
		cmd.Parameters.AddWithValue("@IN_VorhandeneDatenFiltern", m_SuchErgebnisFiltern)
		cmd.Parameters.AddWithValue("@IN_FreieSuchAbfrage", UtilString.NZ(m_FreieSuchAbfrage))
		cmd.Parameters.AddWithValue("@IN_MakroMengenMulti", MakroMengenMulti)
		cmd.Parameters.AddWithValue("@IN_Filter_HKZ", UtilString.NZ(m_Filter_HKZ))
		cmd.Parameters.AddWithValue("@IN_GefundeneZumUebernehmenMarkieren", m_GefundeneZumUebernehmenMarkieren)
		cmd.Parameters.AddWithValue("@IN_Filter_Verkauft", m_Filter_Verkauft)
		cmd.Parameters.AddWithValue("@IN_Filter_Bestand", m_Filter_Bestand)
		cmd.Parameters.AddWithValue("@IN_Filter_VonEK", m_Filter_VonEk)
		cmd.Parameters.AddWithValue("@IN_Filter_BisEk", m_Filter_BisEk)
		cmd.Parameters.AddWithValue("@IN_WhereBedingung", UtilString.NZ(m_WhereBedingung))
		cmd.Parameters.AddWithValue("@IN_VollTextSuche", VollTextSuche)

		cmd.Parameters.AddWithValue("@IN_Lager_VerplantMitReferenzArtikel", Lager_VerplantMitReferenzArtikel)
		cmd.Parameters.AddWithValue("@IN_Lager_VerplantVonBestandAbziehen", Lager_VerplantVonBestandAbziehen)
	Catch ex As Exception
		MsgBox(ex.ToString())
	End Try

	Return blnOK
End Function

Public Function GetArtikel_SuchenRs() As DataTable
	Dim cmd As New SqlClient.SqlCommand
	m_ArtikelUGS_Schreiben = False
	Try
		If Not SuchenStoredParameterBesetzen(cmd) Then Return Nothing
		Return Artikel_GlobalVar.SqlConnector.GetData(cmd)
	Catch ex As Exception
		MsgBox(ex.ToString())
		Return Nothing
	End Try
End Function

''' <summary>
''' Runs the search without a grid callback and with the message window enabled.
''' </summary>
Public Sub Artikel_UGSTabelleFüllen(Optional ByVal AsyncSuchen As Boolean = False)
	Artikel_UGSTabelleFüllen(Nothing, AsyncSuchen, True)
End Sub

''' <summary>
''' Only the synchronous branch does any work, and it calls the overload that has no grid callback.
''' </summary>
Public Sub ArtikelSucheImFinder(ByVal delGridsAktualisieren As ArtikelSuchFensterGridsCallBack, Optional ByVal AsyncSuchen As Boolean = True)
	If AsyncSuchen Then
		'Wird derzeit nicht gebraucht - immer synchrone Suche im Finder
	Else
		Artikel_UGSTabelleFüllen(False)
	End If


End Sub
''' <summary>
''' Main search entry point. It optionally clears the result table first, forces writing mode,
''' optionally computes sales figures, and then either starts the asynchronous query or executes the
''' procedure synchronously. In the synchronous case it reports back through the grid callback
''' itself.
''' </summary>
Public Sub Artikel_UGSTabelleFüllen(ByVal delGridsAktualisieren As ArtikelSuchFensterGridsCallBack, Optional ByVal AsyncSuchen As Boolean = True, Optional ByVal MitMeldungsFenster As Boolean = True)

	Dim cmd As SqlClient.SqlCommand
	Dim strFreieSuchAbfrage As String

	cmd = New SqlCommand
	' The clearing runs before any search parameter is built, so the later search writes into an
	' emptied table.
	If Artikel_UGSLöschen Then
		'Wegen Schreibsperre Asyncron und oder Verarbeitung hier nich änderbar
		'#########################################################
		' Achtung zwischenlösung nur Storno
		'#########################################################
		Dim ArtikelUGS_Verarbeiten As New Sätze.ArtikelUGS_Verarbeiten
		ArtikelUGS_Verarbeiten.ArtikelUGSLöschen(True)
	End If

	' Writing mode and a cleared LIKE flag are set here, before SuchParameterbesetzen runs, so
	' only special characters in the term can switch LIKE matching back on.
	m_ArtikelUGS_Schreiben = True
	SuchNurLike = False

	Try
		strFreieSuchAbfrage = SuchBegriff
		' Sales figures are computed before the search starts, so the search runs after that
		' statistic has been calculated.
		If MitVKZahlen Then
			'Achtung dadurch wird ein vorhandener Filter gelöscht
			Call VerkaufsZahlenErmitteln(True)
		End If
		' The callback is stored only after the query has been started, and the finished and
		' cancel callbacks read it from m_delGridsAktualisieren.
		If AsyncSuchen Then
			AsyncSucheStarten(MitMeldungsFenster)
			m_delGridsAktualisieren = delGridsAktualisieren
		Else
			' ExecuteNonQuery discards any result set, so this path relies on the procedure
			' writing its hits and on the grid callback reading them.
			If SuchenStoredParameterBesetzen(cmd) Then
				cmd.ExecuteNonQuery()
			End If
			m_delGridsAktualisieren = delGridsAktualisieren
			' Without a stop request the grids are refreshed with OhneFormatierung True and
			' Abgebrochen False. A pending stop is instead consumed by resetting the flag, which
			' does not call ArtikelSuchenFertig again.
			If delGridsAktualisieren IsNot Nothing AndAlso Not Me.ArtikelSuchenStoppen Then
				delGridsAktualisieren(True, False)
			ElseIf Me.ArtikelSuchenStoppen Then
				Me.ArtikelSuchenStoppen = False
			End If
		End If
	Catch ex As Exception
		MsgBox(ex.ToString())
	End Try
End Sub

''' <summary>
''' Computes an article top list over the VonVkDatum to BisVkDatum range, with -1 for address group,
''' customer and evaluation number.
''' </summary>
Private Sub VerkaufsZahlenErmitteln(Optional ByVal ArtikelOhneMengeLöschen As Boolean = True)
	Dim objStat As New Statisik
	objStat.VonDatum = VonVkDatum
	objStat.BisDatum = BisVkDatum
	objStat.VonAdrGruppe = -1
	objStat.KundenNummer = -1
	objStat.AuswertungsNr = -1
	objStat.Artikel_TopListe_Berechnen(False)
End Sub

''' <summary>
''' Resets every search input to its default and copies the current values from globalVorgaben. The
''' constructor calls it, so each new instance starts from the stored defaults.
''' </summary>
Private Sub Init()
	Lager_VerplantMitReferenzArtikel = VorgabenVerwalten.globalVorgaben.Lager_VerplantMitReferenzArtikel
	Lager_VerplantVonBestandAbziehen = Not VorgabenVerwalten.globalVorgaben.BeiBestandGleichBuchen

	' Assigning False through the property does not trigger ArtikelSuchenFertig, which only runs
	' when True is assigned.
	ArtikelSuchenStoppen = False
	DatenAufEinmalBereitstellen = False
	LangTextLesen = False
	DatenSourceFürOpenFestlegen = Sätze.DatenSourceBeimLesen.Artikel
	MakroMengenMulti = 1
	m_SuchErgebnisFiltern = False
	FreieSuchAbfrage = ""
	m_GefundeneZumUebernehmenMarkieren = False
	m_Filter_HKZ = ""
	m_Filter_BestellNr = "" : m_Filter_ArtikelNr = "" : m_Filter_BisPreis = 0.0 : m_Filter_VonPreis = 0.0
	m_Filter_Rabattgruppe = "" : m_Filter_Warengruppe = "" : m_Filter_Matchcode = "" : m_Filter_Kurztext = ""

	m_Filter_Bestand = False : m_Filter_Verkauft = False
	m_WhereBedingung = ""
	Suchen1 = "" : Suchen2 = "" : Suchen3 = "" : Suchen4 = "" : Suchen5 = ""
	UnscharfeSuche = True : SternchenSuche = False : VollTextSuche = False : m_ArtikelUGS_Schreiben = False
	m_LagerNummer = 0
	m_AbAktuelledieNaechsten100 = False : m_AlleHändler = False
	m_MakroNummer = "" : m_NeuerSuchVorgang = True : m_ZurückBlättern = False
	m_ProgId = SharedFunktionen.GetProgId

	m_SucheSortieren = VorgabenVerwalten.globalVorgaben.Sortierung_ArtikelSuche
	m_SucheSortieren_Absteigend = VorgabenVerwalten.globalVorgaben.Sortierung_ArtikelSuche_Absteigend
	m_MitEkBerechnung = VorgabenVerwalten.globalVorgaben.Artikel_SuchenMitEkBerechnung
	m_AnzeigeArt = 0
	m_LöschenDatum = UtilDate.StringToDate("01.01.1980 00:00:00")

	m_HKZ_Eigen = VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ
	m_InEigenerHKZSuchen = VorgabenVerwalten.globalVorgaben.Artikel_Eigene_HKZ_Einbeziehen
	m_MaxAnzahlArtikel = VorgabenVerwalten.globalVorgaben.Artikel_MaxInSuchListe

	' For limits above 300 the user is warned and may open the settings, after which the defaults
	' are re-read. m_MaxAnzahlArtikel keeps the value copied before the dialog.
	If m_MaxAnzahlArtikel > 300 Then

       If Quatero.Basis.Forms.EvrovanMsgBox.Show("Einstellung für maximale Anzahl der gefundenen Artikel wurde auf " & Str(m_MaxAnzahlArtikel) & " eingestellt. Dies kann zu Wartezeiten bei der Suche führen", Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureCritical + Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "suchen", "Vorgabewerte ändern", "Artikel_Finder", "MaxAnzahlHoch", "Anzahl Suchartikel hoch") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
           Quatero.Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Quatero.Basis.Vorgaben.VorgabeParentNode.Artikel, "Finden", True, Nothing, Nothing)
           VorgabenVerwalten.globalVorgabenNachlesen()
       End If
   	End If

     ' Rebuilds the search mask by adding one flag per enabled default. For example, order number,
     ' article number and short text 1 give 1 + 2 + 8 = 11, and all eight give 255, the same as
     ' cnstAllAusserID.
     SuchIndex = 0
SuchNurLike = VorgabenVerwalten.globalVorgaben.ArtikelSuchenUnscharfesSuchwort

If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitBestellNr Then
	SuchIndex = SuchIndex + 1
End If

If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitArtikelNr Then
	SuchIndex = SuchIndex + 2
End If

If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitMatchcode Then
	SuchIndex = SuchIndex + 4
End If

If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz1 Then
	SuchIndex = SuchIndex + 8
End If

If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz2 Then
	SuchIndex = SuchIndex + 16
End If

If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz3 Then
	SuchIndex = SuchIndex + 32
End If

If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitAlternativNr Then
	SuchIndex = SuchIndex + 64
End If

If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitEuroNr Then
	SuchIndex = SuchIndex + 128
End If

EkPreiseAnzeigen = VorgabenVerwalten.globalVorgaben.EKPreiseAnzeigen

End Sub

''' <summary>
''' Every instance is initialised from the current defaults.
''' </summary>
Public Sub New()
	Init()
End Sub

End Class
