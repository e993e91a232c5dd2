' Binds a main order position to its data row: most properties read from the row when one is
' attached and fall back to the base class otherwise, and writes keep both in step. Setting the
' material EP, the price per labour minute or its element calls UnterPositionenAktualisieren. That
' method rescales the active sub-items so that their weighted averages and totals match the main
' position again. The SonstKey setter picks a document-number column by order status and passes
' the key on to notes, labels, related rows, sub-items and file links. The GAEB flags are derived
' from WIEVOR and OZ28. Because of Option Compare Text, string comparisons here ignore letter
' case, so WIEVOR "b" also counts as a reference position.
Option Compare Text

Imports System.Data.SqlClient
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen.clsSuchen
Imports Quatero.Artikel.EvrovanManagement
Imports Quatero.Basis
Imports Quatero.Basis.clsSuchliste
Imports Quatero.Basis.Datentypen
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Projektauftrag.Datenzugriff.clsAuftragEnums
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.WPF
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Windows
Imports System.Windows.Controls


Partial Public Class clsAuftragPosition
    Inherits clsBaseAuftragPosition
    Implements IReadFromArtikelSuche, IObjectXMLPropertyConnector, IProjektPosition


    'Wegen DataView: Nicht löschbar!
    ''' <summary>
    ''' Spreads the main item's values onto its active sub-items so that their weighted totals match
    ''' it again. The first flag controls EP, multiplier and the Para35 share; the second controls
    ''' labour price, overheads and minutes.
    ''' </summary>
    Public Sub UnterPositionenAktualisieren(ByVal EPVonHauptPosÜbernehmen As Boolean, ByVal LohnMinVonHauptPosÜbernehmen As Boolean)
        ' Σ Menge·Multi·EP over the active sub-items. Divided by dblMaterialSummeEPMenge it gives
        ' their EP-weighted average multiplier, and it is also the denominator of the average
        ' Para35 share.
        Dim dblMaterialSumme As Double = 0.0
        ' Σ Menge·EP over the active sub-items, which is the EP the sub-items currently add up to
        ' and the base of each sub-item's EP share.
        Dim dblMaterialSummeEPMenge As Double
        Dim dblMengeSumme As Double = 0.0
        ' Despite the name this sums Menge·Lohnminuten, the minute weight that serves as
        ' denominator for the average price per minute, overhead rate and wage-cost rate.
        Dim dblLohnKostenGesamt As Double = 0.0
        ' Σ PreisProLohnMinute·Lohnminuten·Menge, the priced labour the sub-items currently carry;
        ' over dblLohnKostenGesamt it is their minute-weighted average price.
        Dim dblLohnMinutenGesamt As Double = 0.0
        ' Σ Menge·Multi·EP·Para35Anteil; over dblMaterialSumme it is the material-weighted average
        ' Para35 share.
        Dim dblSumEPMat15Prozent As Double = 0
        ' Plain sum of Lohnminuten with no quantity weight; each sub-item's share of the main
        ' minutes is measured against this sum.
        Dim dblLohnminutenAlleUNterPos As Double = 0.0
        ' Σ Menge·Lohnminuten·LohngebKosten, used for the minute-weighted average wage-cost rate.
        Dim dblLohnKostenTeilEPGesamt As Double
        ' Σ Menge·Lohnminuten·Gemeinkosten, used for the minute-weighted average overhead rate.
        Dim dblGemeinkostenTeilEPGesamt As Double = 0.0

        Dim blnLohnSummeIst0 As Boolean
        Dim blnMaterialEPSumme0 As Boolean
        ' True only while the first list entry is handled. It is cleared after every entry, active
        ' or not, so the first-only branches run only if the very first entry is active.
        Dim blnerstePos As Boolean
        ' Main Multi divided by the sub-items' average multiplier; multiplying each sub multiplier
        ' by it brings their average to the main Multi.
        Dim dblKorrekturFaktor As Double
        'Preis pro minute anpassen
        For Each Upos As clsUnterposition In Unterpositionen.Items
            ' Alternative, eventual and ignored sub-items take no part in the sums and are not
            ' changed below, so they never count toward the main position.
            If Upos.Alternativ = False AndAlso Upos.Eventual = False AndAlso Upos.Ignorieren = False Then
                dblMaterialSumme += (Upos.Menge * Upos.Multi * Upos.EP)
                dblMengeSumme += (Upos.Menge)
                dblLohnKostenGesamt = dblLohnKostenGesamt + Upos.Menge * UtilDouble.NZ((Upos.Lohnminuten), 0.0)
                dblGemeinkostenTeilEPGesamt += (Upos.Menge * UtilDouble.NZ((Upos.Lohnminuten), 0.0) * Upos.Gemeinkosten)
                dblLohnKostenTeilEPGesamt += (Upos.Menge * UtilDouble.NZ((Upos.Lohnminuten), 0.0) * Upos.LohngebKosten)
                dblMaterialSummeEPMenge += Upos.Menge * Upos.EP
                dblSumEPMat15Prozent += (Upos.Menge * Upos.Multi * Upos.EP * Upos.Para35Anteil)
                dblLohnminutenAlleUNterPos += (Upos.Lohnminuten)
                dblLohnMinutenGesamt += Upos.PreisProLohnMinute * Upos.Lohnminuten * Upos.Menge
            End If
        Next
        ' Labour counts as empty only when both the priced labour and the raw minutes are zero.
        ' Minutes priced at zero leave this False and are handled by the zero-price branch further
        ' down.
        blnLohnSummeIst0 = dblLohnMinutenGesamt = 0.0 And dblLohnminutenAlleUNterPos = 0.0
        ' With no material EP in any sub-item, no share can be computed, so the first entry later
        ' receives the main EP and multiplier whole.
        blnMaterialEPSumme0 = dblMaterialSummeEPMenge = 0.0
        blnerstePos = True


        ' Example: sub-items (Menge 1, EP 10, Multi 1.2) and (Menge 2, EP 5, Multi 1.5) give 27 /
        ' 20 = 1.35. A main Multi of 1.62 yields factor 1.2, and the scaled multipliers 1.44 and
        ' 1.8 average back to 1.62. Without material the factor stays 0, which later means the
        ' main Multi is copied.
        If dblMaterialSumme <> 0.0 Then
            dblKorrekturFaktor = Multi / (dblMaterialSumme / dblMaterialSummeEPMenge)
        Else
            dblKorrekturFaktor = 0.0
        End If

        For Each UPos As clsUnterposition In Unterpositionen.Items
            If UPos.Alternativ = False AndAlso UPos.Eventual = False AndAlso UPos.Ignorieren = False Then
                ' Kept raised only while this method writes to the sub-item, and lowered again at
                ' the end of the active branch.
                UPos.ParentPosUpdateUnterdrücken = True
                If LohnMinVonHauptPosÜbernehmen Then

                    'Lohnminuten neu berechnen
                    If UPos.Lohnminuten * UPos.PreisProLohnMinute > 0.0 OrElse (blnLohnSummeIst0 And blnerstePos) Then

                        ' Reached for a sub-item that already carries priced labour, or for the
                        ' first entry when no sub-item has any labour. The old price is captured
                        ' here because PreisProLohnMinuteDirekt overwrites it before the scaling
                        ' uses it.
                        Dim dblPreisProLohnMinuteAlt As Double = UPos.PreisProLohnMinute
                        Dim dblLohnMinuteAlt As Double = UPos.Lohnminuten
                        Dim dblGKAlt As Double = UPos.Gemeinkosten
                        Dim dblLohngebKostenAlt As Double = UPos.LohngebKosten

                        ' With no labour anywhere, the whole main labour goes to this first entry:
                        ' it takes the main rate, overheads and wage costs unchanged.
                        If blnLohnSummeIst0 Then

                            '1.Unterposition:
                            UPos.PreisProLohnMinuteDirekt = PreisProLohnMinute
                            UPos.Gemeinkosten = Me.Gemeinkosten
                            UPos.LohngebKosten = Me.LohngebKosten

                            '11.06.2009
                            If UPos.Menge <> 0 Then
                                ' Main minutes are spread per unit, e.g. 60 main minutes and Menge
                                ' 3 give 20. Eigen and Fremd then take that result divided by
                                ' Menge again, 20 / 3 ≈ 6.67. With Menge 0 the minutes are left as
                                ' they were.
                                UPos.Lohnminuten = Me.Lohnminuten / UPos.Menge
                                UPos.LohnMinutenEigen = UPos.Lohnminuten / UPos.Menge
                                UPos.LohnMinutenFremd = UPos.Lohnminuten / UPos.Menge
                            End If

                        Else

                            '12.06.2009: Wenn eine Unterposition mit Lohnminuten<>0 dann auch immer löhnen, falls
                            'eine andere Unterposition Lohnminuten <>0 hat
                            UPos.PreisProLohnMinuteDirekt = dblPreisProLohnMinuteAlt / (dblLohnMinutenGesamt / dblLohnKostenGesamt) * PreisProLohnMinute

                            'Faktor: IST/SOLL * Neu
                            If dblGemeinkostenTeilEPGesamt <> 0.0 And dblLohnKostenGesamt <> 0 Then
                                'Anteil: UPos.Gemeinkosten / Me.Gemeinkosten, nicht nötig da Anteil 100%
                                UPos.Gemeinkosten = (Me.Gemeinkosten * (UPos.Gemeinkosten / ((dblGemeinkostenTeilEPGesamt) / dblLohnKostenGesamt)))
                            Else

                                '11.3.07 wenn Kostensatz von Löhnung =0 dann ist auch kein Teil der Gesamt-Gemeinkosten
                                'der Löhung zuzuordnen, d.h. kein Aufteilungsschlüssel vorhanden
                                UPos.Gemeinkosten = UPos.Gemeinkosten
                            End If
                            ' The price per minute, the overheads above and this wage-cost rate
                            ' follow one rule: the sub-item's own value times the main value over
                            ' the minute-weighted average of the sub-items. Example: rates 1.0 and
                            ' 2.0 on equal minute weight average 1.5, and a main rate of 3.0 turns
                            ' them into 2.0 and 4.0, which average 3.0 again. A zero sum keeps the
                            ' rate unchanged.
                            If dblLohnKostenTeilEPGesamt <> 0.0 And dblLohnKostenGesamt <> 0 Then
                                UPos.LohngebKosten = ((Me.LohngebKosten * UtilDouble.NZ(UPos.LohngebKosten, 0.0)) / (dblLohnKostenTeilEPGesamt / dblLohnKostenGesamt))
                            End If

                            ' Main minutes are split by each sub-item's share of the unweighted
                            ' minute sum, e.g. 90 main minutes over sub-items with 10 and 20 give
                            ' 30 and 60. Eigen and Fremd are then set from Lohnminuten as read
                            ' after that write.
                            If dblLohnminutenAlleUNterPos <> 0 Then
                                UPos.LohnMinutenDirekt = Me.Lohnminuten * (UPos.Lohnminuten / dblLohnminutenAlleUNterPos)
                                UPos.LohnMinutenEigenDirekt = UPos.Lohnminuten
                                UPos.LohnMinutenFremdDirekt = UPos.Lohnminuten
                            Else

                                'Unterdrücken von "DIV/0%"
                                UPos.LohnMinutenDirekt = 0.0
                                UPos.LohnMinutenEigenDirekt = 0.0
                                UPos.LohnMinutenFremdDirekt = 0.0
                            End If

                        End If
                    Else

                        '11.06.2009
                        If dblLohnminutenAlleUNterPos <> 0.0 Then
                            ' Reached for sub-items without priced labour. A sub-item with minutes
                            ' takes the main rate, overheads, wage costs and its proportional
                            ' share of the main minutes only when minutes exist but none are
                            ' priced. Otherwise it stays as it is.
                            If dblLohnMinutenGesamt = 0 Then
                                If UPos.Lohnminuten <> 0.0 Then

                                    UPos.PreisProLohnMinuteDirekt = PreisProLohnMinute
                                    UPos.Gemeinkosten = Me.Gemeinkosten
                                    UPos.LohngebKosten = Me.LohngebKosten
                                    UPos.LohnMinutenDirekt = Me.Lohnminuten * (UPos.Lohnminuten / dblLohnminutenAlleUNterPos)
                                    UPos.LohnMinutenEigenDirekt = UPos.Lohnminuten
                                    UPos.LohnMinutenFremdDirekt = UPos.Lohnminuten
                                End If
                            End If
                        End If
                    End If
                End If


                ' Runs for each active entry after the labour step of the same entry, and uses
                ' only the sums and factor taken before the loop.
                If EPVonHauptPosÜbernehmen = True Then

                    'die Multis übernehmen

                    '12.03.2008 Teilweise wurde hier ein falscher Wert errechnet, 1037,12 statt 738,16
                    With UPos
                        ' Any error raised by a property write in this block is skipped and
                        ' execution continues with the next statement until error handling is
                        ' reset after the block. A failing write therefore leaves that value as it
                        ' was without stopping the loop.
                        On Error Resume Next
                        ' When no sub-item has material EP, only the first entry receives the main
                        ' multiplier and EP. The EP is per unit when Menge is non-zero and taken
                        ' whole when Menge is 0.
                        If blnMaterialEPSumme0 Then
                            If blnerstePos Then
                                .MultiDirekt = Me.Multi
                                ' The surcharge group is cleared together with every direct
                                ' multiplier assignment in this method.
                                .ZuschlagGruppeDirekt = ""
                                If .Menge = 0 Then
                                    .EP = Me.EP
                                Else
                                    .EP = Me.EP / .Menge
                                End If
                            End If
                        Else
                            ' A factor of 0 means there is no material sum, so the main multiplier
                            ' is copied. A factor of exactly 1 means the average already matches,
                            ' and the multiplier stays.
                            If dblKorrekturFaktor = 0 Then
                                .MultiDirekt = Me.Multi
                                .ZuschlagGruppeDirekt = ""
                            Else
                                If dblKorrekturFaktor <> 1.0 Then
                                    ' Debug.Print writes only in debug builds and does not affect
                                    ' any value.
                                    Debug.Print("Me.Multi: " & Me.Multi & " LfdNr: " & UPos.UPos_LfdNummer & "Multi alt. " & .Multi & " Neu:" & UPos.Multi * dblKorrekturFaktor)
                                    .MultiDirekt = .MultiDirekt * dblKorrekturFaktor
                                    .ZuschlagGruppeDirekt = ""
                                End If
                            End If
                            ' EP is rescaled by its share of Σ Menge·EP. EPs 10 (Menge 1) and 5
                            ' (Menge 2) sum to 20, so a main EP of 40 gives 20 and 10, and 1·20 +
                            ' 2·10 = 40 again. The sums are fixed before the loop, so the order of
                            ' sub-items does not change the result.
                            .EP = Me.EP * ((.EP) / dblMaterialSummeEPMenge)

                            'Durchschnitt nur formal eingerechnet, in Wirklichkeit wird ja auch eigener oder
                            'Fremlohn berechnet
                            If dblSumEPMat15Prozent <> 0.0 Then
                                ' The Para35 share is scaled by the main share over the
                                ' material-weighted average share, computed from the multipliers
                                ' and EPs as they were before this loop.
                                .Para35Anteil = .Para35Anteil * Me.Para35Anteil / (dblSumEPMat15Prozent / dblMaterialSumme)
                            Else
                                'Bei "nur"-Arbeitspositionen wird das EP und Menge nicht mit Multi multipliziert,
                                'daher fehlt die nochmalige Multiplikation mit EP dieser Position
                                '(dblSumEPMat15Prozent = dblMaterialSumme*MultiUnterPositionen*MaterialEP)
                                .Para35Anteil = Me.Para35Anteil
                            End If
                        End If
                        On Error GoTo 0
                    End With
                End If
                ' Lowered before moving on, so the flag is set only during this method's writes.
                UPos.ParentPosUpdateUnterdrücken = False
            End If
            blnerstePos = False
        Next

    End Sub
    ''' <summary>
    ''' Every write, even of an unchanged value, redistributes the material part to the sub-items
    ''' and leaves the labour part alone.
    ''' </summary>
    Public Overrides Property MaterialEP() As Double
        Get
            Return MyBase.MaterialEP
        End Get
        Set(ByVal Value As Double)
            MyBase.MaterialEP = Value
            UnterPositionenAktualisieren(True, False)
        End Set
    End Property
    ''' <summary>
    ''' The main position is never a sub-item, so this returns False whatever the row holds.
    ''' </summary>
    Public Overrides ReadOnly Property IsUnterPos() As Boolean
        Get
            '7.11.2006 Drehscheibe: eingefügt weil ambige BaseObject.IsUnterPos und clsBaseAuftragPosition.IsUnterPos
            Return False

        End Get
    End Property

    ''' <summary>
    ''' Sub-items are allowed only when index 0 of HierarchieHöher is false and the row type is none
    ''' of Pauschalposition, Hierarchie, Einzelposition, Gebührensatzposition or Kopfdaten. Every
    ''' other row type returns True.
    ''' </summary>
    Public Overrides ReadOnly Property UnterPosMoeglich() As Boolean
        Get
            '7.11.2006 für Drehscheibe leicht geändert, Unterpos nicht möglich eingefügt
            'wenn es höherstufige Positionen gibt
            If CBool(HierarchieHöher(0)) Then Return False
            'nicht wenn es eine Pkt-Pos gibt
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Pauschalposition Then Return False
            'nicht bei Hierarchieposition
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Hierarchie Then Return False
            'nicht bei EInzelposition
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Einzelposition Then Return False
            'Nicht bei Gebührensatzposition
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Gebührensatzposition Then Return False
            'Nicht bei Kopfdaten
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Kopfdaten Then Return False


            Return True
        End Get
    End Property

    ''' <summary>
    ''' The column holding the key depends on the order status: NACHTRKZ for Blankett and Angebot,
    ''' and the invoice, delivery-note or credit-note number for those statuses. Confirmations,
    ''' material demand, final invoices and any other status give an empty string. Without a row,
    ''' the base value is returned for every status.
    ''' </summary>
    Public Overrides Property SonstKey() As String Implements IProjektPosition.SonstKey
        Get
            If Me.objRow Is Nothing Then Return MyBase.SonstKey
            Select Case AuftragStatus
                Case evrovanProjektauftrag.TypAuftragStatus.StatusBlankett _
                , evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                    Return objRow("NACHTRKZ").ToString
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung _
                    , evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf _
                    , evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
                    Return ""
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                    Return objRow("RechnungNummer").ToString
                Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                    Return objRow("LieferscheinNummer").ToString
                Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                    Return objRow("GutschriftNummer").ToString
                Case Else
                    Return ""
            End Select
        End Get
        Set(ByVal Value As String)
            Dim strSK As String = SonstKey
            ' Without a row, only the delivery-note, part-invoice and credit-note statuses keep
            ' the value in the base class. The change notification is still raised for every
            ' status.
            If objRow Is Nothing Then
                ' 01.12.2011. Nachtragskennzeichen durch Rechnungsnummer verdrängen???
                Select Case AuftragStatus
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                        MyBase.SonstKey = Value
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                        MyBase.SonstKey = Value
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                        MyBase.SonstKey = Value
                End Select
                PropertyChanged("SonstKey", False)
            Else
                ' With a row, each status writes only when the value differs. Under Option Compare
                ' Text, a change in letter case alone counts as equal and is not written. Each
                ' write also passes the key to the DEL notes, the heating label and the RALDEREL
                ' rows of that document type.
                Select Case AuftragStatus
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                        If objRow("LieferscheinNummer") <> Value Then
                            objRow("LieferscheinNummer") = Value
                            PropertyChanged("SonstKey", True)
                            For Each DelNote As clsAuftrag_Positionen_CUEntity In DELNotizen
                                DelNote.SonstKey = Value
                            Next
                            Me.Heatinglabel.SonstKey = Value
                            'DataView
                            If Not objRALDERELView Is Nothing Then
                                For Each RALDERELView As tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineRow In objRALDERELView
                                    RALDERELView.LieferscheinNummer = Value
                                Next
                            End If
                        End If
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                        If objRow("RechnungNummer") <> Value Then


                            ' For part invoices, the Regieverrechnung, if present, receives the
                            ' key before the row column is updated.
                            If Not Regieverrechnung Is Nothing Then
                                Regieverrechnung.SonstKey = Value
                            End If


                            objRow("RechnungNummer") = Value
                            PropertyChanged("SonstKey", True)

                            For Each DelNote As clsAuftrag_Positionen_CUEntity In DELNotizen
                                DelNote.SonstKey = Value
                            Next
                            Me.Heatinglabel.SonstKey = Value
                            'Unnötig EV?!
                            If Not objRALDERELView Is Nothing Then
                                For Each RALDERELView As tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenRow In objRALDERELView
                                    RALDERELView.RechnungNummer = Value
                                Next
                            End If
                        End If
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                        If objRow("GutschriftNummer") <> Value Then
                            objRow("GutschriftNummer") = Value
                            PropertyChanged("SonstKey", True)
                            For Each DelNote As clsAuftrag_Positionen_CUEntity In DELNotizen
                                DelNote.SonstKey = Value
                            Next
                            Me.Heatinglabel.SonstKey = Value
                            If Not objRALDERELView Is Nothing Then
                                For Each RALDERELView As tblAuftrag_Pos_RALDERELPos_Gutschriften.Auftrag_Pos_RALDERELPos_GutschriftenRow In objRALDERELView
                                    RALDERELView.GutschriftNummer = Value
                                Next
                            End If
                        End If
                End Select
            End If
            ' Sub-items and file links receive the key on every set, whether or not the status
            ' stored it or the value changed.
            If Not MyBase.Unterpositionen Is Nothing Then
                For Each UPos As clsUnterposition In MyBase.Unterpositionen.Items
                    UPos.SonstKey = Value
                Next
            End If
            If Not objDateilinks Is Nothing Then
                For Each PosDateilink As clsPositionDateilink In objDateilinks.Items
                    PosDateilink.SonstKey = Value
                Next
            End If

        End Set
    End Property


    'Geändert : 05.07.2007
    Public Overrides Property ArtikelAuswahl() As Int16
        Get
            ' A missing row value reads as 0.
            If Me.objRow Is Nothing Then
                Return MyBase.ArtikelAuswahl
            Else
                'UtilInt.NZ  da hier noch gilt Replace(objStücklistenRow("ArtikelAuswahl"), vbNullString, "0")
                Return UtilInt.NZ(objRow("ArtikelAuswahl"), 0)
            End If
        End Get
        Set(ByVal Value As Int16)
            ' The row is written when present and the base class in every case.
            If Not Me.objRow Is Nothing Then
                objRow("ArtikelAuswahl") = Value
            End If
            MyBase.ArtikelAuswahl = Value
        End Set
    End Property
    Public Overrides Property OZ() As String

        Get
            ' The row value is used only while the base OZ is empty and the position has not been
            ' deleted from the DataTable. A non-empty base OZ takes precedence.
            If Not Me.objRow Is Nothing AndAlso MyBase.OZ = "" AndAlso Not MyBase.PosAusDataTableGelöscht() Then
                Return objRow("OZ").ToString
            Else
                Return MyBase.OZ
            End If
        End Get
        Set(ByVal Value As String)
            ' Formatting is requested on every set, even when the value is unchanged.
            blnOZFormatieren = True

            If Not Me.objRow Is Nothing Then

                ' Compared trimmed and case-insensitively, so padding or case changes alone
                ' neither write the row nor raise notifications. OZFormatiert and OZDirekt are
                ' announced as well because they follow OZ. With a row, the base OZ is not
                ' updated.
                If objRow("OZ").ToString().Trim <> Value.Trim Then
                    objRow("OZ") = Value
                    Me.PropertyChanged("OZ", True)
                    Me.PropertyChanged("OZFormatiert", False)
                    Me.PropertyChanged("OZDirekt", False)
                End If

            Else
                MyBase.OZ = Value
            End If
        End Set
    End Property

    Public Overrides Property OZ28() As String
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.OZ28
            Else
                Return objRow("OZ28").ToString()
            End If
        End Get
        Set(ByVal Value As String)

            ' Nothing is stored as an empty string so that the Trim below has a value to work on.
            If Value Is Nothing Then Value = ""

            If Not Me.objRow Is Nothing Then
                objRow("OZ28") = Value
            End If

            MyBase.OZ28 = Value

            ' A non-blank OZ28 makes the position a repetition position (WIEVOR W). A blank one
            ' leaves WIEVOR as it is, so clearing OZ28 in the GAEB setters does not undo the
            ' WIEVOR they just set.
            If OZ28.Trim <> "" Then
                Me.GAEB_WiederholungsPosition = True
            End If

        End Set
    End Property
    Public Overrides Property MengeDirekt() As Double
        Get
            Return MyBase.MengeDirekt
        End Get
        Set(ByVal Value As Double)
            ' The row is written only when the value differs from Menge. Because Menge reads 1.0
            ' for a hierarchy level, a value of 1.0 is not written to such a row.
            If Not Me.objRow Is Nothing AndAlso Menge <> Value Then

                objRow("Menge") = Value
            End If
            MyBase.MengeDirekt = Value
        End Set
    End Property
    Public Overrides Property Menge() As Double
        Get
            ' Hierarchy levels always report quantity 1 regardless of the row; a missing row value
            ' reads as 0.
            If Me.IsHierarchiestufe = True Then
                Return 1.0
            Else
                If Me.objRow Is Nothing Then
                    Return MyBase.Menge
                Else

                    'in RALDEREL können und dürfen Mengen = 0 sein
                    'wohl durch Dialog gaebSpeichern Cancel; clsgaebloader angepasst
                    Return UtilDouble.NZ(objRow("Menge"), 0.0)
                End If
            End If


        End Get
        Set(ByVal Value As Double)
            ' While blnKeineMengenÄnderung is set, every write is ignored, and an unchanged value
            ' is not written either.
            If Me.blnKeineMengenÄnderung Then Exit Property

            If Me.Menge <> Value Then

                If Not Me.objRow Is Nothing Then

                    objRow("Menge") = Value

                End If
                MyBase.Menge = Value
            End If
        End Set
    End Property
    Public Overrides Property ProzentZuAbschlag() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.ProzentZuAbschlag
            Else
                Return UtilDouble.NZ(objRow("ProzentZuAbschlag"), 0.0)
            End If
        End Get
        Set(ByVal Value As Double)
            If Not Me.objRow Is Nothing Then
                objRow("ProzentZuAbschlag") = Value
            End If
            MyBase.ProzentZuAbschlag = Value
        End Set
    End Property
    Public Overrides ReadOnly Property PaketOhneEinzelartikel() As Boolean
        Get
            ' Bit 2 of Kennung marks a package without single articles, and it counts only at a
            ' package start. Kennung 6 gives 6 And 2 = 2, so True; Kennung 5 gives 0, so False.
            Return Me.IsPaketAnfang AndAlso (Me.Kennung And 2) = 2
        End Get
    End Property
    Public Overrides Property PaketPreis() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.PaketPreis
            Else
                Return UtilDouble.NZ(objRow("PaketPreis"), 0.0)
            End If
        End Get
        Set(ByVal Value As Double)

            If Not Me.objRow Is Nothing Then
                'für 55189 kein Update erforderlich
                If Me.PaketPreis <> Value Then
                    ' A failure writing PaketPreis to the row is printed and breaks into an
                    ' attached debugger but is not rethrown, so the base value is still set.
                    Try

                        objRow("PaketPreis") = Value

                    Catch ex As Exception
                        Debug.Print("Fehler: " & ex.Message)
                        Debug.Print(ex.StackTrace)
                        If Debugger.IsAttached Then Debugger.Break()
                    End Try
                End If
            End If

            MyBase.PaketPreis = Value

        End Set
    End Property

    Public Overrides Property PaketPreisMat() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.PaketPreisMat
            Else
                Return UtilDouble.NZ(objRow("PaketPreisMat"), 0.0)
            End If
        End Get
        Set(ByVal Value As Double)
            If Not Me.objRow Is Nothing Then
                If Me.PaketPreisMat <> Value Then
                    objRow("PaketPreisMat") = Value
                End If
            End If

            MyBase.PaketPreisMat = Value

        End Set
    End Property
    Public Overrides Property PaketPreisLohn() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.PaketPreisLohn
            Else
                Return UtilDouble.NZ(objRow("PaketPreisLohn"), 0.0)
            End If
        End Get
        Set(ByVal Value As Double)
            If Not Me.objRow Is Nothing Then
                If Me.PaketPreisLohn <> Value Then
                    objRow("PaketPreisLohn") = Value
                End If
            End If

            MyBase.PaketPreisLohn = Value
        End Set
    End Property
    Public Overrides Property PaketMenge() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.PaketMenge
            Else
                Return objRow("PaketMenge")
            End If

        End Get
        Set(ByVal Value As Double)
            If Not Me.objRow Is Nothing Then
                objRow("PaketMenge") = Value
            End If

            MyBase.PaketMenge = Value

        End Set
    End Property
    Public Overrides Property PreisInfoPreis() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.PreisInfoPreis
            Else
                Return UtilDouble.NZ(objRow("PreisInfoPreis"), 0.0)
            End If
        End Get
        Set(ByVal Value As Double)
            If Not objRow Is Nothing Then
                objRow("PreisInfoPreis") = Value
            End If

            MyBase.PreisInfoPreis = Value

        End Set
    End Property

    ''' <summary>
    ''' Each write redistributes both labour and material to the sub-items.
    ''' </summary>
    Public Overrides Property PreisProLohnMinute() As Double
        Get
            Return MyBase.PreisProLohnMinute
        End Get
        Set(ByVal Value As Double)

            MyBase.PreisProLohnMinute = Value

            UnterPositionenAktualisieren(True, True)

        End Set
    End Property

