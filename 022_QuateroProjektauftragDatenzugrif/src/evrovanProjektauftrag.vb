' Defines project-order constants and shared helpers for the order data layer, as a partial class
' on top of a base class of the same name. The constants cover the following: bit flags for
' position states, print and package options, GAEB codes, document statuses, row types, hierarchy
' levels and address groups. The shared functions cache the current user name and check whether an
' order exists. Another keeps a per-order counter in Auftrag_SonstDaten, one shows a file dialog
' that remembers its folder in the registry, and ExportToXML collects an order's rows from many
' tables into one DataSet and writes it as XML. Option Compare Text makes every `=` and `<>`
' string comparison in this file case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben.clsVorgaben


Partial Public Class evrovanProjektauftrag
    Inherits Quatero.Basis.evrovanProjektauftrag

#Region "Public: Konstante"


	''' <summary>
	''' The twelve letters appear in the same order as the single-bit S_ flags below, from S_E
	''' (&amp;H1) through S_U (&amp;H800), so the letter at zero-based index n names the flag with
	''' value 2^n.
	''' </summary>
	Private Const cstrMöglicheKennungen As String = "EOBVAPLIDFKU"
	Public Const cListenpreise As String = "Listenpreise"
	''' <summary>
	''' Cache key for GetCurrentUserName; it starts at 0 and is shared by all callers in the
	''' process.
	''' </summary>
	Private Shared intLastUserID As Integer

#End Region

#Region "Private: Konstante"

	Private Const cAuftrag_Positionen_SonstDaten As String = "Auftrag_Positionen_SonstDaten"

#End Region

#Region "Globale Vorgaben"
	Private Shared objProjektVorgaben As clsVorgaben
#End Region

#Region "Konstanten"

	''' <summary>
	''' Print options are distinct bits (4, 8, 16), so they can be combined with Or and tested with
	''' And.
	''' </summary>
	Public Const cMaterialDrucken As Short = 8
	Public Const cLohnDrucken As Short = 16
	Public Const cMaterialLohnDrucken As Short = 4
	Public Const cNeueHierarchiestufen As Boolean = False
	Public Const cMaxAnzahlPreisanfragen As Short = 1

	''' <summary>
	''' GAEB version identifiers are kept as two-character strings, not numbers, so "00" and "01"
	''' stay distinct from each other.
	''' </summary>
	Public Const cGAEB_Version_2000 As String = "00"
	Public Const cGAEB_Version_2000_XML As String = "01"
	Public Const cGAEB_Version_90 As String = "90"
	Public Const cRTF_Verarbeitung As Boolean = True

	''' <summary>
	''' GAEB exchange-phase numbers. There are gaps at 87, 90 to 92 and 95, and no constant is
	''' defined for those values.
	''' </summary>
	Public Const cGAEB_LVKatalog As Short = 80
	Public Const cGAEB_Leistungsbeschreibung As Short = 81
	Public Const cGAEB_Kostenansatz As Short = 82
	Public Const cGAEB_Angebotsaufforderung As Short = 83
	Public Const cGAEB_Angebotsabgabe As Short = 84
	Public Const cGAEB_Nebenangebot As Short = 85
	Public Const cGAEB_Auftragserteilung As Short = 86
	Public Const cGAEB_Nachtrag As Short = 88
	Public Const cGAEB_Rechnung As Short = 89
	Public Const cGAEB_Preisanfrage As Short = 93
	Public Const cGAEB_Preisangebot As Short = 94
	Public Const cGAEB_Bestellung As Short = 96
	Public Const cGAEB_Auftragsbestätigung As Short = 97

	Public Const S_AnzahlConst As Short = 49


	''' <summary>
	''' Single-bit state flags: each is a distinct power of two, so a state value is a sum of flags
	''' and membership is tested with And, e.g. (x And S_L) &lt;&gt; 0.
	''' </summary>
	Public Const S_Init As Short = &H0
	Public Const S_E As Short = &H1  'Ein
	Public Const S_O As Short = &H2  'Opt
	Public Const S_B As Short = &H4  'Basis
	Public Const S_V As Short = &H8  'Verdeckt - bei Text osbolete (wird ersetzt durch schmal), bei nP-> nur Lohn
	Public Const S_A As Short = &H10  'Alternativ
	Public Const S_P As Short = &H20  'Pauschal
	Public Const S_L As Short = &H40  'Lohn
	Public Const S_I As Short = &H80  'Innenleben

	Public Const S_D As Short = &H100  'Doppelt
	Public Const S_F As Short = &H200  'Formel
	Public Const S_K As Short = &H400  'Kalkulation
	Public Const S_U As Short = &H800  'Unstimmig

	''' <summary>
	''' Combinations are built with + rather than Or; this equals Or only because no flag is
	''' repeated within one sum, since adding a flag twice would carry into the next bit.
	''' </summary>
	Public Const S_BO As Short = S_B + S_O

	''' <summary>
	''' Worked example: S_BK = S_K + S_B = &amp;H400 + &amp;H4 = &amp;H404 = 1028.
	''' </summary>
	Public Const S_BK As Short = S_K + S_B
	Public Const S_BKD As Short = S_K + S_B + S_D
	Public Const S_BKO As Short = S_K + S_B + S_O
	Public Const S_BKL As Short = S_K + S_B + S_L
	Public Const S_BKDL As Short = S_K + S_B + S_D + S_L
	Public Const S_BKOL As Short = S_K + S_B + S_O + S_L
	Public Const S_EK As Short = S_K + S_E
	Public Const S_EKL As Short = S_K + S_E + S_L
	Public Const S_KL As Short = S_K + S_L
	Public Const S_KP As Short = S_K + S_P
	Public Const S_KF As Short = S_F + S_K

	''' <summary>
	''' Built from earlier combinations: S_BKF = S_BK + S_F = &amp;H404 + &amp;H200 = &amp;H604 =
	''' 1540.
	''' </summary>
	Public Const S_BKF As Short = S_BK + S_F
	Public Const S_BKDF As Short = S_BKD + S_F
	Public Const S_BKOF As Short = S_BKO + S_F
	Public Const S_BKLF As Short = S_BKL + S_F
	Public Const S_BKDLF As Short = S_BKDL + S_F
	Public Const S_BKOLF As Short = S_BKOL + S_F
	Public Const S_EKF As Short = S_EK + S_F
	Public Const S_EKLF As Short = S_EKL + S_F
	Public Const S_KLF As Short = S_KL + S_F
	Public Const S_KPF As Short = S_KP + S_F
	Public Const S_KPFL As Short = S_KPF + S_L
	''' <summary>
	''' S_KPFLI = &amp;H400 + &amp;H20 + &amp;H200 + &amp;H40 + &amp;H80 = &amp;H6E0 = 1760.
	''' </summary>
	Public Const S_KPFLI As Short = S_KPFL + S_I

	Public Const S_BF As Short = S_B + S_F
	Public Const S_BFD As Short = S_B + S_F + S_D
	Public Const S_BOF As Short = S_B + S_O + S_F
	Public Const S_BOVF As Short = S_B + S_O + S_F + S_V
	Public Const S_BOAF As Short = S_B + S_O + S_F + S_A
	Public Const S_BVF As Short = S_B + S_V + S_F
	Public Const S_BAF As Short = S_B + S_A + S_F
	Public Const S_LF As Short = S_L + S_F
	Public Const S_BFL As Short = S_B + S_F + S_L
	Public Const S_BFDL As Short = S_B + S_F + S_D + S_L
	Public Const S_BOFL As Short = S_B + S_O + S_F + S_L
	Public Const S_BOVFL As Short = S_B + S_O + S_F + S_V + S_L
	Public Const S_BOAFL As Short = S_B + S_O + S_F + S_A + S_L
	Public Const S_BVFL As Short = S_B + S_V + S_F + S_L
	Public Const S_BAFL As Short = S_B + S_A + S_F + S_L
	Public Const S_BFLI As Short = S_B + S_F + S_L + S_I
	Public Const S_BFDLI As Short = S_B + S_F + S_D + S_L + S_I
	Public Const S_BOFLI As Short = S_B + S_O + S_F + S_L + S_I
	Public Const S_BOVFLI As Short = S_B + S_O + S_F + S_V + S_L + S_I
	Public Const S_BOAFLI As Short = S_B + S_O + S_F + S_A + S_L + S_I
	Public Const S_BVFLI As Short = S_B + S_V + S_F + S_L + S_I
	Public Const S_BAFLI As Short = S_B + S_A + S_F + S_L + S_I
	Public Const S_EF As Short = S_E + S_F
	Public Const S_EVF As Short = S_E + S_V + S_F
	Public Const S_EAF As Short = S_E + S_A + S_F
	Public Const S_EFL As Short = S_E + S_F + S_L
	Public Const S_EVFL As Short = S_E + S_V + S_F + S_L
	Public Const S_EAFL As Short = S_E + S_A + S_F + S_L
	Public Const S_EFLI As Short = S_E + S_F + S_L + S_I
	Public Const S_EVFLI As Short = S_E + S_V + S_F + S_L + S_I
	Public Const S_EAFLI As Short = S_E + S_A + S_F + S_L + S_I
	Public Const S_PF As Short = S_P + S_F
	Public Const S_IF As Short = S_I + S_F
	Public Const S_VF As Short = S_V + S_F
	Public Const S_AF As Short = S_A + S_F
	Public Const S_PFL As Short = S_P + S_F + S_L
	Public Const S_IFL As Short = S_I + S_F + S_L
	Public Const S_VFL As Short = S_V + S_F + S_L
	Public Const S_AFL As Short = S_A + S_F + S_L
	Public Const S_PIF As Short = S_P + S_I + S_F
	Public Const S_VIF As Short = S_V + S_I + S_F
	Public Const S_PIFL As Short = S_P + S_I + S_F + S_L
	Public Const S_PVFL As Short = S_P + S_V + S_F + S_L
	Public Const S_PAFL As Short = S_P + S_A + S_F + S_L
	Public Const S_VK As Short = S_V + S_K
	Public Const S_AK As Short = S_A + S_K
	Public Const S_VD As Short = S_V + S_D
	Public Const S_AD As Short = S_A + S_D
	Public Const S_BV As Short = S_B + S_V
	Public Const S_BVIO As Short = S_B + S_V + S_I + S_O
	Public Const S_BVO As Short = S_B + S_V + S_O
	Public Const S_BA As Short = S_B + S_A
	Public Const S_BAO As Short = S_B + S_A + S_O
	Public Const S_PV As Short = S_P + S_V
	Public Const S_PA As Short = S_P + S_A
	Public Const S_EL As Short = S_E + S_L
	Public Const S_BL As Short = S_B + S_L
	Public Const S_BLO As Short = S_B + S_L + S_O
	Public Const S_VL As Short = S_V + S_L
	Public Const S_BVL As Short = S_B + S_V + S_L
	Public Const S_BVLO As Short = S_B + S_V + S_L + S_O
	Public Const S_AL As Short = S_A + S_L
	Public Const S_BAL As Short = S_B + S_A + S_L
	Public Const S_BALO As Short = S_B + S_A + S_L + S_O
	Public Const S_PVL As Short = S_P + S_V + S_L
	Public Const S_PAL As Short = S_P + S_A + S_L
	Public Const S_EI As Short = S_E + S_I
	Public Const S_BI As Short = S_B + S_I
	Public Const S_BIO As Short = S_B + S_I + S_O
	Public Const S_IV As Short = S_I + S_V
	Public Const S_BIV As Short = S_B + S_I + S_V
	Public Const S_AI As Short = S_I + S_A
	Public Const S_BIA As Short = S_B + S_I + S_A
	Public Const S_BIAO As Short = S_B + S_I + S_A + S_O
	Public Const S_PI As Short = S_P + S_I
	Public Const S_PIV As Short = S_P + S_I + S_V
	Public Const S_PIA As Short = S_P + S_I + S_A
	Public Const S_IL As Short = S_I + S_L
	Public Const S_EIL As Short = S_E + S_I + S_L
	Public Const S_BIL As Short = S_B + S_I + S_L
	Public Const S_BILO As Short = S_B + S_I + S_L + S_O
	Public Const S_VIL As Short = S_V + S_I + S_L
	Public Const S_BIVL As Short = S_B + S_I + S_V + S_L
	Public Const S_BIVLO As Short = S_B + S_I + S_V + S_L + S_O
	Public Const S_AIL As Short = S_A + S_I + S_L
	Public Const S_BAIL As Short = S_B + S_A + S_I + S_L
	Public Const S_BAILO As Short = S_B + S_A + S_I + S_L + S_O
	Public Const S_PIL As Short = S_P + S_I + S_L
	Public Const S_PVIL As Short = S_P + S_V + S_I + S_L
	Public Const S_PAIL As Short = S_P + S_A + S_I + S_L
	Public Const S_PL As Short = S_P + S_L

	Public Const S_BD As Short = S_B + S_D
	Public Const S_BVD As Short = S_B + S_V + S_D
	Public Const S_BAD As Short = S_B + S_A + S_D
	Public Const S_BLD As Short = S_B + S_L + S_D
	Public Const S_BVLD As Short = S_B + S_V + S_L + S_D
	Public Const S_BALD As Short = S_B + S_A + S_L + S_D

	Public Const S_BALDF As Short = S_B + S_A + S_L + S_D + S_F
	Public Const S_BVLDF As Short = S_B + S_V + S_L + S_D + S_F
	Public Const S_BAILDF As Short = S_B + S_A + S_I + S_L + S_D + S_F
	Public Const S_BVILDF As Short = S_B + S_V + S_I + S_L + S_D + S_F
	Public Const S_BILDF As Short = S_B + S_I + S_L + S_D + S_F
	''' <summary>
	''' The largest combinations here stay far below the Short limit of 32767; S_BIKLDF, for
	''' example, is 4 + 128 + 1024 + 64 + 256 + 512 = 1988.
	''' </summary>
	Public Const S_BAKLDF As Short = S_B + S_A + S_K + S_L + S_D + S_F
	Public Const S_BVKLDF As Short = S_B + S_V + S_K + S_L + S_D + S_F
	Public Const S_BIKLDF As Short = S_B + S_I + S_K + S_L + S_D + S_F

	Public Const S_BID As Short = S_B + S_I + S_D
	Public Const S_BIVD As Short = S_B + S_I + S_V + S_D
	Public Const S_BIAD As Short = S_B + S_I + S_A + S_D
	Public Const S_BILD As Short = S_B + S_I + S_L + S_D
	Public Const S_BIVLD As Short = S_B + S_I + S_V + S_L + S_D
	Public Const S_BAILD As Short = S_B + S_A + S_I + S_L + S_D


	''' <summary>
	''' Position print and package options, also as single bits (1 to 256 and &amp;H800). The values
	''' 512 and 1024 are not assigned in this group.
	''' </summary>
	Public Const cEndePaket As Short = 1
	Public Const cOhneEinzelartikel As Short = 2
	Public Const cAnfangPaket As Short = 4
	Public Const cEventual As Short = 8
	Public Const cAlternativ As Short = 16
	Public Const cPauschal As Short = 32
	Public Const cMitLangbeschreibung As Short = 64

	Public Const cIgnorieren As Short = 128
	Public Const cPaketMitEinzelpreise As Short = 256
	''' <summary>
	''' The S suffix types the literal as Short; its value is 2048.
	''' </summary>
	Public Const cUnterPosDrucken As Short = &H800S	  'LongtextFirst

	''' <summary>
	''' Pads a running number to six digits, e.g. 42.ToString(cstrLfdNrFormat) gives "000042";
	''' values of seven or more digits are not truncated.
	''' </summary>
	Public Const cstrLfdNrFormat As String = "000000"

	''' <summary>
	''' Document status codes in steps of ten from 10 to 90. They are plain values, not bits, so
	''' they are compared for equality.
	''' </summary>
	Public Const StatusBlankett As Integer = 10
	Public Const StatusAngebot As Integer = 20
	Public Const StatusMaterialBedarf As Integer = 30
	Public Const StatusAuftragBestätigung As Integer = 40
	Public Const StatusLieferschein As Integer = 50
	Public Const StatusAbschlagRechnung As Integer = 60
	Public Const StatusSchlußRechnung As Integer = 70
	Public Const StatusGutschrift As Integer = 80
	Public Const StatusBestellung As Integer = 90

	''' <summary>
	''' These codes continue the status numbering in steps of ten after StatusBestellung (90), so
	''' every code stays unique.
	''' </summary>
	Public Const KleinteileRechnung As Integer = 100
	Public Const KleinteileSammelRechnung As Integer = 110
	Public Const KleinteileWartungRechnung As Integer = 120
	Public Const DebitorenMahnung As Integer = 130
	Public Const KleinteileArbeitsAuftrag As Integer = 140
	Public Const KleinteileWartungsAuftrag As Integer = 150


	''' <summary>
	''' Row-type codes are mostly multiples of ten; Z_Zuschlag_Rechnungsabschluss uses 71 to sit
	''' between Z_Zuschlag (70) and Z_ZwischenSumme (80).
	''' </summary>
	Public Const Z_Pos As Short = 0			  'KvPos
	Public Const Z_Tit As Short = 10		  'KvPosTitelZeile
	Public Const Z_Los As Short = 20		  'KvPosLosZeile
	Public Const Z_Abschnitt As Short = 30	  'Zwischensumme
	Public Const Z_HauptAbschnitt As Short = 40	 'Zwischensumme (Sammeln ab Ende)
	Public Const Z_Fremdleistung As Short = 50	 'Lohn
	Public Const Z_StundenLohn As Short = 60
	Public Const Z_Zuschlag As Short = 70	   'Zuschlag
	Public Const Z_Zuschlag_Rechnungsabschluss As Short = 71	 ' Zuschlag bei Rechnungsabschluss
	Public Const Z_ZwischenSumme As Short = 80		 'ZwischenSumme
	Public Const Z_Seitenvorschub As Short = 90
	Public Const Z_Leerzeilen As Short = 100 'Stueck --> Staffelstufe
	Public Const Z_GesamtSumme As Short = 110 'Suma Summarum
	Public Const Z_Textbaustein As Short = 120	   'Text
	Public Const Z_EUR_Zuschlag As Short = 130 '!v2.13		   'EUR-Zuschlag
	Public Const Z_Arbeitswert As Short = 140 '1.46

	''' <summary>
	''' Hierarchy levels 1 to 8 do not collide with the row types above, whose only value below 10
	''' is Z_Pos (0).
	''' </summary>
	Public Const Z_HStufe1 As Short = 1
	Public Const Z_HStufe2 As Short = 2
	Public Const Z_HStufe3 As Short = 3
	Public Const Z_HStufe4 As Short = 4
	Public Const Z_HStufe5 As Short = 5
	Public Const Z_HStufe6 As Short = 6
	Public Const Z_HStufe7 As Short = 7
	Public Const Z_HStufe8 As Short = 8
	''' <summary>
	''' Holds 5, not Z_HStufe8, so any code using it stops at the fifth level.
	''' </summary>
	Public Const Z_HStufeMax As Short = 5	 'alt

	''' <summary>
	''' Address group codes for an order: 1 and 2, then 10 to 22. The first ones are typed Short and
	''' the later ones Integer.
	''' </summary>
	Public Const cAuftragAdrGruppe_Bauherr As Short = 1
	Public Const cAuftragAdrGruppe_Projekt As Short = 2

	Public Const cAuftragAdrGruppe_AN As Short = 10
	Public Const cAuftragAdrGruppe_AG As Short = 11
	Public Const cAuftragAdrGruppe_AusfOrt As Short = 12
	Public Const cAuftragAdrGruppe_BenachOrt As Short = 13
	Public Const cAuftragAdrGruppe_Bedarfstraeger As Short = 14
	Public Const cAuftragAdrGruppe_Lieferadresse As Integer = 15
	Public Const cAuftragAdrGruppe_Lieferant As Integer = 16
	Public Const cAuftragAdrGruppe_Adresse1Orginal As Integer = 17
	Public Const cAuftragAdrGruppe_Adresse2Orginal As Integer = 18
	Public Const cAuftragAdrGruppe_Adresse3Orginal As Integer = 19
	Public Const cAuftragAdrGruppe_Adresse4Orginal As Integer = 20
	Public Const cAuftragAdrGruppe_Adresse1 As Integer = 21
	Public Const cAuftragAdrGruppe_Adresse4 As Integer = 22

#End Region

#Region "Eigenschaften"
	Public Const OZ_WahlFrei As String = "WAHLFREI"
	''' <summary>
	''' The value contains its own single quotes, so it can be placed directly as a string literal
	''' into SQL text.
	''' </summary>
	Public Const cKeinAuftragGewählt As String = "'nix'"
#End Region


#Region "Sonstige Funktionen"

	''' <summary>
	''' Name last read for the user in intLastUserID; the two fields are only updated together.
	''' </summary>
	Private Shared strLastUserName As String = ""

