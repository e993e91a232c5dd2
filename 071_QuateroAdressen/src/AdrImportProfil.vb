' Describes one address import profile and turns imported rows into addresses. The profile holds a
' separator, an enclosure character, a header-row flag, a fixed-position flag and, for each
' address field, a template in which "[FeldN]" stands for the Nth column of a row. Anlegen writes
' these settings as a new row of AdrImportProfile. PlatzhalterErsetzen fills the templates from
' one DataRow and returns a customer Adresse. GetValueVonBisStelle cuts a fixed-width value out of
' a text line, and the nested AdrImportProfilStelle class holds one such range per field number.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class AdrImportProfil
    Public Property ID As Integer
    Public Property Profilname As String
    Public Property Trennzeichen As String
    Public Property Umschlusszeichen As String
    Public Property ErsteZeileTitel As Boolean
    ''' <summary>
    ''' Anlegen saves this flag in the column SpaltenVonBisStelle, spelled with an "n", unlike the
    ''' property name.
    ''' </summary>
    Public Property SpalteVonBisStelle As Boolean

    ''' <summary>
    ''' Each Feld_*Definition is a template, for example "[Feld3] [Feld4]". Any text outside the
    ''' placeholders is copied into the address unchanged.
    ''' </summary>
    Public Property Feld_NummerDefinition As String
    Public Property Feld_SuchnameDefinition As String
    Public Property Feld_AnredeDefinition As String
    Public Property Feld_Name1Definition As String
    Public Property Feld_Name2Definition As String
    Public Property Feld_Name3Definition As String
    Public Property Feld_StraßeDefinition As String
    Public Property Feld_LandDefinition As String
    Public Property Feld_PLZDefinition As String
    Public Property Feld_OrtDefinition As String
    Public Property Feld_TelefonDefinition As String
    Public Property Feld_FaxDefinition As String
    Public Property Feld_MobilDefinition As String
    Public Property Feld_EMailDefinition As String
    Public Property Feld_WebsiteDefinition As String
    Public Property Feld_InterneBemerkungDefinition As String
    Public Property Feld_ExterneBemerkungDefinition As String
    ''' <summary>
    ''' This value is saved by Anlegen but not read by PlatzhalterErsetzen.
    ''' </summary>
    Public Property Feld_Untergruppe As Integer

    ''' <summary>
    ''' Fixed-width ranges for this profile. Anlegen does not write them, and it does not write ID
    ''' either.
    ''' </summary>
    Public Property AdrImportProfilStellen As List(Of AdrImportProfilStelle)

    ''' <summary>
    ''' Both constructors create the list, so callers can add ranges without checking for Nothing
    ''' first.
    ''' </summary>
    Sub New()
        AdrImportProfilStellen = New List(Of AdrImportProfilStelle)
    End Sub

    Sub New(nID As Integer)
        AdrImportProfilStellen = New List(Of AdrImportProfilStelle)
        ID = nID
    End Sub

    ''' <summary>
    ''' Each value goes through the matching NZ helper before it is added, so the insert gets a
    ''' converted value for every property.
    ''' </summary>
    Sub Anlegen()
        With New SqlShortInsert("AdrImportProfile")
            .AddFeldWithValue("Profilname", UtilString.NZ(Profilname))
            .AddFeldWithValue("Trennzeichen", UtilString.NZ(Trennzeichen))
            .AddFeldWithValue("Umschlusszeichen", UtilString.NZ(Umschlusszeichen))
            .AddFeldWithValue("ErsteZeileTitel", UtilBool.NZ(ErsteZeileTitel))
            .AddFeldWithValue("SpaltenVonBisStelle", UtilBool.NZ(SpalteVonBisStelle))

            .AddFeldWithValue("Feld_NummerDefinition", UtilString.NZ(Feld_NummerDefinition))
            .AddFeldWithValue("Feld_SuchnameDefinition", UtilString.NZ(Feld_SuchnameDefinition))
            .AddFeldWithValue("Feld_AnredeDefinition", UtilString.NZ(Feld_AnredeDefinition))
            .AddFeldWithValue("Feld_Name1Definition", UtilString.NZ(Feld_Name1Definition))
            .AddFeldWithValue("Feld_Name2Definition", UtilString.NZ(Feld_Name2Definition))
            .AddFeldWithValue("Feld_Name3Definition", UtilString.NZ(Feld_Name3Definition))
            .AddFeldWithValue("Feld_StraßeDefinition", UtilString.NZ(Feld_StraßeDefinition))
            .AddFeldWithValue("Feld_LandDefinition", UtilString.NZ(Feld_LandDefinition))
            .AddFeldWithValue("Feld_PLZDefinition", UtilString.NZ(Feld_PLZDefinition))
            .AddFeldWithValue("Feld_OrtDefinition", UtilString.NZ(Feld_OrtDefinition))
            .AddFeldWithValue("Feld_TelefonDefinition", UtilString.NZ(Feld_TelefonDefinition))
            .AddFeldWithValue("Feld_FaxDefinition", UtilString.NZ(Feld_FaxDefinition))
            .AddFeldWithValue("Feld_MobilDefinition", UtilString.NZ(Feld_MobilDefinition))
            .AddFeldWithValue("Feld_EMailDefinition", UtilString.NZ(Feld_EMailDefinition))
            .AddFeldWithValue("Feld_WebsiteDefinition", UtilString.NZ(Feld_WebsiteDefinition))
            .AddFeldWithValue("Feld_InterneBemerkungDefinition", UtilString.NZ(Feld_InterneBemerkungDefinition))
            .AddFeldWithValue("Feld_ExterneBemerkungDefinition", UtilString.NZ(Feld_ExterneBemerkungDefinition))
            .AddFeldWithValue("Feld_Untergruppe", UtilInt.NZ(Feld_Untergruppe))

            .Execute()
        End With
    End Sub

    ''' <summary>
    ''' Copies each template, then replaces the placeholders column by column. Example: the template
    ''' "[Feld2] [Feld1]" with the row ("Berlin", "10115") gives "10115 Berlin". A placeholder whose
    ''' number is higher than the row's column count stays in the text as it is.
    ''' </summary>
    Function PlatzhalterErsetzen(nDataRowFelder As DataRow) As Adresse
        Dim tmpNummer As String = Feld_NummerDefinition
        Dim tmpSuchname As String = Feld_SuchnameDefinition
        Dim tmpAnrede As String = Feld_AnredeDefinition
        Dim tmpName1 As String = Feld_Name1Definition
        Dim tmpName2 As String = Feld_Name2Definition
        Dim tmpName3 As String = Feld_Name3Definition
        Dim tmpStrasse As String = Feld_StraßeDefinition
        Dim tmpLand As String = Feld_LandDefinition
        Dim tmpPLZ As String = Feld_PLZDefinition
        Dim tmpOrt As String = Feld_OrtDefinition
        Dim tmpTelefon As String = Feld_TelefonDefinition
        Dim tmpFax As String = Feld_FaxDefinition
        Dim tmpHandy As String = Feld_MobilDefinition
        Dim tmpeMail As String = Feld_EMailDefinition
        Dim tmpWebsite As String = Feld_WebsiteDefinition
        Dim tmpInterneBemerkung As String = Feld_InterneBemerkungDefinition
        Dim tmpExterneBemerkung As String = Feld_ExterneBemerkungDefinition

        Dim tmpSpaltenWert As String
        ' The counter is i + 1, so placeholders are 1-based while ItemArray is 0-based.
        Dim tmpZaehler As Integer = 1

        For i As Integer = 0 To nDataRowFelder.ItemArray.Length - 1
            tmpSpaltenWert = UtilString.NZ(nDataRowFelder.ItemArray(i))
            ' The search text includes the closing bracket. Because of this, replacing "[Feld1]"
            ' leaves "[Feld10]" intact.
            tmpNummer = tmpNummer.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpSuchname = tmpSuchname.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpAnrede = tmpAnrede.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpName1 = tmpName1.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpName2 = tmpName2.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpName3 = tmpName3.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpStrasse = tmpStrasse.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpLand = tmpLand.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpPLZ = tmpPLZ.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpOrt = tmpOrt.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpTelefon = tmpTelefon.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpFax = tmpFax.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpHandy = tmpHandy.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpeMail = tmpeMail.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpWebsite = tmpWebsite.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpInterneBemerkung = tmpInterneBemerkung.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpExterneBemerkung = tmpExterneBemerkung.Replace("[Feld" & tmpZaehler & "]", tmpSpaltenWert)
            tmpZaehler += 1
        Next

        ' The group is always Kunde, whatever the profile says.
        Dim tmpAdr As New Adresse
        With tmpAdr
            .Gruppe = AdrGruppe.Kunde
            ' Nummer is the only integer field. The filled template text is converted by
            ' UtilInt.NZ, while every other field is assigned as a string.
            .Nummer = UtilInt.NZ(tmpNummer)
            .SuchName = UtilString.NZ(tmpSuchname)
            .Anrede = UtilString.NZ(tmpAnrede)
            .Name1 = UtilString.NZ(tmpName1)
            .Name2 = UtilString.NZ(tmpName2)
            .Name3 = UtilString.NZ(tmpName3)
            .Strasse = UtilString.NZ(tmpStrasse)
            .Land = UtilString.NZ(tmpLand)
            .PLZ = UtilString.NZ(tmpPLZ)
            .Ort = UtilString.NZ(tmpOrt)
            .Telefon = UtilString.NZ(tmpTelefon)
            .Fax = UtilString.NZ(tmpFax)
            .Handy = UtilString.NZ(tmpHandy)
            .eMail = UtilString.NZ(tmpeMail)
            .Website = UtilString.NZ(tmpWebsite)
            .InterneBemerkung = UtilString.NZ(tmpInterneBemerkung)
            .ExterneBemerkung = UtilString.NZ(tmpExterneBemerkung)
        End With
        PlatzhalterErsetzen = tmpAdr
    End Function

    ''' <summary>
    ''' The positions are 1-based and inclusive. Example: von 3, bis 7 gives tmpMin 2 and tmpMax 5,
    ''' so Substring(2, 5) returns characters 3 to 7.
    ''' </summary>
    Function GetValueVonBisStelle(nZeile As String, nVonStelle As Integer, nBisStelle As Integer) As String
        Dim tmpMin As Integer
        Dim tmpMax As Integer
        Dim tmpReturn As String

        'Falls Feld von Stelle 10 bis Stelle 7, Fehler
        If nBisStelle >= nVonStelle AndAlso nVonStelle <> 0 And nBisStelle <> 0 Then
            tmpMin = nVonStelle - 1
            tmpMax = nBisStelle - tmpMin
            ' The line must be at least nBisStelle characters long; otherwise Substring throws
            ' ArgumentOutOfRangeException.
            tmpReturn = UtilString.NZ(nZeile.Substring(tmpMin, tmpMax), "")
        Else
            tmpReturn = ""
        End If

        GetValueVonBisStelle = tmpReturn
    End Function

    ''' <summary>
    ''' One fixed-width range from VonStelle to BisStelle for the field FeldNummer of the profile
    ''' ProfilID. GetValueVonBisStelle takes a range of this shape.
    ''' </summary>
    Public Class AdrImportProfilStelle
        Public Property ID As Integer
        Public Property ProfilID As Integer

        Public Property FeldNummer As Integer
        Public Property VonStelle As Integer
        Public Property BisStelle As Integer
    End Class


End Class
