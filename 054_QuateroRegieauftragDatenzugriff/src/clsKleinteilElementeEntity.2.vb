' Supplies the small-parts order line with its line-type handling, print prices, package markers
' and validation. The two-letter Kennziffer is the stored form of the line type: Repl maps codes
' to AuftragPositionsarten values, Zeilentyp reads and writes through that table, and
' EingabeZeilentyp adds type-specific defaults on top. ZeilentypKalkulation refines the type from
' internal order numbers, and IsPositionMitPreis and DruckEP build on that refined type.
' PositionPrüfen refills the Fehler and Warnungen lists and then raises change notifications so
' bound flags and tooltips refresh. Option Compare Text makes the string comparisons and InStr
' searches here case-insensitive.
Option Compare Text

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Linq
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Daten
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Kostenueberwachung.Datenzugriff

Partial Public Class clsKleinteilElementeEntity : Inherits clsBaseProjektRegiePosition : Implements INotifyPropertyChanged, IEvrovanEingabeschemaToModel, IPositionDateilinkverarbeitung


    ''' <summary>
    ''' The previous line is worked out from this line's place in its parent collection, so the
    ''' setter ignores its value.
    ''' </summary>
    Public Overrides Property PrevPosition As clsBasePosition
        Get
            ' Without a parent collection there is no neighbour, and Nothing is returned.
            If ParentPositionCollection IsNot Nothing Then
                Try
                    Dim intIndex As Integer = ParentPositionCollection.IndexOf(Me)
                    ' A negative index means the line isn't in the collection. If the lookup of
                    ' the entry before it throws, the Catch swallows the exception and Nothing is
                    ' returned.
                    If Not intIndex < 0 Then Return ParentPositionCollection.Item(intIndex - 1)
                Catch ex As Exception
                End Try
            End If

            Return Nothing
        End Get
        Set(value As clsBasePosition)

        End Set
    End Property

    ' The order's lines are an ObservableCollection, no clsBasePositionCollection: the base's
    ' property can't hold them, so the line keeps its own reference.
    Private objParentKleinteilCollection As clsKleinteilElementeCollection
    ''' <summary>
    ''' Because this property is declared Shadows, code that reaches the line through a base-typed
    ''' reference sees the base property and not this field.
    ''' </summary>
    Public Shadows Property ParentPositionCollection As clsKleinteilElementeCollection
        Get
            Return objParentKleinteilCollection
        End Get
        Set(value As clsKleinteilElementeCollection)
            objParentKleinteilCollection = value
        End Set
    End Property

    ''' <summary>
    ''' The overhead percentage is read from and written to the order's default on Regieauftrag, not
    ''' stored on the line itself.
    ''' </summary>
    Public Overrides Property Gemeinkosten As Double
        Get
            Return Me.Regieauftrag.VorgabeGemeinkostenProzent
        End Get
        Set(value As Double)
            Me.Regieauftrag.VorgabeGemeinkostenProzent = value
            PropertyChanged("Gemeinkosten")
        End Set
    End Property

    ''' <summary>
    ''' Works like Gemeinkosten: the labour-cost percentage lives on the order's default value.
    ''' </summary>
    Public Overrides Property LohngebKosten As Double
        Get
            Return Me.Regieauftrag.VorgabeLohnGebKostenProzent
        End Get
        Set(value As Double)
            Me.Regieauftrag.VorgabeLohnGebKostenProzent = value
            PropertyChanged("LohngebKosten")
        End Set
    End Property

    ''' <summary>
    ''' Each pair maps a Kennziffer code to a line type. Lookups take the first match in array
    ''' order. Reading by code finds a unique entry, but writing by type picks the first code with
    ''' that type. For example, Z_Pos is shared by AP, AV, AA and TP, so it resolves to "AP", and
    ''' type 140 resolves to "AW".
    ''' </summary>
    Private Shared Function Repl() As Object
        Return New Object()() {New Object() {"AP", Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Pos},
                               New Object() {"AV", Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Pos},
                               New Object() {"AA", Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Pos},
                               New Object() {"LP", Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn},
                               New Object() {"TR", Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe1},
                               New Object() {"T2", Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe2},
                               New Object() {"T3", Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe3},
                               New Object() {"T4", Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe4},
                               New Object() {"LZ", Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Paket},
                               New Object() {"TB", Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Textbaustein},
                               New Object() {"TP", Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Pos},
                               New Object() {"ZU", Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag},
                               New Object() {"ZS", Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme},
                               New Object() {"SV", Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Sumzsubreport},
                               New Object() {"GK", Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Gesamtkalkulation},
                               New Object() {"AW", CType(140, Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)},
                               New Object() {"WV", CType(140, Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)},
                               New Object() {"WA", CType(140, Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)}}
    End Function

    ''' <summary>
    ''' Integer face of Zeilentyp for input controls. After the type is written, it fills defaults
    ''' that depend on the type the line has now.
    ''' </summary>
    Public Property EingabeZeilentyp As Integer
        Get
            Return Zeilentyp
        End Get
        Set(value As Integer)
            ' The old type is kept so the structure refresh at the end can tell whether a
            ' top-level hierarchy line was added or removed.
            Dim enmAlterZeilentyp As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten = Zeilentyp

            ' If the value isn't in the Repl table, the Zeilentyp setter changes nothing, and the
            ' branches below see the old type.
            Zeilentyp = CType(value, Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)

            If Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe1 Then
                ' A first-level hierarchy line takes its three text lines from the order's short
                ' texts at indexes 1 to 3.
                Text1 = Me.Regieauftrag.ProjektRegieVorgaben.Regie_Kurztext_Teilrechnung(1)
                Text2 = Me.Regieauftrag.ProjektRegieVorgaben.Regie_Kurztext_Teilrechnung(2)
                Text3 = Me.Regieauftrag.ProjektRegieVorgaben.Regie_Kurztext_Teilrechnung(3)
            ElseIf Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                Einheit = "%"
                ' Surcharge lines get "%" as unit and the default surcharge order number, then
                ' their short text is rebuilt.
                BestellNummer = CStr(Me.Regieauftrag.ProjektRegieVorgaben.Regie_Bestellnummer_Zuschlag())
                UpdateZuschlagSummeKurztext()
            ElseIf Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
                Einheit = ""
                BestellNummer = CStr(Me.Regieauftrag.ProjektRegieVorgaben.Regie_Bestellnummer_Zwischensumme())
                UpdateZuschlagSummeKurztext()
            ElseIf Zeilentyp = 140 Then
                ' For type 140 the unit becomes "AW", and a zero EP is seeded with the order's
                ' price per work value; an EP that was already entered is kept.
                Einheit = "AW"
                If EP = 0 Then EP = Me.Regieauftrag.PreisProArbeitswert
            End If

            PropertyChanged("EingabeZeilentyp")
            PropertyChanged("AnzeigeFarbeBrush")
            PropertyChanged("PosEingrenzungVisibility")

            ' The parent's structure data is rebuilt only when the line enters or leaves the first
            ' hierarchy level.
            If (enmAlterZeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe1 OrElse Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe1) AndAlso ParentPositionCollection IsNot Nothing Then ParentPositionCollection.StrukturdatenAktualisieren()
        End Set
    End Property

    ''' <summary>
    ''' The type is derived from Kennziffer and isn't stored separately.
    ''' </summary>
    Public Overrides Property Zeilentyp As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten
        Get
            ' AndAlso binds tighter than OrElse, so the table is used when there is no row, or
            ' when the row is valid and not detached. A detached or invalid row yields Z_Pos.
            If objRow Is Nothing OrElse ValidRow() AndAlso Not objRow.RowState = DataRowState.Detached Then
                For Each objPart As Array In Repl()
                    ' Under Option Compare Text this Object comparison ignores case, so "ap" also
                    ' matches "AP".
                    If objPart(0) = Me.Kennziffer Then
                        Return CInt(objPart(1))
                    End If
                Next
            End If

            Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Pos
        End Get
        Set(value As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
            ' Only the first table entry with the requested type is applied, because of the Exit
            ' For; a type missing from the table leaves the line untouched and raises no
            ' notification.
            For Each objPart In Repl()
                If objPart(1) = value Then
                    ' The hierarchy state is captured before Kennziffer changes so a switch in
                    ' either direction can be detected below.
                    Dim blnWarHierarchiestufe As Boolean = IsHierarchiestufe

                    ' Z_Pos always hits "AP" first. The Alternativ and Eventual flags then decide
                    ' between AA, AV and AP, so setting Z_Pos keeps an alternative or contingent
                    ' line marked as such.
                    If objPart(0) = "AP" Then
                        If Alternativ Then
                            Kennziffer = "AA"
                        ElseIf Eventual Then
                            Kennziffer = "AV"
                        Else
                            Kennziffer = CStr(objPart(0))
                        End If
                    Else
                        Kennziffer = CStr(objPart(0))
                    End If

                    PropertyChanged("Zeilentyp")
                    PropertyChanged("ZeilentypInteger")
                    PropertyChanged("EingabeZeilentyp")

                    ' A change into or out of a hierarchy level alters the tree, so the collection
                    ' is told about it and the cached colour is reset.
                    If (blnWarHierarchiestufe OrElse IsHierarchiestufe) AndAlso ParentPositionCollection IsNot Nothing Then
                        ParentPositionCollection.RaiseEvent_StrukturChanged()
                        blnFarbeInitialisiert = False
                        PropertyChanged("AnzeigeFarbe")
                    End If

                    ' Zeilentyp is read back here, so these branches see the type just written
                    ' through Kennziffer.
                    If Zeilentyp = 140 Then
                        ' Lines of type 140 use factor 1. EK is seeded with the price per work
                        ' value only when EK is zero and the collection uses work values.
                        Multi = 1
                        MultiZuschlag = 1
                        If EK = 0 AndAlso ParentPositionCollection.UseArbeitswerte Then EK = Me.Regieauftrag.PreisProArbeitswert
                    ElseIf Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
                        Multi = 1
                        MultiZuschlag = 1
                        ' Surcharge and subtotal lines need a quantity of at least 1 so their
                        ' amount isn't zeroed.
                        If Stueck = 0 Then Stueck = 1

                        ' A default range is filled only when the collection has more than one
                        ' line and the range bounds are still 0.
                        If ParentPositionCollection.Count > 1 Then
                            If VonPos = 0 Then
                                ' Inside a package, the range starts at the package start's
                                ' Zähler; otherwise it starts at the Zähler of the collection's
                                ' Item(1).
                                If IsPaketPos Then
                                    If PaketAnfang IsNot Nothing Then VonPos = CType(PaketAnfang, clsKleinteilElementeEntity).Zähler
                                Else
                                    VonPos = ParentPositionCollection.Item(1).Zähler
                                End If
                            End If

                            ' The range ends at the line just before this one by default. For
                            ' example, a surcharge added after Zähler 7 gets BisPos = 7.
                            If BisPos = 0 AndAlso PrevPosition IsNot Nothing Then BisPos = CType(PrevPosition, clsKleinteilElementeEntity).Zähler
                        End If
                    End If

                    PropertyChanged("AnzeigeFarbeBrush")
                    Exit For
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' True when the range covers exactly this line: VonPos, BisPos and Zähler are all equal.
    ''' </summary>
    Function IsMareonZuschlag() As Boolean
        Return Me.VonPos = Me.BisPos AndAlso Me.BisPos = Zähler
    End Function

    ''' <summary>
    ''' An internal order number decides the type used for calculation before Kennziffer does. For
    ''' example, an addition number gives Z_EUR_Zuschlag even on a line whose Kennziffer is "AP".
    ''' </summary>
    Public ReadOnly Property ZeilentypKalkulation As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten
        Get
            If Me.BestellNummer <> "" AndAlso Me.Regieauftrag IsNot Nothing AndAlso Me.Regieauftrag.GetInterneBestellnummern.IsInterneBestellnummer(Me.BestellNummer) Then
                Dim objBestellnummern As Quatero.ProjektRegieauftrag.Basis.clsInterneBestellnummern = Me.Regieauftrag.GetInterneBestellnummern()

                ' Addition maps to a fixed-amount surcharge. The multiplication kinds, VAT and the
                ' retention map to percentage surcharges. The sum kinds map to subtotals.
                If objBestellnummern.IsBestellNummer_Addition(Me.BestellNummer) Then
                    Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_EUR_Zuschlag
                ElseIf objBestellnummern.IsBestellNummer_Multiplikation(Me.BestellNummer) Then
                    Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag
                ElseIf objBestellnummern.IsBestellNummer_MultiplikationProz(Me.BestellNummer) Then       'Multiplikation Prozent
                    Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag
                ElseIf objBestellnummern.IsBestellNummer_MWST(Me.BestellNummer) Then       'Mehrwersteuer
                    Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag
                ElseIf objBestellnummern.IsBestellNummer_Sicherheitseinbehalt(Me.BestellNummer) Then
                    Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag
                ElseIf objBestellnummern.IsBestellNummer_SumMWST(Me.BestellNummer) Then
                    Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme
                ElseIf objBestellnummern.IsBestellNummer_Zwischensumme(Me.BestellNummer) Then       'Zwischensumme
                    Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme
                ElseIf objBestellnummern.IsBestellNummer_ZwischensummeBuchen(Me.BestellNummer) Then       'Zwischensumme zur buchung
                    Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme
                ElseIf objBestellnummern.IsBestellNummer_ZwischensummeFürProzent(Me.BestellNummer) Then   'Zwischensumme zur Berechnung Skonto/Rabatt
                    Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme
                ElseIf objBestellnummern.IsBestellNummer_ZwischensummeFürSkonto(Me.BestellNummer) Then   'Skontozwischensumme
                    Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme
                End If
            End If

            ' An internal number that matches none of the checks above, or a non-internal number,
            ' falls back to the same Kennziffer lookup as Zeilentyp.
            For Each objPart As Array In Repl()
                If objPart(0) = Me.Kennziffer Then
                    Return CInt(objPart(1))
                End If
            Next

            Return Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Pos
        End Get
    End Property

    Public Overrides Property ParentPos As clsBaseProjektRegiePosition
        Get
            Return MyBase.ParentPos
        End Get
        Set(value As clsBaseProjektRegiePosition)
            MyBase.ParentPos = value
        End Set
    End Property

    Public ReadOnly Property IstVorgangsPosition As Boolean
        Get
            ' Any line whose type isn't Kopfposition counts as a process line.
            Return (Not Me.Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Kopfposition)
        End Get
    End Property

    ''' <summary>
    ''' The displayed quantity is Stueck itself; the setter adds a notification for the display
    ''' binding.
    ''' </summary>
    Public Overrides Property AktAnzeigeMenge As Double
        Get
            Return Stueck
        End Get
        Set(value As Double)
            Stueck = value
            PropertyChanged("AktAnzeigeMenge")
        End Set
    End Property

    ''' <summary>
    ''' Message texts are joined with vbNewLine, and the two-character separator after the last one
    ''' is cut off. For example, "A" and "B" give "A" &amp; vbNewLine &amp; "B".
    ''' </summary>
    Public ReadOnly Property WarnungenToolTip As String
        Get
            Dim strToolTip As String = ""

            ' The field is checked instead of the property so reading the tooltip doesn't create
            ' an empty list.
            If objWarnungen IsNot Nothing Then
                For Each objMeldung As clsPositionFehlerWarnung In Me.Warnungen
                    strToolTip = strToolTip & objMeldung.Meldungstext & vbNewLine
                Next
            End If

            If strToolTip <> "" Then
                Return Left(strToolTip, Len(strToolTip) - 2)
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Built the same way as WarnungenToolTip, from the error list.
    ''' </summary>
    Public ReadOnly Property FehlerToolTip As String
        Get
            Dim strToolTip As String = ""

            If objFehler IsNot Nothing Then
                For Each objMeldung As clsPositionFehlerWarnung In Me.Fehler
                    strToolTip = strToolTip & objMeldung.Meldungstext & vbNewLine
                Next
            End If

            If strToolTip <> "" Then
                Return Left(strToolTip, Len(strToolTip) - 2)
            Else
                Return ""
            End If
        End Get
    End Property

#Region "Bindingherfähige Proxyproperties"
    ''' <summary>
    ''' Exposes the heating-label relevance flag directly so bindings don't need a nested path.
    ''' </summary>
    Public ReadOnly Property InfoIsHeatinglabelRelevant As Boolean
        Get
            Return Heatinglabel.HeizungslabelRelevant
        End Get
    End Property

    ''' <summary>
    ''' A line counts as alternative when Kennziffer is "AA", or when the Kennung string contains
    ''' "A" and bit 16 of Kennung is set.
    ''' </summary>
    Public Overrides Property Alternativ As Boolean
        Get
            If Me.Kennziffer = "AA" Then
                Return True
            Else
                Dim strKennung As String = KennungStringAufbauen(Me.Kennung)
                Return InStr(strKennung, "A") > 0 AndAlso (Me.Kennung And 16) = 16
            End If
        End Get
        Set(value As Boolean)
            ' Setting marks both Kennung bit 16 and Kennziffer "AA". Clearing subtracts 16 only
            ' while the getter still reports the flag, so the bit isn't subtracted twice.
            If value = True Then
                Me.Kennung = Me.Kennung Or 16
                Me.Kennziffer = "AA"
            Else
                If Me.Alternativ Then
                    Me.Kennung -= 16
                End If
            End If

            MyBase.Alternativ = value
        End Set
    End Property

    ''' <summary>
    ''' Mirrors Alternativ, with Kennziffer "AV", the letter "V" and bit 8 of Kennung.
    ''' </summary>
    Public Overrides Property Eventual As Boolean
        Get
            Dim strKennung As String = KennungStringAufbauen(Me.Kennung)

            If Me.Kennziffer = "AV" Then
                Return True
            Else
                Return InStr(strKennung, "V") > 0 AndAlso (Me.Kennung And 8) = 8
            End If
        End Get
        Set(value As Boolean)
            If value = True Then
                Me.Kennung = Me.Kennung Or 8
                Me.Kennziffer = "AV"
            Else
                If Me.Eventual Then
                    Me.Kennung -= 8
                End If
            End If

            MyBase.Eventual = value
        End Set
    End Property

    ''' <summary>
    ''' The value is kept in this class's own field rather than handed to the base, and no change is
    ''' notified.
    ''' </summary>
    Public Overrides Property Ignorieren As Boolean
        Get
            Return _Ignorieren
        End Get
        Set(value As Boolean)
            _Ignorieren = value
        End Set
    End Property
    Private _Ignorieren As Boolean

    Public Property Fixpreis As Boolean
        Get
            Return _Fixpreis
        End Get
        Set(value As Boolean)
            _Fixpreis = value
        End Set
    End Property
    Private _Fixpreis As Boolean

    ''' <summary>
    ''' The getter reads the "K" marker in KennungString. The setter appends "K" only when setting
    ''' True on a line that isn't ignored; setting False leaves KennungString alone here and only
    ''' passes the value to the base.
    ''' </summary>
    Public Overrides Property OhneBerechnung As Boolean
        Get
            Return InStr(Me.KennungString, "K") > 0
        End Get
        Set(value As Boolean)
            ' And evaluates both operands, and this only compares two Booleans, so the result is
            ' the same as with AndAlso.
            If value = True And Me.Ignorieren = False Then
                Me.KennungString &= "K"
            End If
            MyBase.OhneBerechnung = value
        End Set
    End Property

    Public Property IsBeschreibungsPos As Boolean
        Get
            Return _IsBeschreibungsPos
        End Get
        Set(value As Boolean)
            _IsBeschreibungsPos = value
        End Set
    End Property
    Private _IsBeschreibungsPos As Boolean

#End Region
    ''' <summary>
    ''' Prüft, ob die Position für die Druckausgabe relevant ist
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function IsPositionMitPreis() As Boolean

        ' A normal line has a price unless its order number starts with "$" and is internal. In
        ' that case only the addition, multiplication, percentage, VAT and retention kinds count
        ' as priced.
        If Me.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Pos Then
            If Me.BestellNummer <> "" AndAlso Left(Me.BestellNummer, 1) = "$" AndAlso Me.Regieauftrag IsNot Nothing AndAlso Me.Regieauftrag.GetInterneBestellnummern.IsInterneBestellnummer(Me.BestellNummer) Then
                Dim objBestellnummern As Quatero.ProjektRegieauftrag.Basis.clsInterneBestellnummern = Me.Regieauftrag.GetInterneBestellnummern()
                If objBestellnummern.IsBestellNummer_Addition(Me.BestellNummer) OrElse objBestellnummern.IsBestellNummer_Multiplikation(Me.BestellNummer) OrElse objBestellnummern.IsBestellNummer_MultiplikationProz(Me.BestellNummer) OrElse objBestellnummern.IsBestellNummer_MWST(Me.BestellNummer) Then
                    Return True
                ElseIf objBestellnummern.IsBestellNummer_Sicherheitseinbehalt(Me.BestellNummer) = True Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If

        Else
            ' Any other type is priced unless it is a hierarchy level, header, package, sub-report
            ' sum or text block, or it is calculated as a subtotal. Surcharge lines therefore
            ' count as priced.
            Return (Not Me.IsHierarchiestufe) AndAlso (Me.Zeilentyp <> Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Kopfposition) AndAlso (Me.Zeilentyp <> Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Paket) AndAlso (Me.Zeilentyp <> Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Sumzsubreport) AndAlso
                (Me.Zeilentyp <> Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Textbaustein) AndAlso (Me.ZeilentypKalkulation <> Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme)
        End If
    End Function

    Public Function DruckEPOhneProzZuAbschlag() As Double
        ' Labour and material unit prices without percentage surcharges are added and rounded to 2
        ' decimals.
        Return UtilDouble.SetNachkomma(LohnEPOhneProzZuschlag() + MaterialEPOhneProzZuschlag, 2)
    End Function

    ''' <summary>
    ''' Gibt den Anzeigepreis je Einheit aus
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DruckEP As Double
        Get
            'Zuschlagsposition liefert den Zuschlagsbetrag
            If Me.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                ' When the collection calculates in print currency, the surcharge amount comes
                ' from KalkDetails.Summe rounded to 4 decimals, or 0 when there are no details;
                ' otherwise Vk2 rounded to 4 decimals is used.
                If Me.ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.KalkulationInDruckwaehrung Then
                    If Me.KalkDetails IsNot Nothing Then
                        Return UtilDouble.SetNachkomma(Me.KalkDetails.Summe, 4)
                    Else
                        Return 0
                    End If
                Else
                    Return UtilDouble.SetNachkomma(Me.Vk2, 4)
                End If
                'Zwischensumme liefert die Kalkulationswerte als Ergebnis der Kalkulationen
            ElseIf Me.IsHierarchiestufe Then
                ' Hierarchy levels show their calculated total without rounding.
                If KalkDetails IsNot Nothing Then
                    Return KalkDetails.Summe
                Else
                    Return 0
                End If

            End If

            'Ab hier kann es sich nur um eine Stücklistenposition handeln
            If Me.ParentPositionCollection IsNot Nothing AndAlso Me.ParentPositionCollection.KalkulationInDruckwaehrung Then
                ' List-price calculation uses Vk1, otherwise Vk2 is used. The price is scaled by
                ' (1 + Rabatt) and converted with the order's rounding-table setting.
                If Me.Regieauftrag.ListenpreisKalkulation Then
                    Return ParentPositionCollection.BetragInDruckwaehrung(Me.Vk1 * (1.0 + Me.Rabatt), 2, Me.ParentPositionCollection.Regieauftrag.RundungstabelleVerwenden)
                Else
                    Return ParentPositionCollection.BetragInDruckwaehrung(Me.Vk2 * (1.0 + Me.Rabatt), 2, Me.ParentPositionCollection.Regieauftrag.RundungstabelleVerwenden)
                End If
            Else    'Wert in Basiswährung anzeigen
                If Me.Regieauftrag IsNot Nothing AndAlso Me.Regieauftrag.ListenpreisKalkulation Then
                    ' In base currency the same product is rounded to 2 decimals. For example, Vk2
                    ' = 50 and Rabatt = 0.2 give 60.00.
                    Return UtilDouble.SetNachkomma(Me.Vk1 * (1.0 + Me.Rabatt), 2)
                Else
                    Return UtilDouble.SetNachkomma(Me.Vk2 * (1.0 + Me.Rabatt), 2)
                End If
            End If
        End Get

        Set(ByVal Value As Double)
            ' Writing stores the raw EP. The getter computes from Vk1 or Vk2, so the value read
            ' back can differ from the value written.
            Me.EP = Value
            PropertyChanged("DruckEP")
        End Set
    End Property

    Public Overrides Property IsPaketEnde As Boolean
        Get
            ' The package end is the marker "E" in Paket.
            Return Me.Paket = "E"
        End Get
        Set(value As Boolean)
            If value = True Then
                Me.Paket = "E"
            Else
                ' Clearing only removes an "E", so clearing the end flag never wipes a start
                ' marker "A".
                If Me.Paket = "E" Then
                    Me.Paket = ""
                End If
            End If

            PropertyChanged("IsPaketEnde")
        End Set
    End Property

    Public Overrides Property IsPaketAnfang As Boolean
        Get
            ' The package start is the marker "A" in Paket; clearing works like IsPaketEnde.
            Return Me.Paket = "A"
        End Get
        Set(value As Boolean)
            If value = True Then
                Me.Paket = "A"
            Else
                If Me.Paket = "A" Then
                    Me.Paket = ""
                End If
            End If

            PropertyChanged("IsPaketAnfang")
        End Set
    End Property
    ''' <summary>
    ''' Prüft, ob die Druckoption "Einzelpreise aus" aktiv ist
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PaketEinzelpreiseAusgeben() As Boolean
        'Ist es das Paketanfang?
        If Me.IsPaketAnfang AndAlso (Me.Kennung And 256) = 256 Then
            ' The start line reads bit 256 of its own Kennung; package members read the same bit
            ' from their package start.
            Return True
        ElseIf Me.IsPaketPos AndAlso Not Me.PaketAnfang Is Nothing AndAlso (Me.PaketAnfang.Kennung And 256) = 256 Then
            Return True
        End If

        Return False
    End Function

    Public Overrides ReadOnly Property PaketOhneEinzelartikel As Boolean
        Get
            'Ist es das Paketanfang?
            If Me.IsPaketAnfang AndAlso (Me.Kennung And 2) = 2 Then
                ' Only a package start can report this, via bit 2 of its Kennung.
                Return True
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Überprüft die Position auf typische Benutzerfehler
    ''' </summary>
    ''' <remarks>Die Informationen werden in die FehlerListe eingetragen</remarks>
    Public Overrides Sub PositionPrüfen()
        ' blnHatFehler is never read; the result is the content of Fehler and Warnungen.
        Dim blnHatFehler As Boolean = False
        Dim objSuche As clsKleinteilElementeEntity

        ' The lists are rebuilt from scratch on every check, so old messages don't pile up.
        Me.Fehler.Clear()
        Me.Warnungen.Clear()

        ' Ignored and description lines skip the package, price and range checks. The
        ' heating-label and XRechnung checks below still run for them.
        If Not Me.Ignorieren AndAlso Not Me.IsBeschreibungsPos Then

            If Me.IsPaketAnfang Then
                'Gibt es ein Paketende?
                objSuche = NextPosition
                If Me.AktAnzeigeMenge = 0 Then Me.Warnungen.Add(New clsPositionFehlerWarnung("Paketanfang ohne Menge"))

                ' The search walks forward to the next package marker. Another start found first
                ' records the nested-start error. Setting objSuche to Nothing also makes the check
                ' after the loop add its error.
                Do While Not objSuche Is Nothing
                    If objSuche.IsPaketEnde Then
                        Exit Do
                    ElseIf objSuche.IsPaketAnfang Then
                        Me.Fehler.Add(New clsPositionFehlerWarnung("Paketanfang innerhalb eines Pakets"))
                        objSuche = Nothing
                        Exit Do
                    Else
                        objSuche = objSuche.NextPosition
                    End If

                Loop

                ' objSuche is Nothing either when the list ran out without an end or when a nested
                ' start stopped the search.
                If objSuche Is Nothing Then
                    Me.Fehler.Add(New clsPositionFehlerWarnung("Paketanfang ohne Paketende"))
                End If

            ElseIf Me.IsPaketEnde Then
                'Gibt es ein Paketanfang?
                objSuche = PrevPosition

                ' The search walks backwards in the same way. Meeting another end first adds the
                ' same error here and again after the loop.
                Do While Not objSuche Is Nothing
                    If objSuche.IsPaketAnfang Then
                        Exit Do
                    ElseIf objSuche.IsPaketEnde Then
                        Me.Fehler.Add(New clsPositionFehlerWarnung("Paketende ohne Paketanfang"))
                        objSuche = Nothing
                        Exit Do
                    Else
                        objSuche = objSuche.PrevPosition
                    End If

                Loop

                If objSuche Is Nothing Then
                    Me.Fehler.Add(New clsPositionFehlerWarnung("Paketende ohne Paketanfang"))
                End If
            End If


            ' Surcharge lines are exempt from the zero-price warning, because their DruckEP is a
            ' surcharge amount.
            If Me.IsPositionMitPreis AndAlso Me.Zeilentyp <> Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag AndAlso Me.DruckEP = 0 Then Me.Warnungen.Add(New clsPositionFehlerWarnung("Position ohne Preis"))

            ' A line with a unit price but quantity 0 prints a price that adds nothing, so it is
            ' flagged.
            If Me.AktAnzeigeMenge = 0 And Me.DruckEP <> 0 AndAlso Me.IsPositionMitPreis Then Me.Warnungen.Add(New clsPositionFehlerWarnung("Position mit Einzelpreis aber Menge=0"))

            'Eingrenzung wirklich vorhanden?
            If Me.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag OrElse Me.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
                ' Both bounds of the surcharge or subtotal range must resolve in the parent
                ' collection; each bound that doesn't resolve gets its own error.
                If ParentPositionCollection.Item(Me.VonPos) Is Nothing Then
                    Me.Fehler.Add(New clsPositionFehlerWarnung("Ungültige Positionseingrenzung - Startposition nicht gefunden"))
                End If
                If ParentPositionCollection.Item(Me.BisPos) Is Nothing Then
                    Me.Fehler.Add(New clsPositionFehlerWarnung("Ungültige Positionseingrenzung - Endeposition nicht gefunden"))
                End If
            End If

        End If

        ' Prüfungen für Heizungslabel
        If Me.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Gesamtkalkulation Then
            ' The whole-order line checks the order's heating-label selection; every other line
            ' checks its own label data for completeness.
            If Not Me.ParentPositionCollection.Regieauftrag.Heatinglabel.AuswahlOK Then
                Me.Fehler.Add(New clsPositionFehlerWarnung("Daten für Heizungslabel nicht korrekt"))
                PropertyChanged("HatFehler")
            End If
        ElseIf Me.Heatinglabel.DatenNichtKomplett Then
            Me.Fehler.Add(New clsPositionFehlerWarnung("Daten für Heizungslabel nicht korrekt"))
            PropertyChanged("HatFehler")
        End If

        ' Prüfungen für Faktur-E
        If Me.ParentPositionCollection.XRechnungBedingungenPruefen Then
            ' Messages are only collected when the list exists. It is refreshed first, then each
            ' entry goes to Fehler or Warnungen according to its Art.
            If XRechnungMeldungen IsNot Nothing Then
                RefreshXRechnungMeldungen()
                For Each fehlerWarnung As clsPositionFehlerWarnung In XRechnungMeldungen
                    If fehlerWarnung.Art = clsPositionFehlerWarnung.TypArt.Fehler Then
                        Me.Fehler.Add(fehlerWarnung)
                    Else
                        Me.Warnungen.Add(fehlerWarnung)
                    End If
                Next
            End If
        Else
            ' When XRechnung checks are off, the marker flags are reset, but only when set, so no
            ' needless property writes happen.
            If IsGleicheOZPosition Then IsGleicheOZPosition = False
            If IsEingrenzungPosition Then IsEingrenzungPosition = False
        End If


        ' The lists were changed in place, so the derived flags and tooltips are notified
        ' explicitly to refresh bindings.
        PropertyChanged("HatFehler")
        PropertyChanged("HatWarnungen")
        PropertyChanged("WarnungenToolTip")
        PropertyChanged("FehlerToolTip")

    End Sub


    ''' <summary>
    ''' Reading this creates the warning list if needed and reports whether it holds any entry.
    ''' </summary>
    Public Overrides ReadOnly Property HatWarnungen As Boolean
        Get
            Return Me.Warnungen.Count > 0
        End Get
    End Property

    Public Overrides ReadOnly Property HatFehler As Boolean
        Get
            Return Me.Fehler.Count > 0
        End Get
    End Property

    Public ReadOnly Property Fehler As ObservableCollection(Of clsPositionFehlerWarnung)
        Get
            ' The list is created on first access, and callers always get a list rather than
            ' Nothing.
            If objFehler Is Nothing Then
                objFehler = New ObservableCollection(Of clsPositionFehlerWarnung)
            End If

            Return objFehler
        End Get
    End Property

    Public ReadOnly Property Warnungen As ObservableCollection(Of clsPositionFehlerWarnung)
        Get
            ' The warning list is created lazily in the same way.
            If objWarnungen Is Nothing Then
                objWarnungen = New ObservableCollection(Of clsPositionFehlerWarnung)
            End If

            Return objWarnungen
        End Get
    End Property

End Class
