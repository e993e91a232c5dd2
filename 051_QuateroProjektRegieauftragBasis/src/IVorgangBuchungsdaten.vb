' Read-only view of an order for posting. It gives origin, number, key, status, staff, remarks,
' KST and customer data. End amounts come in house and print currency, each with and without the
' VorAB part, along with cost-type shares, the security retention, account numbers, payment terms,
' the date and a direct debit flag.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.EvrovanProjektauftrag

Public Interface IVorgangBuchungsdaten


	ReadOnly Property Herkunft() As Int32

	ReadOnly Property AuftragNr() As String
	ReadOnly Property SonstKey() As String
	''' <summary>
	''' Fully qualified to the status enum from Quatero.Basis.EvrovanProjektauftrag.
	''' </summary>
	ReadOnly Property AuftragStatus() As Global.Quatero.Basis.EvrovanProjektauftrag.TypAuftragStatus
	ReadOnly Property Sachbearbeiter() As String
	ReadOnly Property Bemerkung() As String

	ReadOnly Property ExterneBemerkung() As String
	ReadOnly Property KST() As String
	ReadOnly Property ABRechnungenVorhanden() As Boolean
	''' <summary>
	''' An array of TypTeilbetrag rather than one number, so each end amount comes as several part
	''' amounts.
	''' </summary>
	ReadOnly Property Endbetrag() As TypTeilbetrag()
	ReadOnly Property EndbetragVorAB() As TypTeilbetrag()

	''' <summary>
	''' These are the same amounts in print currency; FaktorDW_HW relates them to the plain
	''' properties, and Druckwährung names the currency as an Int32.
	''' </summary>
	ReadOnly Property Endbetrag_Druckwährung() As TypTeilbetrag()
	ReadOnly Property EndbetragVorAB_Druckwährung() As TypTeilbetrag()

	ReadOnly Property FaktorDW_HW() As Double
	ReadOnly Property AnteilMaterial() As Double
	ReadOnly Property AnteilLohn() As Double
	ReadOnly Property AnteilWartung() As Double
	ReadOnly Property AnteilSonderwartung() As Double
	ReadOnly Property AnteilFremdleistung() As Double
	''' <summary>
	''' The retention is given both as a percentage and as an amount, in separate properties.
	''' </summary>
	ReadOnly Property ProzentSicherheitseinbehalt() As Double
	ReadOnly Property Sicherheitseinbehalt() As Double

	ReadOnly Property Kundennummer() As Int32

	''' <summary>
	''' Daten für DB25
	''' </summary>
	''' <remarks></remarks>
	ReadOnly Property KontoNr() As String
	ReadOnly Property Gegenkonto() As String
	''' <summary>
	''' Payment and discount periods as whole numbers.
	''' </summary>
	ReadOnly Property Zahlziel() As Int32
	ReadOnly Property SkontoZiel() As Int32
	ReadOnly Property VorgangDatum() As DateTime
	ReadOnly Property Bankeinzug() As Boolean
	ReadOnly Property Druckwährung() As Int32
End Interface
