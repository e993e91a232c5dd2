' Copies, resets, selects and partly calculates order positions that are linked in a chain through
' PrevPosition and NextPosition. InitTempCopy gets a scratch position from the owning collection
' and fills it from this one. CopyFromBaseAuftragPosition copies values field by field, guided by
' copy-option flags and GAEB read-only states. The Selected1 and Selected2 setters and Children
' walk the NextPosition chain to reach a hierarchy level's or package's members.
' ParentPositionCollection supplies the shared state used here: the Projektauftrag, the selection
' veto callback and print-currency rounding. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Imports System.Threading
Imports Quatero.Artikel.Suchen
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Interfaces
Imports Quatero.ProjektRegieauftrag.Basis.clsProjektRegieauftragDaten
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows
Imports Quatero.Basis.WPF
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.GOBD.Interfaces
Imports Quatero.Basis.Registry
Imports Quatero.Basis.DataSets
Imports Quatero.Projektauftrag.Datenzugriff.DataSets


Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits clsBaseProjektRegiePosition


    '**************************************************************************************************
    ' Zusätzliche Properties für POSITIONEN 
    ' (Daraus werden POSITIONEN generiert, kann also NICHT auf PROJEKTRECHNUNGSPOSITIONEN
    ' übertragen werden !!!
    '**************************************************************************************************
