' Builds inventory count entries. AddEntryToInventurErfassung creates a row from an article and
' adds it to the caller's inventory table. It identifies the article by ISBN or by article number.
' It scales the entered quantity through GetVEAngepassteMenge and stamps the row with
' GetCurrentInventurID. The row is only added to the in-memory table. isReservationFormat is a
' separate check on code strings.
Imports Quatero.Basis

Public Class UtilInventurErfassung
    Public Const unbekannterArtikelMatchcode As String = "Inv:"
    Enum ErfassungsOrte
        Abholfach = 0
        Laden = 1
    End Enum

    ''' <summary>
    ''' The row is both added to inventurbestandTable and returned; aArtikel must not be Nothing,
    ''' because its ISBN is read before any check.
    ''' </summary>
    Public Shared Function AddEntryToInventurErfassung(ByVal aArtikel As ArtikelBase, ByVal ErfassungsOrt As Integer, ByVal menge As String, ByRef inventurbestandTable As tblArtikel_Inventurbestand.Artikel_InventurBestandDataTable, Optional ByVal dateiname As String = "") As tblArtikel_Inventurbestand.Artikel_InventurBestandRow
        Dim TempRow As tblArtikel_Inventurbestand.Artikel_InventurBestandRow =
            inventurbestandTable.NewArtikel_InventurBestandRow
        ' A blank or whitespace-only ISBN falls back to the article number; IIf evaluates both
        ' branches and yields an Object.
        Dim tempIdent = IIf(String.IsNullOrWhiteSpace(aArtikel.ISBN), aArtikel.Artikelnummer, aArtikel.ISBN)
        Dim tempISbn = IIf(String.IsNullOrWhiteSpace(aArtikel.ISBN), "", aArtikel.ISBN)
        ' For example, "3" with VE handling active and VE_Menge 10 is stored as 30.
        Dim obAngepassteVE_Menge As Double = GetVEAngepassteMenge(aArtikel, Quatero.Basis.Datentypen.UtilDouble.NZ(menge))

        With TempRow
            .ArtikelIdent = aArtikel.ArtikelIdent
            .Schlüsselwert = Quatero.basis.Datentypen.UtilString.NZ(tempIdent, "")
            .Menge = obAngepassteVE_Menge
            .Status = 0
            .ErfasstDatum = DateTime.Now
            .Matchcode = aArtikel.Matchcode
            .EK = Convert.ToDouble(aArtikel.EK)
            .VK = Convert.ToDouble(aArtikel.VK)
            .Ort = ErfassungsOrt
            .ProgID = Variables.GlobalVar.ProgID
            .Dateiname = dateiname
            .MengenVeränderung = 0
            ' This queries the database anew for every added row.
            .InventurID = GetCurrentInventurID()
        End With
        inventurbestandTable.AddArtikel_InventurBestandRow(TempRow)


        Return TempRow
    End Function

    ''' <summary>
    ''' Removes every "R", then needs exactly 11 characters accepted by IsNumeric; "R12345678901"
    ''' passes, and ten digits fail.
    ''' </summary>
    Public Shared Function isReservationFormat(toTest As String) As Boolean
        Dim ret As Boolean = False
        If Not String.IsNullOrWhiteSpace(toTest) Then
            toTest = toTest.Replace("R", "")
            If toTest.Length = 11 And IsNumeric(toTest) Then ret = True
        End If

        Return ret
    End Function

    Public Shared Function GetCurrentInventurID() As Integer
        Dim iId As Integer
        ' The highest Inventur ID counts as current; if that result can't be parsed as an Integer,
        ' 0 is used and an alert is logged.
        Dim maxID As String = Quatero.Basis.Datenbank.SQLConnect.DMax("ID", "Inventur", "")
        Try
            iId = Integer.Parse(maxID)
        Catch ex As Exception
            iId = 0
            Basis.Logging.Alert(Basis.Logging.LibrasModul.Inventur,
                "Aktuelle InventurId konnte nicht gefunden werden. Verwende Id = 0")
        End Try

        Return iId
    End Function

    ''' <summary>
    ''' Menge comes back unchanged when the article or VE data is missing, VE handling is off, the
    ''' VE data isn't OK, or reading them throws.
    ''' </summary>
    Public Shared Function GetVEAngepassteMenge(aArtikel As ArtikelBase, Menge As Double) As Double
        Dim ret As Double = Menge
        If aArtikel Is Nothing Then Return ret
        If aArtikel.VE_Daten Is Nothing Then Return ret
        Try
            If aArtikel.VE_Handling_Aktiv AndAlso aArtikel.VE_Daten.OK Then
                ret = Menge * aArtikel.VE_Daten.VE_Menge
            End If

        Catch ex As Exception
            Return ret
        End Try

        Return ret
    End Function

End Class

Public Enum EingrenzungSuche
    Keine = 0
    ArtikelIdent = 1
    NurErwitern2 = 2
    NurErwitern3 = 3
    NurErwitern4 = 4
    InventurModus = 5
End Enum
