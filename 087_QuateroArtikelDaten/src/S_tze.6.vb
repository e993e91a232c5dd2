' Fills an article search record from one DataRow and can then load the related data for that
' article. ArtikelSuchSatz adds to the base article record its search-specific fields, a mapping
' between KZ and a two-letter position code, and flags that decide what SuchSatzFüllen loads.
' SuchSatzFüllen resets the record and lets the base SatzFüllen read the row. It then reads a
' column set chosen by the data source, and afterwards may load the long text, raw materials,
' sub-articles and reference articles. It always checks for file links. Option Compare Text makes
' string comparisons here case-insensitive, so the Select Case on the position code also matches
' "tr" or "Lp".
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString

Partial Public Class Sätze


    Partial Public Class ArtikelSuchSatzDefinition
        Inherits ArtikelSatz

        ''' <summary>
        ''' Only the Artikel_UGS branch of SuchSatzFüllen fills this flag.
        ''' </summary>
        Public Property Manueller_VK As Boolean

    End Class


    Public Class ArtikelSuchSatz
        Inherits ArtikelSuchSatzDefinition

        Public Enum eWunschPreis

            Original
            Brutto
            Netto
            Werks

        End Enum

        ''' <summary>
        ''' This defaults to True, so SuchSatzFüllen loads sub-articles unless the caller clears it
        ''' first; the reference-article and raw-material flags default to False.
        ''' </summary>
        Public Property UnterArtikelLesen() As Boolean = True
 
        Public Property ReferenzArtikelLesen() As Boolean = False
 

        Public Property RohstoffeLesen() As Boolean = False
        ''' <summary>
        ''' Passed on unchanged to UnterArtikel before its rows are read.
        ''' </summary>
        Public Property AufrufVonModul() As Integer = 0
       
        ''' <summary>
        ''' Passed on unchanged to UnterArtikel before its rows are read.
        ''' </summary>
        Public Property MitKupfer As Boolean
   
        Public Property UnterArtikel() As UnterArtikel
         
        Public Property ReferenzArtikel() As ReferenzArtikel
          
        ''' <summary>
        ''' Created with the record; SuchSatzFüllen sets HKZ and BestellNr on it, then calls Init
        ''' and Lesen in that order.
        ''' </summary>
        Public Property Rohstoffe As New Artikel_Rohstoffe_Verarbeiten

        ''' <summary>
        ''' Only HKZ and BestellNummer are set on it before its Vorhanden result is copied into
        ''' HatDateiLinks.
        ''' </summary>
        Public Property DateiLinks As New Artikel_Bilder_Verarbeiten

        ''' <summary>
        ''' Updated only when RohstoffeLesen is True; otherwise it keeps its earlier value, because
        ''' ArtikelSuchSatzInit does not reset it.
        ''' </summary>
        Public Property RohstoffeVorhanden() As Boolean
        Public Property HatDateiLinks() As Boolean

        ''' <summary>
        ''' Both helpers exist from construction on, so SuchSatzFüllen can set their properties
        ''' without a Nothing check.
        ''' </summary>
        Public Sub New()
            Me.ReferenzArtikel = New Sätze.ReferenzArtikel
            Me.UnterArtikel = New Sätze.UnterArtikel
        End Sub

        ''' <summary>
        ''' Derived from KZ on every read, with no own storage. The mapping is not symmetric: KZ 50
        ''' and any unlisted KZ read as "AP", but writing "AP" stores 0. So KZ 50 read and written
        ''' back becomes 0, and an unknown code also stores 0.
        ''' </summary>
        Public Property Regie_PositionsKennung() As String
            Get
                Select Case KZ
                    Case 10
                        Regie_PositionsKennung = "TR"
                    Case 50
                        Regie_PositionsKennung = "AP"
                    Case 60
                        Regie_PositionsKennung = "LP"
                    Case 70
                        Regie_PositionsKennung = "ZU"
                    Case 80
                        Regie_PositionsKennung = "ZS"
                    Case 90
                        Regie_PositionsKennung = "SV"
                    Case 100
                        Regie_PositionsKennung = "LZ"
                    Case 120
                        Regie_PositionsKennung = "TB"
                    Case Else
                        Regie_PositionsKennung = "AP"
                End Select
            End Get

            Set(value As String)
                Dim Auswahl = value
                Select Case Auswahl
                    Case "TR" : KZ = 10
                    Case "AP" : KZ = 0
                    Case "LP" : KZ = 60
                    Case "ZU" : KZ = 70
                    Case "ZS" : KZ = 80
                    Case "SV" : KZ = 90
                    Case "LZ" : KZ = 100
                    Case "TB" : KZ = 120
                    Case Else : KZ = 0
                End Select


            End Set
        End Property
        ''' <summary>
        ''' Calls the base init first and then clears the search-specific fields, so a reused record
        ''' starts empty before the next row is read.
        ''' </summary>
        Public Sub ArtikelSuchSatzInit()

            ArtikelSatzInit()
            Text4 = ""
            Sortierung = 0
            MakroSetMerker = ""
            PositionsNummer = 0
            ListenVk = 0
            ZuschlagVkAuftrag = 0
            ZuschlagVKKleinteile = 0
            Rab_ZuschlagGruppeKleinteile = ""
            Rab_ZuschlagGruppeAuftrag = ""
            Lager = 0
            LagerBestand = 0
            Lagerfach = ""
            LaumPosNummer = ""
            LaumPosNrHW = ""
            Zeile = 0
            VonPos = 0
            BisPos = 0
            Langtext = ""
            Rabatt = 0
            Ebene = 0
            KZ = 0
            PreisArt = ""
            VKMultiKleinteile = 0
            VKZ_String = ""
            Vkz = 0
            Kennziffer = ""
            MakroNummer = ""
            ArtikelStufe = 0
            MakroText = ""
            Uebernehmen = False
            ZuschlagGruppe = ""
            Menge = 0

        End Sub

        ''' <summary>
        ''' Returns the given text, with Nothing turned into a string by NZ. If that is empty, it
        ''' asks TabellenManagen for the text of kind Art, keyed by ArtikelID, HKZ and BestellNr.
        ''' Any exception shows a message box and yields "".
        ''' </summary>
        Private Function LangTextFuellen(Optional ByVal Langtext As String = "", Optional ByVal Art As TextArt_Artikel = TextArt_Artikel.ArtikelText) As String
            Try
                ' Normaler Text
                LangTextFuellen = NZ(Langtext)
                If IsStringLeer(LangTextFuellen) Then
                    Dim TabMan As New TabellenManagen
                    TabMan.Ident = ArtikelID
                    TabMan.Hkz = HKZ
                    TabMan.BestellNr = BestellNr

                    LangTextFuellen = TabMan.ArtikelText(Art, True)
                End If

            Catch ex As Exception
                LangTextFuellen = ""
                MsgBox(ex.ToString)
            End Try
        End Function

        ''' <summary>
        ''' Typdaten-Properties aus Datarow des speziellen Open-Kommandos abfüllen.
        ''' </summary>
        Public Sub SuchSatzFüllen(dtrow As DataRow, _
                             Optional ByVal strNummerFeld As String = "Nummer", _
                             Optional ByVal DatenSourceFürOpenFestlegen As DatenSourceBeimLesen = Sätze.DatenSourceBeimLesen.Artikel_UGS, _
                             Optional ByVal LangtextLesen As Boolean = False)

            ' Resetting first keeps values from a previously filled row out of fields that the
            ' chosen branch below does not read.
            ArtikelSuchSatzInit()
            ' The lookups at the end use HKZ, BestellNr and ArtikelID, so they depend on what this
            ' call and the branch below have set.
            SatzFüllen(dtrow, strNummerFeld, DatenSourceFürOpenFestlegen)


            'hier nur die spezifischen Felder der aktuellen Prozedur
            If DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS Then
                ' This source uses its own column names, such as ListenVK and ZuschlagVk, whereas
                ' the stored-search source uses VKListe and VKZuschlagAuftrag.
                ID = UtilInt.NZ(dtrow!ID)
                ListenVk = UtilDouble.NZ(dtrow!ListenVK)
                Rabatt = UtilDouble.NZ(dtrow!Rabatt)
                Ebene = UtilInt.NZ(dtrow!Ebene)
                Menge = UtilDouble.NZ(dtrow!Menge)
                VKZ_String = NZ(dtrow!VKZ_String)
                Vkz = UtilInt.NZ(dtrow!VKZ)
                Kennziffer = NZ(dtrow!Kennziffer)
                MakroNummer = NZ(dtrow!MakroNummer)
                ArtikelStufe = UtilInt.NZ(dtrow!ArtikelStufe)
                MakroText = NZ(dtrow!MakroText)
                Uebernehmen = UtilBool.NZ(dtrow!Uebernehmen)
                ZuschlagGruppe = NZ(dtrow!ZuschlagGruppe)
                ZuschlagVKKleinteile = UtilDouble.NZ(dtrow!ZuschlagVKKleinteile)
                VKMultiKleinteile = UtilDouble.NZ(dtrow!VKMultiKleinteile)
                PreisArt = NZ(dtrow!PreisArt)
                KZ = UtilInt.NZ(dtrow!KZ)
                ' KZ and Kennung both come from the KZ column, so here they always hold the same
                ' number.
                Kennung = UtilInt.NZ(dtrow!KZ) ' Feld Kennung gleiches Feld wie KZ, hat nichts mit Feld Kennung aus tb_artikel zu tun



                Sortierung = UtilInt.NZ(dtrow!Sortierung)
                LagerBestand = UtilDouble.NZ(dtrow!LagerBestand)
                Lagerfach = NZ(dtrow!Lagerfach)
                LaumPosNummer = NZ(dtrow!LaumPosNummer)
                LaumPosNrHW = NZ(dtrow!LaumPosNrHW)
                Zeile = UtilInt.NZ(dtrow!Zeile)
                VonPos = UtilInt.NZ(dtrow!VonPos)
                BisPos = UtilInt.NZ(dtrow!BisPos)
                Lager = UtilInt.NZ(dtrow!Lager)

                Rab_ZuschlagGruppeKleinteile = NZ(dtrow!Rab_ZuschlagGruppeKleinteile)
                Rab_ZuschlagGruppeAuftrag = NZ(dtrow!Rab_ZuschlagGruppeAuftrag)
                ZuschlagVkAuftrag = UtilDouble.NZ(dtrow!ZuschlagVk)
                PositionsNummer = UtilInt.NZ(dtrow!PositionsNummer)

                MakroSetMerker = NZ(dtrow!MakroSetMerker)
                Text4 = NZ(dtrow!Text4)

                Menge_Verplant = UtilDouble.NZ(dtrow!Menge_Verplant)
                Menge_Disponibel = UtilDouble.NZ(dtrow!Menge_Disponibel)
                ' A missing date becomes CDate("00:00:00), which is a Date carrying only a
                ' midnight time, with the default date part.
                BewegungsDatum = UtilDate.NZ(dtrow!BewegungsDatum, CDate("00:00:00"))
                LetztEKDatum = UtilDate.NZ(dtrow!LetztEKDatum, CDate("00:00:00"))

                HauptArtikel = UtilBool.NZ(dtrow!HauptArtikel)
                Menge_Bestellt = UtilDouble.NZ(dtrow!Menge_Verplant)

                Manueller_VK = UtilBool.NZ(dtrow!Manueller_VK)
                Langtext = NZ(dtrow!Langtext)
            Else

                ' Runs only when the number column is non-zero and the source is
                ' Artikel_SuchenStored. With any other source, or a number of 0 or null, only the
                ' fields from SatzFüllen and the reset values remain.
                If UtilInt.NZ(dtrow(strNummerFeld), 0) <> 0 AndAlso DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_SuchenStored Then


                    ListenVk = UtilDouble.NZ(dtrow!VKListe)
                    ZuschlagVKKleinteile = UtilDouble.NZ(dtrow!VKZuschlagKleinteile)
                    ZuschlagVkAuftrag = UtilDouble.NZ(dtrow!VKZuschlagAuftrag)
                    VKMultiKleinteile = UtilDouble.NZ(dtrow!VKMultiKleinteile)
                    PreisArt = NZ(dtrow!PreisArt)

                    Rab_ZuschlagGruppeKleinteile = NZ(dtrow!Rab_ZuschlagGruppeKleinteile)
                    Rab_ZuschlagGruppeAuftrag = NZ(dtrow!Rab_ZuschlagGruppeAuftrag)
                    Verarbeit1 = NZ(dtrow!Verarbeit1)
                    Verarbeit2 = NZ(dtrow!Verarbeit2)

                    VKListeFest = UtilBool.NZ(dtrow!VKListeFest)
                    LagerBestand = UtilDouble.NZ(dtrow!LagerBestand)
                    Lagerfach = NZ(dtrow!Lagerfach)

                    RabattGr = NZ(dtrow!RabattGr)
                    ZuschlGr = NZ(dtrow!ZuschlGr)

                    EKFest = UtilBool.NZ(dtrow!EKFest)
                    EKMulti = UtilDouble.NZ(dtrow!EKMulti)

                    Kennung = UtilInt.NZ(dtrow!Kennung)
                    CU = NZ(dtrow!CU)
                    CU_Kz = UtilInt.NZ(dtrow!CU_KZ)
                    CU_Gewicht = UtilDouble.NZ(dtrow!CU_Gewicht)

                    VKMulti = UtilDouble.NZ(dtrow!VKMultiAuftrag)
                    AuftragZuschlagsMultiFest = UtilDouble.NZ(dtrow!AuftragZuschlagsMultiFest)
                    RegieZuschlagsMultiFest = UtilDouble.NZ(dtrow!Artikel_RegieZuschlagsMultiFest)

                    ' This source supplies Sort, not Sortierung, and takes ZuschlagGruppe from
                    ' ZuschlGr.
                    Sortierung = UtilInt.NZ(dtrow!Sort)
                    ' In this branch KZ is taken from the Kennung column, the reverse of the UGS
                    ' branch.
                    KZ = UtilInt.NZ(dtrow!Kennung)
                    ZuschlagGruppe = NZ(dtrow!ZuschlGr)
                    LetztEKDatum = UtilDate.NZ(dtrow!LetztEkDatum, CDate("00:00:00"))
                    BewegungsDatum = UtilDate.NZ(dtrow!BewegungsDatum, CDate("00:00:00"))
                    HauptArtikel = UtilBool.NZ(dtrow!HauptArtikel)


                End If
            End If

            ' Passing "" forces the table lookup in LangTextFuellen, replacing any Langtext
            ' already read from the row.
            If LangtextLesen = True Then Langtext = LangTextFuellen("")


            ' The keys must be set before Init and Lesen. The flag becomes True only if the
            ' collection exists and has at least one entry; for example, a count of 0 gives False.
            If RohstoffeLesen = True Then
                Rohstoffe.HKZ = HKZ
                Rohstoffe.BestellNr = BestellNr
                Rohstoffe.Init()
                Rohstoffe.Lesen()
                RohstoffeVorhanden = (Not Rohstoffe.colArtikel_Rohstoffe Is Nothing) AndAlso Rohstoffe.colArtikel_Rohstoffe.Count > 0
            End If

            ' The sub-article loader gets the main article's keys and the current flags. It also
            ' receives RohstoffeLesen, so raw materials can be read for the sub-articles too. The
            ' record search starts only if reading found rows.
            If UnterArtikelLesen = True Then
                UnterArtikel.HauptHKZ = HKZ
                UnterArtikel.MitKupfer = MitKupfer
                UnterArtikel.AufrufVonModul = AufrufVonModul
                UnterArtikel.HauptBestellNr = BestellNr
                UnterArtikel.RohstoffeLesen = RohstoffeLesen

                UnterArtikel.UnterArtikelInDatatableEinlesen()
                If UnterArtikel.Vorhanden Then UnterArtikel.StartSatzSuche()
            End If
            If ReferenzArtikelLesen = True Then

                ReferenzArtikel.HauptHkz = HKZ
                ReferenzArtikel.HauptBestellNr = BestellNr

                ' AndAlso makes StartSatzSuche run only when reading returns True and Vorhanden is
                ' also True.
                If ReferenzArtikel.ReferenzArtikelInDatatableEinlesen() AndAlso ReferenzArtikel.Vorhanden Then ReferenzArtikel.StartSatzSuche()
            End If

            ' The file-link check runs on every fill, whatever the read flags say.
            DateiLinks.HKZ = HKZ
            DateiLinks.BestellNummer = BestellNr

            HatDateiLinks = DateiLinks.Vorhanden


        End Sub

    End Class

End Class
