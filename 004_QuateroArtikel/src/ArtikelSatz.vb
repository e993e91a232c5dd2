' Holds one article record as plain properties and fills it from a DataRow whose column layout
' depends on the table the row came from. SatzFüllen always resets the record through
' ArtikelSatzInit first. It then copies the columns every source shares, and finally the
' source-specific ones chosen by an ArtikelSatzVerarbeiten.DatenSourceBeimLesen value. Each column
' value passes through the NZ helper of the target type before it is assigned. ArtikelSuchSatz
' builds on this class, and ArtikelSatzVerarbeiten passes its loaded rows into it.
Imports Quatero.Basis.Datentypen

Partial Public Class Sätze

    ''' <summary>
    ''' Kind of text to fetch; ArtikelSuchSatz.LangTextFuellen takes it as its Art argument and
    ''' defaults to ArtikelText.
    ''' </summary>
    Public Enum TextArt_Artikel
        ArtikelText
        EigenerText
        DatormText
    End Enum

    Public Class ArtikelSatz
        Property ArtikelID As Long

        Property HKZ As String

        Property BestellNr As String

        Property ArtikelNummer As String

        Property Text1 As String

        Property Text2 As String
        Property Text3 As String

        Property Matchcode As String

        Property Brutto As Decimal

        Property Netto As Decimal

        Property Werkspreis As Decimal

        Property LohnMinuten As Double

        Property MengenEinheit As String

        Property Mwst As String

        Property PreisPer As Short

        Property EKMulti As Decimal

        Property VKMulti As Decimal

        Property Verarbeit1 As String

        Property Verarbeit2 As String

        Property RabattGr As String

        Property HauptWarenGruppe As String

        Property UnterWarenGruppe As String

        Property EK As Decimal

        Property EKFest As Boolean

        Property VKListeFest As Boolean

        Property VKZuschlagFest As Boolean

        Property AnlageDatum As DateTime

        Property AenderungsDatum As DateTime

        Property PreisAenderungsDatum As DateTime

        Property BewegungsDatum As DateTime
        Property TextKz As Short

        Property LangTextSchluessel As String

        Property AlternativeArtikelNr As String
        Property KatalogSeite As String

        Property CU As String

        Property CU_Kz As Short

        Property CU_Gewicht As Double

        Property EuroArtikelNr As String

        Property AnbindungsNr As String

        Property KostenArt As Short
        Property VerpackungsMenge As Short

        Property RevKürzel As String

        Property ReferenzNummer As String
        Property EigenerTextVorhanden As Boolean

        Property Verkauft As Double

        Property SuchWortSatzNummer As Integer

        Property DurchSchnittsPreis As Decimal

        Property Kennung As Integer

        Property LetztEKDatum As DateTime

        Property Bestellen_BeiHkz As String
        Property LohnminutenEigen As Double

        Property LangTextDisabled As Boolean

        Property LetzterEk As Decimal

        Property HerstellerNr As String

        Property ZuschlGr As String

        Property LangTextImmerDrucken As Boolean

        Property WurdeVerkauft As Boolean

        Property EigeneLohnminuten As Double

        Property LetzterBrutto As Decimal
        Property LetzterNetto As Decimal

        Property LetzterWerks As Decimal

        Property LetztePreispflege As Decimal

        Property LetzterEKMulti As Decimal

        Property Kostenstelle As String

        Property RegieZuschlagsMultiFest As Decimal

        Property AuftragZuschlagsMultiFest As Decimal

        Property ArtikelMemo As String
        Property Para35Anteil As Double

        Property Gelöscht As Boolean

        Property LöschDatum As Date
        Property KZ As Integer
        Property ListenVk As Decimal


        ''' <summary>
        ''' strNummerFeld names the key column, because the tables store the article number under
        ''' different names (ArtikelSatzVerarbeiten passes ArtikelID for Artikel_Gefunden and Nummer
        ''' otherwise). DatenSourceFürOpenFestlegen picks which extra column names exist in the row.
        ''' </summary>
        Public Sub SatzFüllen(ByVal dtrow As DataRow,
                              Optional strNummerFeld As String = "Nummer",
                              Optional DatenSourceFürOpenFestlegen As ArtikelSatzVerarbeiten.DatenSourceBeimLesen =
                              ArtikelSatzVerarbeiten.DatenSourceBeimLesen.Artikel)

            ' Resetting first means a row whose key reads as 0 leaves the record at its defaults
            ' instead of keeping values from the previous row.
            ArtikelSatzInit()
            ' The whole copy is skipped when the key column reads as 0, so such a row yields an
            ' empty record with ArtikelID 0.
            If Not (UtilInt.NZ(dtrow(strNummerFeld), 0) = 0) Then
                ArtikelID = UtilInt.NZ(dtrow(strNummerFeld))
                HKZ = UtilString.NZ(dtrow("HKZ"))
                BestellNr = UtilString.NZ(dtrow("Bestellnr"))

                ArtikelNummer = UtilString.NZ(dtrow("ArtikelNummer"))
                AlternativeArtikelNr = UtilString.NZ(dtrow("AlternativeArtikelNr"))
                HerstellerNr = UtilString.NZ(dtrow("HerstellerNr"))
                EuroArtikelNr = UtilString.NZ(dtrow("EuroArtikelNr"))
                Text1 = UtilString.NZ(dtrow("Text1"))
                Text2 = UtilString.NZ(dtrow("Text2"))
                Text3 = UtilString.NZ(dtrow("Text3"))

                Matchcode = UtilString.NZ(dtrow("Matchcode"))

                Brutto = UtilDouble.NZ(dtrow("Brutto"))
                Netto = UtilDouble.NZ(dtrow("Netto"))

                LohnMinuten = UtilDouble.NZ(dtrow("LohnMinuten"))

                MengenEinheit = UtilString.NZ(dtrow("MengenEinheit"))
                Mwst = UtilString.NZ(dtrow("Mwst"))
                LangTextImmerDrucken = UtilBool.NZ(dtrow("LangTextImmerDrucken"))
                Para35Anteil = UtilDouble.NZ(dtrow("Para35Anteil"))
                PreisPer = UtilInt.NZ(dtrow("PreisPer"))

                EK = UtilDouble.NZ(dtrow("EK"))

                ' Only the Artikel table has these columns under these names. Reading them for
                ' another source would ask the DataRow for columns it does not have.
                If DatenSourceFürOpenFestlegen = ArtikelSatzVerarbeiten.DatenSourceBeimLesen.Artikel Then
                    ListenVk = UtilDouble.NZ(dtrow("VkListe"))
                    VKListeFest = UtilBool.NZ(dtrow("VKListeFest"))
                    VKZuschlagFest = UtilBool.NZ(dtrow("VKZuschlagFest"))
                    EKFest = UtilBool.NZ(dtrow("EKFest"))
                    ' Kennung feeds both Kennung and KZ for this source. ArtikelSuchSatz reads KZ
                    ' from its own column only for ArtikelUGS.
                    Kennung = UtilInt.NZ(dtrow("Kennung"))
                    RabattGr = UtilString.NZ(dtrow("RabattGr"))
                    ' The same values live under different column names per table: Artikel uses
                    ' Werks and EigeneLohnMinuten, while Artikel_Gefunden and ArtikelUGS use
                    ' Werkspreis and LohnMinutenEigen.
                    Werkspreis = UtilDouble.NZ(dtrow("Werks"))
                    LohnminutenEigen = UtilDouble.NZ(dtrow("EigeneLohnMinuten"))
                    KZ = UtilInt.NZ(dtrow("Kennung"))
                    ReferenzNummer = UtilString.NZ(dtrow("RevNummer"))
                End If

                ' Artikel_Gefunden stores the reference number under ReferenzNummer. Artikel and
                ' ArtikelUGS use RevNummer for the same property.
                If DatenSourceFürOpenFestlegen = ArtikelSatzVerarbeiten.DatenSourceBeimLesen.Artikel_Gefunden Then
                    ReferenzNummer = UtilString.NZ(dtrow("ReferenzNummer"))
                    LohnminutenEigen = UtilDouble.NZ(dtrow("LohnMinutenEigen"))
                    Werkspreis = UtilDouble.NZ(dtrow("Werkspreis"))
                End If

                If DatenSourceFürOpenFestlegen = ArtikelSatzVerarbeiten.DatenSourceBeimLesen.Artikel_UGS Then
                    ReferenzNummer = UtilString.NZ(dtrow("RevNummer"))
                    LohnminutenEigen = UtilDouble.NZ(dtrow("LohnMinutenEigen"))
                    Werkspreis = UtilDouble.NZ(dtrow("Werkspreis"))
                End If

                ' VKMulti is read for every source, so every table passed in must have this
                ' column.
                VKMulti = UtilDouble.NZ(dtrow("VKMulti"))

            End If
        End Sub

        ''' <summary>
        ''' Resets only the fields SatzFüllen reads, plus a few more. Properties such as KZ,
        ''' ListenVk, the date fields and the Letzter* prices keep their old values;
        ''' ArtikelSuchSatzInit resets KZ and ListenVk on top.
        ''' </summary>
        Public Sub ArtikelSatzInit()
            ArtikelID = 0

            HKZ = ""
            BestellNr = ""
            ArtikelNummer = ""

            AlternativeArtikelNr = ""
            HerstellerNr = ""
            EuroArtikelNr = ""
            Text1 = ""
            Text2 = ""
            Text3 = ""

            Matchcode = ""
            Brutto = 0
            Netto = 0

            LohnMinuten = 0
            MengenEinheit = ""
            ' Mwst starts as the text "1" rather than empty, so a record filled from a row with
            ' key 0 still carries that value.
            Mwst = "1"

            LangTextImmerDrucken = False
            Para35Anteil = 0
            ' PreisPer and VKMulti start at 1 rather than 0, so an empty record never holds a zero
            ' in these two fields.
            PreisPer = 1

            EK = 0
            ReferenzNummer = ""
            VKListeFest = False
            VKZuschlagFest = False
            EKFest = False
            Kennung = 0
            LohnminutenEigen = 0
            Werkspreis = 0
            VKMulti = 1
            RabattGr = ""
            Werkspreis = 0
            LohnminutenEigen = 0
        End Sub

    End Class
End Class
