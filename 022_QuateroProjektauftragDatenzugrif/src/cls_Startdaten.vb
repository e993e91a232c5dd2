' Builds fixed lists of choices, each entry pairing a numeric value with a German display label,
' plus one list of dealer rows read from the database. Each class fills itself in its constructor,
' so every new instance is an independent, freshly built list. Entries of all the fixed lists are
' clsZeilentyp objects, whose Zeilentyp can also be set from Byte, Int16, Short or Integer values.
' clsZeilentypCollection adds replace, remove and label lookup by number. Two lists also offer a
' shared SumZeilentyp that ORs all their values into one mask.
Imports Quatero.Basis.evrovanProjektauftrag

Public Class clsHaendlerCollection
    Inherits ObjectModel.ObservableCollection(Of tblHaendler.HändlerRow)

    Public Sub New()
        ' A new table adapter runs GetData on every construction, so each instance issues a
        ' database read, and any data access error escapes from New.
        Dim daHaendler As New tblHaendlerTableAdapters.HändlerTableAdapter
        Dim dtHaendler = daHaendler.GetData
        ' Rows are added in the order the returned table holds them; no sorting or filtering
        ' happens here.
        For Each R As tblHaendler.HändlerRow In dtHaendler.Rows
            Me.Add(R)
        Next
    End Sub
End Class

Public Class clsDELNotizMaterialienCollection
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)

    Public Sub New()
        ' Values come from the TypDELNotizMaterialien enum and are stored in clsZeilentyp's
        ' AuftragPositionsarten property, so only their numbers carry over.
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Kupfer, "Kupfer"))

        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Blei, "Blei"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Alu, "Alu"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Silber, "Silber"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Gold, "Gold"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Platin, "Platin"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Zink, "Zink"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Zinn, "Zink"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Gummi, "Gummi"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Kadmium, "Kadmium"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Magnesium, "Magnesium"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Messing, "Messing"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Nickel, "Nickel"))
        Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Wolfram, "Wolfram"))
        ' Kryptonit is added only when the current date is April 1, so the list length depends on
        ' the day the instance is built.
        If Date.Today.Month = 4 AndAlso Date.Today.Day = 1 Then
            Me.Add(New clsZeilentyp(clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Kryptonit, "Kryptonit"))
        End If

    End Sub
End Class

Public Class clsDateilinksDateitypCollection
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)

    Public Sub New()
        ' Display order follows insertion order, since ObservableCollection keeps items as added.
        Me.Add(New clsZeilentyp(AuftragPositionsarten.TextRTF, "RTF Text"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.BildDatei, "Bilddatei"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.SonstigeDateiTyp, "Sonstige"))
    End Sub
End Class

Public Class clsUnterposZeilentypCollection
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)
    'Stunden,Sonderleistung oder auch Position möglich
    Public Sub New()
        ' The same numeric values and labels appear at the start of clsZeilentypCollection's list.
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Pos, "Position"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Fremdleistung, "Sonderleistung"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_StundenLohn, "Stundenlohn"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Arbeitswert, "Arbeitswert"))

    End Sub
End Class

Public Class clsZeilentypCollection
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)

    ''' <summary>
    ''' Declared without a return type, so callers get Object. Entries are searched in insertion
    ''' order and the first match wins. An unknown type yields an empty string, not an error.
    ''' </summary>
    ''' <summary>Adds the entry Nr with its label, replacing an entry with the same number.</summary>
    Public Sub AddZeilentyp(ByVal Nr As Integer, ByVal Bez As String)
        ' Removing first keeps at most one entry per number; the replacement is appended at the
        ' end, so it moves to the last position rather than keeping the old slot.
        RemoveNr(Nr)
        Me.Add(New clsZeilentyp(Nr, Bez))
    End Sub

    ''' <summary>Removes the entries with the number Nr.</summary>
    Public Sub RemoveNr(ByVal Nr As Integer)
        ' ToList copies the matches before removing, because removing from the collection while
        ' enumerating it directly would throw an InvalidOperationException.
        For Each Z In Me.Where(Function(E) E.ZeilentypInteger = Nr).ToList
            Me.Remove(Z)
        Next
    End Sub

    ''' <summary>
    ''' Matching compares the enum value, so an entry added through AddZeilentyp with a plain
    ''' Integer is found when its number equals the requested Zeilentyp.
    ''' </summary>
    Function Bezeichnung(Zeilentyp As AuftragPositionsarten)
        For Each Z In Me
            If Z.Zeilentyp = Zeilentyp Then Return Z.Bezeichnung
        Next
        Return ""
    End Function
    Public Sub New()
        ' Insertion order sets both display order and which entry Bezeichnung returns, since the
        ' first match wins.
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Pos, "Position"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Titel, "Titel"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Los, "Los"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Abschnitt, "Abschnitt"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Hauptabschnitt, "Hauptabschnitt"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Fremdleistung, "Sonderleistung"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_StundenLohn, "Stundenlohn"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Arbeitswert, "Arbeitswert"))

        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Zuschlag, "%Zu-/Abschlag"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_EUR_Zuschlag, "EUR Zu-/Abschlag"))

        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_ZwischenSumme, "Summe"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Seitenvorschub, "Neue Seite"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Leerzeilen, "Leerzeile"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Z_Textbaustein, "Textbaustein"))
    End Sub
