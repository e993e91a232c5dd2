' Represents one position of a Regieauftrag, held in a parent position collection that supplies
' the order, its data tables and its neighbouring positions. Percentage surcharge properties are
' derived from EK, the multipliers and RabattProzent, and a setter converts an amount back into a
' percentage. Notes in DELNotizen are loaded lazily from the parent's CU table and kept in step
' with it through a CollectionChanged handler. PositionKalkulieren copies the position's amounts
' into a clsKalkulationDetails, converting them to the print currency when the parent collection
' asks for it. Other methods copy the position into the article master and walk forward through
' the parent collection. Option Compare Text makes every string comparison here case-insensitive,
' so Kennziffer tests such as "LP" also match "lp".
Option Compare Text

Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.DataSets
Imports Quatero.GOBD.Interfaces
Imports Quatero.ProjektRegieauftrag.Basis.clsVorgabeAufschlag
Imports System.Windows.Media
Imports System.Collections.ObjectModel
Imports Quatero.Kundendienst.Allgemein

<Serializable>
Partial Public Class clsKleinteilElementeEntity
    Inherits clsBaseProjektRegiePosition
    Implements INotifyPropertyChanged, Quatero.Basis.Interfaces.IEvrovanEingabeschemaToModel, Quatero.ProjektRegieauftrag.Basis.IPositionDateilinkverarbeitung
    Const cListenpreis As String = "Listenpreis"