#Region "Zusätzliche Properties für POSITIONEN"

    ''' <summary>
    ''' Created on first read and kept afterwards, so callers always get a collection, never
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property Warnungen As ObservableCollection(Of clsPositionFehlerWarnung)
        Get
            If objWarnungen Is Nothing Then
                objWarnungen = New ObservableCollection(Of clsPositionFehlerWarnung)
            End If

            Return objWarnungen
        End Get
    End Property
    ''' <summary>
    ''' Handler for changes to the warnings collection; it re-raises the two derived properties,
    ''' since their values depend on what the collection holds.
    ''' </summary>
    Private Sub WarnungenCollectionChanged(sender As Object, e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        MyBase.PropertyChanged(NameOf(HatWarnungen),
                               NameOf(WarnungenToolTip))
    End Sub

#End Region
    '**************************************************************************************************
    '**************************************************************************************************

    'Wird für die Suche und zum Kopieren im Kalkulationseditor gebraucht...
    Public Property IsTempPos As Boolean
        Get
            ' Marks a scratch position made by InitTempCopy, not a real entry of the order.
            Return blnIsTempPos
        End Get
        Set(value As Boolean)
            blnIsTempPos = value
        End Set
    End Property

    '**************************************************************************************************
    ' Kopieren in die Temp-Position für die Suche und den Kalkulationseditor
    '**************************************************************************************************
#Region "Kopieren in die Temp-Position für die Suche und den Kalkulationseditor"

    ''' <summary>
    ''' Copies P's values onto this position, honouring the Kopieroptionen bit flags and, if
    ''' CheckGAEB is True, leaving fields alone that GAEB has made read-only on this position. When
    ''' P is not a hierarchy level, Projektauftrag is read, so this position must then belong to a
    ''' collection.
    ''' </summary>
    Public Sub CopyFromBaseAuftragPosition(P As clsBaseAuftragPosition,
                                           Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen,
                                           CheckGAEB As Boolean)
        ' Set for the whole copy and cleared at the end, so setters that react to price changes
        ' don't fire for each field assigned along the way.
        UpdatePreisAusgabeUnterdrücken = True

        ArtikelAuswahl = P.ArtikelAuswahl
        ArtikelNummer = P.ArtikelNummer
        ArtikelAuswahl = P.ArtikelAuswahl
        ZuschlagAufLohnMatBeides = P.ZuschlagAufLohnMatBeides
        ZuschlagNormAltEvtlKennung = P.ZuschlagNormAltEvtlKennung
        ' The Direkt setters are used for these fields, as for several below, rather than the
        ' plain property setters.
        ZeilentypDirekt = P.Zeilentyp
        KennungDirekt = P.Kennung
        KennungString_Direkt = P.KennungString

        OZ = P.OZ
        OZ28 = P.OZ28

        '2023-08-09: PreisPro müssen wir ersetzen (vor EP setzen!),
        'da sein Setzen in PositionToDataRow aus Performanzgründen unterdrückt wird...
        PreisPro = P.PreisPro

        ' Aufmass quantity is only taken over where this position allows it to be edited, whatever
        ' CheckGAEB says.
        If Not MengeAufmassReadOnly Then MengeAufmass = P.MengeAufmass

        ' GE/ERLTE MENGE nicht bei GAEB
        If Not CheckGAEB OrElse Not MengeReadOnly Then
            ' With CheckGAEB off, the quantity is always copied; with it on, only if the target's
            ' Menge is editable.
            Menge = P.Menge
        End If

        ' Flags are tested by masking, so several options can be combined in one Kopieroptionen
        ' value.
        If (Kopieroptionen And ProjektRegieGlobals.TypPositionKopieroptionen.MitOhneEP) = ProjektRegieGlobals.TypPositionKopieroptionen.MitOhneEP Then
            EPDirekt = P.EPDirekt
        End If
        MWSTID = P.MWSTID

        ProzentZuAbschlag = P.ProzentZuAbschlag
        PreisInfoArt = P.PreisInfoArt
        PreisInfoPreis = P.PreisInfoPreis

        Para35Anteil = P.Para35Anteil
        AuslösungProStd = P.AuslösungProStd

        Zu_Material = P.Zu_Material
        Zu_Lohn = P.Zu_Lohn
        Zu_Fremd = P.Zu_Fremd
        Zu_Material_EK = P.Zu_Material_EK
        Zu_Lohn_EK = P.Zu_Lohn_EK
        Zu_Fremd_EK = P.Zu_Fremd_EK

        GaebEP = P.GaebEP
        GaebGP = P.GaebGP

        EPAUFGL = P.EPAUFGL
        MA = P.MA
        In_Auftrag_Positionen_gemovt = P.In_Auftrag_Positionen_gemovt

        ' GAEB text and status fields are copied unless all three hold: CheckGAEB is on, the
        ' position sits in a collection, and the short text is read-only.
        If Not CheckGAEB OrElse ParentPositionCollection Is Nothing OrElse Not KurztextReadOnly Then
            GAEB_FrMenge = P.GAEB_FrMenge
            POSSTAT = P.POSSTAT
            POSTYP = P.POSTYP
            ZUSCHLAG = P.ZUSCHLAG
            WIEVOR = P.WIEVOR
            KZFRMENG = P.KZFRMENG
            NACHTRKZ = P.NACHTRKZ
            TA = P.TA
            TB = P.TB
            TEXTSYST = P.TEXTSYST
            KURZAN = P.KURZAN
            UB = P.UB
            AUSNR = P.AUSNR
            ZZ3 = P.ZZ3
            ZZ4 = P.ZZ4
            POSART1 = P.POSART1
            POSART2 = P.POSART2
            STLNR = P.STLNR
        End If
        HatUnterPos = P.HatUnterPos
        ' Same rule as above, but keyed on the unit's read-only state.
        If Not CheckGAEB OrElse ParentPositionCollection Is Nothing OrElse Not MEReadOnly Then
            Einheit = P.Einheit         'Durch GAEB ReadOnly
        End If

        DataNorm = P.DataNorm

        VonLfdZaehlerDirekt = P.VonLfdZaehler
        BisLfdZaehlerDirekt = P.BisLfdZaehler
        VonLfdNrDirekt = P.VonLfdNr
        BisLfdNrDirekt = P.BisLfdNr

        LieferMontierenText = P.LieferMontierenText
        HKZ = P.HKZ
        BestellNummer = P.BestellNummer
        MATCHCODE = P.MATCHCODE
        Suchwort = P.Suchwort

        ' Calculation values come only from real positions; a hierarchy-level source leaves them
        ' as they are.
        If Not P.IsHierarchiestufe Then
            'PositionDruckwerteKalkulieren() macht einen UndoRedoSave()
            'Deswegen kopieren wir jetzt bereits die Kalkulations-Werte

            StundenBetrag = P.StundenBetrag
            StundenAnzahl = P.StundenAnzahl
            Gemeinkosten = P.Gemeinkosten
            LohngebKosten = P.LohngebKosten
            ' PreisProLohnMinute kopieren wir hier noch nicht, dafür in CopyDirektFromBaseAuftragPosition
            MinutenWahlDirekt = P.MinutenWahl

            ' Wage minutes and price per minute are copied only with PreisProLohnminKopieren.
            ' MittelwertLohnEK_Anwenden then takes P's price and allowance. Otherwise
            ' PreisProLohnminVonZielUebernehmen takes the target order's defaults.
            If (Kopieroptionen And ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminKopieren) = ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminKopieren Then
                If (Kopieroptionen And ProjektRegieGlobals.TypPositionKopieroptionen.MittelwertLohnEK_Anwenden) = ProjektRegieGlobals.TypPositionKopieroptionen.MittelwertLohnEK_Anwenden Then
                    PreisProLohnMinuteDirekt = P.PreisProLohnMinute

                    AuslösungProStd = P.AuslösungProStd
                ElseIf (Kopieroptionen And ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminVonZielUebernehmen) = ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminVonZielUebernehmen Then
                    ' Defaults are applied only when P actually has wage minutes. They overwrite
                    ' the Gemeinkosten and LohngebKosten copied just above.
                    If P.Lohnminuten <> 0 Then
                        PreisProLohnMinuteDirekt = Projektauftrag.MontageDMProMin

                        Gemeinkosten = Projektauftrag.GemeinkostenVorgabe

                        LohngebKosten = Projektauftrag.LohngebundeneKostenVorgabe

                        AuslösungProStd = Projektauftrag.AuftragDaten.AuslösungProStdVorgabe
                    End If
                End If
                ' Copied under both sub-options, and also when neither is set, as long as
                ' PreisProLohnminKopieren is set.
                LohnMinutenDirekt = P.Lohnminuten
                LohnMinutenEigenDirekt = P.LohnMinutenEigen
                LohnMinutenFremdDirekt = P.LohnMinutenFremd
            End If

            MultiDirekt = P.Multi

            Dim ProzentZuschlagLohn As Double
            Dim ProzentZuschlagMaterial As Double
            Dim ProzentZuschlagFremd As Double
            Dim ProzentZuschlagAbschlag As Double
            Dim ProzentZuschlagProvision As Double
            ' The surcharge group is kept only if it exists in this order and its wage percentage
            ' matches the copied Multi. Example: group wage 25 and Multi 25.5 differ by 0.5, more
            ' than the 0.0000001 tolerance, so the group is cleared.
            If Not Projektauftrag.ZuschlagGruppeExist(P.ZuschlagGruppe, ProzentZuschlagLohn, ProzentZuschlagMaterial, ProzentZuschlagFremd, ProzentZuschlagAbschlag, ProzentZuschlagProvision) Then
                ' Uses the normal setter here, but the Direkt setter in the mismatch case below.
                ZuschlagGruppe = ""
            Else
                If Math.Abs(UtilDouble.SetNachkomma(ProzentZuschlagLohn, 6) - UtilDouble.SetNachkomma(MultiDirekt, 6)) > 0.0000001 Then
                    ZuschlagGruppeDirekt = ""
                Else
                    ZuschlagGruppeDirekt = P.ZuschlagGruppe
                End If
            End If

            MengeLieferschein = P.MengeLieferschein
        End If

        If Not CheckGAEB OrElse ParentPositionCollection Is Nothing OrElse Not KurztextReadOnly Then
            ' Short-text lines are numbered 1 to 9. Kurz is copied only with KurztextUebernehmen,
            ' but KNR is always copied inside this GAEB guard.
            For lt As Byte = 1 To 9
                KNR(lt) = P.KNR(lt)
                'Kopieroptionen richtig interpretieren...
                If (Kopieroptionen And ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen) = ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen Then
                    Kurz(lt) = P.Kurz(lt)
                End If
            Next
            If (Kopieroptionen And ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen) = ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen Then
                Langtext = P.Langtext
            End If
        End If

        ' Price parts are numbered 1 to 5 and are copied unconditionally.
        For lw As Byte = 1 To 5
            EPANTEL(lw) = P.EPANTEL(lw)
        Next

        VonLieferschein = P.VonLieferschein
        ' A copy never counts as coming from Aufmass sheets, whatever P says.
        VonAufmassBlätter = False
        TmpFormatZahl = P.TmpFormatZahl

        If Not ParentPositionCollection Is Nothing AndAlso
        Not ParentPositionCollection Is Nothing AndAlso
        ParentPositionCollection.AuftragNr = ParentPositionCollection.AuftragNr AndAlso
        ParentPositionCollection.AuftragStatus = ParentPositionCollection.AuftragStatus AndAlso
        ParentPositionCollection.SonstKey <> ParentPositionCollection.SonstKey AndAlso
        Projektauftrag.AuftragDaten.OhneAB_Vorgänger Then
        End If

        UpdatePreisAusgabeUnterdrücken = False
    End Sub

    ''' <summary>
    ''' The scratch position is created once through the collection and reused on later calls; each
    ''' call refreshes its neighbours and contents. The first call needs ParentPositionCollection to
    ''' be set.
    ''' </summary>
    Public Sub InitTempCopy()
        If objTempCopy Is Nothing Then
            objTempCopy = ParentPositionCollection.CreatePosition(False)
            objTempCopy.IsTempPos = True
        End If

        ' Gives the scratch copy the same neighbours, so code that walks PrevPosition and
        ' NextPosition from it sees the same surroundings as the original.
        objTempCopy.PrevPosition = PrevPosition
        objTempCopy.NextPosition = NextPosition
        objTempCopy.CopyToTemp(Me)

        ' Raised on every call, not only on creation, because the copy's contents changed.
        PropertyChanged(NameOf(TempCopy))
    End Sub

    ''' <summary>
    ''' Can also be replaced from outside; setting it raises the change without comparing values.
    ''' </summary>
    Public Overridable Property TempCopy As clsBaseAuftragPosition
        '2023-06-21: Overridable hinzugefügt
        Get
            Return objTempCopy
        End Get
        Set(value As clsBaseAuftragPosition)
            objTempCopy = value
            PropertyChanged(NameOf(TempCopy))
        End Set
    End Property

    '2023-02-14: Übergabe der angeklickten Auftragsposition an den Kalkulationseditor
    Public Property DataRow As System.Data.DataRow
        Get
            ' Row handed over from the order list when a position is opened in the calculation
            ' editor.
            Return objRow
        End Get
        Set(value As System.Data.DataRow)
            objRow = value
            ' Signals Kurz1 rather than DataRow, so bindings on Kurz1 re-read after the row is
            ' swapped.
            MyBase.PropertyChanged(NameOf(Kurz1))
        End Set
    End Property

#End Region
    '**************************************************************************************************
    '**************************************************************************************************

    '**************************************************************************************************
    ' Initalisierungs-Code
    '**************************************************************************************************

#Region "Initialisierungs-Code"

    '------------------------------------------

    Public Shared Sub Init(Pos As clsBaseAuftragPosition)
        ' Resets through the normal property setters, so any side effects and notifications of
        ' those setters run as well.
        With Pos
            .ArtikelAuswahl = 0
            .ArtikelNummer = ""
            .ZuschlagAufLohnMatBeides = 0
            .ZuschlagNormAltEvtlKennung = 0
            .Zeilentyp = 0
            .Kennung = 0

            .KennungString = ""
            .OZ = ""
            .OZ28 = ""

            .Menge = 0
            .EP = 0
            .MultiDirekt = 0
            .MWSTID = 0
            .ProzentZuAbschlag = 0
            .PreisInfoArt = ""
            .PreisInfoPreis = 0

            .PreisProLohnMinute = 0
            .Para35Anteil = 0
            .AuslösungProStd = 0

            .Zu_Material = 0
            .Zu_Lohn = 0
            .Zu_Fremd = 0
            .Zu_Material_EK = 0
            .Zu_Lohn_EK = 0
            .Zu_Fremd_EK = 0
            .GaebEP = 0
            .GaebGP = 0

            .EPAUFGL = False
            .MA = False
            .In_Auftrag_Positionen_gemovt = False

            .GAEB_FrMenge = False

            .HatUnterPos = False
            .KalkManuellNichtOk = 0


            .UB = ""
            .AUSNR = ""
            .ZZ3 = ""
            .ZZ4 = ""
            .Einheit = ""
            .POSART1 = ""
            .POSART2 = ""
            .STLNR = ""
            .POSSTAT = ""
            .POSTYP = ""
            .ZUSCHLAG = ""
            .WIEVOR = ""
            .KZFRMENG = ""
            .NACHTRKZ = ""
            .TA = ""
            .TB = ""
            .TEXTSYST = ""
            .DataNorm = ""

            .VonLfdZaehler = 0
            .BisLfdZaehler = 0
            .VonLfdNr = ""
            .BisLfdNr = ""
            .KURZAN = ""
            .ZuschlagGruppe = ""

            .LieferMontierenText = ""

            .HKZ = ""
            .BestellNummer = ""
            .MATCHCODE = ""
            .Suchwort = ""

            .StundenBetrag = 0
            .StundenAnzahl = 0
            .Gemeinkosten = 0
            .LohngebKosten = 0
            .PreisProLohnMinute = 0
            ' Minute choice is the one field not reset to zero or empty; it falls back to
            ' cMinutenWahlFremd.
            .MinutenWahl = cMinutenWahlFremd
            .Lohnminuten = 0
            .LohnMinutenEigen = 0
            .LohnMinutenFremd = 0

            .MengeLieferschein = 0

            .MaterialZuAbschlagAnteilEP = 0

            ' Same index ranges as in CopyFromBaseAuftragPosition: 1 to 9 for text lines, 1 to 5
            ' for price parts.
            For lt As Byte = 1 To 9
                .KNR(lt) = ""
                .Kurz(lt) = ""
            Next

            For lw As Byte = 1 To 5
                .EPANTEL(lw) = 0
            Next

            .VonLieferschein = False

            .VonAufmassBlätter = False
            .MengeAufmass = 0

            .TmpFormatZahl = 0
        End With
    End Sub

    ''' <summary>
    ''' Overridable so subclasses can reset their own extra fields and still call the shared reset.
    ''' </summary>
    Public Overridable Sub Init()
        Init(Me)
    End Sub

    '------------------------------------------

#End Region
    '**************************************************************************************************
    '**************************************************************************************************

    Public Overridable Property TmpFormatZahl As Integer
        Get
            Return intTmpFormatZahl
        End Get
        Set(value As Integer)
            ' Equal values return early, so rebinding the same number raises no change.
            If intTmpFormatZahl = value Then Return

            intTmpFormatZahl = value
            PropertyChanged(NameOf(TmpFormatZahl))
        End Set
    End Property

    '**************************************************************************************************
    ' Selected1 und Selected2
    '**************************************************************************************************

#Region "SELECTED-PROPERTIES"

    ''' <summary>
    ''' Stores the value and notifies even when it is unchanged.
    ''' </summary>
    Public Overridable Property Selected1ReadOnly As Boolean
        Get
            Return blnSelected1ReadOnly
        End Get
        Set(value As Boolean)
            blnSelected1ReadOnly = value

            PropertyChanged(NameOf(Selected1ReadOnly))
        End Set
    End Property

    Public Overrides Property Selected1 As Boolean
        Get
            Return MyBase.Selected1
        End Get
        Set(value As Boolean)
            ' An unchanged value returns at once, before any veto check or propagation, so setting
            ' the same value never cascades.
            If value = MyBase.Selected1 Then Return

            If Not ParentPositionCollection Is Nothing AndAlso
           Not ParentPositionCollection.CheckBeforeAutoSelect_Selected1 Is Nothing Then
                ' The collection's callback may refuse the change; this position is passed both as
                ' the initiator and as the target.
                If ParentPositionCollection.CheckBeforeAutoSelect_Selected1(DirectCast(Me, clsBaseAuftragPosition),
                                                                        DirectCast(Me, clsBaseAuftragPosition)) Then
                    MyBase.Selected1 = value
                End If
            Else
                MyBase.Selected1 = value
            End If

            ' A hierarchy level pushes its state onto every following position that ranks below
            ' it, until the first one that doesn't. This runs even if the callback refused this
            ' position's own change.
            If IsHierarchiestufe Then
                Dim NextPos As clsBaseAuftragPosition = NextPosition
                While Not NextPos Is Nothing AndAlso NextPos.HierarchieKleiner(Me)
                    If Not ParentPositionCollection Is Nothing AndAlso
                       Not ParentPositionCollection.CheckBeforeAutoSelect_Selected1 Is Nothing Then
                        If ParentPositionCollection.CheckBeforeAutoSelect_Selected1(DirectCast(Me, clsBaseAuftragPosition),
                                                                                    NextPos) Then
                            ' Writes the field directly instead of going through the setter, so
                            ' members don't start their own cascades; the notification is raised
                            ' separately below.
                            NextPos.blnSelected1 = value
                        Else
                            ' A refused member is forced to False, not left as it was.
                            NextPos.blnSelected1 = False
                        End If
                    Else
                        NextPos.blnSelected1 = value
                    End If
                    NextPos.PropertyChanged(NameOf(clsBaseProjektRegiePosition.Selected1))

                    NextPos = NextPos.NextPosition
                End While
            ElseIf IsPaketAnfang Then
                Dim NextPos As clsBaseAuftragPosition = Me

                While Not NextPos Is Nothing
                    If Not ParentPositionCollection Is Nothing AndAlso
                       Not ParentPositionCollection.CheckBeforeAutoSelect_Selected1 Is Nothing Then
                        If ParentPositionCollection.CheckBeforeAutoSelect_Selected1(DirectCast(Me, clsBaseAuftragPosition),
                                                                                    NextPos) Then
                            ' Because the walk starts at Me, this position's field is written
                            ' again here with the callback result for (Me, Me).
                            NextPos.blnSelected1 = value
                        Else
                            NextPos.blnSelected1 = False
                        End If
                    Else
                        NextPos.blnSelected1 = value
                    End If
                    NextPos.PropertyChanged(NameOf(clsBaseProjektRegiePosition.Selected1))

                    If NextPos.IsPaketEnde Then
                        Exit While
                    End If
                    NextPos = NextPos.NextPosition
                End While
            End If

            PropertyChanged(NameOf(Selected1))
            ' Raised by name as a string, since the display colour depends on the selection.
            PropertyChanged("AnzeigeFarbe")
        End Set
    End Property

    ''' <summary>
    ''' Writes the field without the veto, the propagation or any notification. It is meant for bulk
    ''' updates where the caller refreshes afterwards.
    ''' </summary>
    Public Overridable Property Selected1_NoPropertyChangedEvent As Boolean
        Get
            Return MyBase.Selected1
        End Get
        Set(value As Boolean)
            blnSelected1 = value
        End Set
    End Property

    Public Overridable Property Selected2ReadOnly As Boolean
        Get
            Return blnSelected2ReadOnly
        End Get
        Set(value As Boolean)
            blnSelected2ReadOnly = value

            PropertyChanged(NameOf(Selected2ReadOnly))
        End Set
    End Property

    Public Overridable Property Selected2 As Boolean
        Get
            Return blnSelected2
        End Get
        Set(value As Boolean)
            ' The equality check also stops the recursion below once a position already has the
            ' value.
            If value = blnSelected2 Then Return

            blnSelected2 = value

            '2020-03-06: Wenn wir auf HIERARCHIESTUFE setzen, müssen wir alle Kinder auch auf Selected2 setzen...
            If IsHierarchiestufe Then
                ' Recursion reaches deeper levels, because each nested level's setter handles its
                ' own children.
                For Each ItChildPos In Children
                    ItChildPos.Selected2 = value
                Next
            End If

            PropertyChanged(NameOf(Selected2))
            PropertyChanged("AnzeigeFarbe")
        End Set
    End Property

    ''' <summary>
    ''' Rebuilt on every read: the existing collection is cleared and refilled, so a held reference
    ''' changes with each access. It is Nothing for positions that allow neither sub-positions nor
    ''' hierarchy.
    ''' </summary>
    Public Overridable ReadOnly Property Children() As ObservableCollection(Of clsBaseAuftragPosition)
        Get
            If UnterPosMoeglich OrElse IsHierarchiestufe Then
                If objChildren Is Nothing Then
                    objChildren = New ObservableCollection(Of clsBaseAuftragPosition)
                Else
                    objChildren.Clear()
                End If

                Dim ch As clsBaseAuftragPosition = NextPosition
                ' Stops at the first position that does not rank below this one. Positions missing
                ' from the collection's Items are walked past but not added.
                While Not ch Is Nothing AndAlso ch.HierarchieKleiner(Me)
                    If ParentPositionCollection.Items.Contains(ch) Then
                        'Possible Thread conflict
                        'Hier ist Vorsicht geboten...
                        objChildren.Add(ch)
                    End If

                    If ch.IsHierarchiestufe Then
                        ' A nested level is added itself but then stepped over via
                        ' NextHierarchiestufe, not NextPosition.
                        ch = ch.NextHierarchiestufe
                    Else

                        ch = ch.NextPosition
                    End If
                End While

                Return objChildren
            Else
                Return Nothing
            End If
        End Get
    End Property

#End Region
    '**************************************************************************************************
    '**************************************************************************************************

    Public Property KalkDetailsVisible As Boolean
        Get
            Return blnKalkDetailsVisible
        End Get

        Set(value As Boolean)
            blnKalkDetailsVisible = value

            ' Showing the details recalculates first, so the panel does not open with stale
            ' values.
            If value Then PositionKalkulieren()

            PropertyChanged(NameOf(KalkDetailsVisible))
        End Set
    End Property

    Public Overrides Property PositionGewaehlt As Boolean
        Get
            Return MyBase.PositionGewaehlt
        End Get
        Set(value As Boolean)
            MyBase.PositionGewaehlt = value

            ' On selection the cached from/to collections are dropped and announced, so bindings
            ' read them again.
            If value Then
                objVonPositionCollection = Nothing
                objBisPositionCollection = Nothing
                PropertyChanged(NameOf(VonPositionCollection))
                PropertyChanged(NameOf(BisPositionCollection))
            End If
            PropertyChanged("TextBoxBorder")
        End Set
    End Property

    ''' <summary>
    ''' Base positions have no sub-positions; subclasses override this to enable Children for
    ''' non-hierarchy positions.
    ''' </summary>
    Public Overridable ReadOnly Property UnterPosMoeglich() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Returns the position after the current block. A package start skips past its package end. A
    ''' hierarchy level skips every position ranked below it. Any other position simply returns
    ''' NextPosition.
    ''' </summary>
    Public Overridable Function NextPositionFürKalk() As clsBaseAuftragPosition
        If IsPaketAnfang Then
            'Bis zum Paketende weitergehen..
            Dim LastPos As clsBaseAuftragPosition = Me
            While Not LastPos.NextPosition Is Nothing AndAlso Not LastPos.IsPaketEnde
                LastPos = LastPos.NextPosition
            End While
            ' If the package end is the last position, or no end is found, there is nothing after
            ' the block and Nothing is returned.
            If Not LastPos.NextPosition Is Nothing Then
                Return LastPos.NextPosition
            Else
                Return Nothing
            End If
        ElseIf IsHierarchiestufe Then
            Dim NextPos As clsBaseAuftragPosition = NextPosition
            While Not NextPos Is Nothing AndAlso NextPos.HierarchieKleiner(Me)
                NextPos = NextPos.NextPosition
            End While
            Return NextPos
        Else
            Return NextPosition
        End If
    End Function

    ''' <summary>
    ''' Nothing while the position belongs to no collection. Callers such as the copy logic then
    ''' cannot reach order defaults.
    ''' </summary>
    Public Overridable ReadOnly Property Projektauftrag() As clsProjektauftrag
        Get
            If Not ParentPositionCollection Is Nothing Then
                Return ParentPositionCollection.Projektauftrag
            End If

            Return Nothing
        End Get
    End Property

    '**************************************************************************************************
    ' KALKULATION
    '**************************************************************************************************
#Region "KALKULATION"

    Public Property KalkDetailsPaketAnfangPos As clsKalkulationDetails
        Get
            ' Each calculation-details slot is stored in the base class under a short key and
            ' index 0. "P", "F", "AF" and "VF" keep the four sets apart.
            Return MyBase.GetKalkDetails("P", 0)
        End Get
        Set(value As clsKalkulationDetails)
            ' An equal, non-null value skips the write and the notification; assigning Nothing
            ' always writes.
            If Not KalkDetailsPaketAnfangPos Is Nothing AndAlso
           Not value Is Nothing AndAlso
           KalkDetailsPaketAnfangPos.Equals(value) Then
                Exit Property
            End If

            MyBase.SetKalkDetails("P", 0, value)
            PropertyChanged(NameOf(KalkDetailsPaketAnfangPos))
        End Set
    End Property

    ' U.A. KalkWerte f/ PaketAnfang auf der Projekt-Liste...
    Public Property KalkDetails_Fix As clsKalkulationDetails
        Get
            Return MyBase.GetKalkDetails("F", 0)
        End Get
        Set(value As clsKalkulationDetails)
            If Not KalkDetails_Fix Is Nothing AndAlso
           Not value Is Nothing AndAlso
           KalkDetails_Fix.Equals(value) Then
                Exit Property
            End If

            MyBase.SetKalkDetails("F", 0, value)
            ' Unlike the package-start details, the Fix variants pass False as a second argument
            ' to PropertyChanged.
            PropertyChanged(NameOf(KalkDetails_Fix), False)
        End Set
    End Property
    Public Property KalkDetailsAlternativ_Fix As clsKalkulationDetails
        Get
            Return MyBase.GetKalkDetails("AF", 0)
        End Get
        Set(value As clsKalkulationDetails)
            If Not KalkDetailsAlternativ_Fix Is Nothing AndAlso
           Not value Is Nothing AndAlso
           KalkDetailsAlternativ_Fix.Equals(value) Then
                Exit Property
            End If

            MyBase.SetKalkDetails("AF", 0, value)
            PropertyChanged(NameOf(KalkDetailsAlternativ_Fix), False)
        End Set
    End Property
    Public Property KalkDetailsEventual_Fix As clsKalkulationDetails
        Get
            Return MyBase.GetKalkDetails("VF", 0)
        End Get
        Set(value As clsKalkulationDetails)
            If Not KalkDetailsEventual_Fix Is Nothing AndAlso
           Not value Is Nothing AndAlso
           KalkDetailsEventual_Fix.Equals(value) Then
                Exit Property
            End If

            MyBase.SetKalkDetails("VF", 0, value)
            PropertyChanged(NameOf(KalkDetailsEventual_Fix), False)
        End Set
    End Property

    ''' <summary>
    ''' Convenience overload that writes into the position's own KalkDetails. It passes False and
    ''' Nothing for the last two parameters of the full overload.
    ''' </summary>
    Public Overloads Shared Sub PositionKalkulieren(KalkPos As clsBaseAuftragPosition,
                                      MittelwertLohnEKBestimmen As Boolean,
                                      DruckwerteKalkulieren As Boolean,
                                      Optional TeilKalkulation As clsBaseTeilKalkulation = Nothing)
        PositionKalkulieren(KalkPos,
                            KalkPos.KalkDetails,
                            MittelwertLohnEKBestimmen,
                            DruckwerteKalkulieren, False, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the wage figures of SaveInKalkDetails from minutes, price per minute, travel allowance
    ''' per hour and the two overhead percentages. It returns without touching the details for
    ''' hierarchy levels, price-less line types, or zero or negative minutes or price.
    ''' </summary>
    Public Shared Sub PositionLohnKalkulieren(KalkPos As clsBaseAuftragPosition,
                                              ByRef SaveInKalkDetails As clsKalkulationDetails,
                                              DruckwerteKalkulieren As Boolean)
        If KalkPos.IsHierarchiestufe Then
            Exit Sub
        End If

        If KalkPos.Lohnminuten <= 0 Then
            Exit Sub
        End If

        If KalkPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.PositionenMitOhnePreis Then Exit Sub

        If KalkPos.PreisProLohnMinute <= 0 Then
            Exit Sub
        End If

        ' The branch depends on the position's DruckwerteKalk flag. When it is set, the products
        ' go through the collection's print-currency conversion with 4 or 6 as the digit argument.
        If KalkPos.DruckwerteKalk Then
            SaveInKalkDetails.LohnMinutenMalPreisProLohnminute = KalkPos.ParentPositionCollection.GetDruckwaehrungsbetrag(KalkPos.Lohnminuten * KalkPos.PreisProLohnMinute, 4, True)
            SaveInKalkDetails.LohnMinuten = KalkPos.Lohnminuten
            SaveInKalkDetails.Ausloese = KalkPos.ParentPositionCollection.GetDruckwaehrungsbetrag(KalkPos.Lohnminuten * KalkPos.AuslösungProStd / 60, 6, True)
            SaveInKalkDetails.LohngebKostenMalLohnminuten = KalkPos.Lohnminuten * KalkPos.LohngebKosten
            ' Net wage takes the allowance out of the price and then divides by 1 plus both
            ' overheads. Example: 60 min, price 1.5, allowance 12 per hour, overheads 20 and 30
            ' percent gives 60 × (1.5 − 0.2) / 1.5 = 52.
            SaveInKalkDetails.LohnMinutenMalLohnNetto = KalkPos.ParentPositionCollection.GetDruckwaehrungsbetrag(KalkPos.Lohnminuten * ((KalkPos.PreisProLohnMinute - KalkPos.AuslösungProStd / 60) / (1 + (KalkPos.LohngebKosten + KalkPos.Gemeinkosten) / 100)), 6, True)
        Else
            SaveInKalkDetails.LohnMinutenMalPreisProLohnminute = KalkPos.Lohnminuten * KalkPos.PreisProLohnMinute
            SaveInKalkDetails.LohnMinuten = KalkPos.Lohnminuten
            SaveInKalkDetails.Ausloese = KalkPos.Lohnminuten * KalkPos.AuslösungProStd / 60
            SaveInKalkDetails.LohngebKostenMalLohnminuten = KalkPos.Lohnminuten * KalkPos.LohngebKosten
            ' Same formulas as the print branch, without conversion.
            SaveInKalkDetails.LohnMinutenMalLohnNetto = KalkPos.Lohnminuten * ((KalkPos.PreisProLohnMinute - KalkPos.AuslösungProStd / 60) / (1 + (KalkPos.LohngebKosten + KalkPos.Gemeinkosten) / 100))
        End If
        ' With net 52: EK = 52 × 1.2 = 62.4, wage-linked costs 10.4 and overhead 15.6. Net,
        ' wage-linked costs, overhead and the allowance of 12 add back up to the 90 that is 60 ×
        ' 1.5.
        SaveInKalkDetails.LohnMinutenMalLohnEK = SaveInKalkDetails.LohnMinutenMalLohnNetto * (1 + KalkPos.LohngebKosten / 100)
        SaveInKalkDetails.LohnMinutenMalLohngeb = SaveInKalkDetails.LohnMinutenMalLohnNetto * (KalkPos.LohngebKosten / 100)
        SaveInKalkDetails.GemeinkostenMalLohnminuten = SaveInKalkDetails.LohnMinutenMalLohnNetto * (KalkPos.Gemeinkosten / 100)
    End Sub
#End Region
    '**************************************************************************************************
    '**************************************************************************************************

End Class
