' Provides the monthly time-recording closing printout, with its default PDF path and Docbox
' archiving. Both overrides read the personnel number, name and month from the first row of the
' first KopfDaten table, so that table must hold at least one row. DefaultPDFDateiname builds a
' per-employee, per-year folder below the data path, creates it if needed, and picks a new file
' name when the month's file already exists. AusdruckInDocBoxArchivieren turns the same month text
' into a date and archives the PDF with the employee's address.
Imports System.IO
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Adressen.Allgemein
Imports Quatero.Docbox

Public Class clsZeitErfMonatsabschlLLDatenprovider
    Inherits clsAllgemeinerLLDatenProvider

    Public Sub New()
    End Sub

    Public Overrides Property PDFDateiname As String
        Get
            Return MyBase.PDFDateiname
        End Get
        Set(value As String)
            MyBase.PDFDateiname = value
        End Set
    End Property

    ''' <summary>
    ''' Basisklasse zur Übergabe von Daten an LL
    ''' </summary>
    ''' <param name="FormNummer">Formular ID - Konstante</param>
    ''' <param name="VorlageNr">Vorlagennummer</param>
    ''' <param name="KopfDaten">Kopfdaten für die Ausgabe</param>
    ''' <param name="DetailDaten">Listendaten der Ausgabe</param>
    ''' <param name="Ausgabebezeichnung">Name für den Druckjob</param>
    Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal KopfDaten As DataSet, ByVal DetailDaten As DataSet, ByVal Ausgabebezeichnung As String)
        MyBase.New(FormNummer, VorlageNr, KopfDaten, DetailDaten, Ausgabebezeichnung)
    End Sub

    ''' <summary>
    ''' Basisklasse zur Übergabe von Daten an LL, die zum Erzeugen eines Default Dateinamens benötigt werden
    ''' </summary>
    ''' <param name="FormNummer">Formular ID - Konstante</param>
    ''' <param name="VorlageNr">Vorlagennummer</param>
    ''' <param name="KopfDaten">Kopfdaten für die Ausgabe</param>
    ''' <param name="DetailDaten">Listendaten der Ausgabe</param>
    ''' <param name="Ausgabebezeichnung">Name für den Druckjob</param>
    ''' <param name="DatenFürDateinameerzeugung">Daten werden zur Erzeugung des Dateinamens benötigt</param>
    Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal KopfDaten As DataSet, ByVal DetailDaten As DataSet, ByVal Ausgabebezeichnung As String, _
                   ByVal DatenFürDateinameerzeugung As Boolean)
        MyBase.New(FormNummer, VorlageNr, KopfDaten, DetailDaten, Ausgabebezeichnung, DatenFürDateinameerzeugung)
    End Sub

    ''' <summary>
    ''' Uses the same guard order as the debit-list archiving: empty PDF name first, missing
    ''' provider second, each failing with a message box and False.
    ''' </summary>
    Public Overrides Function AusdruckInDocBoxArchivieren(ByVal CurrentDocboxProvider As ArchivProvider, PDFDateiname As String) As Boolean

        If IsStringLeer(PDFDateiname) Then
            MsgBox("Es wurde keine PDF Datei an die Docbox Archivierung übergeben!", MsgBoxStyle.Exclamation, "Druckengine Hinweis")
            Return False
        End If

        If CurrentDocboxProvider Is Nothing Then
            MsgBox("Es wurde kein DocboxArchivProvider übergeben!", MsgBoxStyle.Critical, "Druckengine Hinweis")
            Return False
        End If

        Dim PersonalNr As Integer = UtilInt.NZ(KopfDaten.Tables(0).Rows(0)("Nummer"), -1)
        Dim strMonatJahr As String = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("Monat"), "01/0001")
        Dim intMonat As String
        Dim intJahr As String
        ' Monat is expected as month/year: "03/2024" gives intMonat "03", intJahr "2024" and the
        ' date 1 March 2024. Without a "/", IndexOf returns -1 and Substring(0, -1) throws
        ' ArgumentOutOfRangeException.
        intJahr = strMonatJahr.Substring(strMonatJahr.IndexOf("/") + 1)
        intMonat = strMonatJahr.Substring(0, strMonatJahr.IndexOf("/"))
        Dim dtDatum As New Date(UtilInt.NZ(intJahr, #1/1/1900#.Year), UtilInt.NZ(intMonat, #1/1/1900#.Month), 1)
        Dim Personal As Adresse = Nothing

        ' A missing Nummer falls back to -1, so no Adresse is read and Personal stays Nothing in
        ' the Docbox object.
        If PersonalNr > 0 Then
            Personal = New Adresse(PersonalNr, AdrGruppe.Personal)
            Personal.Nachlesen()
        End If

        'Docbox Objekt erzeugen
        Dim ZeiterfData As New DocboxZeiterfassungTyp()
        ZeiterfData.Personal = Personal
        ZeiterfData.Datum = dtDatum

        ZeiterfData.DokumentTyp = Docbox.Allgemein.StrukturBase.ZeiterfassungDokumentenTyp.Monatsabschluss

        'eigentliche Archivierung durchführen
        If CurrentDocboxProvider.Archiviere_Zeiterfassung(ZeiterfData, PDFDateiname) Then
            Return True
        Else
            MsgBox("Bei der Archivierung ist ein Problem aufgetreten!" & vbCrLf & _
                   "Dokument wurde nicht archiviert.", MsgBoxStyle.Exclamation, "Quatero Docbox Archivierung")
            Return False
        End If

    End Function

    Public Overrides Function DefaultPDFDateiname() As String

        Dim strDateiname As String

        Dim PersonalNr As Integer = UtilInt.NZ(KopfDaten.Tables(0).Rows(0)("Nummer"), -1)
        Dim strMonatJahr As String = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("Monat"), "01/0001")
        Dim intMonat As String
        Dim intJahr As String = strMonatJahr.Substring(strMonatJahr.IndexOf("/") + 1)
        Dim strName As String = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("Name"), "Unknown")
        intMonat = strMonatJahr.Substring(0, strMonatJahr.IndexOf("/"))

        ' Example: Nummer 42, Name Muster and Monat "03/2024" give DatenPfad +
        ' "Zeiterfassung\Monatsabschluss\42-Muster\2024\03_2024.pdf". Missing values become -1,
        ' "Unknown", and "01"/"0001".
        strDateiname = ProgVars().DatenPfad + "Zeiterfassung\Monatsabschluss\" & PersonalNr & "-" & strName & "\" & intJahr & "\" & intMonat & "_" & intJahr & ".pdf"

        ' Creates the folder as a side effect, so merely asking for the default name leaves a
        ' directory on disk.
        If Not Directory.Exists(GetPathName(strDateiname)) Then
            Directory.CreateDirectory(GetPathName(strDateiname))
        End If

        If File.Exists(strDateiname) Then
            ' When the file exists, the count of files in that folder whose name contains the
            ' month text becomes a suffix. With 03_2024.pdf and one other match, the new name ends
            ' in 03_2024_2.pdf.
            Dim Datei() As String = Directory.GetFiles(GetPathName(strDateiname), "*" & intMonat & "*")
            strDateiname = ProgVars().DatenPfad + "Zeiterfassung\Monatsabschluss\" & PersonalNr & "-" & strName & "\" & intJahr & "\" & intMonat & "_" & intJahr & "_" & Datei.Length & ".pdf"
        End If

        Return strDateiname

    End Function

End Class
