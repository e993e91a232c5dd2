' Supplies print data for project and direct-labour orders to the List & Label print engine and
' reports booking figures for debtor posting. The constructor passes the header and detail
' datasets to the base provider and loads the form-type design data. The field-reset routine then
' defines every print field with an empty or zero value. The booking properties read the
' after-settlement totals, the address objects and the header values held by the base or other
' partial parts. The PDF file name setter and the archive functions hand the finished document on
' to the address hyperlink table, to Docbox or to ELO. Option Compare Text makes the string
' comparisons here, such as against "", case-insensitive.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Vorgaben

''' <summary>
''' Diese Klasse bietet den Zugriff auf die Druckdaten des Projekt- und Regieauftrages.
''' </summary>
Partial Public MustInherit Class clsBaseProjektRegieDatenProvider
    Inherits clsBaseLLDatenProvider
    Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten

#Region "ProjektAuftragDatentypen"
    '' Zeilentypen
#End Region

#Region "ProjektAuftragDruckDaten"
    ''' <summary>
    ''' Created with the instance, so the format helper is ready before any print routine in this
    ''' class or its other partial parts uses it.
    ''' </summary>
    Public objDruckFormate As New clsDruckFormate

    ''' <summary>
    ''' FormNummer is used twice: as the form number for the base provider and the printer tray
    ''' object, and, cast to the form-type enumeration, to pick the design data.
    ''' </summary>
    Public Sub New(ByVal FormNummer As Integer,
                   ByVal VorlageNr As Integer,
                   ByVal KopfDaten As DataSet,
                   ByVal DetailDaten As DataSet,
                   ByVal Ausgabebezeichnung As String)
        ' The base constructor must run first because it stores the datasets and the output name,
        ' which the later steps and the print routines rely on.
        MyBase.New(FormNummer, VorlageNr, KopfDaten, DetailDaten, Ausgabebezeichnung, False)
        Debug.Print("clsBaseProjektRegieDatenProvider.New")

        ' Replaces the base's form-variable object with the project and direct-labour variant,
        ' keyed by the same form and template numbers.
        objFormVariablen = New clsProjektRegieDruckerSchacht(FormNummer, VorlageNr)
        Me.DesignData = New clsProjektauftragDesignVarsFields
        ' DesignData must be assigned on the line above before LoadFormtyp is called, or this call
        ' would run on Nothing.
        Me.DesignData.LoadFormtyp(CType(FormNummer, clsFormulartypDesignVarsFields.evrovanFormularTyp), VorlageNr)
    End Sub

    ''' <summary>
    ''' For a provider built without a form: nothing is set up.
    ''' </summary>
    Protected Sub New()
    End Sub

    ''' <summary>
    ''' Joins all arguments into one string, switching to RTF output as soon as any argument is RTF.
    ''' For example, ("a","b","c") with no RTF returns "abc", while ("{\rtf…}", "x") returns a
    ''' single RTF document with "x" appended in Arial 10.
    ''' </summary>
    Public Shared Function ConcatStrings(ParamArray Anhängen() As String) As String
        'Die Funktion verbindet Strings, die als Array übergeben werden.
        'Ist einer der Strings RTF-Text, werden alle Strings als RTF verbunden
        Dim intIndex As Integer
        Dim rtfCtrl(2) As RichTextBox
        Dim ctlFont As Font
        Dim blnRtf As Boolean

        ' UBound gives the last index, so with three arguments intAnzahl is 2 and the loop checks
        ' indexes 0 to 2.
        Dim intAnzahl As Integer = UBound(Anhängen)

        'Zunächst testen, ob einer der Strings RTF-Text ist
        For intIndex = 0 To intAnzahl
            ' blnRtf starts as False, and OrElse keeps it True once any argument is detected as
            ' RTF, so a single RTF argument is enough to send the whole join down the RTF path.
            blnRtf = blnRtf OrElse IsRTFText(Anhängen(intIndex))
        Next intIndex

        'Nur Strings verbinden, falls kein RTF Text
        If Not blnRtf Then
            ' In the plain path the function's own name serves as the accumulator, starting from
            ' the first argument and appending the rest in order.
            ConcatStrings = Anhängen(0)
            For intIndex = 1 To UBound(Anhängen)
                ConcatStrings = ConcatStrings & Anhängen(intIndex)
            Next intIndex
            Return ConcatStrings
        End If

        '2 Textboxen erzeugen, damit die Texte mit der Standardschrift Arial 10 formatiert werden
        ctlFont = New Font("Arial", 10)
        ' Only the first two controls are created: control 0 collects the result and control 1
        ' holds each argument in turn.
        For intIndex = 0 To 1
            rtfCtrl(intIndex) = New RichTextBox
            rtfCtrl(intIndex).Font = ctlFont
        Next intIndex

        'Im ersten Control den Text verknüpfen
        If IsRTFText(Anhängen(0)) Then
            ' Plain text is put in through Text so that it picks up the control's Arial 10 font,
            ' while RTF text keeps its own formatting.
            rtfCtrl(0).Rtf = Anhängen(0)
        Else
            rtfCtrl(0).Text = Anhängen(0)
        End If

        For intIndex = 1 To UBound(Anhängen)
            If IsRTFText(Anhängen(intIndex)) Then
                rtfCtrl(1).Rtf = Anhängen(intIndex)
            Else
                rtfCtrl(1).Text = Anhängen(intIndex)
            End If

            ' Selecting the whole of control 1 makes SelectedRtf below return the complete
            ' argument as RTF, including the font applied to plain text.
            rtfCtrl(1).SelectionStart = 0
            rtfCtrl(1).SelectionLength = rtfCtrl(1).TextLength

            'Angehängten RTF Text an Endtext anhängen
            rtfCtrl(0).SelectionStart = rtfCtrl(0).TextLength
            If IsRTFText(Anhängen(intIndex)) Then
                rtfCtrl(0).SelectedRtf = rtfCtrl(1).SelectedRtf
            Else
                rtfCtrl(0).SelectedRtf = rtfCtrl(1).SelectedRtf
            End If

        Next intIndex

        ' The result is always RTF on this path, even for arguments that were plain text.
        Return rtfCtrl(0).Rtf

    End Function

    Private strBauleiter As String = ""

    Private blnVortextAusgegeben As Boolean = False

    Private m_blnInPaket As Boolean = False
    Private m_dblPaketMenge As Double = 0.0
    Private m_blnEndbetragAusgegeben As Boolean = False
    ''' <summary>
    ''' Declared with upper bound 5, so it holds six values, indexed 0 to 5.
    ''' </summary>
    Private dblWertFeld(5) As Double
    '' Druckvorgang ohne Angabe der Preise
    Public DruckOhneEPGP As Boolean = False
    '' Laufende Summe
    Private dblLaufendeSumme As Double = 0.0
    '' Aktueller Zeilentyp
    Friend m_strCurZeilentyp As String = ""

    '' Betreff der Mitteilung
    Public strBetreff As String = ""

    Private strVerkäufer As String = ""