#Region "Andere Eigenschaften"

    ''' <summary>
    ''' Setting the element also runs the full redistribution of labour and material.
    ''' </summary>
    Public Overrides Property PreisProLohnminuteElement() As Integer

        Get
            Return MyBase.PreisProLohnminuteElement
        End Get
        Set(ByVal Value As Integer)

            MyBase.PreisProLohnminuteElement = Value
            UnterPositionenAktualisieren(True, True)
        End Set
    End Property

    Public Overrides Property AuslösungProStd() As Double
        Get
            ' Read order: the average from KalkDetails for hierarchy levels, then
            ' objKalkDatenCache when loaded, then the row, then the base class.
            If Me.IsHierarchiestufe AndAlso Not MyBase.KalkDetails Is Nothing Then
                Return MyBase.KalkDetails.AusloeseSchnitt

            ElseIf Not objKalkDatenCache Is Nothing Then

                'Für Access2Serv, ansonsten immer geladen
                Return objKalkDatenCache.AuslösungProStd

            Else
                If objRow Is Nothing Then
                    Return MyBase.AuslösungProStd
                Else
                    Return UtilDouble.NZ(objRow("AuslösungProStd"), 0.0)
                End If
            End If

        End Get
        Set(ByVal Value As Double)
            ' Writes go to the cache if it exists, otherwise to the row, and always to the base
            ' class. KalkDetails is not touched, so a hierarchy level keeps reporting its average.
            If Not objKalkDatenCache Is Nothing Then
                objKalkDatenCache.AuslösungProStd = Value
            ElseIf Not objRow Is Nothing Then
                objRow("AuslösungProStd") = Value
            End If
            MyBase.AuslösungProStd = Value


        End Set
    End Property
#End Region

#Region "Angebots- und Sekundärpreiskalkulation"
    Public Overrides Property Zu_Material() As Double

        Get
            If Me.objRow Is Nothing Then
                Return MyBase.Zu_Material
            Else
                Return UtilDouble.NZ(objRow("Zu_Material"), 0.0)
            End If
        End Get
        Set(ByVal Value As Double)
            ' The Zu_ setters act only on a real change against the current getter value, so an
            ' equal value touches neither row nor base class.
            If Me.Zu_Material <> Value Then
                If Not Me.objRow Is Nothing Then

                    objRow("Zu_Material") = Value

                End If
                MyBase.Zu_Material = Value
            End If
        End Set
    End Property

    Public Overrides Property Zu_Lohn() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.Zu_Lohn
            Else
                Return UtilDouble.NZ(objRow("Zu_Lohn"), 0.0)
            End If

        End Get
        Set(ByVal Value As Double)
            If Me.Zu_Lohn <> Value Then
                If Not Me.objRow Is Nothing Then


                    objRow("Zu_Lohn") = Value


                End If
                MyBase.Zu_Lohn = Value
            End If
        End Set
    End Property

    Public Overrides Property Zu_Fremd() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.Zu_Fremd
            Else
                Return UtilDouble.NZ(objRow("Zu_Fremd"), 0.0)
            End If

        End Get
        Set(ByVal Value As Double)
            If Me.Zu_Fremd <> Value Then

                If Not Me.objRow Is Nothing Then

                    objRow("Zu_Fremd") = Value


                End If
                MyBase.Zu_Fremd = Value
            End If
        End Set
    End Property
    Public Overrides Property Zu_Material_EK() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.Zu_Material_EK
            Else
                Return UtilDouble.NZ(objRow("Zu_Material_EK"), 0.0)
            End If

        End Get
        Set(ByVal Value As Double)
            ' This setter writes the row and raises the Zu_Material_EK change notification instead
            ' of handing the value to the base class.
            If Me.Zu_Material_EK <> Value Then

                If Not Me.objRow Is Nothing Then

                    objRow("Zu_Material_EK") = Value

                End If
                PropertyChanged("Zu_Material_EK") 'raise change event, load neu
            End If
        End Set
    End Property

    Public Overrides Property Zu_Lohn_EK() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.Zu_Lohn_EK
            Else
                Return UtilDouble.NZ(objRow("Zu_Lohn_EK"), 0.0)
            End If

        End Get
        Set(ByVal Value As Double)
            If Me.Zu_Lohn_EK <> Value Then

                If Not Me.objRow Is Nothing Then

                    objRow("Zu_Lohn_EK") = Value


                End If
                MyBase.Zu_Lohn_EK = Value
            End If
        End Set
    End Property

    Public Overrides Property Zu_Fremd_EK() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.Zu_Fremd_EK
            Else
                Return UtilDouble.NZ(objRow("Zu_Fremd_EK"), 0.0)

            End If
        End Get
        Set(ByVal Value As Double)
            If Me.Zu_Fremd_EK <> Value Then
                If Not Me.objRow Is Nothing Then

                    objRow("Zu_Fremd_EK") = Value

                End If
                MyBase.Zu_Fremd_EK = Value
            End If
        End Set
    End Property

#End Region

#Region "GAEB"
    Public Overrides Property GaebEP() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.GaebEP
            Else
                Return UtilDouble.NZ(objRow("GaebEP"), 0.0)
            End If
        End Get
        Set(ByVal Value As Double)
            If Not Me.objRow Is Nothing Then
                objRow("GaebEP") = Value
            End If
            MyBase.GaebEP = Value
        End Set
    End Property
    Public Overrides Property GaebGP() As Double
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.GaebGP
            Else
                ' GaebGP is kept in the row column GaebGB.
                Return UtilDouble.NZ(objRow("GaebGB"), 0.0)
            End If
        End Get
        Set(ByVal Value As Double)
            If Not Me.objRow Is Nothing Then
                objRow("GaebGB") = Value
            End If
            MyBase.GaebGP = Value
        End Set
    End Property
    Public Overrides Property EPAUFGL() As Boolean
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.EPAUFGL
            Else
                ' A missing row value reads as False.
                Return UtilBool.NZ(objRow("EPAUFGL"), False)
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Not Me.objRow Is Nothing Then
                objRow("EPAUFGL") = Value
            End If
            MyBase.EPAUFGL = Value
        End Set
    End Property

    Public Overrides Property WIEVOR() As String
        Get
            If Me.objRow Is Nothing Then
                Return MyBase.WIEVOR
            Else
                Return UtilString.NZ(objRow("WIEVOR"))
            End If

        End Get
        Set(ByVal Value As String)
            If Not Me.objRow Is Nothing Then
                objRow("WIEVOR") = Value
            End If
            MyBase.WIEVOR = Value
            ' The three GAEB flags are derived from WIEVOR, so their change notifications follow
            ' every write.
            MyBase.PropertyChanged("GAEB_NormalPosition", "GAEB_BezugPosition", "GAEB_WiederholungsPosition")
        End Set

    End Property

    Public Property GAEB_NormalPosition() As Boolean
        Get
            ' A blank or space-only WIEVOR counts as a normal position.
            Return WIEVOR.Trim = ""
        End Get
        Set(ByVal value As Boolean)
            ' Only True has an effect: WIEVOR becomes a single space and OZ28 is cleared. Setting
            ' False changes nothing.
            If value Then
                WIEVOR = " "
                OZ28 = ""
                PropertyChanged("GAEB_NormalPosition")
            End If
        End Set
    End Property
    Public Property GAEB_BezugPosition() As Boolean
        Get
            Return WIEVOR = "B"
        End Get
        Set(ByVal value As Boolean)
            ' True sets B and clears OZ28. False resets WIEVOR to a space whatever it held, so it
            ' can also end a repetition position.
            If value Then
                WIEVOR = "B"
                OZ28 = ""
            Else
                WIEVOR = " "
            End If
        End Set
    End Property

    Public Property GAEB_WiederholungsPosition() As Boolean
        Get
            Return WIEVOR = "W"
        End Get
        Set(ByVal value As Boolean)
            ' False likewise resets WIEVOR to a space whatever its earlier value, so it can also
            ' end a reference position.
            If value Then
                WIEVOR = "W"
            Else
                WIEVOR = " "
            End If
        End Set
    End Property


#End Region
End Class