#End Region

#Region "Public: sonstige Funktionen"

	''' <summary>
	''' Returns the cached name and asks ZugriffRecht for the name only when the current user ID
	''' differs from the cached one. Because intLastUserID starts at 0, a current ID of 0 on the
	''' first call returns the initial empty string without reading the name.
	''' </summary>
	Public Shared Function GetCurrentUserName() As String

		If intLastUserID <> ZugriffRecht.GetCurrentUserID Then
			intLastUserID = ZugriffRecht.GetCurrentUserID
			strLastUserName = ZugriffRecht.GetCurrentUserName
		End If

		Return strLastUserName

	End Function

	Public Shared Function AuftragExist(AuftragNr As String) As Boolean
		' Doubling single quotes keeps the value inside the SQL string literal, e.g. O'Neil
		' becomes 'O''Neil'. Any returned row means the order exists; a Nothing argument throws at
		' .Replace.
		Return SqlConnect.OpenDataset("SELECT AuftragNr FROM Auftrag WHERE AuftragNr='" & AuftragNr.Replace("'", "''") & "'").Tables(0).Rows.Count > 0
	End Function

	''' <summary>
	''' Same check, but it runs on the connection the caller supplies, so it can take part in work
	''' already open on that connection.
	''' </summary>
	Public Shared Function AuftragExist(ByVal Con As SqlClient.SqlConnection, AuftragNr As String) As Boolean
		Return SqlConnect.OpenDataset(Con, "SELECT AuftragNr FROM Auftrag WHERE AuftragNr='" & AuftragNr.Replace("'", "''") & "'").Tables(0).Rows.Count > 0
	End Function

#End Region

#Region "Problemfall UPosLfdNr"

	''' <summary>
	''' Increments and returns a per-order counter stored as the Wert of the Auftrag_SonstDaten row
	''' with Status 0, an empty SonstKey and WertID 13. It creates that row with 1 when it is
	''' missing, so the first call returns 1 and later calls return 2, 3 and so on. The read and the
	''' write are two separate statements on Con.
	''' </summary>
	Public Shared Function GetUPosLfdZaehler(ByVal Con As SqlClient.SqlConnection, AuftragNr As String, UPosLfdNr As Integer) As Integer
		Dim result As Integer
		Dim ds As DataSet
		Dim objcmd As SqlClient.SqlCommand
		' The quote escaping is done once, because the same escaped value feeds the SELECT and the
		' INSERT or UPDATE below.
		AuftragNr = Replace(AuftragNr, "'", "''")
		ds = OpenDataset(Con, "SELECT Wert FROM Auftrag_SonstDaten " &
			"WHERE AuftragNr='" & AuftragNr & "' AND Status=0 AND SonstKey='' AND WertID=13")

		objcmd = New SqlClient.SqlCommand
		objcmd.CommandType = CommandType.Text
		objcmd.Connection = Con

		' No counter row yet: insert one holding 1, so the next call reads 1 and returns 2.
		If ds.Tables(0).Rows.Count = 0 Then
			objcmd.CommandText = "INSERT INTO Auftrag_SonstDaten(AuftragNr,Status,SonstKey,WertID,Wert) " &
						 "VALUES('" & AuftragNr & "',0,'',13,1)"
			result = 1
		Else
			' A row whose Wert is NULL restarts the counter at 1 instead of failing in CInt.
			If IsDBNull(ds.Tables(0).Rows(0).Item("Wert")) Then
				result = 1
			Else

				' Example: stored Wert "5" is converted by CInt to 5, and 6 is returned and
				' written back. A non-numeric Wert makes CInt throw before anything is written.
				result = CInt(ds.Tables(0).Rows(0).Item("Wert")) + 1
			End If
			' The new value is written as a quoted string; the next read turns it back into a
			' number with CInt.
			objcmd.CommandText = "UPDATE Auftrag_SonstDaten SET Wert='" & result & "' " &
								 "WHERE AuftragNr='" & AuftragNr & "' AND Status=0 AND SonstKey='' AND WertID=13"
		End If
		' Both branches execute here, so the counter change is stored before the value is
		' returned.
		objcmd.ExecuteNonQuery()
		Return result
	End Function

#End Region

#Region "OpenFileDialog"
	''' <summary>
	''' Shows the WPF open-file dialog and returns the chosen paths. It starts in the folder saved
	''' in the registry under "Pfad_" &amp; SaveRegKey, falling back to StartDir, and stores the
	''' chosen file's folder there afterwards.
	''' </summary>
	Public Shared Function OpenFileDialog(Filter As String, StartDir As String, SaveRegKey As String, Optional AllowMultiSelect As Boolean = False) As String()
		Dim ofd As New Microsoft.Win32.OpenFileDialog

		' The saved folder is only looked up when both a key and a start folder are given;
		' otherwise the dialog opens in its own default location.
		If SaveRegKey <> "" And StartDir <> "" Then
			ofd.InitialDirectory = RegistryStr.GetSetting(RegistrySection.Evrovan_Pfade, "Pfad_" & SaveRegKey, StartDir)
		End If

		ofd.Filter = Filter
		ofd.Multiselect = AllowMultiSelect

		' ShowDialog returns a nullable Boolean; in this If, both Nothing and False are treated as
		' a cancelled dialog.
		If ofd.ShowDialog() Then
			If ofd.FileNames.Length > 0 Then
				' FileName is the first selected file, so with multi-select only the first file's
				' folder is remembered. With an empty SaveRegKey the folder is still saved, under
				' the key "Pfad_".
				Call RegistryStr.SaveSetting(RegistrySection.Evrovan_Pfade, "Pfad_" & SaveRegKey, UtilDienst.GetPathName(ofd.FileName))
			End If
			Return ofd.FileNames
		Else
			' A cancelled dialog gives an empty array, never Nothing, so callers can loop over the
			' result without a null check.
			Return New String() {}
		End If
	End Function
