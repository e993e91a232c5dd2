' Holds a fixed table of heating-label product types, each with a numeric ID, a short code and a
' German display text, and maps a code read from XML to its ID. The constructor fills the list in
' ID order. The InklNull subclass reuses that list and puts an ID 0 placeholder entry with an
' empty code in front of it. Because Option Compare Text is set, the code lookup ignores letter
' case.
Option Compare Text

Public Class HeatingLabel_Produkttypen
    Inherits Collections.ObjectModel.Collection(Of HeatingLabelProdukttyp)

    Public Sub New()
        MyBase.New()
        Add(New HeatingLabelProdukttyp(1, "RHG-HK", "Raumheizgeräte mit Heizkessel (RHG-HK)", False))
        Add(New HeatingLabelProdukttyp(2, "RHG-KWK", "Raumheizgeräte mit Kraft-Wärme-Kopplung (RHG-KWK)", False))
        Add(New HeatingLabelProdukttyp(3, "RHG-WP", "Raumheizgeräte mit Wärmepumpe (RHG-WP)", False))
        Add(New HeatingLabelProdukttyp(4, "N-WP", "Niedertemperatur-Wärmepumpen (N-WP)", False))
        Add(New HeatingLabelProdukttyp(5, "KHG-HK", "Kombiheizgeräte mit Heizkessel (KHG-HK)", False))
        Add(New HeatingLabelProdukttyp(6, "KHG-WP", "Kombiheizgeräte mit Wärmepumpe (KHG-WP)", False))
        Add(New HeatingLabelProdukttyp(7, "K-WWB", "Konventionelle Warmwasserbereiter (K-WWB)", False))
        Add(New HeatingLabelProdukttyp(8, "S-WWB", "Solarbetriebene Warmwasserbereiter (S-WWB)", False))
        Add(New HeatingLabelProdukttyp(9, "WWB-WP", "Warmwasserbereiter mit Wärmepumpe (WWB-WP)", False))
        Add(New HeatingLabelProdukttyp(10, "WWS", "Warmwasserspeicher (WWS)", False))
        Add(New HeatingLabelProdukttyp(11, "TR", "Temperaturregler (TR)", False))
        Add(New HeatingLabelProdukttyp(12, "SR", "Solarregler (SR)", False))
        Add(New HeatingLabelProdukttyp(13, "TSR", "Temperaturregler und Solarregler (TSR)", False))
        Add(New HeatingLabelProdukttyp(14, "SE", "Solareinrichtung (SE)", False))
        Add(New HeatingLabelProdukttyp(15, "KO", "Kollektor (KO)", True))
        Add(New HeatingLabelProdukttyp(17, "PSO", "Pumpe Solar (PSO)", False))
        Add(New HeatingLabelProdukttyp(18, "SOLG", "Solargruppe (SOLG)", False))
        Add(New HeatingLabelProdukttyp(19, "VBA-RHG-TR-S", "Verbundanlage Raumheizgeräte Temperaturregelung und Solareinrichtung", False))
        Add(New HeatingLabelProdukttyp(20, "VBA-KHG-TR-S", "Verbundanlage Kombiheizgerät Temperaturregelung und Solareinrichtung", False))
        Add(New HeatingLabelProdukttyp(21, "VBA-WWB-S", "Verbundanlage Warmwasserbereiter mit Solareinrichtung", False))


    End Sub

    'Oberflächen-Kollektoren werden nicht mit der Id 16 in der Datenbank geführt, da es aus PKZ
    'Gründern im Nachhinein nicht noch geändert werden konnte

    Public Function GetIDFromXMLWert(ByVal XMLWert As String) As Integer
        ' Scans in list order and returns the ID of the first entry whose Code equals XMLWert, so
        ' "rhg-wp" yields 3 just like "RHG-WP".
        For Each Produkt As HeatingLabelProdukttyp In Me
            If Produkt.Code = XMLWert Then
                Return Produkt.ID
            End If
        Next
        ' Unknown codes give 0, which no listed type uses; in the InklNull list the placeholder
        ' also has ID 0, so an empty string gives 0 in both classes.
        Return 0
    End Function

End Class

Public Class HeatingLabel_Produkttypen_InklNull
    Inherits HeatingLabel_Produkttypen
    Public Sub New()
        MyBase.New()
        ' Inserting at index 0 after the base constructor has run puts the placeholder ahead of
        ' every type and shifts each list index by one.
        Insert(0, New HeatingLabelProdukttyp(0, "", "<Produkttyp wählen>", False))
    End Sub
End Class