#End Region

#Region "ADRESSENProvider"
    ''' <summary>
    ''' Publishes one address under a name prefix, so each value becomes the variable Prefix &amp;
    ''' Field, with "[Prefix Field]" as its display text.
    ''' </summary>
    Private Sub AdresseÜbergeben(ByVal Prefix As String, ByVal objAdr As clsBaseAdressenLLProvider, ByVal DatenEmpfänger As IVariablenÜbergabe)
        ' AdrNummerAlsText decides whether the number reaches the report as a string or as a
        ' number, which changes how the layout can format or compare it.
        If objAdr.AdrNummerAlsText Then
            DatenEmpfänger.SetVariable(Prefix & "Nummer", CStr(objAdr.AdrNummer), "[" & Prefix & "Nummer]", False, False)
        Else
            DatenEmpfänger.SetVariable(Prefix & "Nummer", objAdr.AdrNummer, "[" & Prefix & "Nummer]", False, False)
        End If

        DatenEmpfänger.SetVariable(Prefix & "Anrede", objAdr.Anrede, "[" & Prefix & "Anrede]", False, False)
        DatenEmpfänger.SetVariable(Prefix & "Fax", objAdr.Fax, "[" & Prefix & "Fax]", False, False)
        DatenEmpfänger.SetVariable(Prefix & "Land", objAdr.Land, "[" & Prefix & "Land]", False, False)
        DatenEmpfänger.SetVariable(Prefix & "Name1", objAdr.Name1, "[" & Prefix & "Name1]", False, False)
        DatenEmpfänger.SetVariable(Prefix & "Name2", objAdr.Name2, "[" & Prefix & "Name2]", False, False)
        DatenEmpfänger.SetVariable(Prefix & "Name3", objAdr.Name3, "[" & Prefix & "Name3]", False, False)
        DatenEmpfänger.SetVariable(Prefix & "PLZ", objAdr.PLZ, "[" & Prefix & "PLZ]", False, False)
        DatenEmpfänger.SetVariable(Prefix & "Ort", objAdr.Ort, "[" & Prefix & "Ort]", False, False)
        DatenEmpfänger.SetVariable(Prefix & "Straße", objAdr.Straße, "[" & Prefix & "Straße]", False, False)
        DatenEmpfänger.SetVariable(Prefix & "Suchname", objAdr.Suchname, "[" & Prefix & "Suchname]", False, False)
        DatenEmpfänger.SetVariable(Prefix & "Telefon", objAdr.Telefon, "[" & Prefix & "Telefon]", False, False)
    End Sub
