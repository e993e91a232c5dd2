' Fills an article record from a DataRow whose columns depend on which query produced the row.
' SatzFüllen first calls ArtikelSatzInit, so any field the chosen source does not supply keeps its
' default rather than a value from an earlier row. DatenSourceBeimLesen selects which
' source-specific columns are read. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Partial Public Class Sätze
    Partial Public Class ArtikelSatzDefinition

        ''' <summary>
        ''' Set only when the source is Artikel, from the VkListe column.
        ''' </summary>
        Public Property ListenVk As Decimal

    End Class

    Public Class ArtikelSatz
        Inherits ArtikelSatzDefinition

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' strNummerFeld names the column holding the article ID. The row must contain every column
        ''' read for the chosen source, because the DataRow indexer throws on an unknown column
        ''' name.
        ''' </summary>
        Public Sub SatzFüllen(ByVal dtrow As DataRow, Optional ByVal strNummerFeld As String = "Nummer", Optional ByVal DatenSourceFürOpenFestlegen As DatenSourceBeimLesen = DatenSourceBeimLesen.Artikel)
            ' Resetting first means a skipped or partial read never leaves values behind from a
            ' previous call.
            ArtikelSatzInit()

            ' A row whose ID is 0 is left at the defaults, except for Artikel_UGS rows, which are
            ' read even with ID 0. The Or operator evaluates both sides, so the ID column is read
            ' in every case.
            If UtilInt.NZ(dtrow(strNummerFeld), 0) <> 0 Or DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS Then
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

                ' Only the Artikel source carries these columns. The Kennung column fills both
                ' Kennung and KZ.
                If DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel Then
                    ListenVk = UtilDouble.NZ(dtrow("VkListe"))
                    VKListeFest = UtilBool.NZ(dtrow("VKListeFest"))
                    VKZuschlagFest = UtilBool.NZ(dtrow("VKZuschlagFest"))
                    EKFest = UtilBool.NZ(dtrow("EKFest"))
                    Kennung = UtilInt.NZ(dtrow("Kennung"))
                    RabattGr = UtilString.NZ(dtrow("RabattGr"))
                    Werkspreis = UtilDouble.NZ(dtrow("Werks"))
                    LohnminutenEigen = UtilDouble.NZ(dtrow("EigeneLohnMinuten"))
                    KZ = UtilInt.NZ(dtrow("Kennung"))
                    ReferenzNummer = UtilString.NZ(dtrow("RevNummer"))
                End If

                ' The same properties come from differently named columns depending on the source.
                ' For example, Werkspreis is read from Werks for Artikel but from Werkspreis for
                ' Artikel_Gefunden and Artikel_UGS.
                If DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_Gefunden Then
                    ReferenzNummer = UtilString.NZ(dtrow("ReferenzNummer"))
                    LohnminutenEigen = UtilDouble.NZ(dtrow("LohnMinutenEigen"))
                    Werkspreis = UtilDouble.NZ(dtrow("Werkspreis"))
                End If

                ' This source supplies no Werkspreis column, so Werkspreis stays 0 from the reset.
                If DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_SuchenStored Then
                    ReferenzNummer = UtilString.NZ(dtrow("RevNummer"))
                    LohnminutenEigen = UtilDouble.NZ(dtrow("EigeneLohnMinuten"))
                End If
                If DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel_UGS Then
                    ReferenzNummer = UtilString.NZ(dtrow("RevNummer"))
                    LohnminutenEigen = UtilDouble.NZ(dtrow("LohnMinutenEigen"))
                    Werkspreis = UtilDouble.NZ(dtrow("Werkspreis"))
                End If

                ' Read for every source, so each source's row must include a VKMulti column.
                VKMulti = UtilDouble.NZ(dtrow("VKMulti"))
            End If
        End Sub

        ''' <summary>
        ''' Mwst, PreisPer and VKMulti default to 1 instead of 0 or empty. The date properties all
        ''' get the same fixed default string. ListenVk is not touched here.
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
            Mwst = "1"
            LangTextImmerDrucken = False
            Para35Anteil = 0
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
            AnlageDatum = "01.01.2000"
            AenderungsDatum = "01.01.2000"
            PreisAenderungsDatum = "01.01.2000"
            BewegungsDatum = "01.01.2000"
            LetztEKDatum = "01.01.2000"
            LöschDatum = "01.01.2000"

        End Sub

    End Class

    ''' <summary>
    ''' Artikel (0) is the default for SatzFüllen and the only value that reads the full Artikel
    ''' column set.
    ''' </summary>
    Public Enum DatenSourceBeimLesen
        Artikel = 0
        Artikel_Gefunden = 1
        Artikel_UGS = 2
        Artikel_SuchenStored = 3
    End Enum

    Public Enum Schreibart
        Anlegen = 1
        Update = 2
    End Enum

    Public Enum TextArt_Artikel
        ArtikelText = 0
        EigenerText = 1
        DatormText = 2
    End Enum

End Class