#Region "Properties"
    Private objFehler As ObservableCollection(Of clsPositionFehlerWarnung)

    Private strKopfNummer As String
    Private intLaufendeNummer As Integer
    Private strPositionsNummer As String
    Public strTerminNr As String
    Private strISBN As String
    Private strBezeichnung As String
    Private dblVk1 As Double
    Private dblVk2 As Double
    Private dblRabatt As Double
    Private dblStueck As Double
    Private strKennziffer As String
    Private objVonPositionCollection As ObservableCollection(Of clsKleinteilElementeEntity)
    Private objBisPositionCollection As ObservableCollection(Of clsKleinteilElementeEntity)
    Private intVonPos As Integer
    Private intBisPos As Integer
    Private strPaket As String
    Private blnKopieren As Boolean
    Private blnGedruckt As Boolean
    Private blnVerarbeitet As Boolean
    Private strMwst As String
    Private intArtikelIdent As Integer
    Private dblMultiZuschlag As Double
    Private intZähler As Integer
    Private blnLangtext_Drucken As Boolean
    Private intLagernummer As Integer
    Private strAlternativeArtikelNr As String
    Private blnLagerGebucht As Boolean
    Private intID As Integer
    Private blnArtikelZuschlagUnterdrücken As Boolean
    Private strMareon_LeistungsSchlüssel As String
    Private dblKupferpreis As Double
    Private blnProvision As Boolean
    Private blnKennungStringUpdate As Boolean
    Private strKennungString As String
    Private blnKennungUpdate As Boolean
    Private dblPaketPreis As Double
    Private dblBrutto As Double
    Private blnFarbeInitialisiert As Boolean
    Private objAnzeigeFarbe As Brush
    Private objAnzeigeFarbeBrush As LinearGradientBrush

    Friend objLagerbuchungen As IList
    Private objEingabeArtikelMakro As clsArtikelMakros.ArtikelMakroKopf
    Private objTmpSonstDatenTable As tblKleinteilElemente_SonstDaten.KleinteilElemente_SonstDatenDataTable
    Private objSonstDaten As ObservableCollection(Of tblKleinteilElemente_SonstDaten.KleinteilElemente_SonstDatenRow)

    ''' <summary>
    ''' Every instance of this entity reports the same operation kind, 0, whatever its data.
    ''' </summary>
    Public Overrides ReadOnly Property VorgangArt As Byte
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property IsGesamtkalkulation As Boolean
        Get
            Return Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Gesamtkalkulation
        End Get
    End Property

    ''' <summary>
    ''' Alias for RabattProzent, so reading or writing either property reads or writes the same
    ''' stored percentage.
    ''' </summary>
    Public Overrides Property ProzentZuAbschlag As Double
        Get
            Return RabattProzent
        End Get
        Set(value As Double)
            RabattProzent = value
        End Set
    End Property

    ''' <summary>
    ''' The getter adds the material share and the wage share, each only when its flag is set. IIf
    ''' evaluates both branches, so both share calculations always run. The setter turns an amount
    ''' back into a percentage of the flagged bases. Example: wage base 40, material base 60, both
    ''' flags set, value 10 gives 100 * 10 / 100 = 10 percent. A zero basis sets the percentage to 0
    ''' so the division is never done.
    ''' </summary>
    Public Property ProzentZuAbschlagAnteilEP As Double
        Get
            Return IIf(ZuschlagAufMaterial, MaterialZuAbschlagAnteilEP, 0) + IIf(ZuschlagAufLohn, LohnZuAbschlagAnteilEP(), 0)
        End Get
        Set(value As Double)
            Dim dblBasis As Double = IIf(ZuschlagAufLohn, LohnEPOhneProzZuschlag(), 0) + IIf(ZuschlagAufMaterial, MaterialEPOhneProzZuschlag, 0)
            If dblBasis <> 0 Then
                ProzentZuAbschlag = 100 * value / dblBasis
            Else
                ProzentZuAbschlag = 0
            End If
            PropertyChanged("ProzentZuAbschlagAnteilEP")
        End Set
    End Property

    ''' <summary>
    ''' Hourly wage lines have no material share. Otherwise the share is the unit price without
    ''' surcharge times the percentage, e.g. 60 * 10 / 100 = 6.
    ''' </summary>
    Public Property MaterialZuAbschlagAnteilEP As Double
        Get
            If Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn Then
                Return 0
            Else
                Return MaterialEPOhneProzZuschlag * ProzentZuAbschlag / 100
            End If
        End Get
        Set(value As Double)

        End Set
    End Property

    ''' <summary>
    ''' The base is EK times Multi when the order uses list-price calculation. Otherwise it is EK
    ''' times MultiZuschlag, which also covers a position with no order. The result is cut to two
    ''' decimals by UtilDouble.SetNachkomma, and hourly wage lines return 0.
    ''' </summary>
    Public Property MaterialEPOhneProzZuschlag As Double
        Get
            If Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn Then
                Return 0
            Else
                If Me.Regieauftrag IsNot Nothing AndAlso Me.Regieauftrag.ListenpreisKalkulation Then
                    Return UtilDouble.SetNachkomma(EK * Multi, 2)
                Else
                    Return UtilDouble.SetNachkomma(EK * MultiZuschlag, 2)
                End If
            End If
        End Get
        Set(value As Double)

        End Set
    End Property

    Public Property ZuschlagAufLohn As Boolean
    Public Property ZuschlagAufMaterial As Boolean

    ''' <summary>
    ''' String view of LaufendeNummer. CInt throws if the assigned text is not numeric.
    ''' </summary>
    Public Overrides Property LfdNummer As String
        Get
            Return CStr(LaufendeNummer)
        End Get
        Set(value As String)
            LaufendeNummer = CInt(value)
            PropertyChanged("LfdNummer")
        End Set
    End Property

#Region "Heatinglabel"
    Dim objHeatinglabel As clsKleinteil_Positionen_HLEntity
#End Region

#Region "Dateilinks"
    Dim objDateilinks As ObservableCollection(Of clsKT_Positionen_DateilinksEntity)
#End Region

