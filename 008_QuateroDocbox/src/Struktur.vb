' Computes the archive folder path for debit, credit, correspondence and time-recording documents.
' Each path starts with the archive name. Unless the document carries its own target path, it
' continues with the year of the document date, the area, the area's register and a letter folder
' taken from the first letter of the relevant name. The letter list built in the constructor
' decides which initials get their own folder, and GetAZRegister and GetDatumRegister are shared
' by all four path methods. The global DocboxConfig.RegisterAblageOption decides which address
' name is used.
Imports Quatero.Basis.UtilWinEvrovan
Imports Quatero.Docbox.Allgemein.CodeDesign
Imports Quatero.Docbox.Allgemein.StrukturBase
Imports Quatero.Basis.Datentypen

Public Class Struktur
    Inherits Allgemein.StrukturBase
    ''' <summary>
    ''' Single uppercase letters, including Ä, Ö and Ü, that get a folder of their own; any other
    ''' initial lands in REGISTER_SONSTIGE.
    ''' </summary>
    Public Property A_Bis_Z_OrdnerList As New List(Of String)
    Public Const REGISTER_SONSTIGE As String = "›sonstige"
    Public Const REGISTER_SEPERATOR As String = "/"
    Public Property ArchivName As String = "Quatero"
    ''' <summary>
    ''' The argument replaces the default archive name, which then forms the first segment of every
    ''' path.
    ''' </summary>
    Public Sub New(ArchivName As String)
        Me.ArchivName = ArchivName
        With A_Bis_Z_OrdnerList
            .Add("A")
            .Add("B")
            .Add("C")
            .Add("D")
            .Add("E")
            .Add("F")
            .Add("G")
            .Add("H")
            .Add("I")
            .Add("J")
            .Add("K")
            .Add("L")
            .Add("M")
            .Add("N")
            .Add("O")
            .Add("P")
            .Add("Q")
            .Add("R")
            .Add("S")
            .Add("T")
            .Add("U")
            .Add("V")
            .Add("W")
            .Add("X")
            .Add("Y")
            .Add("Z")
            .Add("Ä")
            .Add("Ö")
            .Add("Ü")
            .Add(REGISTER_SONSTIGE)
        End With
    End Sub

    ''' <summary>
    ''' Only the year is used, so all documents of one year share a folder.
    ''' </summary>
    Private Function GetDatumRegister(ByVal DokumentDatum As Date) As String
        DokumentDatum = NZ(DokumentDatum, #12/31/1899#)
        Return DokumentDatum.Year.ToString
    End Function

    ''' <summary>
    ''' Takes the first character in upper case, so "meier" and "Meier" both go to "M". Digits,
    ''' punctuation and letters outside the list fall back to REGISTER_SONSTIGE, which can never
    ''' match itself because it is longer than one character.
    ''' </summary>
    Private Function GetAZRegister(ByVal Name As String) As String
        If IsStringLeer(Name) Then Return REGISTER_SONSTIGE
        Dim tmpFirstChar As String = Left(Name, 1).ToUpper
        If A_Bis_Z_OrdnerList.Contains(tmpFirstChar) Then
            Return tmpFirstChar
        Else
            Return REGISTER_SONSTIGE
        End If
    End Function

    ''' <summary>
    ''' Example: archive "Quatero", a date in year Y, customer Name1 "Meier" and the default option
    ''' give "/Quatero/Y/Debitoren/&lt;register&gt;/M", where &lt;register&gt; is the text of
    ''' GetDebitorRegister for the type. A missing customer yields the REGISTER_SONSTIGE folder.
    ''' </summary>
    Public Function GetDebitorTargetFolderPath(ByVal Debitor As DocboxDebitor) As String
        Dim retval As String = "/" & ArchivName
        Dim tmpKundeName As String = ""
        If Debitor.AdrKunde IsNot Nothing Then
            ' Case Else makes Name1 the default for any option other than Name2 and SuchName.
            Select Case DocboxConfig.RegisterAblageOption
                Case DocboxConfig.RegisterAblage.Name2 : tmpKundeName = Debitor.AdrKunde.Name2
                Case DocboxConfig.RegisterAblage.SuchName : tmpKundeName = Debitor.AdrKunde.SuchName
                Case Else : tmpKundeName = Debitor.AdrKunde.Name1
            End Select
        End If
        Dim tmpAZRegister As String = GetAZRegister(tmpKundeName)
        Dim tmpDatumRegister As String = GetDatumRegister(Debitor.Datum)
        If IsStringLeer(Debitor.IndividualTargetFolderPath) Then
            retval &= "/" & tmpDatumRegister & "/" & BereicheRegister.Debitoren.ToString & "/" & GetDebitorRegister(Debitor.DokumentTyp).ToString
            ' Documents of type Sonstiges stop at the register folder and get no letter subfolder.
            If Debitor.DokumentTyp <> DebitorDokumentenTyp.Sonstiges Then
                retval &= "/" & tmpAZRegister
            End If
        Else
            ' With an individual path, the year and letter are handed to the document to fill its
            ' placeholders, and the area and register segments are not added.
            retval &= "/" & Debitor.GetIndividualTargetFolderPath_WithReplacedPlaceholder(tmpDatumRegister, tmpAZRegister)
        End If
        Return retval
    End Function

    Public Function GetKreditorTargetFolderPath(ByVal Kreditor As DocboxKreditor) As String
        Dim retval As String = "/" & ArchivName
        Dim tmpLieferantName As String = ""
        If Kreditor.AdrLieferant IsNot Nothing Then
            Select Case DocboxConfig.RegisterAblageOption
                Case DocboxConfig.RegisterAblage.Name2 : tmpLieferantName = Kreditor.AdrLieferant.Name2
                Case DocboxConfig.RegisterAblage.SuchName : tmpLieferantName = Kreditor.AdrLieferant.SuchName
                Case Else : tmpLieferantName = Kreditor.AdrLieferant.Name1
            End Select
        End If
        Dim tmpAZRegister As String = GetAZRegister(tmpLieferantName)
        ' Credit documents take their year from the value date, not from a document date.
        Dim tmpDatumRegister As String = GetDatumRegister(Kreditor.ValutaDatum)
        If IsStringLeer(Kreditor.IndividualTargetFolderPath) Then
            retval &= "/" & tmpDatumRegister & "/" & BereicheRegister.Kreditoren.ToString & "/" & GetKreditorRegister(Kreditor.DokumentTyp).ToString
            If Kreditor.DokumentTyp <> KreditorDokumentenTyp.Sonstiges Then
                retval &= "/" & tmpAZRegister
            End If
        Else
            retval &= "/" & Kreditor.GetIndividualTargetFolderPath_WithReplacedPlaceholder(tmpDatumRegister, tmpAZRegister)
        End If
        Return retval
    End Function

    Public Function GetSchriftverkehrTargetFolderPath(ByVal SchriftverkehrTyp As DocboxSchriftverkehrTyp) As String
        Dim retval As String = "/" & ArchivName
        Dim tmpKundeName As String = ""
        ' The address takes precedence over the staff record, matching the order used in
        ' DocboxSchriftverkehrTyp.GetDokumentName.
        If SchriftverkehrTyp.Adr IsNot Nothing Then
            Select Case DocboxConfig.RegisterAblageOption
                Case DocboxConfig.RegisterAblage.Name2 : tmpKundeName = SchriftverkehrTyp.Adr.Name2
                Case DocboxConfig.RegisterAblage.SuchName : tmpKundeName = SchriftverkehrTyp.Adr.SuchName
                Case Else : tmpKundeName = SchriftverkehrTyp.Adr.Name1
            End Select
        ElseIf SchriftverkehrTyp.Personal IsNot Nothing Then
            Select Case DocboxConfig.RegisterAblageOption
                Case DocboxConfig.RegisterAblage.Name2 : tmpKundeName = SchriftverkehrTyp.Personal.Name2
                Case DocboxConfig.RegisterAblage.SuchName : tmpKundeName = SchriftverkehrTyp.Personal.SuchName
                Case Else : tmpKundeName = SchriftverkehrTyp.Personal.Name1
            End Select
        End If
        Dim tmpAZRegister As String = GetAZRegister(tmpKundeName)
        Dim tmpDatumRegister As String = GetDatumRegister(SchriftverkehrTyp.Datum)
        If IsStringLeer(SchriftverkehrTyp.IndividualTargetFolderPath) Then
            ' Unlike debit and credit paths, correspondence always gets the letter folder,
            ' whatever its type.
            retval &= "/" & tmpDatumRegister & "/" & BereicheRegister.Schriftverkehr.ToString & "/" & GetSchriftverkehrRegister(SchriftverkehrTyp.DokumentTyp).ToString & "/" & tmpAZRegister
        Else
            retval &= "/" & SchriftverkehrTyp.GetIndividualTargetFolderPath_WithReplacedPlaceholder(tmpDatumRegister, tmpAZRegister)
        End If
        Return retval
    End Function

    Public Function GetZeiterfassungTargetFolderPath(ByVal ZeiterfassungTyp As DocboxZeiterfassungTyp) As String
        Dim retval As String = "/" & ArchivName
        Dim tmpKundeName As String = ""
        ' Only the staff record picks the letter folder; the customer address is not consulted
        ' here.
        If ZeiterfassungTyp.Personal IsNot Nothing Then
            Select Case DocboxConfig.RegisterAblageOption
                Case DocboxConfig.RegisterAblage.Name2 : tmpKundeName = ZeiterfassungTyp.Personal.Name2
                Case DocboxConfig.RegisterAblage.SuchName : tmpKundeName = ZeiterfassungTyp.Personal.SuchName
                Case Else : tmpKundeName = ZeiterfassungTyp.Personal.Name1
            End Select
        End If
        Dim tmpAZRegister As String = GetAZRegister(tmpKundeName)
        Dim tmpDatumRegister As String = GetDatumRegister(ZeiterfassungTyp.Datum)
        If IsStringLeer(ZeiterfassungTyp.IndividualTargetFolderPath) Then
            retval &= "/" & tmpDatumRegister & "/" & BereicheRegister.Zeiterfassung.ToString & "/" & GetZeiterfassungRegister(ZeiterfassungTyp.DokumentTyp).ToString & "/" & tmpAZRegister
        Else
            retval &= "/" & ZeiterfassungTyp.GetIndividualTargetFolderPath_WithReplacedPlaceholder(tmpDatumRegister, tmpAZRegister)
        End If
        Return retval
    End Function

    ''' <summary>
    ''' Pairs an area with one sub-register. The constructor sets only the area, so the matching
    ''' register property must be assigned before ToString, or its default enum value is printed.
    ''' </summary>
    Public Class FormulartypRegister
        Public Property BereicheRegister As BereicheRegister
        Public Property DebitorenRegister As DebitorenRegister
        Public Property KreditorenRegister As KreditorenRegister
        Public Property SchriftverkehrRegister As SchriftverkehrRegister
        Public Property ZeiterfassungRegister As ZeiterfassungRegister

        Public Sub New(BereicheRegister As BereicheRegister)
            Me.BereicheRegister = BereicheRegister
        End Sub

        'Darstellung ist nicht Bestandteil des Registerstrings, dort wird nur der Bezeichner verwendet
        Public Overrides Function ToString() As String
            Dim RegisterBez As String = ""
            ' Only the register belonging to the current area is read; for example, Kreditoren
            ' with register R gives "Kreditoren>R". The other three register properties are
            ' ignored.
            Select Case BereicheRegister
                Case BereicheRegister.Debitoren : RegisterBez = DebitorenRegister.ToString
                Case BereicheRegister.Kreditoren : RegisterBez = KreditorenRegister.ToString
                Case BereicheRegister.Schriftverkehr : RegisterBez = SchriftverkehrRegister.ToString
                Case BereicheRegister.Zeiterfassung : RegisterBez = ZeiterfassungRegister.ToString
            End Select
            Return String.Concat(BereicheRegister.ToString, ">", RegisterBez)
        End Function
    End Class

    ''' <summary>
    ''' Data holder pairing a numeric ID with a register name.
    ''' </summary>
    Public Class Bereich
        Public Property ID As Integer
        Public Property Registername As String
        Public Sub New(ID As Integer, Registername As String)
            Me.ID = ID
            Me.Registername = Registername
        End Sub
    End Class
    ''' <summary>
    ''' Data holder for a document type; Bereich stores the area as an integer, and all four values
    ''' are kept exactly as passed to the constructor.
    ''' </summary>
    Public Class DokumentTyp
        Public Property ID As Integer
        Public Property Bezeichnung As String
        Public Property Bereich As Integer
        Public Property NummerBezeichnung As String
        Public Sub New(ID As Integer, Bezeichnung As String, Bereich As Integer, NummerBezeichnung As String)
            Me.ID = ID
            Me.Bezeichnung = Bezeichnung
            Me.Bereich = Bereich
            Me.NummerBezeichnung = NummerBezeichnung
        End Sub
    End Class
End Class
