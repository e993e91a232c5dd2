' Prints the debtor direct-debit list and archives the resulting PDF in the Docbox as a debtor
' document. The constructor fixes form number, template and job name, and keeps the debit
' sequence, account name and debit file name. These three values are used only when archiving, to
' build the file-name supplement and the custom keywords. Both PDF default-name overrides return
' the same path template. Two shared properties hold the ELO question state, so all instances of
' this class see one flag and one answer.
Imports Quatero.Basis.Datentypen

Imports Quatero.Docbox
Imports Quatero.Basis.Forms

Public Class clsDebiEinzugListeDatenProvider
    Inherits clsAllgemeinerLLDatenProvider

    ''' <summary>
    ''' Formular ID für die Bankeinzugsliste
    ''' </summary>
    Public Const FormNummerBankeinzugsliste As Integer = 6017
    ''' <summary>
    ''' Formularbezeichnung für die Bankeinzugsliste
    ''' </summary>
    ''' <remarks>Nicht ändern. Der Druckdialog sucht nach diesem Wert</remarks>
    Private Const FormularBezeichnung As String = "Debitoren Bankeinzugsliste"
    ''' <summary>
    ''' Default Vorlagennummer, die der Dialog vorgibt.
    ''' </summary>
    Private Const DefaultVorlageNr As Integer = 1
    ''' <summary>
    ''' Returned unchanged by both DefaultPDFDateiname and DefaultPDFDateinameFürMail, so printing
    ''' and mailing start from the same template.
    ''' </summary>
    Private Const DefaultPdfPfadUndName As String = "$DATEN$Debitoren\Bankeinzugslisten\Bankeinzugsliste_[TagesdatumYYYYMMDD]_[UhrzeitHHMMSS].pdf"

    Private _LastschriftSequenz As String
    Private _Kontoname As String
    Private _LastschriftDateiname As String

    Public Sub New(ByVal KopfDaten As DataSet, ByVal DetailDaten As DataSet, LastschriftSequenz As String, Kontoname As String, LastschriftDateiname As String)
        MyBase.New(FormNummerBankeinzugsliste, DefaultVorlageNr, KopfDaten, DetailDaten, FormularBezeichnung)
        _LastschriftSequenz = LastschriftSequenz
        _Kontoname = Kontoname
        _LastschriftDateiname = LastschriftDateiname
    End Sub

    Public Overrides Function DefaultPDFDateinameFürMail() As String
        Return DefaultPdfPfadUndName
    End Function

    Public Overrides Function DefaultPDFDateiname() As String
        Return DefaultPdfPfadUndName
    End Function

    ''' <summary>
    ''' Checks the PDF name first and the provider second; each failed check shows a message box and
    ''' returns False, so nothing is archived without both. Otherwise the result of
    ''' Archiviere_Debitor is returned, with an extra message box on failure.
    ''' </summary>
    Public Overrides Function AusdruckInDocBoxArchivieren(ByVal CurrentDocboxProvider As ArchivProvider, PDFDateiname As String) As Boolean

        If UtilString.IsStringLeer(PDFDateiname) Then
            MsgBox("Es wurde keine PDF Datei an die Docbox Archivierung übergeben!", MsgBoxStyle.Exclamation, "Druckengine Hinweis")
            Return False
        End If

        If CurrentDocboxProvider Is Nothing Then
            MsgBox("Es wurde kein DocboxArchivProvider übergeben!", MsgBoxStyle.Critical, "Druckengine Hinweis")
            Return False
        End If


        'Docbox Objekt erzeugen
        Dim LastschriftData As New DocboxDebitor
        LastschriftData.Datum = Date.Today
        LastschriftData.DokumentTyp = Docbox.Allgemein.StrukturBase.DebitorDokumentenTyp.Bankeinzugsliste

        ' The supplement grows step by step. On 5 March, with sequence S1 and account Haupt, it
        ' becomes "5. March - S1 - Konto Haupt", with the month name taken from the current
        ' culture. A blank sequence or account leaves out both its text part and its keyword.
        LastschriftData.FileNameSupplement = $"{LastschriftData.Datum.Day}. {LastschriftData.Datum.ToString("MMMM")}"
        ' The Datei keyword is always added, with an empty string when no debit file name was
        ' given.
        LastschriftData.AddCustomKeyword("Datei", If(_LastschriftDateiname, ""))

        If Not String.IsNullOrWhiteSpace(_LastschriftSequenz) Then
            LastschriftData.FileNameSupplement &= $" - {_LastschriftSequenz}"
            LastschriftData.AddCustomKeyword("Sequenz", If(_LastschriftSequenz, ""))
        End If

        If Not String.IsNullOrWhiteSpace(_Kontoname) Then
            LastschriftData.FileNameSupplement &= $" - Konto {_Kontoname}"
            LastschriftData.AddCustomKeyword("Konto", If(_Kontoname, ""))
        End If


        'eigentliche Archivierung durchführen
        If CurrentDocboxProvider.Archiviere_Debitor(LastschriftData, PDFDateiname) Then
            Return True
        Else
            MsgBox("Bei der Archivierung ist ein Problem aufgetreten!" & vbCrLf & _
                   "Dokument wurde nicht archiviert.", MsgBoxStyle.Exclamation, "Quatero Docbox Archivierung")
            Return False
        End If

    End Function

#Region "ELO Hack"

    'Dieser Hack ist dafür da, dass die ELO Frage nur einmal erscheint
    'obwohl 2 Provider da sind
    Private Shared hilfEloFrage As Boolean
    ''' <summary>
    ''' Because the backing field is Shared, a value set through any instance stays in place for all
    ''' later instances in the process until some caller sets it back.
    ''' </summary>
    Public Overrides Property EloFrageBereitsgestellt As Boolean
        Get
            Return hilfEloFrage
        End Get
        Set(value As Boolean)
            hilfEloFrage = value
        End Set
    End Property

    Private Shared AntwortEloFrage As EvrovanMsgBoxResult
    Public Overrides Property EloFrageAntwort() As EvrovanMsgBoxResult
        Get
            Return AntwortEloFrage
        End Get
        Set(value As EvrovanMsgBoxResult)
            AntwortEloFrage = value
        End Set
    End Property

#End Region

End Class
