' Provides the order-position behaviour of a project position: the row type, the identifier bit
' field Kennung and its text form, the ordinal number OZ with mask formatting, and the quantities,
' including which quantity field is displayed. Each value is read from the bound data row objRow
' when one is usable, and otherwise from a private field, and every setter raises change
' notifications so bound views refresh. The Kennung setter is the hub: flag properties such as
' Alternativ, Fixpreis or IsPaketAnfang set or clear one bit through it, and it walks the
' following positions to keep package membership (IsPaketPos) consistent before asking the parent
' collection for a background recheck. The guard flags blnKennungUpdate and blnKennungStringUpdate
' stop Kennung and KennungString from re-entering each other's setters. Option Compare Text makes
' every string comparison here case-insensitive.
Option Compare Text
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag
Imports System.ServiceModel
Imports Quatero.Basis
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Basis.Vorgaben
Imports System.ComponentModel
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.ProjektRegieauftrag.Basis.clsProjektRegieauftragDaten

Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition

#Region "Membervariablen"

    ''' <summary>
    ''' Backing fields for the three flat-price share properties below; their setters only store the
    ''' value, without touching the data row or raising change notifications.
    ''' </summary>
    Dim _PauschalLohnEP As Double

    Dim _PauschalMaterialEP As Double

    Dim _PauschalFremdEP As Double
