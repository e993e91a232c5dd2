' Read-only contract for one transaction's booking data: identifiers, status, remarks, cost
' centre, totals, cost shares, security retention, customer and account data, payment terms, date
' and print currency.
Imports Quatero.Basis.evrovanProjektauftrag
Public Interface IVorgangBuchungsdaten
    ReadOnly Property Herkunft As Integer
    ReadOnly Property AuftragNr As String
    ReadOnly Property SonstKey As String
    ReadOnly Property AuftragStatus As TypAuftragStatus
    ReadOnly Property Sachbearbeiter As String

    ReadOnly Property Bemerkung As String
    ReadOnly Property ExterneBemerkung As String

    ReadOnly Property KST As String


    ReadOnly Property ABRechnungenVorhanden As Boolean


    ''' <summary>
    ''' Each total is an array of TypTeilbetrag, so every element has its own Netto, Brutto and
    ''' MWST; the _Druckwährung variants go with the Druckwährung property below.
    ''' </summary>
    ReadOnly Property Endbetrag As TypTeilbetrag()
    ReadOnly Property EndbetragVorAB As TypTeilbetrag()

    ReadOnly Property Endbetrag_Druckwährung As TypTeilbetrag()
    ReadOnly Property EndbetragVorAB_Druckwährung As TypTeilbetrag()


    ReadOnly Property AnteilMaterial As Double
    ReadOnly Property AnteilLohn As Double
    ReadOnly Property AnteilWartung As Double
    ReadOnly Property AnteilSonderwartung As Double
    ReadOnly Property AnteilFremdleistung As Double

    ReadOnly Property ProzentSicherheitseinbehalt As Double
    ReadOnly Property Sicherheitseinbehalt As Double

    ReadOnly Property Kundennummer As Integer
    ReadOnly Property KontoNr As String
    ReadOnly Property Gegenkonto As String
    ReadOnly Property Zahlziel As Integer
    ReadOnly Property SkontoZiel As Integer

    ReadOnly Property VorgangDatum As Date

    ReadOnly Property Bankeinzug As Boolean

    ''' <summary>
    ''' Declared as Integer, while clsWährungen identifies currencies by Byte, so a caller passing
    ''' this value there must convert it.
    ''' </summary>
    ReadOnly Property Druckwährung As Integer

End Interface
