' Extends the article record with the extra columns carried by ArtikelUGS rows (Rabatt, Menge, the
' Lager, Makro and Zuschlag fields, Text4 and so on) and fills them in two stages. SuchSatzFüllen
' first resets every field through ArtikelSuchSatzInit. It then lets the base SatzFüllen read the
' shared columns, and only for the ArtikelUGS source with a non-zero key reads the extra columns.
' Regie_PositionsKennung exposes KZ as a two-letter code. Option Compare Text makes the string
' comparisons here case-insensitive, including that property's Select Case.
Option Compare Text

Imports Quatero.Basis.Datentypen

Partial Public Class Sätze

    Public Class ArtikelSuchSatz
        Inherits ArtikelSatz

        Property Text4 As String

        Property Sortierung As Integer

        Property MakroSetMerker As String

        Property PositionsNummer As Integer

        Property ZuschlagVkAuftrag As Decimal

        Property ZuschlagVKKleinteile As Decimal

        Property Rab_ZuschlagGruppeKleinteile As String

        Property Rab_ZuschlagGruppeAuftrag As String

        Property Lager As Integer

        Property LagerBestand As Double

        Property Lagerfach As String
        Property LaumPosNummer As String

        Property Zeile As Integer

        Property VonPos As Integer

        Property BisPos As Integer

        Property Langtext As String

        Property Rabatt As Decimal

        Property Ebene As Integer

        Property PreisArt As String

        Property VKMultiKleinteile As Decimal

        Property VKZ_String As String

        Property Vkz As Integer

        Property Kennziffer As String

        Property MakroNummer As String

        Property ArtikelStufe As Short

        Property MakroText As String

        Property Uebernehmen As Boolean


        Property ZuschlagGruppe As String

        Property Menge As Double

        Property Opt_LangTextLesen As Boolean

        ''' <summary>
        ''' The getter maps KZ 10, 50, 60, 70, 80, 90, 100 and 120 to TR, AP, LP, ZU, ZS, SV, LZ and
        ''' TB; any other KZ, including 0, reads as AP. The setter maps the codes back, except that
        ''' AP and unknown codes set KZ to 0, which still reads back as AP. Example: "zu" sets KZ 70
        ''' because case is ignored here.
        ''' </summary>
        Public Property Regie_PositionsKennung As String
            Get
                Select Case KZ
                    Case 10
                        Return "TR"
                    Case 50
                        Return "AP"
                    Case 60
                        Return "LP"
                    Case 70
                        Return "ZU"
                    Case 80
                        Return "ZS"
                    Case 90
                        Return "SV"
                    Case 100
                        Return "LZ"
                    Case 120
                        Return "TB"
                    Case Else
                        Return "AP"
                End Select
            End Get

            Set(value As String)
                Select Case value
                    Case "TR"
                        KZ = 10
                    Case "AP"
                        KZ = 0
                    Case "LP"
                        KZ = 60
                    Case "ZU"
                        KZ = 70
                    Case "ZS"
                        KZ = 80
                    Case "SV"
                        KZ = 90
                    Case "LZ"
                        KZ = 100
                    Case "TB"
                        KZ = 120
                    Case Else
                        KZ = 0
                End Select
            End Set
        End Property

        ''' <summary>
        ''' Resets the base fields first, then the extra ones, including KZ and ListenVk, which
        ''' ArtikelSatzInit leaves untouched.
        ''' </summary>
        Public Sub ArtikelSuchSatzInit()

            Me.ArtikelSatzInit()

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
        ''' Returns the passed text when it is not empty. Otherwise it asks
        ''' Artikel_DatenHandling.TabellenManagen for the text of kind Art, using this record's
        ''' ArtikelID, HKZ and BestellNr. The parameter Langtext hides the property of the same
        ''' name, so the property is neither read nor set here. Errors are shown and give an empty
        ''' string.
        ''' </summary>
        Private Function LangTextFuellen(Optional Langtext As String = "", Optional Art As Sätze.TextArt_Artikel = TextArt_Artikel.ArtikelText) As String
            Dim DataHndl As Artikel_DatenHandling.TabellenManagen

            Try
                Dim strZwischenSpeicher As String

                strZwischenSpeicher = UtilString.NZ(Langtext)
                If UtilString.IsStringLeer(strZwischenSpeicher) Then
                    DataHndl = New Artikel_DatenHandling.TabellenManagen
                    DataHndl.Ident = ArtikelID
                    DataHndl.Hkz = HKZ
                    DataHndl.BestellNr = BestellNr

                    strZwischenSpeicher = DataHndl.ArtikelText(Art)
                End If
                Return strZwischenSpeicher
            Catch Ex As Exception
                LangTextFuellen = ""
                MsgBox(Ex.ToString)
            End Try

        End Function

        ''' <summary>
        ''' Defaults to the ArtikelUGS source, while SatzFüllen defaults to Artikel. The key check
        ''' repeats the one in SatzFüllen, so a row whose key reads as 0 leaves every field at its
        ''' init value.
        ''' </summary>
        Public Sub SuchSatzFüllen(ByVal dtrow As DataRow,
                                  Optional strNummerFeld As String = "Nummer",
                                  Optional DatenSourceFürOpenFestlegen As ArtikelSatzVerarbeiten.DatenSourceBeimLesen =
                                  ArtikelSatzVerarbeiten.DatenSourceBeimLesen.Artikel_UGS)


            Me.ArtikelSuchSatzInit()
            Me.SatzFüllen(dtrow, strNummerFeld, DatenSourceFürOpenFestlegen)

            If Not (UtilInt.NZ(dtrow(strNummerFeld), 0) = 0) AndAlso
               DatenSourceFürOpenFestlegen = ArtikelSatzVerarbeiten.DatenSourceBeimLesen.Artikel_UGS Then
                ' ArtikelUGS keeps the list price in ListenVK, whereas SatzFüllen reads VkListe
                ' only for the Artikel source.
                ListenVk = UtilDouble.NZ(dtrow("ListenVK"))
                Rabatt = UtilDouble.NZ(dtrow("Rabatt"))
                Ebene = UtilInt.NZ(dtrow("Ebene"))
                Menge = UtilDouble.NZ(dtrow("Menge"))
                VKZ_String = UtilString.NZ(dtrow("VKZ_String"))
                Vkz = UtilInt.NZ(dtrow("VKZ"))
                Kennziffer = UtilString.NZ(dtrow("Kennziffer"))
                MakroNummer = UtilString.NZ(dtrow("MakroNummer"))
                ArtikelStufe = UtilInt.NZ(dtrow("ArtikelStufe"))
                MakroText = UtilString.NZ(dtrow("MakroText"))
                Uebernehmen = UtilBool.NZ(dtrow("Uebernehmen"))
                ZuschlagGruppe = UtilString.NZ(dtrow("ZuschlagGruppe"))
                ZuschlagVKKleinteile = UtilDouble.NZ(dtrow("ZuschlagVKKleinteile"))
                VKMultiKleinteile = UtilDouble.NZ(dtrow("VKMultiKleinteile"))
                PreisArt = UtilString.NZ(dtrow("PreisArt"))
                ' KZ comes from its own column here; for the Artikel source, SatzFüllen takes it
                ' from Kennung.
                KZ = UtilInt.NZ(dtrow("KZ"))
                Sortierung = UtilInt.NZ(dtrow("Sortierung"))
                LagerBestand = UtilDouble.NZ(dtrow("LagerBestand"))
                Lagerfach = UtilString.NZ(dtrow("Lagerfach"))
                LaumPosNummer = UtilString.NZ(dtrow("LaumPosNummer"))
                Zeile = UtilInt.NZ(dtrow("Zeile"))
                VonPos = UtilInt.NZ(dtrow("VonPos"))
                BisPos = UtilInt.NZ(dtrow("BisPos"))
                Lager = UtilInt.NZ(dtrow("Lager"))
                Rab_ZuschlagGruppeKleinteile = UtilString.NZ(dtrow("Rab_ZuschlagGruppeKleinteile"))
                Rab_ZuschlagGruppeAuftrag = UtilString.NZ(dtrow("Rab_ZuschlagGruppeAuftrag"))
                ' The property ZuschlagVkAuftrag is filled from the column ZuschlagVk.
                ZuschlagVkAuftrag = UtilDouble.NZ(dtrow("ZuschlagVk"))
                PositionsNummer = UtilInt.NZ(dtrow("PositionsNummer"))
                MakroSetMerker = UtilString.NZ(dtrow("MakroSetMerker"))
                Text4 = UtilString.NZ(dtrow("Text4"))

            End If
        End Sub
    End Class
End Class
