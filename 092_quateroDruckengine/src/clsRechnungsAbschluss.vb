' Produces the closing block of an invoice printout as an ordered list of elements such as
' discounts, VAT, rule lines and page breaks. clsRechnungsAbschluss owns the list and gives each
' added element its data provider. ElementAusgeben prints one element: it seeds the element with
' the running total, lets it compute, writes its print fields and adds the element's GP to the
' total. Elements must therefore be output in index order, each seeing the total that includes all
' earlier amounts. The abstract base also replaces text placeholders in the label, with VAT
' figures chosen by the provider's MWSTArt.
Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis


''' <summary>
''' Insgesamt wird ein normaler Nachlass behandelt wie die MWST
''' -> Kann auf alles angewendet werden
''' </summary>
Public Class clsRechnungsAbschluss

    ''' <summary>
    ''' A VB Collection is 1-based, so Item and ElementAusgeben expect indices from 1 to Count.
    ''' </summary>
    Dim objColElemente As New Collection()
    Property BetragFürSkontoBerechnung As Double
    ''' <summary>
    ''' Running total carried from element to element across successive ElementAusgeben calls.
    ''' </summary>
    Property GesamtSumme As Double
    Dim DatenProvider As clsBaseProjektRegieDatenProvider


    Public Function Count() As Long
        Count = objColElemente.Count
    End Function

    Public Function Item(ByVal Index As Long) As clsRechnungsAbschlussElement
        Item = objColElemente(Index)
    End Function

    ''' <summary>
    ''' DruckFormate is not assigned here and must be set on the element before output, because
    ''' InfoPreis and placeholder replacement use it.
    ''' </summary>
    Public Sub Add(ByVal E As clsRechnungsAbschlussElement)
        E.DatenProvider = DatenProvider
        objColElemente.Add(E)
    End Sub

    ''' <summary>
    ''' The order is required: the total must be in place before ElementBerechnen, and GP is added
    ''' only afterwards. Example: total 1000, discount with Menge -0.1 gives GP -100 and a total of
    ''' 900. A following VAT element with Menge 0.19 then gives GP 171 and a total of 1071.
    ''' </summary>
    Sub ElementAusgeben(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal Index As Long)
        Dim E As clsRechnungsAbschlussElement = Item(Index)
        E.GesamtSumme = GesamtSumme
        E.ElementBerechnen()
        E.DruckfelderDefinieren(DatenEmpfänger)
        ' This is written after the element's own fields, so it holds for every closing line
        ' whatever DruckfelderDefinieren set.
        DatenEmpfänger.SetField("ÜbertragDrucken", "NEIN")
        GesamtSumme += E.GP
    End Sub

    Sub New(ByVal DatenProvider As clsBaseProjektRegieDatenProvider)
        Me.DatenProvider = DatenProvider
    End Sub
End Class

''' <summary>
''' By default an element computes nothing and has GP 0, so plain line elements leave the running
''' total unchanged.
''' </summary>
Public MustInherit Class clsRechnungsAbschlussElement

    Property DatenProvider As clsBaseProjektRegieDatenProvider
    ''' <summary>
    ''' Only the VAT element returns True. The MWSTBerechnet property is a separate settable flag
    ''' and is not derived from this function.
    ''' </summary>
    Overridable Function MWSTBerechnung() As Boolean
        Return False
    End Function
    Property MWSTBerechnet As Boolean
    Property DruckFormate As clsDruckFormate
    Overridable Property GesamtSumme As Double
    Overridable Property Menge As Double = 0
    Overridable Function InfoPreis() As String
        Return ""
    End Function
    Overridable Function GP() As Double
        Return 0
    End Function
    Overridable Property Bezeichnung As String = ""
    Public MustOverride Function Zeilentyp() As String
    Overridable Sub ElementBerechnen()

    End Sub
    ''' <summary>
    ''' All print fields are cleared through the provider first, so values from the previous line do
    ''' not carry over.
    ''' </summary>
    Overridable Sub DruckfelderDefinieren(ByVal DruckdatenEmpfänger As clsLLDruckDatenEmpfänger)
        DatenProvider.DruckfelderLeerSetzen(DruckdatenEmpfänger)
        DruckdatenEmpfänger.SetField("Infopreis", Me.InfoPreis)
        DruckdatenEmpfänger.SetField("Zeilentyp", Me.Zeilentyp)
        DruckdatenEmpfänger.SetField("Bezeichnung", StdPlatzhalterErsetzen(Bezeichnung, DatenProvider))
    End Sub

    ''' <summary>
    ''' Replacements ignore case because of CompareMethod.Text. Placeholders not listed here stay in
    ''' the text as written.
    ''' </summary>
    Friend Overridable Function StdPlatzhalterErsetzen(ByVal T As String, ByVal DatenProvider As clsBaseProjektRegieDatenProvider) As String
        StdPlatzhalterErsetzen = T
        StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[Summe]", DruckFormate.FormatWährung(GesamtSumme), Compare:=CompareMethod.Text)
        StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[Menge%]", DruckFormate.FormatMengeProzent(Menge), Compare:=CompareMethod.Text)
        StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[Menge]", DruckFormate.FormatMenge(CStr(Menge)), Compare:=CompareMethod.Text)

        StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[MWSTSatz%]", DruckFormate.FormatMWSTSatz(DatenProvider.MWSTSatzVoll), Compare:=CompareMethod.Text)

        ' Only MWSTArt 0 and 2 fill [MWSTBetrag], [BN_Betrag] and [BN_Bez]. For 3, 4 or any other
        ' value they stay unreplaced.
        Select Case DatenProvider.MWSTArt
            Case 0 'MWSTArt_Brutto
                ' With the flag set, the total is treated as gross: 119 at rate 0.19 gives net
                ' 100.00 and VAT 19.00. Without it, the total is net: 100 gives VAT 19.00 and
                ' gross 119.00.
                If MWSTBerechnet Then
                    StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[MWSTBetrag]", DruckFormate.FormatWährung(GesamtSumme - Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(GesamtSumme / (1 + DatenProvider.MWSTSatzVoll), 2)), Compare:=CompareMethod.Text)
                    StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[BN_Betrag]", DruckFormate.FormatWährung(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(GesamtSumme / (1 + DatenProvider.MWSTSatzVoll), 2)), Compare:=CompareMethod.Text)
                    StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[BN_Bez]", DruckFormate.PH_BN_Text_Netto, Compare:=CompareMethod.Text)
                Else
                    StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[MWSTBetrag]", DruckFormate.FormatWährung(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(GesamtSumme * DatenProvider.MWSTSatzVoll, 2)), Compare:=CompareMethod.Text)
                    StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[BN_Betrag]", DruckFormate.FormatWährung(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(GesamtSumme * DatenProvider.MWSTSatzVoll, 2) + GesamtSumme), Compare:=CompareMethod.Text)
                    StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[BN_Bez]", DruckFormate.PH_BN_Text_Brutto, Compare:=CompareMethod.Text)
                End If
            Case 3, 4
                'Keine MWST
            Case 2 'MWSTArt_Netto
                ' Netto always uses the gross-to-net split, whatever MWSTBerechnet holds.
                StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[MWSTBetrag]", DruckFormate.FormatWährung(GesamtSumme - Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(GesamtSumme / (1 + DatenProvider.MWSTSatzVoll), 2)), Compare:=CompareMethod.Text)
                StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[BN_Betrag]", DruckFormate.FormatWährung(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(GesamtSumme / (1 + DatenProvider.MWSTSatzVoll), 2)), Compare:=CompareMethod.Text)
                StdPlatzhalterErsetzen = Replace(StdPlatzhalterErsetzen, "[BN_Bez]", DruckFormate.PH_BN_Text_Netto, Compare:=CompareMethod.Text)
        End Select
    End Function

End Class


Public Class clsRechAbschlussNachlass
    Inherits clsRechnungsAbschlussElement
    Dim dblNachlass As Double = 0

    Overrides Function Zeilentyp() As String
        Zeilentyp = "RechnungZwischensumme"
    End Function

    Overrides Function GP() As Double
        GP = dblNachlass
    End Function

    Overrides Function InfoPreis() As String
        ' For blank-form output, the amount is replaced by the text DruckFormate supplies for
        ' blanks.
        If DatenProvider.AusgabeAlsBlankett Then
            InfoPreis = DruckFormate.Blankett_InfoPreisAusgabe
        Else
            InfoPreis = DruckFormate.FormatWährung(dblNachlass)
        End If
    End Function

    ''' <summary>
    ''' Menge is a fraction of the running total, and a negative value yields a deduction. Example:
    ''' 1000 with -0.05 gives -50.00. The element's own total becomes 950, so [Summe] in its label
    ''' shows the reduced amount.
    ''' </summary>
    Overrides Sub ElementBerechnen()
        dblNachlass = Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(GesamtSumme * Menge, 2)
        GesamtSumme += dblNachlass
    End Sub