#End Region

#Region "Auftrag exportieren"
	''' <summary>
	''' Copies every row that belongs to the order from the standard order tables, its project
	''' addresses, price comparisons, the order's purchase order and its cost centres into one
	''' DataSet named quateroPJExport, then writes it to Dateiname as XML. Each result table is
	''' renamed before it is added, and those names become the XML element names.
	''' </summary>
	Public Shared Function ExportToXML(AuftragNr As String, Dateiname As String) As Boolean
		Dim ds As New DataSet
		Dim dt As DataTable
		Dim PA As Collections.ObjectModel.Collection(Of evrovanProjektauftragTabelle)
		Dim TB As evrovanProjektauftragTabelle
		Dim strPreisSpiegelKopfNummer As String
		Dim strBestellKopfNummer As String

		' Escaped once here because AuftragNr is concatenated into every query below.
		AuftragNr = Replace(AuftragNr, "'", "''")

		'Alle Daten des Projektes aus den Standard-Projektauftragtabellen holen und in ein DataSet übertragen
		PA = GetProjektauftragTabellen(True, True, True, False)
		For Each TB In PA
			dt = SqlConnect.OpenDataset("SELECT * FROM " & TB.TabellenName & " WHERE " & TB.FeldAuftragNr & "='" & AuftragNr & "'").Tables(0)
			' Standard order tables are added only when they have rows; every later block adds its
			' table even when it is empty.
			If dt.Rows.Count > 0 Then
				' Names must be unique within ds; a second table with the same ReinerTabellenName
				' would make Tables.Add throw.
				dt.TableName = TB.ReinerTabellenName
				' A DataTable can belong to only one DataSet, so it must be detached from the one
				' OpenDataset returned before it can be added to ds.
				dt.DataSet.Tables.Remove(dt)
				ds.Tables.Add(dt)
			End If
		Next

		'Die Adressen des Projektes ins DataSet übertragen
		dt = SqlConnect.OpenDataset("SELECT Adressen.* FROM Projekte " &
				  "INNER JOIN Adressen ON (Projekte.AdrBaustelle = Adressen.Nummer) OR (Projekte.AdrKunde = Adressen.Nummer) OR (Projekte.AdrBetreiber = Adressen.Nummer) OR (Projekte.AdrAuftragAnschrift = Adressen.Nummer) " &
				  "WHERE Projekte.ProjektNr='" & AuftragNr & "' AND Adressen.Gruppe=1").Tables(0)
		' Holds every group-1 address referenced by any of the project's four address columns
		' (site, customer, operator, order address).
		dt.TableName = "AuftragAdressen"
		dt.DataSet.Tables.Remove(dt)
		ds.Tables.Add(dt)

		'Die Adressen-Userdef-Daten des Projektes ins DataSet übertragen
		dt = SqlConnect.OpenDataset(Replace("SELECT $A.* FROM Projekte " &
				  "INNER JOIN $A ON (Projekte.AdrBaustelle = $A.AdrNummer) OR (Projekte.AdrKunde = $A.AdrNummer) OR (Projekte.AdrBetreiber = $A.AdrNummer) OR (Projekte.AdrAuftragAnschrift = $A.AdrNummer) " &
				  "WHERE Projekte.ProjektNr='" & AuftragNr & "' AND $A.AdrGruppe=1", "$A", "AdressenUserdef", , , vbTextCompare)).Tables(0)
		dt.TableName = "AuftragAdressenUserdef"
		dt.DataSet.Tables.Remove(dt)
		ds.Tables.Add(dt)

		'Alle zum Auftrag gehörenden Preisspiegel suchen und exportieren
		'ACHTUNG: StrSQL relativ komplex
		strPreisSpiegelKopfNummer = UtilString.NZ(SqlConnect.DLookUp("Nummer", "PreisSpiegelKopf", "PosAusProjekt='" & AuftragNr & "'"), "")
		If strPreisSpiegelKopfNummer <> "" Then

			'PreisspiegelKopf
			dt = SqlConnect.OpenDataset("SELECT Adressen.* FROM PreisSpiegelKopf " &
			  "INNER JOIN Adressen ON (PreisSpiegelKopf.Gruppe = Adressen.Gruppe) AND (PreisSpiegelKopf.KundenNummer = Adressen.Nummer) " &
			  "WHERE PreisSpiegelKopf.Nummer='" & strPreisSpiegelKopfNummer & "'").Tables(0)
			dt.TableName = "PreisspiegelAdressenKunde"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

			dt = SqlConnect.OpenDataset("SELECT Adressen.* FROM PreisSpiegelBieter " &
			  "INNER JOIN Adressen ON (PreisSpiegelBieter.BieterAdrGruppe = Adressen.Gruppe) AND (PreisSpiegelBieter.BieterAdrNummer = Adressen.Nummer) " &
			  "WHERE PreisSpiegelBieter.KopfNummer='" & strPreisSpiegelKopfNummer & "'").Tables(0)
			dt.TableName = "PreisspiegelAdressenBieter"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

			'PreisspiegelKopf
			dt = SqlConnect.OpenDataset("SELECT PreisSpiegelKopf.* FROM PreisSpiegelKopf " &
			  "WHERE PosAusProjekt='" & AuftragNr & "'").Tables(0)
			dt.TableName = "PreisspiegelKopf"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

			'PreisspiegelBieter
			dt = SqlConnect.OpenDataset("SELECT PreisSpiegelBieter.* FROM PreisSpiegelBieter " &
			  "WHERE EXISTS (SELECT KopfNummer FROM PreisSpiegelKopf " &
				 "WHERE PreisSpiegelKopf.Nummer=PreisSpiegelBieter.KopfNummer " &
				   "AND PreisSpiegelKopf.PosAusProjekt ='" & AuftragNr & "')").Tables(0)
			dt.TableName = "PreisspiegelBieter"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

			'PreisspiegelBieterPreise
			dt = SqlConnect.OpenDataset("SELECT PreisSpiegelBieterPreise.* FROM PreisSpiegelBieterPreise " &
			  "WHERE EXISTS (SELECT KopfNummer FROM PreisSpiegelKopf " &
				 "WHERE PreisSpiegelKopf.Nummer=PreisSpiegelBieterPreise.KopfNummer " &
				   "AND PreisSpiegelKopf.PosAusProjekt ='" & AuftragNr & "')").Tables(0)
			dt.TableName = "PreisspiegelBieterPreise"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

			'PreisspiegelElemente
			dt = SqlConnect.OpenDataset("SELECT PreisSpiegelElemente.* FROM PreisSpiegelElemente " &
			  "WHERE EXISTS (SELECT KopfNummer FROM PreisSpiegelKopf " &
				 "WHERE PreisSpiegelKopf.Nummer=PreisSpiegelElemente.KopfNummer " &
				   "AND PreisSpiegelKopf.PosAusProjekt ='" & AuftragNr & "')").Tables(0)
			dt.TableName = "PreisspiegelElemente"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)
		End If

		'Alle Bestellungen (bzw. die AB) zum Auftrag suchen und exportieren
		'ACHTUNG: StrSQL relativ komplex
		strBestellKopfNummer = UtilString.NZ(SqlConnect.DLookUp("Nummer", "BestellKopf", "BestellInfo='AB " & AuftragNr & "'"), "")
		If strBestellKopfNummer <> "" Then

			'Bestellkopf
			dt = SqlConnect.OpenDataset("SELECT Adressen.* FROM BestellKopf " &
			  "INNER JOIN Adressen ON (BestellKopf.Gruppe = Adressen.Gruppe) AND (BestellKopf.KundenNummer = Adressen.Nummer) " &
			  "WHERE BestellKopf.Nummer='" & strBestellKopfNummer & "'").Tables(0)
			dt.TableName = "BestellAdresseKunde"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

			'Bestellkopf
			dt = SqlConnect.OpenDataset("SELECT Adressen.* FROM BestellKopf " &
			  "INNER JOIN Adressen ON (BestellKopf.B_Gruppe = Adressen.Gruppe) AND (BestellKopf.B_KundenNummer = Adressen.Nummer) " &
			  "WHERE BestellKopf.Nummer='" & strBestellKopfNummer & "'").Tables(0)
			dt.TableName = "BestellAdresseBaustelle"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

			'Bestellkopf
			dt = SqlConnect.OpenDataset("SELECT Adressen.* FROM BestellKopf " &
			  "INNER JOIN Adressen ON (BestellKopf.L_Gruppe = Adressen.Gruppe) AND (BestellKopf.L_KundenNummer = Adressen.Nummer) " &
			  "WHERE BestellKopf.Nummer='" & strBestellKopfNummer & "'").Tables(0)
			dt.TableName = "BestellAdresseLiefer"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

			'Bestellkopf
			dt = SqlConnect.OpenDataset("SELECT BestellKopf.* FROM BestellKopf " &
			  "WHERE Nummer='" & strBestellKopfNummer & "'").Tables(0)
			dt.TableName = "BestellKopf"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

			'Bestellelemente
			dt = SqlConnect.OpenDataset("SELECT BestellElemente.* FROM BestellElemente " &
			  "WHERE KopfNummer='" & strBestellKopfNummer & "'").Tables(0)
			dt.TableName = "BestellElemente"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

			'Bestellwareneingänge
			dt = SqlConnect.OpenDataset("SELECT BestellWarenEin.* FROM BestellWarenEin " &
			  "WHERE KopfNummer='" & strBestellKopfNummer & "'").Tables(0)
			dt.TableName = "BestellWarenEin"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

			'Bestell-/Bestellvorschlag_Link
			dt = SqlConnect.OpenDataset("SELECT Bestellwesen_OÜ_Link.* FROM Bestellwesen_OÜ_Link " &
			  "WHERE KopfNummer='" & strBestellKopfNummer & "'").Tables(0)
			dt.TableName = "BestellLink"
			dt.DataSet.Tables.Remove(dt)
			ds.Tables.Add(dt)

		End If

		'Alle Kostenstellen-Daten des Projektes ins DateSet übertragen
		dt = SqlConnect.OpenDataset("SELECT Projekt_Kostenstellen_Kopf.* FROM Projekt_Kostenstellen_Kopf " &
								  "WHERE ProjektNr='" & AuftragNr & "'").Tables(0)
		dt.TableName = "Kost_Kopf"
		dt.DataSet.Tables.Remove(dt)
		ds.Tables.Add(dt)

		dt = SqlConnect.OpenDataset("SELECT Projekt_Kostenstellen.* FROM Projekt_Kostenstellen " &
								  "WHERE ProjektNr='" & AuftragNr & "'").Tables(0)
		dt.TableName = "Kost_Details"
		dt.DataSet.Tables.Remove(dt)
		ds.Tables.Add(dt)

		dt = SqlConnect.OpenDataset("SELECT Projekt_KST_AdrVerknüpfung.* FROM Projekt_KST_AdrVerknüpfung " &
								  "WHERE ProjektNr='" & AuftragNr & "'").Tables(0)
		dt.TableName = "Kost_Adr"
		dt.DataSet.Tables.Remove(dt)
		ds.Tables.Add(dt)

		dt = SqlConnect.OpenDataset("SELECT Projekt_KST_AusstattungVerknüpfung.* FROM Projekt_KST_AusstattungVerknüpfung " &
								  "WHERE ProjektNr='" & AuftragNr & "'").Tables(0)
		dt.TableName = "Kost_Ausstatt"
		dt.DataSet.Tables.Remove(dt)
		ds.Tables.Add(dt)

		' The DataSetName becomes the root element of the written XML.
		ds.DataSetName = "quateroPJExport"

		' Schreiben des XML Format
		ds.WriteXml(Dateiname)
		' Every path that finishes returns True; database or file errors reach the caller as
		' exceptions instead of a False result.
		Return True
	End Function
#End Region


End Class