#End Region

#Region "Druckfelder"
    ''' <summary>
    ''' Defines every detail field with an empty, zero or False value so that the report knows all
    ''' field names and types before real row values are set.
    ''' </summary>
    Public Overrides Sub DruckfelderLeerSetzen(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger)
        DatenEmpfänger.SetField("Datenquelle", 0)
        DatenEmpfänger.SetField("Menge", "")
        DatenEmpfänger.SetField("Position", "")
        DatenEmpfänger.SetField("InfoPreis", "")
        DatenEmpfänger.SetField("Bezeichnung", "")
        DatenEmpfänger.SetField("EP", 0)
        DatenEmpfänger.SetField("GP", 0)
        DatenEmpfänger.SetField("Listenpreis", 0)
        DatenEmpfänger.SetField("Zeilentyp", "")
        DatenEmpfänger.SetField("DruckEP", "")
        DatenEmpfänger.SetField("DruckGP", "")
        ' The layout receives the carry-over switch as the strings "JA" or "NEIN" rather than as a
        ' Boolean.
        If ÜberträgeDrucken Then
            DatenEmpfänger.SetField("ÜbertragDrucken", "JA")
        Else
            DatenEmpfänger.SetField("ÜbertragDrucken", "NEIN")
        End If
        DatenEmpfänger.SetField("ÜbertragUnterdrücken", "Nein")
        DatenEmpfänger.SetField("BestellNummer", "")
        DatenEmpfänger.SetField("ArtikelNummer", "")
        DatenEmpfänger.SetField("PaketPosition", False)
        DatenEmpfänger.SetField("Position", "")
        DatenEmpfänger.SetField("Bezeichnung", "")
        DatenEmpfänger.SetField("Einheit", "")
        DatenEmpfänger.SetField("EP", 0)
        DatenEmpfänger.SetField("GP", 0)
        DatenEmpfänger.SetField("Vortext", "")
        DatenEmpfänger.SetField("VortextPermanent", "")
        DatenEmpfänger.SetField("VortextAusgegeben", "0")
        DatenEmpfänger.SetField("Schlusstext", "")
        DatenEmpfänger.SetField("Zahltext", "")
        DatenEmpfänger.SetField("Zeilentyp", "")
        ' The image field is defined directly through the List & Label core with an explicit field
        ' type instead of through SetField, which only sets plain values.
        objLL.Core.LlDefineFieldExt("UnterschriftKunde.Bilddatei", "", CType(536870912, combit.ListLabel25.LlFieldType))
        DatenEmpfänger.SetField("UnterschriftKunde.Kundenname", "")
        DatenEmpfänger.SetField("UnterschriftKunde.BildHöheMM", 0.0)
        DatenEmpfänger.SetField("UnterschriftKunde.BildBreiteMM", 0.0)
        DatenEmpfänger.SetField("UnterschriftKunde.EMail", "")
        DatenEmpfänger.SetField("UnterschriftKunde.EMailSenden", False)
        objLL.Core.LlDefineFieldExt("Bilddatei", "", CType(536870912, combit.ListLabel25.LlFieldType))
        DatenEmpfänger.SetField("BildHöhe", 0)
        DatenEmpfänger.SetField("BildBreite", 0)
        DatenEmpfänger.SetField("EPUnterstreichen", "")
        DatenEmpfänger.SetField("GPUnterstreichen", "")
        DatenEmpfänger.SetField("ZWStrich", "")
        DatenEmpfänger.SetField("MLBezeichnung", "")
        DatenEmpfänger.SetField("MLPreis", "")
        DatenEmpfänger.SetField("VortextAusgegeben", 0)
        DatenEmpfänger.SetField("SchlusstextAusgegeben", 0)
        DatenEmpfänger.SetField("UnterPosition", 0)
        DatenEmpfänger.SetField("AnzahlLohnMinEinzel", 0)
        DatenEmpfänger.SetField("AnzahlLohnMinGesamt", 0)
        DatenEmpfänger.SetField("quatero.ControlString", "")
    End Sub

    ''' <summary>
    ''' The getter and setter both forward to the base, and the setter may also record the file as a
    ''' hyperlink on the customer address.
    ''' </summary>
    Public Overrides Property PDFDateiname As String
        Get
            Return MyBase.PDFDateiname
        End Get
        Set(value As String)
            MyBase.PDFDateiname = value
            ' The hyperlink is written only when the preset is switched on; it defaults to False
            ' when no preset exists.
            If VorgabeBool.GetVorgabewert("AUFTR_PDFAutomHyperlink", False) Then
                Dim intAdrNummer As Integer = objAdr1.Nummer
                ' Needs both a customer number and a non-empty file name; the name is read back
                ' through the getter, which is the base value just set. Every assignment that
                ' passes these checks inserts another row.
                If intAdrNummer <> 0 AndAlso PDFDateiname <> "" Then
                    Dim objInsert As New Quatero.Basis.Datenbank.SqlShortInsert
                    objInsert.TableName = "AdressenHyperlinks"
                    objInsert.AddFeldWithValue("AdrGruppe", 1)
                    objInsert.AddFeldWithValue("AdrNummer", intAdrNummer)
                    ' The link is labelled with the order status text, and the path is stored in
                    ' the general form returned by MakeDateinameAllgemein.
                    objInsert.AddFeldWithValue("Bezeichnung", Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.AB_GetStringFromStatus(CInt(AuftragStatus)))
                    objInsert.AddFeldWithValue("Hyperlink", modDruckengine.ProgVars().MakeDateinameAllgemein(PDFDateiname))
                    objInsert.Execute()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps the process status, which goes in steps of 10, to a fragment for file names. Statuses
    ''' 50, 60 and 80 append the secondary key, so status 60 with key "3" gives "ABRechnung_3".
    ''' </summary>
    Protected Overridable Function PDFDateinameStatusText() As String
        Select Case VorgangStatus
            Case 10
                Return "Blankett"
            Case 20
                Return "Angebot"
            Case 30
                Return "MatBedarf"
            Case 40
                Return "Auftrag"
            Case 50
                Return "Lieferschein_" & strSonstKey
            Case 60
                Return "ABRechnung_" & strSonstKey
            Case 70
                Return "SchlussRech"
            Case 80
                Return "Gutschrift_" & strSonstKey
            Case 90
                Return "Bestellung"
            Case 100
                Return "Rechnung"
            Case 110
                Return "SRechnung"
            Case 120
                Return "WRechnung"
            Case 140
                Return "Arbeitsauftrag"
            Case 150
                Return "Wartungsauftrag"
        End Select
        ' Reached for any status without a case, such as 130.
        Return "Status-unbekannt"
    End Function