End Class

Public Class clsZeilentyp
    Inherits ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Property Bezeichnung As String
    ReadOnly Property Bezeichnung3 As String
        Get
            ' Left returns at most three characters, e.g. "Position" gives "Pos" and "Los" stays
            ' "Los".
            Return Left(Bezeichnung, 3)
        End Get
    End Property

    ''' <summary>
    ''' Single stored value behind all the Zeilentyp... properties; the width-specific setters below
    ''' convert into it.
    ''' </summary>
    Property Zeilentyp As AuftragPositionsarten
    ''' <summary>
    ''' The write-only setters accept numbers of one width and store them as the enum; reading back
    ''' goes through Zeilentyp or ZeilentypInteger.
    ''' </summary>
    WriteOnly Property ZeilentypByte As Byte
        Set(value As Byte)
            Zeilentyp = value
        End Set
    End Property
    WriteOnly Property ZeilentypInt16 As Int16
        Set(value As Int16)
            Zeilentyp = value
        End Set
    End Property
    WriteOnly Property ZeilentypShort As Short
        Set(value As Short)
            Zeilentyp = value
        End Set
    End Property

    ''' <summary>
    ''' Integer view of Zeilentyp, used by RemoveNr for matching and by SumZeilentyp for OR-ing
    ''' values.
    ''' </summary>
    Property ZeilentypInteger As Integer
        Get
            Return Zeilentyp
        End Get
        Set(value As Integer)
            Zeilentyp = value
        End Set
    End Property
    ''' <summary>
    ''' Overrides Delete with an empty body, so calling Delete on an entry has no effect.
    ''' </summary>
    Overrides Sub Delete()

    End Sub
    ''' <summary>
    ''' Callers also pass values of other enums and plain Integers here; they are kept as numbers
    ''' under the AuftragPositionsarten type.
    ''' </summary>
    Public Sub New(ANr As AuftragPositionsarten, Bez As String)
        Zeilentyp = ANr
        Bezeichnung = Bez
    End Sub

End Class

Public Class clsDruckTextausgabeVarianten
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)

    Public Sub New()
        ' Each entry's number is what is stored or compared; the label is only the text shown for
        ' it.
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Langtext, "Kurz"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Bemerkung1, "Lang"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Bemerkung2, "Kurz+Lang"))

        Me.Add(New clsZeilentyp(AuftragPositionsarten.BemerkungBestellt, "Kurz+Bemerkung"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.BemerkungSbest, "Lang+Bemerkung"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.BemerkungRealisiert, "Kurz+Lang+Bemerkung"))
    End Sub
End Class

Public Class clsMaterialLohnausgabeVarianten
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)

    Public Shared Function SumZeilentyp() As Integer '"Interne Funktion zum Setzen von Maskenzeilen"
        Dim sum = 0
        ' A new instance is built on each call, so the mask always reflects the constructor's
        ' fixed entries, not any edits made to another instance.
        For Each z In New clsMaterialLohnausgabeVarianten
            ' Bitwise OR merges the values, e.g. entries 1, 2 and 4 give 7, while 3 and 1 give 3,
            ' so overlapping bits collapse and only distinct bit values stay separable.
            sum = sum Or z.ZeilentypInteger
        Next
        Return sum

    End Function
    Public Sub New()
        Me.Add(New clsZeilentyp(AuftragPositionsarten.MaterialLohnKummuliert, "Material und Lohn"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.nurMaterialKummuliert, "nur Material"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.nurLohnKummuliert, "nur Lohn"))

    End Sub
End Class
Public Class clsMaterialLohnGetrenntausgabeVarianten
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)

    Public Shared Function SumZeilentyp() As Integer '"Interne Funktion zum Setzen von Maskenzeilen"
        Dim sum = 0
        ' Same OR loop as clsMaterialLohnausgabeVarianten, run over a fresh instance of this
        ' list's four entries.
        For Each z In New clsMaterialLohnGetrenntausgabeVarianten
            sum = sum Or z.ZeilentypInteger
        Next
        Return sum

    End Function
    Public Sub New()
        Me.Add(New clsZeilentyp(AuftragPositionsarten.MaterialLohnGetrennt, "Ja"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.MaterialLohnGetrenntHierarchie, "Ja - auch Hierarchiestufen"))
        ' Kein appears in several lists here with different labels, so a stored number is only
        ' meaningful together with the list it was chosen from.
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Kein, "Nein"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Ohne, "Ohne"))

    End Sub
End Class
Public Class clsBestellNrAusgabeVarianten
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)

    Public Sub New()
        ' The four ordering variants are distinct values, so a stored choice maps back to exactly
        ' one label here.
        Me.Add(New clsZeilentyp(AuftragPositionsarten.BestellNrArtikelNr, "Bestellnr. + Artikelnr."))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.ArtikelNrBestellNr, "Artikelnr. + Bestellnr."))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.BestellNr, "Bestellnr."))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.ArtikelNr, "Artikelnr."))
    End Sub
End Class

Public Class clsUebertraegeDruckVarianten
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)
    Public Sub New()
        Me.Add(New clsZeilentyp(AuftragPositionsarten.DruckenJa, "drucken"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.DruckenTitelInfo, "pro Titel"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.DruckenNein, "unterdrücken"))

    End Sub
End Class

Public Class clsDebitorenAbgleichVarianten
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)
    Public Sub New()

        ' Listed first, so a consumer that preselects the first item gets the prompting variant.
        Me.Add(New clsZeilentyp(AuftragPositionsarten.AbgleichenMitRueckfrage, "mit Rückfrage"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Abgleichen, "Abgleichen"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.NichtAbgleichen, "Nicht Abgleichen"))

    End Sub
End Class

Public Class clsPaketAusgabevarianten
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)
    Public Sub New()

        ' Kein is first here and in clsEndsummenVarianten, mapped to "wie angegeben" and "mit
        ' MWSt" respectively.
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Kein, "wie angegeben"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.PaketMitUnterpositionenAberOhneEinzelartikel, "ohne Einzelartikel"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.PaketMitUnterpositionen, "Einzelpreise ausgeben"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.PaketMitEinzelBeschreibungen, "Standard Paket"))

    End Sub
End Class

Public Class clsEndsummenVarianten
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)
    Public Sub New()

        ' Label lookup for these values must go through this list;
        ' clsMaterialLohnGetrenntausgabeVarianten maps the same Kein value to "Nein".
        Me.Add(New clsZeilentyp(AuftragPositionsarten.Kein, "mit MWSt"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.NettoAus, "inkl. MWSt"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.ReinerBetragDr, "Ohne MWSt"))
        Me.Add(New clsZeilentyp(AuftragPositionsarten.ReinerBetragDr13b, "§ 13b"))
    End Sub
End Class
Public Class clsStundenlohnKalkVarianten
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)
    Public Sub New()
        ' Values come from TypStundenLohnKalkart and are kept only as numbers in the
        ' AuftragPositionsarten-typed Zeilentyp.
        Me.Add(New clsZeilentyp(clsProjekauftragKalkulationVorgaben.TypStundenLohnKalkart.GemeinkostenWieBeiLohnminuten, "% Gemeinkosten wie bei Lohnminutenkalkulation"))
        Me.Add(New clsZeilentyp(clsProjekauftragKalkulationVorgaben.TypStundenLohnKalkart.SelbstkostenWieBeiLohnminuten, "Selbstkosten wie bei Lohnminutenkalkulation"))
    End Sub
End Class
Public Class clsKUEKostenartVarianten
    Inherits ObjectModel.ObservableCollection(Of clsZeilentyp)
    Public Sub New()
        ' Values come from TypKostenüberwachungKostenarten; Abschlagszahlung is shown under the
        ' label "Ausgangsrechnung".
        Me.Add(New clsZeilentyp(Kostenueberwachung.Datenzugriff.TypKostenüberwachungKostenarten.Lohn, "Lohn"))
        Me.Add(New clsZeilentyp(Kostenueberwachung.Datenzugriff.TypKostenüberwachungKostenarten.Material, "Material"))
        Me.Add(New clsZeilentyp(Kostenueberwachung.Datenzugriff.TypKostenüberwachungKostenarten.Abschlagszahlung, "Ausgangsrechnung"))
        Me.Add(New clsZeilentyp(Kostenueberwachung.Datenzugriff.TypKostenüberwachungKostenarten.Sonderwartung, "Sonderwartung"))
    End Sub
End Class
