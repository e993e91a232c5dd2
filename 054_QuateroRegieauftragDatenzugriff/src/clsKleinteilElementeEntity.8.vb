' Computes the totals of small-parts positions in a work order and handles their file links, stock
' bookings and article-macro input. PositionKalkulieren picks a path by row kind: hierarchy levels
' add up the positions nested under them, package starts go to PaketKalkulieren, subtotal and
' surcharge rows go to ZwischensummeBerechnen, and plain rows use the base calculation. With a
' Termin restriction, the sums go into the parent positions model instead of this position. Each
' nested position is calculated before its values are added, so the work runs depth first down the
' position list. The stock properties read a cached per-position filter of the collection's
' booking rows, and the macro setter builds new positions that the collection inserts and saves.
Option Compare Text

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DB
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF
Imports Quatero.ProjektRegieauftrag.Basis

Partial Public Class clsKleinteilElementeEntity : Inherits clsBaseProjektRegiePosition : Implements INotifyPropertyChanged, IEvrovanEingabeschemaToModel, IPositionDateilinkverarbeitung

    ''' <summary>
    ''' Without a Termin restriction, the result goes into this position's own KalkDetails and its
    ''' alternative and eventual buckets (index 0). With a restriction, it goes into the three
    ''' totals of ParentPositionenModel, and only when this position belongs to that Termin. If it
    ''' does not, KalkDetails is returned unchanged.
    ''' </summary>
    Public Overloads Function PositionKalkulieren(PosEingrenzung As clsPositionenEingrenzung) As ProjektRegieauftrag.Basis.clsKalkulationDetails
        Dim P As clsKleinteilElementeEntity
        Dim Faktor As Double
        ' The three buckets are created on first use and reset on later calls, so repeated
        ' calculations never add onto old sums.
        If PosEingrenzung Is Nothing OrElse PosEingrenzung.Termin Is Nothing Then
            If KalkDetails Is Nothing Then
                KalkDetails = New clsKalkulationDetails(0, Me)
            Else
                KalkDetails.Init(True, False, False)
            End If
            If KalkDetailsAlternativ(0) Is Nothing Then
                KalkDetailsAlternativ(0) = New clsKalkulationDetails(0, Me)
            Else
                KalkDetailsAlternativ(0).Init(True, False, False)
            End If
            If KalkDetailsEventual(0) Is Nothing Then
                KalkDetailsEventual(0) = New clsKalkulationDetails(0, Me)
            Else
                KalkDetailsEventual(0).Init(True, False, False)
            End If
            ' A hierarchy level has no price of its own. Its bucket values are the sum of all
            ' following positions that rank below it in the hierarchy. The walk ends at the first
            ' position that is not lower.
            If IsHierarchiestufe Then
                P = CType(NextPosition, clsKleinteilElementeEntity)
                Do While P IsNot Nothing AndAlso P.HierarchieKleiner(Me)
                    If Not P.Ignorieren Then
                        ' The child is calculated first, so that nested hierarchy levels or
                        ' packages have their own sums ready before they are added here.
                        P.PositionKalkulieren()
                        If P.IsPositionMitPreis() Then
                            ' A surcharge row holds a percentage, so its value is scaled by
                            ' quantity / 100. For example, a quantity of 5 gives a factor of 0.05,
                            ' while a plain row with quantity 3 gives a factor of 3. A VAT-sum
                            ' closing row uses the order's UST instead, so UST 19 gives 0.19.
                            If P.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                                If P.IsRechAbschlussPosition_SummeMwSt() Then
                                    Faktor = P.Regieauftrag.UST / 100
                                Else
                                    Faktor = P.AktAnzeigeMenge / 100
                                End If
                            Else
                                Faktor = P.AktAnzeigeMenge
                            End If
                            ' Alternative and eventual positions are kept apart from the main sum,
                            ' so they do not change the binding total.
                            If P.Alternativ Then
                                ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetailsAlternativ(0), P.KalkDetails * Faktor, ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                            ElseIf P.Eventual Then
                                ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetailsEventual(0), P.KalkDetails * Faktor, ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                            Else
                                ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetails, P.KalkDetails * Faktor, ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                            End If
                        End If
                    End If
                    P = P.NextPositionFürKalk()
                Loop
            ElseIf IsPaketAnfang Then
                PaketKalkulieren(False, False)
            ElseIf Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                ZwischensummeBerechnen(False)
            Else
                PositionKalkulieren(Me, KalkDetails, False, False, PosEingrenzung)
            End If
            ' Invoice closing positions are collected on the collection during each unrestricted
            ' calculation, for later processing there.
            If IsRechAbschlussPosition Then ParentPositionCollection.RechnungAbschlusspositionen.Add(Me)
            Return KalkDetails
        Else
            ' The totals of ParentPositionenModel are reset here. A caller that wants a per-Termin
            ' total must therefore start the calculation at the position whose sums should remain
            ' in the model.
            If TerminLfdNr = PosEingrenzung.Termin.LfdNr Then
                If ParentPositionCollection.ParentPositionenModel.KalkDetails Is Nothing Then
                    ParentPositionCollection.ParentPositionenModel.KalkDetails = New clsKalkulationDetails(0, Me)
                Else
                    ParentPositionCollection.ParentPositionenModel.KalkDetails.Init(True, False, False)
                End If
                If ParentPositionCollection.ParentPositionenModel.KalkDetailsAlternativ Is Nothing Then
                    ParentPositionCollection.ParentPositionenModel.KalkDetailsAlternativ = New clsKalkulationDetails(0, Me)
                Else
                    ParentPositionCollection.ParentPositionenModel.KalkDetailsAlternativ.Init(True, False, False)
                End If
                If ParentPositionCollection.ParentPositionenModel.KalkDetailsEventual Is Nothing Then
                    ParentPositionCollection.ParentPositionenModel.KalkDetailsEventual = New clsKalkulationDetails(0, Me)
                Else
                    ParentPositionCollection.ParentPositionenModel.KalkDetailsEventual.Init(True, False, False)
                End If
                If IsHierarchiestufe Then
                    ' Only positions of the same Termin are visited here, found through
                    ' NextPositionFuerTermin.
                    P = CType(NextPositionFuerTermin(PosEingrenzung.Termin), clsKleinteilElementeEntity)
                    Do While P IsNot Nothing AndAlso P.HierarchieKleiner(Me)
                        If Not P.Ignorieren Then
                            P.PositionKalkulieren(PosEingrenzung)
                            If P.IsPositionMitPreis() Then
                                ' Unlike the unrestricted path, this uses Zeilentyp rather than
                                ' ZeilentypKalkulation and has no VAT-sum case, so every surcharge
                                ' scales by quantity / 100.
                                If P.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                                    Faktor = P.AktAnzeigeMenge / 100
                                Else
                                    Faktor = P.AktAnzeigeMenge
                                End If
                                If P.Alternativ Then
                                    ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(ParentPositionCollection.ParentPositionenModel.KalkDetailsAlternativ, P.KalkDetails * Faktor, ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                ElseIf P.Eventual Then
                                    ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(ParentPositionCollection.ParentPositionenModel.KalkDetailsEventual, P.KalkDetails * Faktor, ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                Else
                                    ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(ParentPositionCollection.ParentPositionenModel.KalkDetails, P.KalkDetails * Faktor, ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                End If
                            End If
                        End If
                        P = CType(P.NextPositionFuerTermin(PosEingrenzung.Termin), clsKleinteilElementeEntity)
                    Loop
                ElseIf IsPaketAnfang Then
                    If TerminLfdNr = PosEingrenzung.Termin.LfdNr Then PaketKalkulieren(False, False)
                ElseIf Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                    If TerminLfdNr = PosEingrenzung.Termin.LfdNr Then ZwischensummeBerechnen(False)
                Else
                    PositionKalkulieren(Me, KalkDetails, False, False, PosEingrenzung)
                End If
            End If
            Return KalkDetails
        End If
    End Function

    ''' <summary>
    ''' Only a package start does anything. For any other row, KalkDetails is returned as it is.
    ''' </summary>
    Public Overrides Function PaketKalkulieren(MittelwerteBerechnen As Boolean, DruckwerteKalkulieren As Boolean) As ProjektRegieauftrag.Basis.clsKalkulationDetails
        If IsPaketAnfang Then
            ' The bucket for this row's own VAT rate must exist before the base calculation writes
            ' into it.
            If KalkDetailsPaketAnfangPos_NachMWST(MWSTID) Is Nothing Then KalkDetailsPaketAnfangPos_NachMWST(MWSTID) = New clsKalkulationDetails(0, Me)
            Dim P As clsKleinteilElementeEntity
            ' Per-VAT buckets for IDs 1 to MaxMWSTID are reset, so sums from an earlier run do not
            ' build up.
            For k As Integer = 1 To Regieauftrag.ProjektRegieVorgaben.MaxMWSTID
                If KalkDetails_NachMWST(k) IsNot Nothing Then KalkDetails_NachMWST(k).Init(True, False, False)
                If KalkDetailsPaketAnfangPos_NachMWST(k) IsNot Nothing Then KalkDetailsPaketAnfangPos_NachMWST(k).Init(True, False, False)
            Next
            ' The package start row is calculated twice, once into the package total and once into
            ' its own per-VAT start bucket.
            PositionKalkulieren(Me, KalkDetails, False, False, Nothing)
            PositionKalkulieren(Me, KalkDetailsPaketAnfangPos_NachMWST(MWSTID), False, False, Nothing)
            P = CType(NextPosition, clsKleinteilElementeEntity)
            Do While P IsNot Nothing
                P.PositionKalkulieren()
                ' Each member is calculated, but only members that are priced and are not
                ' alternative, eventual or without charge add value. Their value is quantity times
                ' unit values, and it is added to three places: the package total, the per-VAT
                ' total and the per-VAT start-row bucket.
                If Not P.Alternativ AndAlso Not P.Eventual AndAlso Not P.OhneBerechnung AndAlso P.IsPositionMitPreis() Then
                    ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetails, P.KalkDetails * P.AktAnzeigeMenge, ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                    If KalkDetails_NachMWST(P.MWSTID) Is Nothing Then
                        ' A per-VAT bucket is created lazily and tagged with the member's VAT ID,
                        ' so later readers can tell which rate it sums.
                        KalkDetails_NachMWST(P.MWSTID) = New clsKalkulationDetails(0, Me)
                        KalkDetails_NachMWST(P.MWSTID).MWSTID = P.MWSTID
                    End If
                    ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetails_NachMWST(P.MWSTID), P.KalkDetails * P.AktAnzeigeMenge, ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                    If KalkDetailsPaketAnfangPos_NachMWST(P.MWSTID) Is Nothing Then KalkDetailsPaketAnfangPos_NachMWST(P.MWSTID) = New clsKalkulationDetails(P.MWSTID, P)
                    ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetailsPaketAnfangPos_NachMWST(P.MWSTID), P.KalkDetails * P.AktAnzeigeMenge, ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                End If
                ' The package ends after a row marked as package end, at the end of the list, or
                ' just before the next package start, whichever comes first.
                If P.IsPaketEnde Then Exit Do
                P = CType(P.NextPosition, clsKleinteilElementeEntity)
                If P Is Nothing OrElse P.IsPaketAnfang Then Exit Do
            Loop
        End If
        Return KalkDetails
    End Function

    ''' <summary>
    ''' Copying is allowed only from this entity type or from clsUGLSatz_P rows.
    ''' </summary>
    Public Overrides Function CanCopyFrom(Src As clsBasePosition) As Boolean
        Return TypeOf (Src) Is clsKleinteilElementeEntity OrElse TypeOf (Src) Is clsUGLSatz_P
    End Function

    Public Overrides Function ToString() As String
        ' Gives a compact text of sequence number, row type code and order number, separated by
        ' spaces.
        Return LaufendeNummer & " " & ZeilentypInteger & " " & BestellNummer
    End Function

    ''' <summary>
    ''' Navigation is passed to the owning collection, which raises the matching move event for this
    ''' position.
    ''' </summary>
    Public Sub MovePrev() Implements IEvrovanEingabeschemaToModel.MovePrev
        ParentPositionCollection.RaiseEventMoveToPrev(Me)
    End Sub

    Public Sub MoveNext() Implements IEvrovanEingabeschemaToModel.MoveNext
        ParentPositionCollection.RaiseEventMoveToNext(Me)
    End Sub

    Public Sub SetLastFocusedElement(Name As String) Implements IEvrovanEingabeschemaToModel.SetLastFocusedElement
    End Sub

    Public Function AddNew() As Boolean Implements IEvrovanEingabeschemaToModel.AddNew
        Return True
    End Function

    Public Function LastRowSelected() As Boolean Implements IEvrovanEingabeschemaToModel.LastRowSelected
        Return False
    End Function

    Public Sub AddDateilink(Dateiname As String) Implements IPositionDateilinkverarbeitung.AddDateilink
        Dim DBDateiname As String
        ' A file whose generalised path does not contain the token $Daten$ is first copied into
        ' the order's picture folder under its own file name, and the link then points to that
        ' copy. Otherwise the given path is kept.
        If InStr(Quatero.Basis.App.ProgPfad.MakeDateinameAllgemein(Dateiname), "$Daten$", CompareMethod.Text) = 0 Then
            Dim fi As New IO.FileInfo(Dateiname)
            DBDateiname = clsVorgaben.GetRegieBilderPfad(AuftragNr) & fi.Name
            FileCopy(Dateiname, DBDateiname)
        Else
            DBDateiname = Dateiname
        End If
        ' The link is added in two places, as a row in the collection's link table and as an
        ' entity in this position's Dateilinks list. RemoveDateilink undoes both.
        Dim D As New clsKT_Positionen_DateilinksEntity(Me, ParentPositionCollection.PosDateilinksDataTable.NewKT_Positionen_DateiLinksRow)
        D.Dateiname = Quatero.Basis.App.ProgPfad.MakeDateinameAllgemein(DBDateiname)
        ' Links made here are always stored with BildTyp 1.
        D.BildTyp = 1
        ParentPositionCollection.PosDateilinksDataTable.AddKT_Positionen_DateiLinksRow(D.Row)
        Me.Dateilinks.Add(D)
    End Sub

    Public Sub RemoveDateilink(DateilinkEntity As Object) Implements IPositionDateilinkverarbeitung.RemoveDateilink
        ' Objects that are not link entities are ignored without error.
        Dim D = TryCast(DateilinkEntity, clsKT_Positionen_DateilinksEntity)
        If D IsNot Nothing Then
            Me.Dateilinks.Remove(D)
            ParentPositionCollection.PosDateilinksDataTable.RemoveKT_Positionen_DateiLinksRow(D.Row)
        End If
    End Sub

    ''' <summary>
    ''' Tries Bild&lt;Zähler&gt;_1.png, then _2 and so on, and returns the first name that does not
    ''' exist yet. For example, if only Bild7_1.png exists, it returns Bild7_2.png. No file is
    ''' created, so two calls before saving give the same name.
    ''' </summary>
    Public Function CreateImageFilename() As String Implements IPositionDateilinkverarbeitung.CreateImageFilename
        Dim S As String
        Dim i As Integer
        i = 1
        Do
            S = clsVorgaben.GetRegieBilderPfad(AuftragNr) & "Bild" & Zähler & "_" & i & ".png"
            i += 1
        Loop While FileIO.FileSystem.FileExists(S)
        Return S
    End Function

    Public Overrides ReadOnly Property Lagerbuchungen As IList
        Get
            ' The filtered booking rows are built once, on the first read, and the cached list is
            ' returned on every later read.
            If objLagerbuchungen Is Nothing Then
                objLagerbuchungen = (From s In ParentPositionCollection.PosLagerbuchungen Where s("LfdZaehler") = Zähler).ToList
            End If
            Return objLagerbuchungen
        End Get
    End Property

    Public Overrides ReadOnly Property LagerabgangGebucht As Double
        Get
            Dim Summe As Double
            ' A position without a dealer code or order number counts as having no stock
            ' withdrawal. Otherwise the Abgang values of all its bookings are added up.
            If HKZ <> "" AndAlso BestellNummer <> "" Then
                Summe = 0
                For Each R As DataRow In Lagerbuchungen
                    Summe += UtilDouble.NZ(R("Abgang"))
                Next
                Return Summe
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Adds up Abgang only for bookings of the given stock location. Unlike the overload without a
    ''' parameter, it does not check HKZ or BestellNummer.
    ''' </summary>
    Public Overrides ReadOnly Property LagerabgangGebucht(LagerNr As Integer) As Double
        Get
            Dim Buchungen = From s In Lagerbuchungen Where s("LagerNr") = LagerNr
            Dim Summe As Double = 0
            For Each R As DataRow In Buchungen
                Summe += UtilDouble.NZ(R("Abgang"))
            Next
            Return Summe
        End Get
    End Property

    Public Overridable ReadOnly Property LagerbuchungMoeglich As Boolean

    Public Overridable ReadOnly Property LagerbuchungMoeglich(LagerNr As Integer) As Boolean
        Get
            ' The result depends only on HKZ and BestellNummer being non-empty, not on LagerNr.
            Return HKZ <> "" AndAlso BestellNummer <> ""
        End Get
    End Property

    Public Property EingabeArtikelMakro As clsArtikelMakros.ArtikelMakroKopf
        Get
            Return objEingabeArtikelMakro
        End Get
        Set(value As clsArtikelMakros.ArtikelMakroKopf)
            ' The update runs when the old or the new macro is Nothing, or when the two differ.
            ' Setting Nothing over Nothing therefore still saves.
            If Not (objEingabeArtikelMakro IsNot Nothing AndAlso value IsNot Nothing) OrElse Not objEingabeArtikelMakro.Equals(value) Then
                objEingabeArtikelMakro = value
                If objEingabeArtikelMakro IsNot Nothing AndAlso ParentPositionCollection.AllowEdit Then
                    Dim P As clsKleinteilElementeEntity = Me
                    Dim ArtSuche As Suche
                    Dim MakroPos As clsArtikelMakros.ArtikelMakroPosition
                    Dim Antwort As Integer = MsgBoxResult.No
                    ' The No answer builds a package. This row takes the macro texts and gets a
                    ' "B" prefix in its code, unless it already starts a package, and the last new
                    ' position gets an "E" prefix. Yes builds plain positions. Any other answer,
                    ' or a collection that does not allow appending, creates nothing.
                    If ParentPositionCollection.AllowPosAppend Then Antwort = EvrovanWpfMsgBox.ShowSimple("Artikel als normale Positionen einfügen oder als Paket übernehmen?", "Übernahme - Artikelmakro", "Normale Positionen erstellen", "Paket erstellen", "Abbruch", Nothing, "")
                    If ParentPositionCollection.AllowPosAppend AndAlso (Antwort = MsgBoxResult.Yes OrElse Antwort = MsgBoxResult.No) Then
                        Dim NeuePositionen As New Collection
                        If Antwort = MsgBoxResult.No Then
                            Kurz1 = objEingabeArtikelMakro.Text
                            Kurz2 = objEingabeArtikelMakro.Text2
                            If Not IsPaketAnfang Then KennungString = "B" & KennungString
                        End If
                        For i As Integer = 0 To objEingabeArtikelMakro.MakroPositionen.Count - 1
                            MakroPos = objEingabeArtikelMakro.MakroPositionen(i)
                            ArtSuche = MakroPos.ArtikelSuchen(True, True)
                            ' One new position is made for each macro line. If the article search
                            ' finds nothing, the row keeps the dealer and article number from the
                            ' macro and is marked as not found.
                            P = CType(ParentPositionCollection.CreatePosition(False), clsKleinteilElementeEntity)
                            If ArtSuche IsNot Nothing Then
                                P.ReadFromArtikelSuche(ArtSuche)
                            Else
                                P.HKZ = CStr(MakroPos.Row("Haendler"))
                                P.BestellNummer = MakroPos.Row("ArtikelNr").ToString
                                P.Kurz1 = "Artikel nicht gefunden"
                            End If
                            P.AktAnzeigeMenge = MakroPos.Menge
                            P.Kennung = MakroPos.GetProjektauftragKennung()
                            NeuePositionen.Add(P)
                        Next
                        ' Collection is 1-based, so index Count is the last position added.
                        If Antwort = MsgBoxResult.No Then NeuePositionen(NeuePositionen.Count).Kennungstring = "E" & NeuePositionen(NeuePositionen.Count).Kennungstring
                        ' The new positions are handed to the collection, with this row's next
                        ' position as the reference point.
                        ParentPositionCollection.CopyPositionen(NeuePositionen, CType(NextPosition, clsBaseProjektRegiePosition))
                    End If
                    PropertyChanged("EingabeArtikelMakro")
                End If
                ' Saving happens on every accepted change, even when the user cancels the dialog
                ' or editing is not allowed.
                ParentPositionCollection.SaveChanges()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Always Nothing, so any bound selection starts out empty.
    ''' </summary>
    Public ReadOnly Property AuswahlTextbaustein As DataRowView
        Get
            Return Nothing
        End Get
    End Property

    Public Property AuswahlTextbausteinAnzeige As String
        Get
            Return "Textbaustein wählen"
        End Get
        Set(value As String)
            PropertyChanged("AuswahlTextbausteinAnzeige")
        End Set
    End Property

    Public ReadOnly Property MEReadOnly As Boolean
        Get
            ' Quantity cannot be edited on read-only rows, hierarchy levels, subtotals or
            ' surcharges. For hierarchy levels, PositionKalkulieren derives the value from nested
            ' rows.
            Return PositionReadOnly OrElse IsHierarchiestufe OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag
        End Get
    End Property

    Public Overrides Sub LangtextInKurztextUebernehmen(S As String)
        ' Short texts are filled only when all three are blank and the long text has content, so
        ' existing short texts are never overwritten.
        If Kurz1.Trim = "" AndAlso Kurz2.Trim = "" AndAlso Kurz3.Trim = "" AndAlso S.Trim <> "" Then
            ' The long text is wrapped at width 40 with CRLF breaks and the given punctuation.
            ' Then Kurz1, Kurz2 and Kurz3 each receive a CutBeforeChar result taken from Rest at
            ' vbCrLf, in that order.
            Dim Rest As String = UtilString.FlattenString(S, 40, vbCrLf, ",.;:-?!")
            Kurz1 = UtilString.CutBeforeChar(Rest, vbCrLf, "l")
            Kurz2 = UtilString.CutBeforeChar(Rest, vbCrLf, "l")
            Kurz3 = UtilString.CutBeforeChar(Rest, vbCrLf, "l")
        End If
    End Sub

End Class
