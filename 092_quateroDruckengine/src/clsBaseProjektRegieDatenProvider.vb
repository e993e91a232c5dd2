' Abstract partial base class for a List & Label data provider that holds the state used to print
' project and regie orders. It keeps line-type codes, print options, order and appointment
' details, address and bank providers, and many TypTeilbetrag subtotals in DW and HW variants,
' split into VorABRech and NachABRech groups. Most members are public fields or auto-properties
' that callers fill and read directly. Subclasses must implement Vorgang_AfterPrinting. The bank
' provider is built from an ID by SetBankverbindung. ABRechnungenVorhanden is the interface member
' implemented here, and it always reports True.
Option Explicit On 

Imports quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag
Imports quatero.ProjektRegieauftrag.Basis
Imports Quatero.Controls
Imports Quatero.Basis.DataSets.tblAuftrag_Kreditoren_KtoStammdatenTableAdapters


Partial Public MustInherit Class clsBaseProjektRegieDatenProvider
    Inherits clsBaseLLDatenProvider
    Implements IVorgangBuchungsdaten

    ''' <summary>
    ''' Row-type codes are spaced in steps of ten, from 0 to 130, so each value is distinct and a
    ''' row's type can be matched against exactly one constant. A new type needs a value that none
    ''' of these already uses.
    ''' </summary>
    Protected Const Z_Pos As Integer = 0
    Protected Const Z_Tit As Integer = 10
    Protected Const Z_Los As Integer = 20
    Protected Const Z_Abschnitt As Integer = 30
    Protected Const Z_HauptAbschnitt As Integer = 40
    Protected Const Z_Fremdleistung As Integer = 50
    Protected Const Z_StundenLohn As Integer = 60
    Protected Const Z_Zuschlag As Integer = 70
    Protected Const Z_ZwischenSumme As Integer = 80
    Protected Const Z_Seitenvorschub As Integer = 90
    Protected Const Z_Leerzeilen As Integer = 100
    Protected Const Z_GesamtSumme As Integer = 110
    Protected Const Z_Textbaustein As Integer = 120
    Protected Const Z_EUR_Zuschlag As Integer = 130

    ''' <summary>
    ''' ist auf True gesetzt, wenn Rg Positionen in getrennte Material- und Lohnpositionen aufgegliedert sind
    ''' </summary>
    ''' <remarks></remarks>
    Public blnMaterialLohnGetrennt As Boolean
    Public m_blnMaterialLohnVorhanden As Boolean

    ''' <summary>
    ''' These auto-properties start as False until a caller sets them, so an option is off unless it
    ''' is switched on explicitly.
    ''' </summary>
    Public Property m_blnNurGesamtzusammenstellung As Boolean
    Public Property RTFAlsANSIDrucken As Boolean

    Public objFormVariablen As clsProjektRegieDruckerSchacht

    Public Property LeerzeilenAuchInPaket As Boolean
    Public Property RechnungsabschlußUnterdrücken As Boolean

    ''' <summary>
    ''' This is an Integer auto-property, so it starts at 0 until it is assigned.
    ''' </summary>
    Public Property LeerzeilenZwischenPosMerker As Integer
    Public Property DebiBuchenFensterGezeigt As Boolean
    Public Property LagerBuchenFensterGezeigt As Boolean

    Public Property PDFNachUnterschrifterfassungErzeugen As Boolean


    ''' <summary>
    ''' These members are Overridable, so a subclass can compute the values instead of storing them.
    ''' The base versions are plain auto-properties.
    ''' </summary>
    Public Overridable Property DateinameUnterschriftBild As String

    Public Overridable Property KundennameUnterschriftBild As String
    Public Overridable Property EMailUnterschrift As String
    Public Overridable Property EMailSendenUnterschrift As Boolean

    Public VorgangStatus As Integer
    Public ErteiltDurch As String
    Public ErteiltWie As String
    Public ErteiltAm As DateTime
    Public AusstattungBezeichnung As String
    Public Wartungszeitraum_von As String
    Public Wartungszeitraum_bis As String
    Public Neue_Fälligkeit As String
    Public Fälligkeitsbezeichnung As String
    Public VorherAnrufen As Boolean
    Public RegieAusstattung As String
    Public RegieTermin As String
    Public RegieTerminDauer As DateTime
    Public RegieTerminEnde As DateTime
    Public RegieTerminLfdNr As String
    Public RegieZeit As String
    Public RegieZeitspanne As String
    Public RegieHistorie As String
    Public RegieMesswerte As String
    Public objRow As DataRow
    Public DurchzuführendeArbeiten As String
    Public DurchgeführteArbeiten As String
    Public Monteur As String
    Public BestellungBestelldatum As String
    Public BestellungBeschreibung As String
    Public BestellungDatenherkunft As String
    Public BestellungKommissionsNr As String
    Public BestellungLieferdatum As String
    Public BestellungÜberwachungstext As String
    Public BestellungÜberwachungsDatum As String
    Public ProjektauftragNr As String

    ''' <summary>
    ''' The base version returns an empty string. It is Overridable, so subclasses can supply their
    ''' own default file name.
    ''' </summary>
    Public Overridable Function DefaultDateinameUnterschriftBild() As String
        Return ""
    End Function
    Public Property ÜberträgeDrucken As Boolean

    Private m_blnPaketMitEP As Boolean
    Private dblGesamtSumme As Double
    Private MaterialLohnPreisInExtraFeld As Double

    ''' <summary>
    ''' An ID of 0 means the default bank account is looked up in the database. Any other ID goes
    ''' straight to the provider without a query. For example, 0 with a default row whose ID is 7
    ''' builds a provider for 7, and 12 builds a provider for 12. If the default lookup returns no
    ''' rows, objBankverbindung keeps whatever value it had before.
    ''' </summary>
    Public Sub SetBankverbindung(ByVal IDBankverbindung As Integer)
        Dim dtBank As Quatero.Basis.DataSets.tblAuftrag_Kreditoren_KtoStammdaten.Auftrag_Kreditoren_KtoStammdatenDataTable
        Dim daBankDefault As Auftrag_Kreditoren_KtoStammdatenTableAdapter
        If IDBankverbindung = 0 Then

            daBankDefault = New Auftrag_Kreditoren_KtoStammdatenTableAdapter
            dtBank = daBankDefault.GetDefaultBankverbindung
            ' The adapter is only needed for this one query, so its reference is dropped as soon
            ' as the table is filled.
            daBankDefault = Nothing
            If dtBank.Rows.Count > 0 Then
                ' When several default rows come back, only the first row's ID is used.
                objBankverbindung = New clsBankverbindungProvider("Bankverbindung", CInt(dtBank.Rows(0).Item("ID")))
            End If
        Else
            objBankverbindung = New clsBankverbindungProvider("Bankverbindung", IDBankverbindung)
        End If
    End Sub
    ''' <summary>
    ''' SetBankverbindung assigns this property, but the public setter also lets callers replace it
    ''' directly.
    ''' </summary>
    Public Property objBankverbindung As clsBankverbindungProvider
    Public Property objAdrSachbearbeiter As clsBaseAdressenLLProvider
    Public Property objAdr1 As clsBaseAdressenLLProvider
    Public Property objAdr2 As clsBaseAdressenLLProvider
    Public Property objAdr3 As clsBaseAdressenLLProvider
    Public Property objAdr4 As clsBaseAdressenLLProvider

    Protected VorherAnrufenText As String
    Protected AusstattungWunschtermin As String
    Protected MareonBarcode As String
    Protected MareonJobNummer As String
    Protected Mareon_Mieterschaden As Boolean
    Protected Mareon_Versicherungsfall As Boolean
    Protected Mareon_RealSubUNR As String
    Protected Mareon_AuftragsTyp As String
    Protected Mareon_JobTyp As String
    Protected Mareon_EPSchlüssel As String
    ''' <summary>
    ''' This is a VB Collection, so its items are indexed from 1. Because it is Friend, code
    ''' anywhere in the same assembly can change it.
    ''' </summary>
    Friend objColTeilbeträge As Collection
    ''' <summary>
    ''' These skonto-eligible totals are private, so only code inside this partial class can read or
    ''' change them.
    ''' </summary>
    Private Gesamt_SkontoFähig_DW As TypTeilbetrag
    Private Gesamt_SkontoFähig_HW As TypTeilbetrag
    Private Lohn_SkontoFähig_DW As TypTeilbetrag
    Private Material_SkontoFähig_DW As TypTeilbetrag
    Private Lohn_SkontoFähig_HW As TypTeilbetrag
    Private Material_SkontoFähig_HW As TypTeilbetrag
    ''' <summary>
    ''' Declaring the field WithEvents lets methods with a Handles clause receive this designer
    ''' function's events. Assigning a new object moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents objAdrTelefonDetails As combit.ListLabel25.DesignerFunction
    Private blnParagraph35aRechnung As Boolean
    Private blnParagraph13Rechnung As Boolean
    Public DebiTeilbetrag_Material As TypTeilbetrag
    Public DebiTeilbetrag_Lohn As TypTeilbetrag
    Public DebiTeilbetrag_Fremd As TypTeilbetrag
    Public DebiTeilbetrag_Wartung As TypTeilbetrag
    Public DebiTeilbetrag_Sonderwartung As TypTeilbetrag
    Public GesamtDW_VorABRech As TypTeilbetrag
    Public LohnGesamtDW_VorABRech As TypTeilbetrag
    Public MaterialGesamtDW_VorABRech As TypTeilbetrag
    Public SonderleistungGesamtDW_VorABRech As TypTeilbetrag
    Public StundenlohnGesamtDW_VorABRech As TypTeilbetrag
    Public Par35AnteilDW_VorABRech As TypTeilbetrag
    Public RohstoffAnteilDW As TypTeilbetrag
    Public GesamtHW_VorABRech As TypTeilbetrag
    Public LohnGesamtHW_VorABRech As TypTeilbetrag
    Public MaterialGesamtHW_VorABRech As TypTeilbetrag
    Public SonderleistungGesamtHW_VorABRech As TypTeilbetrag
    Public StundenlohnGesamtHW_VorABRech As TypTeilbetrag
    Public Par35AnteilHW_VorABRech As TypTeilbetrag
    Public RohstoffAnteilHW As TypTeilbetrag
    Public GesamtDW_NachABRech As TypTeilbetrag
    Public LohnGesamtDW_NachABRech As TypTeilbetrag
    Public FremdGesamtDW_NachABRech As TypTeilbetrag
    Public MaterialGesamtDW_NachABRech As TypTeilbetrag
    Public SonderleistungGesamtDW_NachABRech As TypTeilbetrag
    Public StundenlohnGesamtDW_NachABRech As TypTeilbetrag
    Public Par35AnteilDW_NachABRech As TypTeilbetrag
    Public objSicherheitseinbehalt As TypTeilbetrag
    Public GesamtHW_NachABRech As TypTeilbetrag
    Public LohnGesamtHW_NachABRech As TypTeilbetrag
    Public FremdGesamtHW_NachABRech As TypTeilbetrag
    Public MaterialGesamtHW_NachABRech As TypTeilbetrag
    Public SonderleistungGesamtHW_NachABRech As TypTeilbetrag
    Public StundenlohnGesamtHW_NachABRech As TypTeilbetrag
    Public Par35AnteilHW_NachABRech As TypTeilbetrag
    ''' <summary>
    ''' The VAT type and the clerk name are private state used only inside this partial class.
    ''' </summary>
    Private intMWSTArt As TypMWSTArt
    Private strSachbearbeiter As String
    Public intABLfdNr As Integer

    ''' <summary>
    ''' Every concrete subclass must supply this method. The base class defines no default behaviour
    ''' for it.
    ''' </summary>
    Public MustOverride Sub Vorgang_AfterPrinting()

    ''' <summary>
    ''' The property returns True whatever the data is, so any caller using IVorgangBuchungsdaten
    ''' always sees the down-payment invoices as present.
    ''' </summary>
    Public ReadOnly Property ABRechnungenVorhanden As Boolean Implements IVorgangBuchungsdaten.ABRechnungenVorhanden
        Get
            Return True
        End Get
    End Property
End Class
