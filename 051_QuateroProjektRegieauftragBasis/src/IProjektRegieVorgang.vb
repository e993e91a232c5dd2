' Contract an order offers to its positions, which reach it through IRegiePosition.Regieauftrag.
' It covers order number, status, key and kind, and the calculation settings: surcharge groups,
' labour and overhead defaults, work values and rounding. It also holds the staff names, saving, a
' VAT rate lookup and a ZUGFeRD data change event.
Imports Quatero.Basis
Imports Quatero.Adressen.Entitys
Imports Quatero.Basis.EvrovanProjektauftrag
Imports Quatero.Artikel.Suchen
Imports Quatero.Druckengine.Interfaces
Imports Quatero.Adressen.Entitys.clsAdresse
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.clsKonvert
Imports Quatero.Basis.Datentypen
Public Interface IProjektRegieVorgang

	ReadOnly Property VorgangArt() As Byte
	Property AuftragNr() As String
	Property AuftragStatus() As Integer
	Property SonstKey() As String
	Property AktSuchHKZ() As String
    Function RundungstabelleVerwenden() As Boolean
    ''' <summary>
    ''' Parameterised property keyed by status and key, typed Object, so callers must cast the
    ''' result; ImHintergrundKalkulieren asks for calculation in the background.
    ''' </summary>
    Property PositionenZuStatus(ByVal AuftragStatus As Integer,
                                ByVal SonstKey As String,
                                ByVal ImHintergrundKalkulieren As Boolean) As Object
    Function GetNeuenLfdZähler() As Integer
    ''' <summary>
    ''' The Boolean tells whether the group exists. Its five values come back through ByRef
    ''' parameters instead of a return object, so callers must pass variables, not expressions.
    ''' </summary>
    Function ZuschlagGruppeExist(ByVal ZuschlagGruppe As String,
                                 ByRef Ret_Multi As Double,
                                 ByRef Ret_DMproMin As Double,
                                 ByRef Ret_Gemein As Double,
                                 ByRef Ret_LohnGeb As Double,
                                 ByRef Ret_AuslösungProStd_Hauswährung As Double) As Boolean

	Property OZMaske() As String
	Property StartOZ() As String
	Property IstGaeb() As Boolean
	ReadOnly Property GAEB_Modus_Bieter_Bearbeitung() As Boolean
	Property MontageDMProMin() As Double
	Property GemeinkostenVorgabe() As Double
	Property LohngebundeneKostenVorgabe() As Double
	Function KalkulationArt_Zuschlaggruppen() As Boolean
    Property Kalkulation_DataNorm_Art() As String
    Property KalkulationArt() As String
	Property LPreisKalkAufschlag() As Double
	Property RohstoffeKalkulieren() As Boolean
	Property Sachbearbeiter() As String
	Property Bauleiter() As String
	Property Verkaeufer() As String

	Sub SaveChanges()
	ReadOnly Property GoDBGesperrt() As Boolean
	ReadOnly Property ProjektRegieVorgaben() As clsVorgaben
	Property UseArbeitswerte() As Boolean
	Property MinutenProArbeitswert() As Double
	Property PreisProArbeitswert() As Double
	''' <summary>
	''' In VB only the declaring class can use RaiseEvent, so RaiseEvent_ZUGFeRDDatenChanged is the
	''' way other objects can fire this event through the order.
	''' </summary>
	Event ZUGFeRDDatenChanged()
	Sub RaiseEvent_ZUGFeRDDatenChanged()
	''' <summary>
	''' Looks up the rate for an Integer VAT kind.
	''' </summary>
	Function GetMWSTSatz(ByVal MWSTArt As Integer) As Double

End Interface
