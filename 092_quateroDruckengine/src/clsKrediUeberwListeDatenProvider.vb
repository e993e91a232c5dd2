' Supplies the data for the creditor transfer list print and archives the printed PDF in the
' document archive. The constructor hands the header and detail datasets to the general provider
' together with the fixed form number, template 1 and form title. It keeps the account name and
' the transfer file name, which are used only for the archive entry. Both default PDF name
' functions return the same path template.
Imports System
Imports Quatero.Basis.Datentypen
Imports quatero.Druckengine.Interfaces
Imports Quatero.Docbox
Imports Quatero.Docbox.Allgemein
Imports System.Windows.Forms
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Debitoren.Allgemein

Public Class clsKrediUeberwListeDatenProvider

    Inherits clsAllgemeinerLLDatenProvider

    Public Const FormNummerÜberweisungsliste As Integer = 6115
    Private Const FormularBezeichnung As String = "Kreditoren Überweisungsliste"
    Const DefaultVorlageNr As Integer = 1

    Const DefaultPdfPfadUndName As String = "$DATEN$Kreditoren\Überweisungslisten\Überweisungsliste_[TagesdatumYYYYMMDD]_[UhrzeitHHMMSS].pdf"

    Private _Kontoname As String
    Private _ÜberweisungDateiname As String

    ''' <summary>
    ''' Kontoname and ÜberweisungDateiname are not passed to the base class; they only feed keywords
    ''' and the file name supplement when archiving.
    ''' </summary>
    Public Sub New(ByVal KopfDaten As DataSet, ByVal DetailDaten As DataSet, ByVal Kontoname As String, ByVal ÜberweisungDateiname As String)
        MyBase.New(FormNummerÜberweisungsliste, DefaultVorlageNr, KopfDaten, DetailDaten, FormularBezeichnung)
        _Kontoname = Kontoname
        _ÜberweisungDateiname = ÜberweisungDateiname
    End Sub

    Public Overrides Function DefaultPDFDateinameFürMail() As String
        Return DefaultPdfPfadUndName
    End Function

    Public Overrides Function DefaultPDFDateiname() As String
        Return DefaultPdfPfadUndName
    End Function

    ''' <summary>
    ''' Shows a message and returns False when the PDF name is blank, the provider is Nothing or
    ''' Archiviere_Kreditor reports failure; it returns True only after a successful archive call.
    ''' </summary>
    Public Overrides Function AusdruckInDocBoxArchivieren(CurrentDocboxProvider As Quatero.Docbox.ArchivProvider, PDFDateiname As String) As Boolean

        If quatero.Basis.Datentypen.UtilString.IsStringLeer(PDFDateiname) Then
            MsgBox("Es wurde keine PDF Datei an die Docbox Archivierung übergeben!", MsgBoxStyle.Exclamation, "Druckengine Hinweis")
            Return False
        End If

        ' Parameter werden hier auf Null überprüft, damit auch bei Aufruf aus anderen Programmteilen eine Prüfung stattfindet
        If CurrentDocboxProvider Is Nothing Then
            MsgBox("Es wurde kein DocboxArchivProvider übergeben!", MsgBoxStyle.Critical, "Druckengine Hinweis")
            Return False
        End If

        Dim ArchivDokument As New DocboxKreditor
        ArchivDokument.Datum = Today
        ArchivDokument.DokumentTyp = StrukturBase.KreditorDokumentenTyp.Sonstiges
        ' The supplement is the day, a dot and the full month name in the current culture, so day
        ' 5 gives "5. " followed by the month; a non-blank account name then appends " - Konto "
        ' and the name.
        ArchivDokument.FileNameSupplement = String.Format("{0}. {1}", ArchivDokument.Datum.Day, ArchivDokument.Datum.ToString("MMMM"))
        ' If() turns a Nothing file name into an empty keyword value, so the "Datei" keyword is
        ' always added.
        ArchivDokument.AddCustomKeyword("Datei", If(_ÜberweisungDateiname, ""))
        If Not String.IsNullOrWhiteSpace(_Kontoname) Then
            ArchivDokument.FileNameSupplement &= String.Format(" - Konto {0}", _Kontoname)
            ArchivDokument.AddCustomKeyword("Konto", If(_Kontoname, ""))
        End If

        If Not CurrentDocboxProvider.Archiviere_Kreditor(ArchivDokument, PDFDateiname) Then
            MsgBox("Bei der Archivierung ist ein Problem aufgetreten!" & vbNewLine & "Dokument wurde nicht archiviert.", MsgBoxStyle.Exclamation, "Quatero Docbox Archivierung")
            Return False
        End If

        Return True
    End Function


End Class
