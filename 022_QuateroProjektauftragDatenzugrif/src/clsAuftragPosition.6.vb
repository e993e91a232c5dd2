' Extends an order position so that its values are read from and written to an attached data row
' (objRow), falling back to the base class when no row is attached. Setters write the row first
' and then pass the value on to the base, so both copies stay in step. It also looks up articles
' by order number, optionally across every dealer code, and takes over article data. It keeps an
' undo copy, deletes the position from the table matching its status, removes STLBBau rows,
' provides GoBD print values and collects extra data rows from the parent collection. Option
' Compare Text makes = and <> on strings case-insensitive throughout.
Option Compare Text

Imports evrovanProjektauftrag = Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Basis.Datentypen
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Vorgaben

Partial Public Class clsAuftragPosition
	Inherits clsBaseAuftragPosition
	Implements Quatero.Kostenueberwachung.Datenzugriff.IReadFromArtikelSuche
	Implements IObjectXMLPropertyConnector
	Implements Quatero.ProjektRegieauftrag.Basis.IProjektPosition


#Region "Property Overrides"
#Region "Epanteil"
	''' <summary>
	''' The column name is built from the index, so Nr 3 reads column EPANTEL3. A DBNull cell reads
	''' as 0.0.
	''' </summary>
	Default Public Overrides Property EPANTEL(Nr As Byte) As Double
		Get
			If objRow Is Nothing Then Return MyBase.EPANTEL(Nr)
			Return UtilDouble.NZ(objRow.Item("EPANTEL" & Nr.ToString), 0.0)
		End Get
		Set(value As Double)
			If objRow IsNot Nothing Then
				objRow.Item("EPANTEL" & Nr.ToString) = value
			End If
			' The base value is set even when a row exists, so a later read without a row returns
			' the same share.
			MyBase.EPANTEL(Nr) = value
		End Set
	End Property
	''' <summary>
	''' Adds the six indexed shares, for example 10 + 20 + 0 + 0 + 0 + 5 = 35.
	''' </summary>
	Public ReadOnly Property SummeEPANTEILE() As Double
		Get
			SummeEPANTEILE = EPANTEL1 + EPANTEL2 + EPANTEL3 + EPANTEL4 + EPANTEL5 + EPANTEL6
		End Get

	End Property
	''' <summary>
	''' Part of the print unit price not covered by the shares: DruckEP 50 with shares summing 35
	''' gives 15, and the result is negative when the shares exceed the price.
	''' </summary>
	Public ReadOnly Property DifferenzEPANTEILE() As Double
		Get
			DifferenzEPANTEILE = DruckEP - SummeEPANTEILE
		End Get
	End Property
#End Region

#Region "Flags"
	Public Overrides Property VonLieferschein() As Boolean
		Get
			If objRow Is Nothing Then Return MyBase.VonLieferschein
			Return objRow.Item("VonLieferschein")
		End Get
		Set(ByVal Value As Boolean)
			If objRow IsNot Nothing Then
				objRow.Item("VonLieferschein") = Value
			End If
			MyBase.VonLieferschein = Value
		End Set
	End Property

#End Region

#Region "Aufgemessene Menge"
	Public Overrides Property MengeAufmass() As Double
		Get
			' Hierarchy levels always report 1 and their setter skips the row, although the value
			' is still forwarded to the base.
			If IsHierarchiestufe Then Return 1

			If objRow Is Nothing Then Return MyBase.MengeAufmass
			Return UtilDouble.NZ(objRow.Item("MengeAufmass"), 0.0)
		End Get
		Set(ByVal Value As Double)
			If IsHierarchiestufe Then
			Else
				If objRow IsNot Nothing Then
					' Only a real change writes the row and raises PropertyChanged, so assigning
					' the same value again fires no notification. Because DBNull counts as 0,
					' assigning 0 to an empty cell is skipped as well.
					If UtilDouble.NZ(objRow.Item("MengeAufmass"), 0.0) <> Value Then
						objRow.Item("MengeAufmass") = Value
						PropertyChanged("MengeAufmass")
					End If
				End If
			End If
			MyBase.MengeAufmass = Value
		End Set
	End Property
	Public Overrides Property VonAufmassBlätter() As Boolean
		Get
			If objRow Is Nothing Then Return MyBase.VonAufmassBlätter
			' UtilBool.NZ turns an empty cell into a Boolean instead of reading it directly.
			Return UtilBool.NZ(objRow.Item("VonAufmassBlätter"))
		End Get
		Set(ByVal Value As Boolean)
			If objRow IsNot Nothing Then
				objRow.Item("VonAufmassBlätter") = Value
			End If
			MyBase.VonAufmassBlätter = Value
		End Set
	End Property

#End Region
#Region "Kurztexte und KNR"
	Public Overrides Property KNR(Nr As Byte) As String
		Get
			If objRow Is Nothing Then Return MyBase.KNR(Nr)
			' A DBNull cell becomes an empty string through ToString.
			Return objRow("KNR" & Nr).ToString
		End Get
		Set(value As String)
			If objRow IsNot Nothing Then
                objRow("KNR" & CStr(Nr)) = value
			End If
			MyBase.KNR(Nr) = value
		End Set
	End Property

	Public Overrides Property Kurz(Nr As Byte) As String
		Get
			' Falls back to the base not only when there is no row but also when ValidRow fails or
			' PosAusDataTableGelöscht reports true.
			If Not ValidRow() OrElse PosAusDataTableGelöscht() Then Return MyBase.Kurz(Nr)
            Return objRow("Kurz" & CStr(Nr)).ToString
		End Get
		Set(value As String)
			If objRow IsNot Nothing Then

				' The row is written when the cell is DBNull or differs case-sensitively
				' (String.Compare with ignoreCase False). The base check below uses <>, which
				' ignores case under Option Compare Text. Changing "abc" to "ABC" therefore
				' updates the row but leaves the base untouched.
				If IsDBNull(objRow("Kurz" & Nr)) OrElse
						(String.Compare(objRow("Kurz" & Nr), value, False) <> 0) Then
                    objRow("Kurz" & CStr(Nr)) = value
				End If
			End If
			If MyBase.Kurz(Nr) <> value Then
				MyBase.Kurz(Nr) = value
			End If
		End Set
	End Property
#End Region
#End Region

	''' <summary>
	''' Searches exactly by order number within dealer code HKZ. A result counts only if at least
	''' one record came back and both HKZ and order number match the found article, compared
	''' case-insensitively. On a hit the ByRef collections receive sub-articles, file links and raw
	''' materials where the search supplied them. Otherwise they keep whatever the caller passed in.
	''' </summary>
	Public Function ArtikelBestellNrSuchen(ByVal HKZ As String, ByVal BestNr As String,
			ByVal LangtextLesen As Boolean, ByVal AlleHKZFallsNichtGefunden As Boolean,
			ByRef ColRohstoffe As Collection,
			ByRef ColUArtikel As Collection, ByRef ColDateilinks As Collection) As ArtikelSuchSatz

		Dim C As New Artikel.Suchen.Suche

		With C
			C.AufrufVonModul = Artikel.Daten.ArtikelSuchenStored.eAufrufModule.Projekt
			C.HKZ = HKZ
			C.SuchIndex = Artikel.Daten.ArtikelSuche.SuchIndexe.cnstBestellNrSuche
			.LangTextLesen = LangtextLesen
			C.Suchbegriff = BestNr
			C.Suchart = Artikel.Daten.ArtikelSuchenStored.enumSuchRichtung.Exakt
			C.PreisPerBeruecksichtigen = True
			' Results are read from C's properties after this call returns.
			.StartSatzSuche(False)
		End With

		If C.ArtikelSatz IsNot Nothing AndAlso C.AnzahlSaetze > 0 AndAlso
			C.ArtikelSatz.HKZ = HKZ AndAlso C.ArtikelSatz.BestellNr = BestNr Then
			If C.UnterArtikel IsNot Nothing Then ColUArtikel = C.UnterArtikel.colUnterArtikel
			If C.DateiLinks IsNot Nothing Then ColDateilinks = C.DateiLinks.colArtikel_Bilder
			If C.Rohstoffe IsNot Nothing Then ColRohstoffe = C.Rohstoffe.colArtikel_Rohstoffe
			Return C.ArtikelSatz
		Else
			' Retries once per dealer row with the fallback flag False, so the recursion goes only
			' one level deep. The first dealer that yields a hit wins, and Nothing results if none
			' does. The original HKZ is searched again if it appears among the dealers.
			If AlleHKZFallsNichtGefunden Then 'nochmal in allen Händlerkennzeichen suchen
				Dim TaT As New tblHaendlerTableAdapters.HändlerTableAdapter
				Dim D = TaT.GetDataBy()
				Dim A As ArtikelSuchSatz
				For Each ZR As tblHaendler.HändlerRow In D.Rows
					A = ArtikelBestellNrSuchen(ZR.Nummer, BestNr, LangtextLesen, False, ColRohstoffe, ColUArtikel, ColDateilinks)
					If A IsNot Nothing Then Return A
				Next
			End If
			Return Nothing
		End If
	End Function

    ''' <summary>
    ''' Passes the negated GAEB bidder-edit flag as the second argument and True for the remaining
    ''' two.
    ''' </summary>
    Public Overrides Sub ReadFromArtikelSuche(objSource As Artikel.Suchen.Suche) Implements Kostenueberwachung.Datenzugriff.IReadFromArtikelSuche.ReadFromArtikelSuche
        ReadFromArtikelSuche(objSource, Not Projektauftrag.GAEB_Modus_Bieter_Bearbeitung, True, True)
    End Sub

    Public Overrides Sub CreateUndoCopy() Implements Kostenueberwachung.Datenzugriff.IReadFromArtikelSuche.CreateUndoCopy

        ' The undo copy is a fresh position from the parent collection, filled from this instance
        ' through CopyToTemp. RestoreUndoCopy copies it back with CopyFrom and DeleteUndoCopy
        ' drops it, so a restore after a delete does nothing.
        objUndoCopy = ParentPositionCollection.CreatePosition(False)
        objUndoCopy.CopyToTemp(Me)

    End Sub
    Public Overrides Sub DeleteUndoCopy() Implements Kostenueberwachung.Datenzugriff.IReadFromArtikelSuche.DeleteUndoCopy

        objUndoCopy = Nothing

    End Sub
    Public Overrides Sub RestoreUndoCopy() Implements Kostenueberwachung.Datenzugriff.IReadFromArtikelSuche.RestoreUndoCopy

        If objUndoCopy IsNot Nothing Then CopyFrom(objUndoCopy)

    End Sub


    Public Overrides Sub ReadFromArtikel(objSource As ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection,
                                        Rohstoffe As Collection,
            KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)
        ' Existing sub-position quantities and file links are not kept by this overload (False,
        ' False).
        ReadFromArtikel(objSource, Unterartikel, Dateilinks, Rohstoffe, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen, False, False)
    End Sub

        Public Overloads Sub ReadFromArtikel(objSource As ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection,
                                            Rohstoffe As Collection,
            KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean, VorhandeneUnterPosMengenErhalten As Boolean, VorhandeneDateilinksErhalten As Boolean)

        ' VorhandeneUnterPosMengenErhalten is passed twice, once as the eighth and once as the
        ' last argument.
        evrovanProjektauftrag.ReadFromArtikel(objSource, Unterartikel, Dateilinks, Rohstoffe, Me, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen, VorhandeneUnterPosMengenErhalten, VorhandeneDateilinksErhalten, VorhandeneUnterPosMengenErhalten)

        ' A percentage surcharge with no target chosen (ZuschlagAufLohnMatBeides 0) gets 3.
        ' Down-payment offset rows and Z positions are excluded from this.
        If Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.AbschlagsRechnungGegenrechnung AndAlso
            Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Z_Pos AndAlso
            ProzentZuAbschlag <> 0 AndAlso ZuschlagAufLohnMatBeides = 0 Then
            ZuschlagAufLohnMatBeides = 3
        End If
        ' Article takeover can change many values at once, so every binding is notified and the
        ' position is marked for recalculation.
        NotifyAllPropertiesChanged()
        NeuKalkulieren = True

    End Sub
    Public Overrides Sub Delete()
        ' The status for sub-positions picks the table. Offer and order-confirmation rows are
        ' keyed by order number and running counter, while delivery-note, invoice and credit rows
        ' also need SonstKey. Any other status deletes nothing.
        Select Case evrovanProjektauftrag.GetStatusFürUnterpos(CType(AuftragStatus, Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus))
            Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                Dim tA As New tblAuftrag_Positionen_AngebotTableAdapters.Auftrag_Positionen_AngebotTableAdapter
                tA.DeletePosition(AuftragNr, LfdZaehler)
            Case evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung
                Dim tA As New tblAuftrag_PositionenTableAdapters.Auftrag_PositionenTableAdapter
                tA.DeletePosition(AuftragNr, LfdZaehler)
            Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                Dim tA As New tblAuftrag_Positionen_LieferscheineTableAdapters.Auftrag_Positionen_LieferscheineTableAdapter
                tA.DeletePosition(AuftragNr, LfdZaehler, SonstKey)
            Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                Dim tA As New tblAuftrag_Positionen_RechnungenTableAdapters.Auftrag_Positionen_RechnungenTableAdapter
                tA.DeletePosition(AuftragNr, LfdZaehler, SonstKey)
            Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                Dim tA As New tblAuftrag_Positionen_GutschriftenTableAdapters.Auftrag_Positionen_GutschriftenTableAdapter
                tA.DeletePosition(AuftragNr, LfdZaehler, SonstKey)
        End Select

    End Sub


    Public ReadOnly Property LangtextReadOnly() As Boolean
        Get
            ' AndAlso binds tighter than OrElse, so this reads: not editable, or (offer status and
            ' GAEB bidder mode).
            Return (Not ParentPositionCollection.AllowEdit) OrElse ParentPositionCollection.AuftragStatusFürUnterpos = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot _
                AndAlso Projektauftrag.GAEB_Modus_Bieter_Bearbeitung

        End Get
    End Property
    Public ReadOnly Property LangtextIstVonSTLBBau As Boolean

        Get
            Dim objPositionCollection = TryCast(ParentPositionCollection, clsPositionCollection)
            If objPositionCollection IsNot Nothing Then
                ' True only when the parent is a clsPositionCollection whose STLBBau table holds
                ' at least one row for this order, status and counter. Any other collection type
                ' yields False.
                Return objPositionCollection.STLBBauDataTable.Where(Function(s) s.AuftragNr = AuftragNr AndAlso s.Status = AuftragStatus AndAlso s.LfdZaehler = LfdZaehler) _
                    .Select(Function(s) s).Count > 0
            Else
                Return False
            End If

        End Get
    End Property
    Public Sub DeleteSTLBBauDaten()
        If Not LangtextIstVonSTLBBau Then Exit Sub
        Dim objPositionCollection = TryCast(ParentPositionCollection, clsPositionCollection)
        If objPositionCollection Is Nothing Then Exit Sub
        Dim DetailsRows = objPositionCollection.STLBBauDataTable.Where(Function(s) s.AuftragNr = AuftragNr AndAlso s.Status = AuftragStatus AndAlso s.LfdZaehler = LfdZaehler) _
                .Select(Function(s) s)
        If DetailsRows.Count = 0 Then Exit Sub

        ' Detail rows are marked deleted and written back through their own adapter before the
        ' main rows are deleted and saved.
        Dim STLBDetailsRows = objPositionCollection.STLBBau_DetailsDataTable.Where(Function(s) s.AuftragNr = AuftragNr AndAlso s.Status = AuftragStatus AndAlso s.LfdZaehler = LfdZaehler) _
                .Select(Function(s) s)

        For Each drDetails In STLBDetailsRows
            drDetails.Delete()
        Next

        Dim taDetails As New tblAuftrag_STLBBau_DetailsTableAdapters.Auftrag_STLBBau_DetailsTableAdapter
        taDetails.Update(objPositionCollection.STLBBau_DetailsDataTable)
        For Each drDetail In DetailsRows
            drDetail.Delete()
        Next
        Dim ta As New tblAuftrag_STLBBauTableAdapters.Auftrag_STLBBauTableAdapter
        ta.Update(objPositionCollection.STLBBauDataTable)

    End Sub

    ''' <summary>
    ''' Only RTF text is converted; plain text is left unchanged.
    ''' </summary>
    Public Overrides Sub TexteToANSI()
        If LangtextIsRTF Then
            Langtext = UtilString.RTF2ASCII(Langtext)
        End If
    End Sub
    Public Overrides Sub TexteToRTF()
        If LangtextIsASCII Then
            Langtext = UtilString.ANSI2RTF(Langtext)
        End If
    End Sub

    Public ReadOnly Property GoBDRechnungNr() As String
        Get
            Return Projektauftrag.RechnungNr
        End Get
    End Property
    Public ReadOnly Property GoBDDruckEP() As Double
        Get
            ' When the collection prints flat-rate articles, only flat-rate positions show a price
            ' and the rest return 0. A package start shows the package price and a hierarchy level
            ' shows 0. A Z position shows the print price per displayed quantity cut to 4
            ' decimals: DruckEP 100 with quantity 3 gives 33.3333. A quantity of 0 returns 0
            ' instead of dividing.
            If Not ParentPositionCollection.PauschalArtikelDrucken OrElse IsPauschalPosition Then
                If IsPaketAnfang Then
                    Return PaketEP
                ElseIf IsHierarchiestufe Then
                    Return 0
                ElseIf Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos Then
                    If AktAnzeigeMenge <> 0 Then
                        Return UtilDouble.SetNachkomma(DruckEP / AktAnzeigeMenge, 4)
                    Else
                        Return 0
                    End If
                Else
                    Return DruckEP
                End If
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property GoBDDruckGP() As Double
        Get

            If Not ParentPositionCollection.PauschalArtikelDrucken OrElse IsPauschalPosition Then

                ' Hierarchy, alternative, eventual, ignored, non-billed and discount rows
                ' contribute no total, even when the print rule above lets prices through.
                If (Not IsHierarchiestufe) AndAlso Not Alternativ AndAlso Not Eventual AndAlso
                    Not Ignorieren AndAlso Not OhneBerechnung AndAlso
                    Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.RabattPosition Then
                    If IsPaketAnfang Then
                        Return PaketGP
                    Else
                        Return DruckGP
                    End If
                Else
                    Return 0
                End If
            Else
                Return 0

            End If
        End Get
    End Property

    Public ReadOnly Property GOBD_AngebotNr() As String
        Get
            ' An offer number exists only for offer status and only when Projektauftrag finds an
            ' offer for SonstKey; otherwise the result is empty.
            If AuftragStatusFürUnterpos = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Then
                Dim objAngebot = Projektauftrag.GetAngebot(SonstKey)
                If objAngebot IsNot Nothing Then Return objAngebot.AngebotNr
            End If
            Return ""
        End Get
    End Property

    Public Overrides Property Zeilentyp() As evrovanProjektauftrag.AuftragPositionsarten
        Get
            Return MyBase.Zeilentyp
        End Get
        Set(value As evrovanProjektauftrag.AuftragPositionsarten)
            MyBase.Zeilentyp = value
        End Set
    End Property


    Public Overrides Property PauschalGP() As Double
        Get
            Return MyBase.PauschalGP
        End Get
        Set(value As Double)
            MyBase.PauschalGP = value
        End Set
    End Property


    ''' <summary>
    ''' Fills the three short-text lines from S only when all three are blank and S is not blank, so
    ''' existing short text is never overwritten.
    ''' </summary>
    Public Overrides Sub LangtextInKurztextUebernehmen(S As String)
        'Fürs Projekt: Kurztext aus Langtext
        If Kurz1.Trim = "" AndAlso Kurz2.Trim = "" AndAlso
            Kurz3.Trim = "" AndAlso S IsNot Nothing AndAlso
            S.Trim <> "" Then

            Dim NKurzText As String
            ' RTF input is first turned into plain text. Both branches then convert line feeds to
            ' CRLF and call FlattenString with width 70 and the same punctuation set.
            If UtilString.IsRTFText(S) Then
                NKurzText = UtilString.RTF2ASCII(S)
                NKurzText = NKurzText.Replace(vbLf, vbCrLf)
                NKurzText = UtilString.FlattenString(NKurzText, 70, vbCrLf, ",.;:-?!")
            Else
                NKurzText = S.Replace(vbLf, vbCrLf)
                NKurzText = UtilString.FlattenString(NKurzText, 70, vbCrLf, ",.;:-?!")
            End If
            Kurz1 = UtilString.CutBeforeChar(NKurzText, vbCrLf, "l")
            Kurz2 = UtilString.CutBeforeChar(NKurzText, vbCrLf, "l")
            Kurz3 = UtilString.CutBeforeChar(NKurzText, vbCrLf, "l")
        End If
    End Sub

    Public ReadOnly Property SonstDaten() As ObservableCollection(Of tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow)
        Get
            ' Built once and cached in objSonstDaten, so later reads return the same collection
            ' even if the table changes afterwards. Rows are added only for a
            ' clsPositionCollection parent with a row attached, matched on order, status and
            ' counter and sorted by SonstKey. Otherwise the collection stays empty and remains
            ' cached that way.
            If objSonstDaten Is Nothing Then
                objSonstDaten = New ObservableCollection(Of tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow)
                If TypeOf ParentPositionCollection Is clsPositionCollection AndAlso
                objRow IsNot Nothing Then 'Poscollection Dataset
                    Dim objPositionCollection = DirectCast(ParentPositionCollection, clsPositionCollection)
                    Dim L = (From D In objPositionCollection.PosSonstDatenTable
                        Where D.AuftragNr = AuftragNr AndAlso D.AuftragStatus = AuftragStatus AndAlso
                        D.LfdZaehler = LfdZaehler).Select(Function(s) s).OrderBy(Function(k) k.SonstKey).ToList

                    For Each R In L
                        objSonstDaten.Add(R)
                    Next
                End If

            End If
            Return objSonstDaten
        End Get
    End Property


End Class