#End Region

    Public Overrides Property Zeilentyp() As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten
        Get
            ' The row is used only while it is valid and not marked deleted; otherwise
            ' intZeilentyp is returned, which also holds the type for positions that have no row
            ' yet.
            If ValidRow() AndAlso PosAusDataTableGelöscht() = False Then
                Zeilentyp = UtilInt.NZ(objRow("ZeilenTyp"))
            Else
                Return intZeilentyp
            End If
        End Get
        Set(ByVal value As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
            ' Captures the hierarchy-level state before the change, so the structure data can be
            ' refreshed when the position becomes or stops being a hierarchy level.
            Dim Hs_war = IsHierarchiestufe
            ' An unchanged type returns at once, so assigning the same type again raises no
            ' notifications and triggers no recalculation.
            If Zeilentyp <> value Then
                ' In bidder-editing mode, for positions without a NACHTRKZ value, type changes are
                ' restricted. Switching to Z_ZwischenSumme passes. Switching to
                ' ArbeitszeitPosition, Z_Fremdleistung or Z_Pos passes only when the current type
                ' is Z_Pos, Z_Seitenvorschub, Z_Fremdleistung or ArbeitszeitPosition. Every other
                ' target is dropped silently by returning.
                If (Not (ParentPositionCollection Is Nothing)) _
                    AndAlso ParentPositionCollection.Projektauftrag.GAEB_Modus_Bieter_Bearbeitung _
                    AndAlso NACHTRKZ = "" Then
                    Select Case value
                        Case evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme
                            'nix
                        Case evrovanProjektauftrag.AuftragPositionsarten.ArbeitszeitPosition,
                                evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung,
                                evrovanProjektauftrag.AuftragPositionsarten.Z_Pos
                            If Not (Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos _
                                OrElse Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Seitenvorschub _
                                OrElse Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung _
                                OrElse Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.ArbeitszeitPosition) Then
                                Return
                            End If
                        Case Else
                            Return
                    End Select
                End If
                ' Turning a subtotal into a normal position seeds the direct price from the
                ' printed unit price with multiplier 1, so the shown amount is kept. This must run
                ' before the new type is stored, while Zeilentyp still reads the old type.
                If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme AndAlso value = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos Then
                    MultiDirekt = 1
                    EPDirekt = DruckEP
                End If
                ' The new type goes into the row when one is bound, otherwise into the private
                ' field; from here on, every read of Zeilentyp returns the new type.
                If (objRow Is Nothing) Then
                    intZeilentyp = value
                Else
                    objRow("ZeilenTyp") = value
                End If
                ' Surcharge and subtotal rows always carry a direct multiplier of 1.
                If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                    MultiDirekt = 1
                End If
                If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
                    MultiDirekt = 1
                End If
                ' Every effective type change resets both surcharge-base flags to true, whatever
                ' they were before.
                ZuschlagAufLohn = True
                ZuschlagAufMaterial = True
                PropertyChanged("IsHierarchiestufe", False, False)
                If Not (ParentPositionCollection Is Nothing) Then
                    ' The structure data is refreshed when the position is a hierarchy level
                    ' either before or after the change, so levels that are added and levels that
                    ' are removed are both covered.
                    If IsHierarchiestufe OrElse Hs_war Then
                        ParentPositionCollection.StrukturdatenAktualisieren("000001")
                    End If
                End If
                ' The display number format depends on both the type and Kennung, so it is
                ' recomputed here and again in the Kennung setter.
                TmpFormatZahl = FormatID(Zeilentyp, Kennung)
                PropertyChanged("Zeilentyp", True)
                PropertyChanged("ZeilentypInteger")
                ' Type-specific defaults follow. Surcharge and subtotal rows get the unit "%" and
                ' a normal surcharge base, page breaks get multiplier 1 with no unit and no
                ' percentage, and work-time and work-value rows get multiplier 1 plus the
                ' project's standard unit, but only when no unit is set yet.
                If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag OrElse Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
                    UpdateZuschlagSummeKurztext()
                    PropertyChanged("VonPositionCollection")
                    PropertyChanged("BisPositionCollection")
                    Einheit = "%"
                    ZuschlagAufNormal = True
                    ZuschlagNormAltEvtlKennung = 0
                ElseIf Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Seitenvorschub Then
                    Multi = 1
                    ProzentZuAbschlag = 0
                    Einheit = ""
                ElseIf Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.ArbeitszeitPosition Then
                    Multi = 1
                    If Einheit = "" AndAlso Not (Projektauftrag Is Nothing) Then
                        Einheit = Projektauftrag.DruckStandardtexte.MengeneinheitStundenlohn
                    End If
                ElseIf Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert Then
                    Multi = 1
                    LohnMinutenDirekt = 0
                    If Einheit = "" AndAlso Not (Projektauftrag Is Nothing) Then
                        Einheit = Projektauftrag.DruckStandardtexte.MengeneinheitArbeitswert
                    End If
                    ' An existing unit price is kept; only a zero EP is filled from the project's
                    ' price per work value, and only when the collection uses work values.
                    If EP = 0 AndAlso ParentPositionCollection.UseArbeitswerte = True Then
                        EP = Projektauftrag.PreisProArbeitswert
                    End If
                End If
                ' Once the defaults are in place, the read-only state is refreshed, recalculation
                ' is forced and the position is validated; a background recalculation of the whole
                ' order starts only when validation found no error.
                UpdateReadOnlyProperties()
                'Kalkulationszwang erzeugen
                NeuKalkulieren = True
                PositionPrüfen()
                If HatFehler = False Then
                    If Not (ParentPositionCollection Is Nothing) Then
                        ParentPositionCollection.AuftragImHintergrundKalkulieren()
                    End If
                End If
                PropertyChanged("AnzeigeFarbeBrush")
            End If
        End Set
    End Property

#Region "Kennung"
    ''' <summary>
    ''' Writes the type without any of the bidder-mode rules, defaults, structure refresh or
    ''' recalculation done by Zeilentyp; it only stores the value and raises the related
    ''' notifications.
    ''' </summary>
    Property ZeilentypDirekt() As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten
        Get
            Return Zeilentyp
        End Get
        Set(ByVal value As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
            If (objRow Is Nothing) Then
                intZeilentyp = value
            Else
                objRow("ZeilenTyp") = value
            End If
            PropertyChanged(
                "Zeilentyp",
                "ZeilentypDirekt", "ZeilentypInteger", "ZeilentypIntegerDirekt", "AnzeigeFarbeBrush")
        End Set
    End Property

    ''' <summary>
    ''' Combines this position's flags with those of its package start and of every ancestor. The
    ''' package start contributes its Kennung minus S_B, so a member does not inherit the
    ''' start-of-package bit itself. The parent's value is itself inherited, so the recursion
    ''' reaches the root. Example: own S_A and parent S_F give S_A Or S_F.
    ''' </summary>
    Public Overridable ReadOnly Property KennungAuchGeerbt() As Integer
        Get
            KennungAuchGeerbt = Kennung
            If IsPaketPos AndAlso Not (IsPaketAnfang) AndAlso Not (PaketAnfang Is Nothing) Then
                KennungAuchGeerbt = KennungAuchGeerbt _
                                    Or DirectCast(PaketAnfang, clsBaseAuftragPosition).Kennung - evrovanProjektauftrag.S_B
            End If
            If ParentPos IsNot Nothing Then
                KennungAuchGeerbt = KennungAuchGeerbt Or ParentPos.KennungAuchGeerbt
            End If
        End Get
    End Property
    ''' <summary>
    ''' Builds the display text from the inherited flag set rather than from this position's own
    ''' Kennung alone.
    ''' </summary>
    Public Overridable ReadOnly Property KennungStringAuchGeerbt() As String
        Get
            Return KennungStringAufbauenGeerbte(KennungAuchGeerbt)
        End Get
    End Property

    Public Overrides Property Kennung() As Integer
        Get
            ' Same source rule as Zeilentyp: the row is used only while it is valid and not
            ' deleted, otherwise intKennung is returned.
            If ValidRow AndAlso PosAusDataTableGelöscht() = False Then
                Return UtilInt.NZ(objRow("Kennung"))
            Else
                Return intKennung
            End If
        End Get
        Set(ByVal value As Integer)
            ' Captures package start, package end and long-text printing before the change; the
            ' branches below compare against these values to detect transitions.
            Dim PaketAnf_war = IsPaketAnfang
            Dim PaketEnd_war = IsPaketEnde
            Dim Lgt_war = IsKennungLangtextDrucken()
            ' Re-entrancy guard: any Kennung assignment made while this setter is still running is
            ' ignored completely.
            If blnKennungUpdate = False Then
                blnKennungUpdate = True
                ' In bidder-editing mode the incoming value is not stored as given. The current
                ' Kennung is kept and only the S_F and S_K bits present in the new value are
                ' added, so no other bit can change and those two cannot be cleared here. Example:
                ' current S_A and new S_F give S_A Or S_F.
                If (Not (ParentPositionCollection Is Nothing)) _
                    AndAlso ParentPositionCollection.Projektauftrag.GAEB_Modus_Bieter_Bearbeitung Then
                    Dim oldval = Kennung
                    If AB_Pos_F(value) Then
                        oldval = oldval Or evrovanProjektauftrag.S_F
                    End If
                    If AB_OhneBerechnung(value) Then
                        oldval = oldval Or evrovanProjektauftrag.S_K
                    End If
                    value = oldval
                End If
                If objRow Is Nothing Then
                    intKennung = value
                Else
                    objRow("Kennung") = value
                End If
                PropertyChanged("Kennung", True)
                PropertyChanged("KennungAuchGeerbt")
                PropertyChanged("KennungStringAuchGeerbt")
                PropertyChanged("LangtextWirdGedruckt")
                PropertyChanged("IsPaketAnfang")
                PropertyChanged("IsPaketEnde")
                PropertyChanged("Alternativ")
                PropertyChanged("Eventual")
                PropertyChanged("Ignorieren")
                TmpFormatZahl = FormatID(Zeilentyp, Kennung)
                ' The text form is rebuilt from the number unless the change came from the
                ' KennungString setter, which stores its own text.
                If Not blnKennungStringUpdate Then
                    KennungString_Direkt = KennungStringAufbauen(value)
                End If
                Dim cur As clsAuftragPosition
                ' Package start set or removed. As a start, the following positions are marked as
                ' package members up to and including the next package end. When the start is
                ' removed, membership is cleared on every following position up to the end of the
                ' list. Long-text notifications go along the way if long-text printing changed.
                If (IsPaketAnfang OrElse PaketAnf_war) Then
                    IsPaketPos = IsPaketAnfang
                    cur = NextPosition
                    While cur IsNot Nothing
                        If IsKennungLangtextDrucken() <> Lgt_war Then
                            cur.PropertyChanged("LangtextWirdGedruckt")
                        End If
                        If IsPaketAnfang Then
                            If cur.IsPaketEnde Then
                                cur.IsPaketPos = True
                                Exit While
                            Else
                                cur.IsPaketPos = True
                            End If
                        Else
                            cur.IsPaketPos = False
                        End If
                        cur = cur.NextPosition
                    End While
                    ParentPositionCollection.PositionenImHintergrundPruefen()
                ElseIf IsPaketEnde Then
                    IsPaketPos = IsPaketEnde
                    cur = NextPosition
                    While cur IsNot Nothing
                        If cur.IsPaketAnfang OrElse cur.IsPaketEnde Then
                            Exit While
                        Else
                            cur.IsPaketPos = False
                            cur = cur.NextPosition
                        End If
                    End While
                    ParentPositionCollection.PositionenImHintergrundPruefen()
                ElseIf PaketEnd_war Then
                    If Not PrevPosition Is Nothing Then
                        IsPaketPos = CType(PrevPosition, clsBaseAuftragPosition).IsPaketPos
                    End If
                    cur = NextPosition
                    While cur IsNot Nothing
                        If cur.IsPaketAnfang OrElse cur.IsPaketEnde Then
                            Exit While
                        Else
                            cur.IsPaketPos = IsPaketPos
                            cur = cur.NextPosition
                        End If
                    End While
                    ParentPositionCollection.PositionenImHintergrundPruefen()
                Else
                    ' Without any package involvement only the price output is refreshed; the
                    ' package branches above ask the collection for a background recheck instead.
                    UpdatePreisAusgabe()
                End If
                ' When a hierarchy level changes long-text printing, the positions below it (those
                ' for which HierarchieKleiner(Me) holds) are notified, so their
                ' LangtextWirdGedruckt is read again.
                If IsHierarchiestufe AndAlso IsKennungLangtextDrucken() <> Lgt_war Then
                    cur = NextPosition
                    While cur IsNot Nothing AndAlso cur.HierarchieKleiner(Me)
                        cur.PropertyChanged("LangtextWirdGedruckt")
                        cur = cur.NextPosition
                    End While
                End If
                PropertyChanged("AnzeigeFarbeBrush")
                ' The guard is cleared before the final DruckGP notification, so a Kennung
                ' assignment made in response to that notification is processed normally.
                blnKennungUpdate = False
                PropertyChanged("DruckGP", False)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Writes the raw number without the guard, the bidder-mode merge, the package walk or the
    ''' rebuild of the text form; the KennungString setter relies on this to avoid overwriting the
    ''' text it has just stored.
    ''' </summary>
    Property KennungDirekt() As Integer
        Get
            Return Kennung
        End Get
        Set(ByVal value As Integer)
            If (objRow Is Nothing) Then
                intKennung = value
            Else
                objRow("Kennung") = value
            End If
            PropertyChanged(cKennungStringDirekt)
            PropertyChanged("Kennung")
            PropertyChanged("AnzeigeFarbeBrush")
            PropertyChanged("DruckGP", False)
        End Set
    End Property
    Public Property KennungString() As String
        Get
            ' Unlike the other getters, this one does not check ValidRow; only a missing row or a
            ' deleted one falls back to strKennungString.
            If objRow Is Nothing OrElse PosAusDataTableGelöscht() Then
                Return strKennungString
            Else
                Return objRow("KennungString").ToString
            End If
        End Get
        Set(ByVal value As String)
            ' Null becomes empty and the text is upper-cased before parsing. When
            ' AB_KennungStringCheck accepts the text, it yields the number in Kz, and both the
            ' text and the number are stored. When it rejects the text, the text is stored anyway
            ' and the number keeps its old value.
            If Not blnKennungStringUpdate Then
                Dim PaketAnf_war = IsPaketAnfang
                Dim PaketEnd_war = IsPaketEnde
                If value Is Nothing Then
                    value = ""
                End If
                blnKennungStringUpdate = True
                value = value.ToUpper
                Dim Kz As Integer
                If AB_KennungStringCheck(value, Kz) Then
                    Dim Lgt_war = IsKennungLangtextDrucken()
                    If (objRow Is Nothing) Then
                        strKennungString = value
                    Else
                        objRow("KennungString") = value
                    End If
                    ' When the Kennung setter is already running, it writes the number itself, so
                    ' only the text is stored here.
                    If Not blnKennungUpdate Then
                        ' Goes through KennungDirekt rather than Kennung, so the number is not
                        ' turned back into a generated string that would replace the user's text.
                        KennungDirekt = Kz
                        PropertyChanged("LangtextWirdGedruckt")
                        If IsHierarchiestufe AndAlso IsKennungLangtextDrucken() <> Lgt_war Then
                            Dim cur = NextPosition
                            While cur IsNot Nothing AndAlso cur.HierarchieKleiner(Me)
                                cur.PropertyChanged("LangtextWirdGedruckt")
                                cur = cur.NextPosition
                            End While
                        End If
                        ' A moved package start or end triggers a structure refresh; every
                        ' accepted text also queues a background recheck of the positions.
                        If PaketAnf_war <> IsPaketAnfang OrElse PaketEnd_war <> IsPaketEnde Then
                            ParentPositionCollection.StrukturdatenAktualisieren("")
                        End If
                        ParentPositionCollection.PositionenImHintergrundPruefen()
                    End If
                Else
                    If (objRow Is Nothing) Then
                        strKennungString = value
                    Else
                        objRow("KennungString") = value
                    End If
                End If
                PropertyChanged("KennungString", True)
                PropertyChanged("EingabeKennungString")
                PropertyChanged("Kennung")
                PropertyChanged("KennungStringAuchGeerbt")
                PropertyChanged("KennungAuchGeerbt")
                PropertyChanged("IsPaketAnfang")
                PropertyChanged("IsPaketEnde")
                PropertyChanged("Alternativ")
                PropertyChanged("Eventual")
                PropertyChanged("Ignorieren")
                PropertyChanged("AnzeigeFarbeBrush")
                ' The guard is cleared only after all notifications, so KennungString assignments
                ' made by notification handlers are ignored.
                blnKennungStringUpdate = False
            End If
        End Set
    End Property
    Property KennungString_Direkt() As String
        Get
            ' Uses only ValidRow, unlike KennungString, which checks for deletion instead; the
            ' setter stores the text exactly as given, with no parsing, no upper-casing and no
            ' change to the number.
            If Not ValidRow() Then
                Return strKennungString
            Else
                Return objRow("KennungString").ToString
            End If
        End Get
        Set(ByVal value As String)
            If (objRow Is Nothing) Then
                strKennungString = value
            Else
                objRow("KennungString") = value
            End If
            PropertyChanged("KennungString", True)
            PropertyChanged("KennungStringAuchGeerbt")
            PropertyChanged("DruckGP", False)
        End Set
    End Property

    ''' <summary>
    ''' Returns the ancestors ordered from the root down to the direct parent. Example: for C with
    ''' parent B and grandparent A, the result is A, B. The same collection instance is cleared and
    ''' refilled on each read, so a list returned earlier changes when the property is read again.
    ''' </summary>
    ReadOnly Property ListeParentsToRoot As Collection(Of clsBaseAuftragPosition)
        Get
            If objListeParentsToRoot Is Nothing Then
                objListeParentsToRoot = New Collection(Of clsBaseAuftragPosition)
            Else
                objListeParentsToRoot.Clear()
            End If
            Dim par = ParentPos
            While par IsNot Nothing
                objListeParentsToRoot.Insert(0, par)
                par = par.ParentPos
            End While
            Return objListeParentsToRoot
        End Get
    End Property

    Public Overrides Property Alternativ() As Boolean
        Get
            Return AB_Pos_A(Kennung)
        End Get
        Set(ByVal value As Boolean)
            ' Setting uses Or, so it is harmless when the bit is already set; clearing subtracts
            ' the bit only when it is present, because subtracting an absent bit would alter other
            ' bits. Alternativ, Eventual, Ignorieren, OhneBerechnung, Pauschal and the package
            ' flags all follow this pattern through the Kennung setter.
            If value Then
                Kennung = Kennung Or evrovanProjektauftrag.S_A
            Else
                If Alternativ Then
                    Kennung = Kennung - evrovanProjektauftrag.S_A
                End If
            End If
            ' After the bit is changed, the base class still receives the new value.
            MyBase.Alternativ = value
        End Set
    End Property

    Public Overrides Property Eventual() As Boolean
        Get
            Return AB_Pos_V(Kennung)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Kennung = Kennung Or evrovanProjektauftrag.S_V
            Else
                If Eventual Then
                    Kennung = Kennung - evrovanProjektauftrag.S_V
                End If
            End If
            MyBase.Eventual = value
        End Set
    End Property

    Public Overrides Property Ignorieren() As Boolean
        Get
            Return AB_Pos_I(Kennung)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Kennung = Kennung Or evrovanProjektauftrag.S_I
            Else
                If Ignorieren Then
                    Kennung = Kennung - evrovanProjektauftrag.S_I
                End If
            End If
            MyBase.Ignorieren = value
        End Set
    End Property

    Public Property Fixpreis As Boolean
        Get
            ' Fixed price is inherited: it holds when this position's own bit is set or any
            ' ancestor has a fixed price.
            If AB_Pos_F(Kennung) Then
                Return True
            ElseIf Not ParentPos Is Nothing Then
                Return ParentPos.Fixpreis
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Kennung = Kennung Or evrovanProjektauftrag.S_F
            Else
                ' Tests the position's own bit rather than the inherited Fixpreis, so clearing
                ' never subtracts S_F when only an ancestor carries it; in that case Fixpreis
                ' still reads true afterwards.
                If AB_Pos_F(Kennung) Then
                    Kennung = Kennung - evrovanProjektauftrag.S_F
                End If
            End If
            PropertyChanged("Fixpreis", False)
        End Set
    End Property

    Public Overrides Property OhneBerechnung() As Boolean
        Get
            Return AB_OhneBerechnung(Kennung)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Kennung = Kennung Or evrovanProjektauftrag.S_K
            Else
                If OhneBerechnung Then
                    Kennung = Kennung - evrovanProjektauftrag.S_K
                End If
            End If
            PropertyChanged("OhneBerechnung", False)
        End Set
    End Property
    Public Overrides Property Pauschal() As Boolean
        Get
            Return AB_IsPauschalArtikel(Kennung)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Kennung = Kennung Or evrovanProjektauftrag.S_P
            Else
                If Pauschal Then
                    Kennung = Kennung - evrovanProjektauftrag.S_P
                End If
            End If
            PropertyChanged("Pauschal", False)
        End Set
    End Property
    ''' <summary>
    ''' 3/6/22 new - Anteil des Pauschalpreises , DB-Wert
    ''' </summary>
    ''' <value>DB-Wert</value>
    ''';3/7/22
    Public Property PauschalLohnEP As Double
        Get
            Return _PauschalLohnEP
        End Get
        Set(value As Double)
            _PauschalLohnEP = value
        End Set
    End Property

    ''' <summary>
    ''' pauschalMaterialEP, dB-Wert
    ''' </summary>
    ''' 3/7/22
    Public Property PauschalMaterialEP As Double
        Get
            Return _PauschalMaterialEP
        End Get
        Set(value As Double)
            _PauschalMaterialEP = value
        End Set
    End Property
    ''' <summary>
    ''' 3/7/22 pauschalFremdEP, DB-Wert
    ''' </summary>
    Public Property PauschalFremdEP As Double
        Get
            Return _PauschalFremdEP
        End Get
        Set(value As Double)
            _PauschalFremdEP = value
        End Set
    End Property
    Public Overrides Property UsePauschalpreisAnteil() As Boolean
        Get
            ' Reads true only when the base flag is set and the parent collection prints
            ' flat-price articles; the setter stores only the base flag, so reading the value back
            ' can still give false.
            Return MyBase.UsePauschalpreisAnteil AndAlso Not ParentPositionCollection Is Nothing AndAlso ParentPositionCollection.PauschalArtikelDrucken
        End Get
        Set(value As Boolean)
            MyBase.UsePauschalpreisAnteil = value
        End Set
    End Property

    Public ReadOnly Property IsBeschreibungsPos As Boolean
        Get
            ' A description position has zero quantity and either a blank OZ or a zero printed
            ' unit price. Example: Menge 0 with OZ "" qualifies, while Menge 0 with OZ "01.02" and
            ' DruckEP 12.5 does not; package starts never qualify.
            Return Menge = 0 AndAlso (OZ.Trim = "" OrElse DruckEP = 0) AndAlso Not IsPaketAnfang
        End Get
    End Property

    Public Property IsPauschalPosition As Boolean
        Get
            ' Inherited through the parents like Fixpreis; the Equals(Me) test stops the recursion
            ' when a position is its own parent.
            If AB_IsPauschalArtikel(Kennung) Then
                Return True
            ElseIf ParentPos Is Nothing OrElse ParentPos.Equals(Me) Then
                Return False
            Else
                Return ParentPos.IsPauschalPosition
            End If
        End Get
        Set(value As Boolean)
            If value Then
                Kennung = Kennung Or evrovanProjektauftrag.S_P
            ElseIf AB_IsPauschalArtikel(Kennung) Then
                Kennung = Kennung - evrovanProjektauftrag.S_P
            End If
            PropertyChanged("IsPauschalPosition", False)
        End Set
    End Property

    Public Overrides Property IsPaketEnde() As Boolean
        Get
            Return AB_IsPaketEnde(Kennung)
        End Get
        Set(ByVal value As Boolean)
            ' Goes through the Kennung setter, so setting or clearing the end flag also runs its
            ' package-membership walk over the following positions.
            If value Then
                Kennung = Kennung Or evrovanProjektauftrag.S_E
            Else
                If IsPaketEnde Then
                    Kennung = Kennung - evrovanProjektauftrag.S_E
                End If
            End If
            PropertyChanged("IsPaketEnde", False)
        End Set
    End Property
    Public Overrides Property IsPaketAnfang() As Boolean
        Get
            Return AB_IsPaketAnfang(Kennung)
        End Get
        Set(ByVal value As Boolean)
            ' Goes through the Kennung setter as well, so the start flag re-marks the following
            ' positions as package members or clears their membership.
            If value Then
                Kennung = Kennung Or evrovanProjektauftrag.S_B
            Else
                If IsPaketAnfang Then
                    Kennung = Kennung - evrovanProjektauftrag.S_B
                End If
            End If
            PropertyChanged("IsPaketAnfang", False)
        End Set
    End Property
#End Region

#Region "OZ und Menge"
    Public Overrides Property OZFormatiert() As String
        Get
            ' Lazily cached: the formatted number is rebuilt when blnOZFormatieren is set, or when
            ' the cache is empty while OZ is not. With a free mask, or without a project, the raw
            ' OZ is used; an empty OZ under a fixed mask leaves the cache as it is.
            If blnOZFormatieren OrElse (strOZFormatiert = "" AndAlso OZ <> "") Then
                If Projektauftrag Is Nothing Then
                    strOZFormatiert = OZ
                Else
                    If Projektauftrag.OZMaskeWahlfrei Then
                        strOZFormatiert = OZ
                    Else
                        If OZ <> "" Then
                            strOZFormatiert = FormatiereOZ(OZ, Projektauftrag.OZMaske)
                        End If
                    End If
                End If
                blnOZFormatieren = False
            End If
            Return strOZFormatiert
        End Get
        Set(value As String)
            ' With a free mask the input is stored unchanged. Otherwise a dot is dropped wherever
            ' both the input and OZMASKEWPFFormat have one at the same index, and input beyond the
            ' format's length is appended unchanged. Example: format "99.99" with input "01.023"
            ' gives "0102" plus "3", so "01023". Empty input changes nothing but still notifies.
            If Projektauftrag.OZMaskeWahlfrei Then
                OZDirekt = value
                strOZFormatiert = OZ
            ElseIf value <> "" Then
                Dim neue_OZDirekt As String = ""
                Dim Format As String
                Format = Projektauftrag.OZMASKEWPFFormat
                Dim MaxIndex As Integer = Math.Min(value.Length, Format.Length) - 1
                For i = MaxIndex To 0 Step -1
                    If value(i) = "." AndAlso "." = Format(i) Then
                        Continue For
                    End If
                    neue_OZDirekt = String.Concat(value(i), neue_OZDirekt)
                Next
                If Format.Length < value.Length Then
                    neue_OZDirekt += value.Substring(Format.Length, value.Length - Format.Length)
                End If
                OZDirekt = neue_OZDirekt
                strOZFormatiert = FormatiereOZ(OZDirekt, Projektauftrag.OZMaske)
            End If
            PropertyChanged("OZFormatiert")
        End Set
    End Property
    Public Overridable Property OZDirekt() As String
        Get
            If ValidRow() Then
                Return objRow("OZ").ToString
            Else
                Return OZ
            End If
        End Get
        Set(value As String)
            blnOZFormatieren = True
            If ValidRow() Then
                ' The row is written only when the column is null or the trimmed texts differ, so
                ' whitespace-only differences cause no write and no notification.
                If IsDBNull(objRow("OZ")) OrElse objRow("OZ").ToString.Trim <> value.Trim Then
                    objRow("OZ") = value
                    PropertyChanged("OZDirekt", True)
                    PropertyChanged("OZ", True)
                    blnOZFormatieren = True
                    PropertyChanged("OZFormatiert", False)
                End If
            Else
                ' Without a usable row, the value goes through the OZ property, which keeps the
                ' value and marks the formatted cache stale.
                OZ = value
                PropertyChanged("OZDirekt", True)
            End If
        End Set
    End Property
    Public Overrides Property OZ() As String
        Get
            Return MyBase.OZ
        End Get
        Set(value As String)
            ' The formatted cache is marked stale only on a real change; the dependent properties
            ' are notified at the same point.
            If MyBase.OZ <> value Then
                MyBase.OZ = value
                blnOZFormatieren = True
                PropertyChanged("OZFormatiert")
                PropertyChanged("IsBeschreibungsPos")
            End If
        End Set
    End Property
    Public Overridable Property OZ28() As String
        Get
            Return strOZ28
        End Get
        Set(value As String)
            strOZ28 = value
            PropertyChanged("OZ28")
        End Set
    End Property

    Public ReadOnly Property MEReadOnly As Boolean
        Get
            ' The unit field is read-only for subtotal and surcharge rows, without a collection or
            ' when editing is disabled, and in bidder mode of a GAEB project at offer status when
            ' the quantity is not free and NACHTRKZ is empty.
            If Not (Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme _
            AndAlso Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag) Then
                Return True
            ElseIf ParentPositionCollection Is Nothing OrElse ParentPositionCollection.AllowEdit = False Then
                Return True
            ElseIf Projektauftrag.IstGaeb AndAlso
                    Projektauftrag.GAEB_Modus_Bieter AndAlso
                    AuftragStatusFürUnterpos = TypAuftragStatus.StatusAngebot AndAlso
                    GAEB_FrMenge = False AndAlso
                    NACHTRKZ = "" Then
                Return True
            End If
            Return False
        End Get
    End Property


    Public Overrides ReadOnly Property AktAnzeigeMengeAusmultipliziert() As Double
        Get
            ' Package members are multiplied by their package start's displayed quantity. Example:
            ' start 3 and member 2 give 6, while the start itself returns its own quantity.
            If IsPaketPos AndAlso Not IsPaketAnfang Then
                Return PaketAnfang.AktAnzeigeMenge * AktAnzeigeMenge
            Else
                Return AktAnzeigeMenge
            End If
        End Get
    End Property
    ''' <summary>
    ''' A scratch quantity kept in the object only; it is not written to the row.
    ''' </summary>
    Public Property TempMenge As Double
        Get
            Return dblTempMenge
        End Get
        Set(ByVal value As Double)
            dblTempMenge = value
            PropertyChanged("TempMenge", False)
        End Set
    End Property

    Public Overrides Property Menge() As Double
        Get
            Return MyBase.Menge
        End Get
        Set(ByVal value As Double)
            If MyBase.Menge <> value Then
                MyBase.Menge = value
                ' Menge notifies with True as the third argument and also updates
                ' IsBeschreibungsPos, whereas MengeDirekt passes False and skips that second
                ' notification.
                PropertyChanged("Menge", True, True)
                PropertyChanged("IsBeschreibungsPos", False)
            End If
        End Set
    End Property
    Public Overridable Property MengeDirekt() As Double
        Get
            Return MyBase.Menge
        End Get
        Set(ByVal value As Double)
            If MyBase.Menge <> value Then
                MyBase.Menge = value
                PropertyChanged("Menge", True, False)
            End If
        End Set
    End Property
    Public ReadOnly Property MaterialEingabeOK() As Boolean
        Get
            If Not (ParentPositionCollection Is Nothing) Then
                If ParentPositionCollection.AllowEdit Then
                    ' A problem is flagged only for editable Z_Pos, work-time and third-party rows
                    ' whose calculation is not OK and whose quantity plus measured quantity is
                    ' positive. Such a row then passes only when bit 0 of KalkManuellNichtOk is
                    ' clear and EP times Multi is non-zero. Example: EP 10 with Multi 0 fails.
                    ' Every other case returns True.
                    If Not KalkIstOK _
                    AndAlso (Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos _
                             OrElse Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.ArbeitszeitPosition _
                             OrElse Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung) _
                    AndAlso Menge + MengeAufmass > 0 Then
                        Return (KalkManuellNichtOk And 1) = 0 AndAlso EP * Multi <> 0
                    End If
                End If
            End If
            Return True
        End Get
    End Property
#End Region

#Region "DrucksteuerungPreisSchluess"

#Region "MEngeneinheiten"

    Public Property AktSchluesselAnzeigeFeld As String
        Get
            ' Stored on the parent collection, so every position in the collection shares one
            ' value; there is no fallback when the collection is missing.
            Return ParentPositionCollection.AktSchluesselAnzeigeFeld
        End Get
        Set(value As String)
            ParentPositionCollection.AktSchluesselAnzeigeFeld = value
            PropertyChanged("AktSchluesselAnzeigeFeld")
            PropertyChanged("AnzeigeSchluessel")
        End Set
    End Property
    Public Overridable Property AktAnzeigeMengenFeld As String
        Get
            ' Also shared across the collection; without a collection, reads give "Menge" and
            ' writes are discarded.
            If Not ParentPositionCollection Is Nothing Then
                Return ParentPositionCollection.AktAnzeigeMengenFeld
            Else
                Return "Menge"
            End If
        End Get
        Set(value As String)
            If Not ParentPositionCollection Is Nothing Then
                ParentPositionCollection.AktAnzeigeMengenFeld = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The AktAnzeigeMengenFeld setter raises no notifications, so this must be called after the
    ''' displayed field changes to refresh the quantity bindings.
    ''' </summary>
    Public Sub MengenAnzeigeGeaendert()
        PropertyChanged("AktAnzeigeMenge", False, True)
        PropertyChanged("AktAnzeigeMengenFeld", False, False)
    End Sub
    Public ReadOnly Property AktAnzeigeMengenFeld_Aufmass As Boolean
        Get
            ' Under Option Compare Text these comparisons ignore case.
            Return AktAnzeigeMengenFeld = "Aufmaß"
        End Get
    End Property
    Public ReadOnly Property AktAnzeigeMengenFeld_Menge As Boolean
        Get
            Return AktAnzeigeMengenFeld = "Menge"
        End Get
    End Property
    Public ReadOnly Property AktAnzeigeMengenFeld_Lieferschein As Boolean
        Get
            Return AktAnzeigeMengenFeld = "MengeLieferschein"
        End Get
    End Property
    Public ReadOnly Property AktAnzeigeMengenFeld_TempMenge As Boolean
        Get
            Return AktAnzeigeMengenFeld = "TempMenge"
        End Get
    End Property

    Public Overrides Property AktAnzeigeMenge() As Double
        Get
            ' An active calculation cache takes precedence over every quantity field. Otherwise
            ' the field name picks the source, accepting both long and short spellings; unknown
            ' names read Menge, but writes to unknown names are discarded while the notification
            ' is still raised.
            If Not (objKalkDatenCache Is Nothing) Then
                Return objKalkDatenCache.Menge
            Else
                Select Case AktAnzeigeMengenFeld
                    Case "Menge"
                        Return Menge
                    Case "TempMenge"
                        Return TempMenge
                    Case "MengeAufmass", "Aufmaß"
                        Return MengeAufmass
                    Case "MengeLieferschein", "Lieferschein"
                        Return MengeLieferschein
                    Case Else
                        Return Menge
                End Select
            End If
        End Get
        Set(ByVal value As Double)
            If Not (objKalkDatenCache Is Nothing) Then
                objKalkDatenCache.Menge = value
            Else
                Select Case AktAnzeigeMengenFeld
                    Case "Menge"
                        Menge = value
                    Case "TempMenge"
                        TempMenge = value
                    Case "MengeAufmass", "Aufmaß"
                        MengeAufmass = value
                    Case "MengeLieferschein", "Lieferschein"
                        MengeLieferschein = value
                End Select
            End If
            PropertyChanged("AktAnzeigeMenge", False)
        End Set
    End Property
    Public Function IsPositionOhnePreis() As Boolean
        ' A position has no price when it is a subtotal, either by its own type or by its
        ' calculation type, a blank line, Grundinfo or HauptAnfang, or when HierarchieHöher(0)
        ' holds.
        Return Not (Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme _
                              AndAlso ZeilentypKalkulation() <> evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme _
                              AndAlso Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Z_Leerzeilen _
                              AndAlso Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Grundinfo _
                              AndAlso Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.HauptAnfang) _
                              OrElse HierarchieHöher(0)
    End Function
    Public Overrides Function IsPositionMitPreis() As Boolean
        Return Not IsPositionOhnePreis()
    End Function

    Public ReadOnly Property PositionsWerteKalkulieren As Boolean
        Get
            ' Reduces to: the values are calculated when the position has a price, is a package
            ' start, is a subtotal, or HierarchieHöher(0) holds.
            Return Not (Not IsPositionMitPreis() _
                        AndAlso Not IsPaketAnfang _
                        AndAlso Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme _
                        AndAlso Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme) _
                    OrElse HierarchieHöher(0)
        End Get
    End Property
    ''' <summary>
    ''' wird z.Z. nur bei Rechnungspositionen verwendet.
    ''' </summary>
    Public Overridable Sub UpdatePreisInfoAnzeige()
        ' Only raises the two notifications; the views bound to them re-read the values.
        PropertyChanged("PreisInfo_Multi")
        PropertyChanged("Einkaufmulti")
    End Sub

#End Region
#End Region
End Class