#Region "Notizen - Del"
    Private objDELNotizen As ObservableCollection(Of clsKleinteil_Positionen_CUEntity)
    ''' <summary>
    ''' Built on first access from the parent's CU table rows whose LaufendeNummer matches this
    ''' position. ParentPositionCollection must already be set. The change handler is attached only
    ''' after loading, so the initial adds are not processed as new notes. If the table is Nothing,
    ''' the collection stays empty and has no handler, so later changes to it are not written to any
    ''' table.
    ''' </summary>
    Public ReadOnly Property DELNotizen As ObservableCollection(Of clsKleinteil_Positionen_CUEntity)
        Get
            If objDELNotizen Is Nothing Then
                objDELNotizen = New ObservableCollection(Of clsKleinteil_Positionen_CUEntity)
                If ParentPositionCollection.PosCUDataTable IsNot Nothing Then
                    Dim q = From s In ParentPositionCollection.PosCUDataTable Where s.LaufendeNummer = LaufendeNummer Select s
                    For Each NotizRow As tblKleinteil_Positionen_CU.Kleinteil_Positionen_CURow In q
                        objDELNotizen.Add(New clsKleinteil_Positionen_CUEntity(Me, NotizRow))
                    Next
                    AddHandler objDELNotizen.CollectionChanged, AddressOf DELNotizenCollectionChanged
                End If
            End If
            Return objDELNotizen
        End Get
    End Property
    ''' <summary>
    ''' Handles three cases: a single added note, a single removed note, and a Reset. Any other
    ''' change is ignored.
    ''' </summary>
    Private Sub DELNotizenCollectionChanged(sender As Object, e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Debug.Print("DELNotizenCollectionChanged NewItems.Count=" & e.NewItems.Count)
            Dim objNotiz As clsKleinteil_Positionen_CUEntity = TryCast(e.NewItems(0), clsKleinteil_Positionen_CUEntity)
            If objNotiz IsNot Nothing Then
                ' A note added from the UI may have no parent yet; it is bound to this position
                ' before its row and keys are set.
                If objNotiz.ParentPos Is Nothing Then
                    objNotiz.ParentPos = Me
                End If
                ' A data row is created from the parent's CU table only when the note has none and
                ' this position has a row. The note's current values are then copied into the new
                ' row through CopyFromTemp.
                If objNotiz.Row Is Nothing AndAlso objNotiz.ParentPos.Row IsNot Nothing Then
                    Dim objNewRow As tblKleinteil_Positionen_CU.Kleinteil_Positionen_CURow = CType(ParentPositionCollection.PosCUDataTable.NewRow(), tblKleinteil_Positionen_CU.Kleinteil_Positionen_CURow)
                    objNotiz.Row = objNewRow
                    objNotiz.CopyFromTemp(objNotiz)
                End If

                ' MaterialArt 0 marks an unassigned note, which gets the lowest value from 18 to
                ' 33 not used by any note in the collection. The new note already sits in the
                ' collection with 0, so it never blocks itself. Example: with 18 and 19 in use, it
                ' gets 20. If all sixteen values are taken, MaterialArt stays 0.
                If objNotiz.MaterialArt = 0 Then
                    For bytMatArt As Integer = 18 To 33
                        If DELNotizen.Where(Function(s) s.MaterialArt = bytMatArt).Select(Function(s) s).ToList.Count = 0 Then
                            objNotiz.MaterialArt = bytMatArt
                            Exit For
                        End If
                    Next

                    objNotiz.Preisbasis = 150
                End If

                objNotiz.AuftragStatus = 0

                objNotiz.KopfNummer = KopfNummer
                ' A position that is not yet numbered (0) leaves the note's own LaufendeNummer
                ' unchanged.
                If LaufendeNummer <> 0 Then
                    objNotiz.LaufendeNummer = LaufendeNummer
                End If

                ' The row enters the CU table only when the position has a number, so no row is
                ' stored under LaufendeNummer 0.
                If objNotiz.Row IsNot Nothing AndAlso LaufendeNummer <> 0 Then
                    ParentPositionCollection.PosCUDataTable.AddKleinteil_Positionen_CURow(objNotiz.Row)
                End If
                PropertyChanged("MaterialRohstoffZuschlag", False)
            End If
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            Dim objNotiz As clsKleinteil_Positionen_CUEntity = TryCast(e.OldItems(0), clsKleinteil_Positionen_CUEntity)
            objNotiz.Row.Delete()
            Me.Dirty = True
        ElseIf e.Action = Specialized.NotifyCollectionChangedAction.Reset Then
            For Each itm As clsKleinteil_Positionen_CUEntity In sender
                ParentPositionCollection.PosCUDataTable.RemoveKleinteil_Positionen_CURow(itm.Row)
                itm.Row.Delete()
            Next
            Me.Dirty = True
        End If
    End Sub


    Public ReadOnly Property MaterialRohstoffBeschaffungskosten() As Double
        Get
            Return 0
        End Get
    End Property
    Public ReadOnly Property MaterialRohstoffZuschlag() As Double
        Get
            Return 0
        End Get
    End Property
    Public Sub DELNotierungenKalkulieren(SaveInKalkDetails As clsKalkulationDetails)
        For Each CUEntity As clsKleinteil_Positionen_CUEntity In DELNotizen

        Next
    End Sub

#End Region

    ''' <summary>
    ''' Looks up the article's heating label by HKZ and BestellNummer, and disposes the adapter
    ''' after the query. Only the first row found is read into Heatinglabel. If nothing matches, the
    ''' current label is left unchanged.
    ''' </summary>
    Public Sub LoadHeatingLabelFromArtikel()
        Dim HLTable As tblArtikel_HeatingLabel.Artikel_HeatingLabelDataTable
        Using HLAdapPos As New tblArtikel_HeatingLabelTableAdapters.Artikel_HeatingLabelTableAdapter
            HLTable = HLAdapPos.GetDataByHKZ_BestellNr(HKZ, BestellNummer)
        End Using
        If HLTable.Rows.Count > 0 Then
            CType(Heatinglabel, Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling).ReadFromDataRow(HLTable.Rows(0))
        End If

    End Sub

    ''' <summary>
    ''' Replaces the article's raw-material rows in two saves. The first Update deletes all existing
    ''' rows for HKZ and BestellNr. The second Update stores one new row per note whose MaterialArt
    ''' appears in a new clsVorgabeDELNotierungenCollection.
    ''' </summary>
    Private Sub DELNotierungenInArtikelstamm(Artikel As tblArtikel.ArtikelRow)
        Dim qryRohstoff As New tblArtikel_RohstoffeTableAdapters.Artikel_RohstoffeTableAdapter
        Dim MatchArtikel As tblArtikel_Rohstoffe.Artikel_RohstoffeDataTable = qryRohstoff.GetDataByHKZ_BestellNr(Artikel.HKZ, Artikel.BestellNr)
        If MatchArtikel.Rows.Count > 0 Then
            For Each row As DataRow In MatchArtikel.Rows
                row.Delete()
            Next
            qryRohstoff.Update(MatchArtikel)
        End If

        Dim NeueNotierungen As New clsVorgabeDELNotierungenCollection
        For Each CUEntity As clsKleinteil_Positionen_CUEntity In DELNotizen
            Dim query = From s In NeueNotierungen Where s.MaterialArt = CUEntity.MaterialArt
            If query.Count > 0 Then
                ' When several defaults share the MaterialArt, the Merker comes from the first
                ' match.
                Dim Merker As String = query.First.Merker
                MatchArtikel.AddArtikel_RohstoffeRow(Artikel.HKZ, Artikel.BestellNr, Merker, CUEntity.MaterialArt, 1, CUEntity.GewichtPro100, CUEntity.Preisbasis)
            End If

        Next
        qryRohstoff.Update(MatchArtikel)

    End Sub

    Dim objReferenzartikel As clsUiReferenzartikelModel
    ''' <summary>
    ''' Created once per position, bound to this instance, and reused on later reads.
    ''' </summary>
    Public ReadOnly Property Referenzartikel() As clsUiReferenzartikelModel
        Get
            If objReferenzartikel Is Nothing Then
                objReferenzartikel = New clsUiReferenzartikelModel(Me)
            End If
            Return objReferenzartikel
        End Get
    End Property


    Public Overrides Sub RestoreUndoCopy()
    End Sub


    ''' <summary>
    ''' Init runs first, so an ignored position still leaves the details reset rather than holding
    ''' values from an earlier call.
    ''' </summary>
    Public Overloads Shared Sub PositionKalkulieren(Pos As clsKleinteilElementeEntity, SaveInKalkDetails As clsKalkulationDetails, MittelwerteBerechnen As Boolean, UseTempCopy As Boolean, KalkEingrenzung As clsPositionenEingrenzung)
        SaveInKalkDetails.Init(True, False, False)

        If Pos.Ignorieren Then
            Return
        End If
        ' Both branches fill the same fields. This one passes money amounts through
        ' BetragInDruckwaehrung: cost and surcharge values use precision 4, and GP uses the
        ' method's default.
        If Pos.ParentPositionCollection IsNot Nothing AndAlso Pos.ParentPositionCollection.KalkulationInDruckwaehrung = True Then
            Dim objAuftrag As clsRegieauftrag = Pos.Regieauftrag
            ' A closing surcharge line contributes only its GP, and the sign picks the field: a
            ' negative GP is a discount, while zero or positive is a surcharge. Positions without
            ' charge contribute nothing here.
            If Pos.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag_Rechnungsabschluss Then
                If Not Pos.OhneBerechnung Then
                    If Pos.GP < 0 Then
                        SaveInKalkDetails.EURAbschlag = Pos.ParentPositionCollection.BetragInDruckwaehrung(Pos.GP)
                    Else
                        SaveInKalkDetails.EURZuschlag = Pos.ParentPositionCollection.BetragInDruckwaehrung(Pos.GP)
                    End If
                End If
            Else
                SaveInKalkDetails.MaterialEK = Pos.ParentPositionCollection.BetragInDruckwaehrung(Pos.MaterialEK, 4)
                SaveInKalkDetails.LohnEK = Pos.ParentPositionCollection.BetragInDruckwaehrung(Pos.LohnEK, 4)
                ' For positions without charge that are not a package start, the surcharges are
                ' the negated costs. For example, MaterialEK 12.5 gives MaterialAufschlag -12.5.
                If Pos.OhneBerechnung AndAlso Not Pos.IsPaketAnfang Then
                    SaveInKalkDetails.MaterialAufschlag = -SaveInKalkDetails.MaterialEK
                    SaveInKalkDetails.LohnAufschlag = -SaveInKalkDetails.LohnEK
                Else
                    SaveInKalkDetails.MaterialAufschlag = Pos.ParentPositionCollection.BetragInDruckwaehrung(Pos.MaterialAufschlag, 4)
                    ' The sign of MaterialZuAbschlag decides whether the amount and its EK share
                    ' go to the discount fields or the surcharge fields. Zero sets neither.
                    If Pos.MaterialZuAbschlag < 0 Then
                        SaveInKalkDetails.MaterialAbschlag = Pos.ParentPositionCollection.BetragInDruckwaehrung(Pos.MaterialZuAbschlag, 4)
                        SaveInKalkDetails.MaterialAbschlagEK = Pos.ParentPositionCollection.BetragInDruckwaehrung(Pos.MaterialZuAbschlagEKAnteil, 4)
                    ElseIf Pos.MaterialZuAbschlag > 0 Then
                        SaveInKalkDetails.MaterialZuschlag = Pos.ParentPositionCollection.BetragInDruckwaehrung(Pos.MaterialZuAbschlag, 4)
                        SaveInKalkDetails.MaterialZuschlagEK = Pos.ParentPositionCollection.BetragInDruckwaehrung(Pos.MaterialZuAbschlagEKAnteil, 4)
                    End If
                    SaveInKalkDetails.Material = Pos.MaterialVK
                    SaveInKalkDetails.LohnAufschlag = Pos.ParentPositionCollection.BetragInDruckwaehrung(Pos.LohnAufschlag, 4)
                    SaveInKalkDetails.Lohn = Pos.LohnEP
                End If
                ' An "LP" position is recorded as one hour at its wage unit price.
                If Pos.Kennziffer = "LP" Then
                    SaveInKalkDetails.LohnStunden = 1
                    SaveInKalkDetails.LohnStundenPreis = Pos.LohnEP
                End If
            End If

        Else
            If Pos.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag_Rechnungsabschluss Then
                If Pos.OhneBerechnung = False Then
                    If Pos.GP < 0 Then
                        SaveInKalkDetails.EURAbschlag = Pos.GP
                    Else
                        SaveInKalkDetails.EURZuschlag = Pos.GP
                    End If
                End If
            Else
                SaveInKalkDetails.MaterialEK = Pos.MaterialEK
                SaveInKalkDetails.LohnEK = Pos.LohnEK
                If Pos.OhneBerechnung AndAlso Not Pos.IsPaketAnfang Then
                    SaveInKalkDetails.MaterialAufschlag = -SaveInKalkDetails.MaterialEK
                    SaveInKalkDetails.LohnAufschlag = -SaveInKalkDetails.LohnEK

                Else
                    SaveInKalkDetails.MaterialAufschlag = Pos.MaterialAufschlag
                    If Pos.MaterialZuAbschlag < 0 Then
                        SaveInKalkDetails.MaterialAbschlag = Pos.MaterialZuAbschlag
                        SaveInKalkDetails.MaterialAbschlagEK = Pos.MaterialZuAbschlagEKAnteil
                    ElseIf Pos.MaterialZuAbschlag > 0 Then
                        SaveInKalkDetails.MaterialZuschlag = Pos.MaterialZuAbschlag
                        SaveInKalkDetails.MaterialZuschlagEK = Pos.MaterialZuAbschlagEKAnteil
                    End If
                    SaveInKalkDetails.Material = Pos.MaterialVK
                    SaveInKalkDetails.LohnAufschlag = Pos.LohnAufschlag
                    SaveInKalkDetails.Lohn = Pos.LohnEP
                End If
                If Pos.Kennziffer = "LP" Then
                    SaveInKalkDetails.LohnStunden = 1
                    SaveInKalkDetails.LohnStundenPreis = Pos.LohnEP
                End If
            End If
        End If
        ' Work-value lines count as one unit at the order's minutes per work value. Regieauftrag
        ' must be set for this line to work.
        If Pos.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert Then
            SaveInKalkDetails.ArbeitswerteAnzahl = 1
            SaveInKalkDetails.ArbeitswerteMinuten = Pos.Regieauftrag.MinutenProArbeitswert
        End If
    End Sub


    Public ReadOnly Property TextergaenzungenNichtBearbeitet As Boolean
        Get
            Return False
        End Get
    End Property


    ''' <summary>
    ''' Taken from the parent collection. It is Nothing while the position belongs to no collection.
    ''' </summary>
    Public ReadOnly Property Regieauftrag As clsRegieauftrag
        Get
            If ParentPositionCollection IsNot Nothing Then
                Return ParentPositionCollection.Regieauftrag
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Creates an article only when none exists for ZielHKZ and ZielBestellNummer, and then returns
    ''' True. An existing article is left untouched and the function returns False.
    ''' </summary>
    Public Function PositionInArtikelstamm(ZielHKZ As String, ZielBestellNummer As String) As Boolean
        Dim strBestellnummer As String = ""
        Dim strHKZ As String = ""

        Dim SqlAdap As New tblArtikelTableAdapters.ArtikelTableAdapter
        Dim MatchArtikel As tblArtikel.ArtikelDataTable = SqlAdap.GetDataByHKZ_BestellNr(ZielHKZ, ZielBestellNummer)
        strBestellnummer = ZielBestellNummer
        strHKZ = ZielHKZ
        If MatchArtikel.Rows.Count = 0 Then
            Dim newArtikelRow As tblArtikel.ArtikelRow = MatchArtikel.NewArtikelRow
            newArtikelRow.HKZ = ZielHKZ
            newArtikelRow.BestellNr = ZielBestellNummer
            newArtikelRow.MatchCode = MATCHCODE
            newArtikelRow.ArtikelNummer = ArtikelNummer
            newArtikelRow.AlternativeArtikelNr = AlternativeArtikelNr
            ' The article text fields take at most the first 40 characters of each short text.
            newArtikelRow.Text1 = Left(Kurz1, 40)
            newArtikelRow.Text2 = Left(Kurz2, 40)
            newArtikelRow.Text3 = Left(Kurz3, 40)
            newArtikelRow.MengenEinheit = MengenEinheit
            newArtikelRow.LohnMinuten = Lohnminuten
            newArtikelRow.Kennung = Zeilentyp
            newArtikelRow.Brutto = Brutto
            newArtikelRow.EigenerTextVorhanden = Trim(Langtext) <> ""
            Dim dblPlVK As Double
            ' VKWaehlen = 1 selects Vk1; every other value selects Vk2.
            If ParentPositionCollection.VKWaehlen = 1 Then
                dblPlVK = Vk1
            Else
                dblPlVK = Vk2
            End If
            ' The condition holds exactly for Kennziffer AP, AA or LP. For those, the price
            ' becomes price minus price times the negated Rabatt. Example: price 100 and Rabatt
            ' 0.1 give 100 + 10 = 110; Rabatt -0.1 gives 90.
            If Not (Kennziffer <> "AP" AndAlso Kennziffer <> "AA") OrElse Kennziffer = "LP" Then
                dblPlVK = UtilDouble.SetNachkomma(dblPlVK - dblPlVK * (Rabatt * -1), 2)
            End If
            ' EKMulti is cost divided by selling price, e.g. EK 45 at price 90 gives 0.5. A zero
            ' price stores 0 instead of dividing.
            If dblPlVK <> 0 Then
                newArtikelRow.EKMulti = EK / dblPlVK
            Else
                newArtikelRow.EKMulti = 0
            End If

            MatchArtikel.AddArtikelRow(newArtikelRow)
            SqlAdap.Update(MatchArtikel)
            ' The heating label and the long text are saved under newArtikelRow.Nummer, which is
            ' read only after Update has stored the row.
            Me.Heatinglabel.SaveToArtikel(newArtikelRow.Nummer)
            If Trim(Langtext) <> "" Then
                Dim Tables As New Quatero.Artikel.Daten.TabellenManagen
                Tables.Ident = newArtikelRow.Nummer
                Tables.EigenerText_Langtext = Langtext
                Tables.BestellNr = ZielBestellNummer
                Tables.EigenenTextSchreiben()
            End If
            Return True
        Else
            Return False
        End If
    End Function

    Public ReadOnly Property PosBemerkungVorhanden() As Boolean
        Get
            ' In Visual Basic a Nothing string compares equal to "", so a missing remark also
            ' counts as not present.
            Return PosBemerkung <> ""
        End Get
    End Property

    Public Property PosBemerkung() As String
        Get
            Return strPosBemerkung
        End Get
        Set(Value As String)
            strPosBemerkung = Value
            PropertyChanged("PosBemerkung")
        End Set
    End Property

    Property IsExpanded() As Boolean
        Get
            Return blnIsExpanded
        End Get
        Set(Value As Boolean)
            blnIsExpanded = Value
        End Set
    End Property

    ''' <summary>
    ''' The parent's select event is raised only on the change from unselected to selected, and
    ''' before Selected is updated. Selecting needs ParentPositionCollection to be set.
    ''' </summary>
    Property IsSelected() As Boolean
        Get
            Return Selected
        End Get
        Set(Value As Boolean)
            If Value AndAlso Selected = False Then
                ParentPositionCollection.RaiseEvent_SelectPosition(Me)
            End If
            Selected = Value
            PropertyChanged("IsSelected")
        End Set
    End Property

    Public ReadOnly Property PosEingrenzungVisible As Boolean
        Get
            Return Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_GesamtSumme OrElse Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme
        End Get
    End Property

    ''' <summary>
    ''' Walks forward through the parent collection, one recursive call per position, until a
    ''' position's TerminLfdNr equals the appointment's LfdNr. Returns Nothing at the end of the
    ''' collection, when there is no parent, or when any exception occurs, because exceptions are
    ''' swallowed. Recursion depth grows with the number of positions skipped.
    ''' </summary>
    Public Function NextPositionFuerTermin(FürTermin As clsKT_ABA_TerminEntity) As clsBasePosition
        If ParentPositionCollection IsNot Nothing Then
            Try
                Dim indexOf As Integer = ParentPositionCollection.IndexOf(Me)
                If indexOf < ParentPositionCollection.Count - 1 Then
                    Dim ret As clsKleinteilElementeEntity = ParentPositionCollection.ElementAt(indexOf + 1)

                    If ret.TerminLfdNr = FürTermin.LfdNr Then
                        Return ret
                    Else
                        Return ret.NextPositionFuerTermin(FürTermin)
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the element after this one in the parent collection, or Nothing for the last
    ''' position or a detached one. Assigned values are discarded, so the result always follows the
    ''' collection order.
    ''' </summary>
    Public Overrides Property NextPosition As clsBasePosition
        Get
            If ParentPositionCollection IsNot Nothing Then
                Try
                    Dim indexOf As Integer = ParentPositionCollection.IndexOf(Me)
                    If indexOf < ParentPositionCollection.Count - 1 Then
                        Return ParentPositionCollection.Item(indexOf + 1)
                    End If
                Catch ex As Exception

                End Try
            End If
            Return Nothing
        End Get
        Set(value As clsBasePosition)

        End Set
    End Property

    ''' <summary>
    ''' Exposes the same neighbour through the IDropablePosition interface. Assignments are passed
    ''' on to NextPosition.
    ''' </summary>
    Public Overrides Property NextPosition1 As IDropablePosition
        Get
            Return NextPosition
        End Get
        Set(value As IDropablePosition)
            NextPosition = value
        End Set
    End Property

    Dim objChildren As clsKleinteilElementeCollection

#End Region

End Class