End Class

Public Class clsRechAbschlussMWST
    Inherits clsRechnungsAbschlussElement
    Dim dblMWSTBetrag, dblBruttoBetrag As Double

    Overrides Function MWSTBerechnung() As Boolean
        Return True
    End Function

    Overrides Function Zeilentyp() As String
        Return "RechnungZwischensumme"
    End Function

    Overrides Function GP() As Double
        GP = dblMWSTBetrag
    End Function

    Overrides Function InfoPreis() As String
        InfoPreis = DruckFormate.FormatWährung(dblMWSTBetrag)
    End Function

    ''' <summary>
    ''' Example: total 1000 with Menge 0.19 gives 190.00. The element's own total is not changed, so
    ''' [Summe] in its label still shows the net amount.
    ''' </summary>
    Overrides Sub ElementBerechnen()
        dblMWSTBetrag = Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(GesamtSumme * Menge, 2)
        dblBruttoBetrag = GesamtSumme + dblMWSTBetrag
    End Sub

    Overrides Property Bezeichnung() As String
        Get
            Bezeichnung = MyBase.Bezeichnung
        End Get
        Set(ByVal value As String)
            MyBase.Bezeichnung = value
        End Set
    End Property
End Class

''' <summary>
''' Rule-line elements only set a Zeilentyp. With GP 0 they leave the running total as it was.
''' </summary>
Public Class clsRechAbschlussLinieDoppelt
    Inherits clsRechnungsAbschlussElement

    Overrides Function Zeilentyp() As String
        Zeilentyp = "DoppelStrich"
    End Function
End Class

Public Class clsRechAbschlussLinieEinfach
    Inherits clsRechnungsAbschlussElement

    Overrides Function Zeilentyp() As String
        Zeilentyp = "SummenStrich"
    End Function
End Class

Public Class clsRechAbschlussSeitenumbruch
    Inherits clsRechnungsAbschlussElement

    Overrides Function Zeilentyp() As String
        Zeilentyp = ""
    End Function

    ''' <summary>
    ''' The base field writing is skipped entirely, so no fields are cleared or set and Zeilentyp is
    ''' never printed. ElementAusgeben still sets ÜbertragDrucken afterwards.
    ''' </summary>
    Overrides Sub DruckfelderDefinieren(ByVal DruckdatenEmpfänger As clsLLDruckDatenEmpfänger)
        DruckdatenEmpfänger.SeitenumbruchEinfügen()
    End Sub
End Class