#End Region

#Region "DruckCalculation"
    Public blnMWSTAusgegeben As Boolean = False

#End Region

    Private m_blnLeereSeite As Boolean = False

#Region "Debitorenverbuchung"
    ''' <summary>
    ''' Anteil Fremdleistung
    ''' </summary>
    Public Overridable ReadOnly Property AnteilFremdleistung() As Double Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.AnteilFremdleistung
        Get
            ' Hauptwährung
            Return SonderleistungGesamtHW_NachABRech.Netto
        End Get
    End Property

    ''' <summary>
    ''' Anteil Lohn
    ''' </summary>
    Public Overridable ReadOnly Property AnteilLohn() As Double Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.AnteilLohn
        Get
            ' Hauptwährung
            Return LohnGesamtHW_NachABRech.Netto
        End Get
    End Property

    ''' <summary>
    ''' Anteil Material
    ''' </summary>
    Public Overridable ReadOnly Property AnteilMaterial() As Double Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.AnteilMaterial
        Get
            ' Hauptwährung
            Return MaterialGesamtHW_NachABRech.Netto
        End Get
    End Property

    ''' <summary>
    ''' Anteil Sonderwartung
    ''' </summary>
    Public Overridable ReadOnly Property AnteilSonderwartung() As Double Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.AnteilSonderwartung
        Get
            ' Returns 0 in this class; derived providers can override it to report a value.
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Anteil Wartung
    ''' </summary>
    Public Overridable ReadOnly Property AnteilWartung() As Double Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.AnteilWartung
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Herkunft
    ''' </summary>
    Public Overridable ReadOnly Property Herkunft() As Integer Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.Herkunft
        Get
            Return 0
        End Get
    End Property

    Public Overridable ReadOnly Property AuftragNr() As String Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.AuftragNr
        Get
            ' The order number reported for posting is the process number.
            Return VorgangNr
        End Get
    End Property

    Public ReadOnly Property AuftragStatus() As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.AuftragStatus
        Get
            ' The numeric process status is cast to the order-status enumeration; Bemerkung and
            ' the archive routine both use this value.
            Return CType(VorgangStatus, Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus)
        End Get
    End Property

    Public ReadOnly Property Bankeinzug() As Boolean Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.Bankeinzug
        Get
            Return objAdr1.Bankeinzug
        End Get
    End Property

    ''' <summary>
    ''' Uses the project description when there is one; otherwise it returns the status text, so the
    ''' posting always gets a non-empty label when the status has a text.
    ''' </summary>
    Public Overridable ReadOnly Property Bemerkung() As String Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.Bemerkung
        Get
            'Ohne Projektbezeichnung die Bezeichnung der Vorgangsart ausgeben (Angebot, Auftrag, Rechnung usw.)
            If Projektbezeichnung = "" Then
                Return Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.AB_GetStringFromStatus(CInt(AuftragStatus))
            Else
                Return Projektbezeichnung
            End If
        End Get
    End Property

    ''' <summary>
    ''' A private explicit implementation, so the interface receives the print currency as an
    ''' Integer without changing the class's own member.
    ''' </summary>
    Private ReadOnly Property IVorgangBuchungsdaten_Druckwährung() As Integer Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.Druckwährung
        Get
            Return CInt(Druckwährung)
        End Get
    End Property

    ''' <summary>
    ''' Endbetrag in Hauptwährung
    ''' </summary>
    Public ReadOnly Property Endbetrag() As Quatero.ProjektRegieauftrag.Basis.TypTeilbetrag() Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.Endbetrag
        Get
            ' Each amount property wraps a single partial amount in a one-element array, as the
            ' interface expects an array of amounts.
            Return New Quatero.ProjektRegieauftrag.Basis.TypTeilbetrag() {GesamtHW_NachABRech}
        End Get
    End Property

    Public ReadOnly Property Endbetrag_Druckwährung() As Quatero.ProjektRegieauftrag.Basis.TypTeilbetrag() Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.Endbetrag_Druckwährung
        Get
            Return New Quatero.ProjektRegieauftrag.Basis.TypTeilbetrag() {GesamtDW_NachABRech}
        End Get
    End Property

    Public ReadOnly Property EndbetragVorAB() As Quatero.ProjektRegieauftrag.Basis.TypTeilbetrag() Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.EndbetragVorAB
        Get
            Return New Quatero.ProjektRegieauftrag.Basis.TypTeilbetrag() {GesamtHW_VorABRech}
        End Get
    End Property

    Public ReadOnly Property EndbetragVorAB_Druckwährung() As Quatero.ProjektRegieauftrag.Basis.TypTeilbetrag() Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.EndbetragVorAB_Druckwährung
        Get
            Return New Quatero.ProjektRegieauftrag.Basis.TypTeilbetrag() {GesamtDW_VorABRech}
        End Get
    End Property

    ''' <summary>
    ''' Externe Bemerkung
    ''' </summary>
    Public ReadOnly Property ExterneBemerkung() As String Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.ExterneBemerkung
        Get
            ' Combines the "represented by" and "for the attention of" values of the fourth
            ' address. For example, "A" and "B" give "A", a line break, then "B"; if only one is
            ' filled, only that one is returned; if neither is filled, the result is "".
            Dim str As String = objAdr4.VertretenDurch

            If objAdr4.zuHänden <> "" Then
                If str <> "" Then
                    Return str & vbNewLine & objAdr4.zuHänden
                Else
                    Return objAdr4.zuHänden
                End If
            Else
                Return str
            End If
        End Get
    End Property

    ''' <summary>
    ''' Externe Bemerkung für Regieaufträge
    ''' </summary>
    Public Overridable ReadOnly Property ExterneBemerkungRegie() As String
        Get
            ' Always empty in this class; it exists only so that derived providers can override
            ' it.
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Private explicit implementations like this one pass base values to the interface without
    ''' adding public members of the same name.
    ''' </summary>
    Private ReadOnly Property IVorgangBuchungsdaten_Gegenkonto As String Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.Gegenkonto
        Get
            Return Gegenkonto
        End Get
    End Property

    Public ReadOnly Property KontoNr() As String Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.KontoNr
        Get
            Return Konto
        End Get
    End Property

    Public ReadOnly Property KST() As String Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.KST
        Get
            Return Kostenstelle
        End Get
    End Property

    Public ReadOnly Property Kundennummer() As Integer Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.Kundennummer
        Get
            ' The customer number comes from AdrNummer of the first address, whereas the hyperlink
            ' and archive code use its Nummer.
            Return objAdr1.AdrNummer
        End Get
    End Property

    Public Overridable ReadOnly Property ProzentSicherheitseinbehalt() As Double Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.ProzentSicherheitseinbehalt
        Get
            ' Defaults to 0 percent here; overridable, like Sicherheitseinbehalt below.
            Return 0
        End Get
    End Property

    Private ReadOnly Property IVorgangBuchungsdaten_Sachbearbeiter As String Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.Sachbearbeiter
        Get
            Return Sachbearbeiter
        End Get
    End Property

    Public Overridable ReadOnly Property Sicherheitseinbehalt() As Double Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.Sicherheitseinbehalt
        Get
            Return objSicherheitseinbehalt.Netto
        End Get
    End Property

    Private ReadOnly Property IVorgangBuchungsdaten_SkontoZiel As Integer Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.SkontoZiel
        Get
            Return Skontoziel
        End Get
    End Property

    Public ReadOnly Property SonstKey() As String Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.SonstKey
        Get
            ' Like the next two getters, this assigns to the property name, which VB returns as
            ' the result.
            SonstKey = strSonstKey
        End Get
    End Property

    Public ReadOnly Property VorgangDatum() As Date Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.VorgangDatum
        Get
            VorgangDatum = DruckDatum
        End Get
    End Property

    Public ReadOnly Property Zahlziel() As Integer Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.Zahlziel
        Get
            Zahlziel = Zahlungsziel
        End Get
    End Property

    Public Overrides ReadOnly Property AnzahlKopfRows As Integer
        Get
            ' The header dataset is treated as a single row for this provider.
            Return 1
        End Get
    End Property

    Public ReadOnly Property FaktorDW_HW As Double Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten.FaktorDW_HW
        Get
            ' Returns a fixed factor of 1 between print and main currency.
            Return 1
        End Get
    End Property

    ''' <summary>
    ''' Checks its inputs first, shows a message box and returns False on the first one missing, and
    ''' only then builds the Docbox debtor record and archives the file.
    ''' </summary>
    Public Overrides Function AusdruckInDocBoxArchivieren(ByVal CurrentDocboxProvider As Quatero.Docbox.ArchivProvider,
                                            ByVal PDFDateiname As String) As Boolean
        If IsStringLeer(PDFDateiname) Then
            MsgBox("Es wurde keine PDF Datei an die Docbox Archivierung übergeben!", MsgBoxStyle.Exclamation, "Druckengine Hinweis")
            Return False
        ElseIf CurrentDocboxProvider Is Nothing Then
            MsgBox("Es wurde kein DocboxArchivProvider übergeben!", MsgBoxStyle.Critical, "Druckengine Hinweis")
            Return False
        Else
            Dim objDebitor As New Quatero.Docbox.DocboxDebitor
            objDebitor.ProjektNr = AuftragNr
            objDebitor.Datum = DruckDatum
            ' Addresses are attached only when their number is positive; each is re-read through
            ' Nachlesen, and both the customer and the site address are looked up in the customer
            ' group.
            If objAdr1.Nummer > 0 Then
                objDebitor.AdrKunde = New Quatero.Adressen.Allgemein.Adresse(objAdr1.Nummer, Quatero.Adressen.Allgemein.AdrGruppe.Kunde)
                objDebitor.AdrKunde.Nachlesen()
            End If
            If objAdr3.Nummer > 0 Then
                objDebitor.AdrBaustelle = New Quatero.Adressen.Allgemein.Adresse(objAdr3.Nummer, Quatero.Adressen.Allgemein.AdrGruppe.Kunde)
                objDebitor.AdrBaustelle.Nachlesen()
            End If
            ' Picks the document type by comparing the status with the listed constants; if none
            ' matches, type and type number keep the record's defaults and the file is archived
            ' anyway.
            Select Case CInt(AuftragStatus)
                Case Z_Los
                    objDebitor.DokumentTyp = Quatero.Docbox.Allgemein.StrukturBase.DebitorDokumentenTyp.Angebot
                    objDebitor.DokumentTypNummer = SonstKey
                Case Z_Fremdleistung
                    objDebitor.DokumentTyp = Quatero.Docbox.Allgemein.StrukturBase.DebitorDokumentenTyp.Lieferschein
                    objDebitor.DokumentTypNummer = SonstKey
                Case Z_ZwischenSumme
                    objDebitor.DokumentTyp = Quatero.Docbox.Allgemein.StrukturBase.DebitorDokumentenTyp.Gutschrift
                    objDebitor.DokumentTypNummer = SonstKey
                Case Z_StundenLohn, Z_Zuschlag
                    objDebitor.DokumentTyp = Quatero.Docbox.Allgemein.StrukturBase.DebitorDokumentenTyp.Rechnung
                    objDebitor.DokumentTypNummer = SonstKey
                Case Z_Tit
                    objDebitor.DokumentTyp = Quatero.Docbox.Allgemein.StrukturBase.DebitorDokumentenTyp.Blankett
                    objDebitor.DokumentTypNummer = SonstKey
                Case Z_HauptAbschnitt
                    objDebitor.DokumentTyp = Quatero.Docbox.Allgemein.StrukturBase.DebitorDokumentenTyp.Baustellenauftrag
                    objDebitor.DokumentTypNummer = SonstKey
                Case Z_Abschnitt
                    objDebitor.DokumentTyp = Quatero.Docbox.Allgemein.StrukturBase.DebitorDokumentenTyp.Materialbedarfsliste
                    objDebitor.DokumentTypNummer = SonstKey
            End Select
            ' The result follows the provider's return value, and failure also shows a message
            ' box.
            If CurrentDocboxProvider.Archiviere_Debitor(objDebitor, PDFDateiname) Then
                Return True
            Else
                MsgBox("Bei der Archivierung ist ein Problem aufgetreten!" & vbCrLf & "Dokument wurde nicht archiviert.", MsgBoxStyle.Exclamation, "Quatero Docbox Archivierung")
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' This overload has no file name and passes Nothing to the shared ELO routine.
    ''' </summary>
    Public Overrides Function AusdruckInELOArchivieren(ByVal objELO As Quatero.Elo.ELO) As Boolean
        Return ELOArchivieren(objELO, Nothing)
    End Function

    Public Overrides Function AusdruckInELOArchivieren(ByVal objELO As Quatero.Elo.ELO,
                                                        ByVal PDFDateiname As String) As Boolean
        ' Passes the given file name on to the same routine as the overload above.
        Return ELOArchivieren(objELO, PDFDateiname)
    End Function
#End Region

End Class
