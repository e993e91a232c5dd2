' Archives a file in the Docbox by copying it into the configured auto-archive folder and writing
' a companion file that describes where and how it should be filed. Each Archiviere_ method runs
' the same sequence: CheckConfig, a check that the source exists, a FileGenerator filled with
' name, user, mandator, target document name, Struktur folder path, document type and keywords,
' then the copy, WriteFile and MeldungenVerarbeiten. The private fields read their values from
' DocboxConfig when the provider is constructed, so later changes to the configuration do not
' reach an existing instance. Messages either appear as message boxes or, in batch mode, collect
' in StapelMeldungen. DocboxArchivÖffnen builds a portal URL from the same settings and opens it.
Imports Quatero.Docbox.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.IxmeTo
Imports System.IO

Public Class ArchivProvider

#Region "Attribute"
    ''' <summary>
    ''' Relative page appended to the portal URL for versions before Version522.
    ''' </summary>
    Private Const ARCHIV_URL As String = "docbox/docs/archive.xhtml"
    ''' <summary>
    ''' Relative page used when the configured version is Version522 or later; it also takes a
    ''' different folder fragment, see DocboxArchivÖffnen.
    ''' </summary>
    Private Const ARCHIV_URL_AB_V522 As String = "docbox/docs/main.xhtml"
#End Region

#Region "Properties"
    ''' <summary>
    ''' When True, MeldungAusgeben stores status messages in StapelMeldungen instead of showing a
    ''' box for each document. Validation and exception messages in the Archiviere_ methods call
    ''' MsgBox directly and still appear in this mode.
    ''' </summary>
    Public Property Stapelverarbeitung As Boolean = False
    ''' <summary>
    ''' Only ever appended to here, so messages accumulate across calls until the caller replaces or
    ''' empties the list.
    ''' </summary>
    Public Property StapelMeldungen As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Starts as Information and is overwritten by every later non-Information message, so the last
    ''' one wins. For example, a Critical message followed by an Exclamation message leaves
    ''' Exclamation. It is never reset here.
    ''' </summary>
    Public Property StapelMeldungenMsgBoxStyle As MsgBoxStyle = MsgBoxStyle.Information
    ''' <summary>
    ''' When True, MeldungenVerarbeiten waits for the auto-archive log entry before reporting. When
    ''' False, success is reported as soon as the files are written.
    ''' </summary>
    Public Property AufDocboxBestätigungWarten As Boolean

    ''' <summary>
    ''' These initializers run once per instance. Only AutoArchivPfad, BenutzerID and Struktur can
    ''' be changed afterwards, through the properties at the end of the class.
    ''' </summary>
    Private _Struktur As Struktur = New Struktur(DocboxConfig.ArchivName)
    Private _DocboxArchivierung As Boolean = DocboxConfigBase.DocboxArchivierung
    Private _BenutzerID As Integer = DocboxConfig.BenutzerID
    Private _AutoArchivPfad As String = DocboxConfig.AutoArchivePfad
    Private _LogsPfad As String = DocboxConfig.LogsPfad
    Private _PortalUrl As String = DocboxConfig.PortalUrl
    Private _ArchivOrdnerID As Integer = DocboxConfig.ArchivOrdnerID
    Private _RegisterAblageOption As DocboxConfig.RegisterAblage = DocboxConfig.RegisterAblageOption
    Private _DocboxVersion As DocboxConfig.DocboxVersion = DocboxConfig.Version
    Private _Mandant As String = DocboxConfig.Mandant
    Private _ArchiviertMeldungAusgeben As Boolean = DocboxConfig.ArchiviertMeldungAusgeben

#End Region

    Public Sub New()
        AufDocboxBestätigungWarten = DocboxConfig.AufDocboxBestätigungWarten
    End Sub

#Region "Methoden"
    ''' <summary>
    ''' Runs its checks in a fixed order and stops at the first failure, after showing a message
    ''' box. The portal URL check is delegated to DocboxConfig.CheckPortalUrl. Every archiving
    ''' method and DocboxArchivÖffnen call this first.
    ''' </summary>
    Public Function CheckConfig() As Boolean
        If _DocboxArchivierung = False Then
            MsgBox("Sie haben an diesem Arbeitsplatz in den Quatero Docbox Einstellungen 'Docbox Archivierung' nicht eingeschaltet.", MsgBoxStyle.Exclamation, "Quatero Docbox - Achtung")
            Return False
        End If

        ' Only negative IDs are rejected, so 0 passes this check.
        If _BenutzerID < 0 Then
            MsgBox("Sie haben an diesem Arbeitsplatz keine gültige 'Docbox Benutzer-ID' in den Quatero Docbox Einstellungen eingetragen", MsgBoxStyle.Exclamation, "Quatero Docbox - Achtung")
            Return False
        End If

        If IsStringLeer(_Struktur.ArchivName) = True Then
            MsgBox("Sie haben keinen 'Archiv Namen' in den Quatero Docbox Einstellungen eingetragen.", MsgBoxStyle.Exclamation, "Quatero Docbox - Achtung")
            Return False
        End If

        ' The folder must exist and be reachable because the archiving methods copy into it and
        ' write the companion file there.
        If IsStringLeer(_AutoArchivPfad) = True OrElse Directory.Exists(_AutoArchivPfad) = False Then
            MsgBox("Sie haben keinen gültigen 'AutoArchiv Pfad' in den Quatero Docbox Einstellungen eingetragen oder " + vbNewLine + _
                   "haben keinen Zugriff auf das Verzeichnis.", MsgBoxStyle.Exclamation, "Quatero Docbox - Achtung")
            Return False
        End If
        If DocboxConfig.CheckPortalUrl(_PortalUrl) = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds a DocboxDebitor from plain values and loads its addresses with Nachlesen before
    ''' delegating to the object overload. The byte is converted directly to DebitorDokumentenTyp,
    ''' so its numeric value must match a member of that enum.
    ''' </summary>
    Public Function Archiviere_Debitor(ByVal FilePath As String, ByVal KdNr As Integer, ByVal KdBauNr As Integer, ByVal ProjektNr As String, ByVal VorgangsNr As String, ByVal Datum As Date, ByVal DokumentTyp As Byte, ByVal DokumentTypNummer As String, Optional ByVal DokumentNameÜberTypNummer As Boolean = True) As Boolean
        Dim Debitor As DocboxDebitor = New DocboxDebitor
        Debitor.ProjektNr = ProjektNr
        Debitor.VorgangsNr = VorgangsNr
        Debitor.Datum = Datum
        Debitor.DokumentTyp = CType(DokumentTyp, StrukturBase.DebitorDokumentenTyp)
        Debitor.DokumentTypNummer = DokumentTypNummer
        Debitor.DokumentNameÜberTypNummer = DokumentNameÜberTypNummer

        Debitor.AdrKunde = New Adresse(KdNr, AdrGruppe.Kunde)
        Debitor.AdrKunde.Nachlesen()

        ' A construction-site number of 0 or less leaves AdrBaustelle as Nothing, so the other
        ' overload adds no construction-site keyword.
        If KdBauNr > 0 Then
            Debitor.AdrBaustelle = New Adresse(KdBauNr, AdrGruppe.Kunde)
            Debitor.AdrBaustelle.Nachlesen()
        End If

        Return Archiviere_Debitor(Debitor, FilePath)

    End Function

    ''' <summary>
    ''' Returns False on failed configuration, a missing source file or any exception.
    ''' MeldungenVerarbeiten runs inside the Try, so an error while reporting also yields False even
    ''' though the files were already written.
    ''' </summary>
    Public Function Archiviere_Debitor(ByVal Debitor As DocboxDebitor, ByVal FilePath As String) As Boolean
        Try
            If CheckConfig() = False Then
                Return False
            End If
            If File.Exists(FilePath) = False Then
                MsgBox("Die Datei '" & FilePath & "' welche Sie archivieren wollten konnte nicht gefunden werden oder Sie haben keinen " + _
                       "Zugriff auf das Verzeichnis.", MsgBoxStyle.Critical, "Quatero Docbox Archivierung - Achtung")
                Return False
            End If

            ' FileName is set before TargetDocumentName because GetDokumentName receives the
            ' generated file name.
            Dim FileGen As FileGenerator = New FileGenerator(_DocboxVersion)
            FileGen.FileName = GetDocboxFileName(FilePath)
            FileGen.DocBoxUserId = _BenutzerID
            FileGen.TargetMandator = _Mandant
            FileGen.TargetDocumentName = Debitor.GetDokumentName(_RegisterAblageOption, FileGen.FileName)
            FileGen.TargetFolderPath = _Struktur.GetDebitorTargetFolderPath(Debitor)
            FileGen.DocumentType = Debitor.DokumentTyp.ToString
            ' Single-value keywords are added only when their value is not empty, so absent
            ' numbers do not produce empty keywords.
            If IsStringLeer(Debitor.ProjektNr) = False Then FileGen.Keywords.Add(Debitor.Keyword_ProjektNr)
            If IsStringLeer(Debitor.VorgangsNr) = False Then FileGen.Keywords.Add(Debitor.Keyword_VorgangsNr)
            If IsStringLeer(Debitor.DokumentTypNummer) = False Then FileGen.Keywords.Add(Debitor.Keyword_DokumentTypNummer)

            ' The list properties add further keywords next to the single values. Duplicates are
            ' not filtered: a ProjektNr that also appears in ProjektNummern gives two entries.
            If Debitor.ProjektNummern IsNot Nothing Then
                For Each p As String In Debitor.ProjektNummern
                    FileGen.Keywords.Add(Debitor.GetKeyword_ProjektNr(p))
                Next
            End If
            If Debitor.VorgangsNummern IsNot Nothing Then
                For Each p As String In Debitor.VorgangsNummern
                    FileGen.Keywords.Add(Debitor.GetKeyword_VorgangsNr(p))
                Next
            End If
            If Debitor.DokumentTypNummern IsNot Nothing Then
                For Each p As String In Debitor.DokumentTypNummern
                    FileGen.Keywords.Add(Debitor.GetKeyword_DokumentTypNummer(p))
                Next
            End If

            ' An address adds its keyword only when it exists and has a positive number. This is
            ' why the overload above leaves AdrBaustelle unset for 0.
            If Debitor.AdrKunde IsNot Nothing AndAlso Debitor.AdrKunde.Nummer > 0 Then FileGen.Keywords.Add(Debitor.Keyword_KdNr)
            If Debitor.AdrBaustelle IsNot Nothing AndAlso Debitor.AdrBaustelle.Nummer > 0 Then FileGen.Keywords.Add(Debitor.Keyword_KdNrBau)
            If Debitor.Adr3 IsNot Nothing AndAlso Debitor.Adr3.Nummer > 0 Then FileGen.Keywords.Add(Debitor.Keyword_Adr3)
            If Debitor.Adr4 IsNot Nothing AndAlso Debitor.Adr4.Nummer > 0 Then FileGen.Keywords.Add(Debitor.Keyword_Adr4)

            ' The invoice-date keyword is added only for Rechnung and Gutschrift. Here it is added
            ' without the year check that Archiviere_Kreditor applies.
            If Debitor.DokumentTyp = StrukturBase.DebitorDokumentenTyp.Rechnung OrElse _
               Debitor.DokumentTyp = StrukturBase.DebitorDokumentenTyp.Gutschrift Then
                FileGen.Keywords.Add(Debitor.Keyword_RechDatum)
            End If

            ' Custom keywords are passed through unchanged after the generated ones. Empty entries
            ' are skipped.
            If Debitor.CustomKeywords IsNot Nothing Then
                For Each s As String In Debitor.CustomKeywords
                    If IsStringLeer(s) = False Then
                        FileGen.Keywords.Add(s)
                    End If
                Next
            End If

            Dim AutoArchivFile As String = BackslashAnhängen(_AutoArchivPfad) & FileGen.FileName

            ' File.Copy without the overwrite flag throws if a file of the same name already
            ' exists in the auto-archive folder, and the Catch then returns False. Because the
            ' copy comes first, a failed copy means no companion file is written.
            File.Copy(FilePath, AutoArchivFile)
            ' The companion file goes into the same folder. Its resulting name,
            ' fileGen.OutputFilename, is what MeldungenVerarbeiten looks for in the log.
            FileGen.WriteFile(_AutoArchivPfad, FileGen.FileName)
            MeldungenVerarbeiten(FileGen)
        Catch ex As Exception
            ' Always shown as a box, even when Stapelverarbeitung is set, and it includes the
            ' stack trace.
            MsgBox("Bei der Archivierung ist ein Fehler aufgetreten." & vbNewLine & _
                   "Meldung: " & ex.Message & vbNewLine & _
                   "Details: " & ex.StackTrace, MsgBoxStyle.Critical, "Quatero Docbox Archivierung - Problem")
            Return False
        End Try



        Return True
    End Function

    ''' <summary>
    ''' Builds a DocboxKreditor and delegates to the object overload. Datum becomes ValutaDatum. The
    ''' supplier address is always loaded, even for a number of 0, while the two reference addresses
    ''' are created only for positive numbers. All three use AdrGruppe.Kunde.
    ''' </summary>
    Public Function Archiviere_Kreditor(ByVal FilePath As String, ByVal LiefNr As Integer, ByVal RefKdNr As Integer, _
                                        ByVal RefKdNrBaustelle As Integer, ByVal ProjektNr As String, ByVal VorgangsNr As String, _
                                        ByVal BelegNr As String, ByVal Datum As Date, ByVal DokumentTyp As Byte, ByVal DokumentTypNummer As String) As Boolean
        Dim Kreditor As DocboxKreditor = New DocboxKreditor
        Kreditor.ProjektNr = ProjektNr
        Kreditor.VorgangsNr = VorgangsNr
        Kreditor.BelegNr = BelegNr
        Kreditor.ValutaDatum = Datum
        Kreditor.DokumentTyp = CType(DokumentTyp, StrukturBase.KreditorDokumentenTyp)
        Kreditor.DokumentTypNummer = DokumentTypNummer
        Kreditor.AdrLieferant = New Adresse(LiefNr, AdrGruppe.Kunde)
        Kreditor.AdrLieferant.Nachlesen()

        If RefKdNr > 0 Then
            Kreditor.AdrRefKunde = New Adresse(RefKdNr, AdrGruppe.Kunde)
            Kreditor.AdrRefKunde.Nachlesen()
        End If

        If RefKdNrBaustelle > 0 Then
            Kreditor.AdrRefKundeBaustelle = New Adresse(RefKdNrBaustelle, AdrGruppe.Kunde)
            Kreditor.AdrRefKundeBaustelle.Nachlesen()
        End If

        Return Archiviere_Kreditor(Kreditor, FilePath)

    End Function

    ''' <summary>
    ''' Follows the same sequence and return rules as Archiviere_Debitor(DocboxDebitor, String). It
    ''' adds BelegNr, supplier and reference-customer keywords, but has no keyword lists.
    ''' </summary>
    Public Function Archiviere_Kreditor(ByVal Kreditor As DocboxKreditor, ByVal FilePath As String) As Boolean
        Try
            If CheckConfig() = False Then
                Return False
            End If

            If File.Exists(FilePath) = False Then
                MsgBox("Die Datei '" & FilePath & "' welche Sie archivieren wollten konnte nicht gefunden werden oder Sie haben keinen " + _
                      "Zugriff auf das Verzeichnis.", MsgBoxStyle.Critical, "Quatero Docbox Archivierung - Achtung")
                Return False
            End If

            Dim FileGen As FileGenerator = New FileGenerator(_DocboxVersion)
            FileGen.FileName = GetDocboxFileName(FilePath)
            FileGen.DocBoxUserId = _BenutzerID
            FileGen.TargetMandator = _Mandant
            FileGen.TargetDocumentName = Kreditor.GetDokumentName(_RegisterAblageOption, FileGen.FileName)
            FileGen.TargetFolderPath = _Struktur.GetKreditorTargetFolderPath(Kreditor)
            FileGen.DocumentType = Kreditor.DokumentTyp.ToString
            If IsStringLeer(Kreditor.ProjektNr) = False Then FileGen.Keywords.Add(Kreditor.Keyword_ProjektNr)
            If IsStringLeer(Kreditor.VorgangsNr) = False Then FileGen.Keywords.Add(Kreditor.Keyword_VorgangsNr)
            If IsStringLeer(Kreditor.BelegNr) = False Then FileGen.Keywords.Add(Kreditor.Keyword_BelegNr)
            If IsStringLeer(Kreditor.DokumentTypNummer) = False Then FileGen.Keywords.Add(Kreditor.Keyword_DokumentTypNummer)
            If Kreditor.AdrLieferant IsNot Nothing AndAlso Kreditor.AdrLieferant.Nummer > 0 Then FileGen.Keywords.Add(Kreditor.Keyword_LiefNr)
            If Kreditor.AdrRefKunde IsNot Nothing AndAlso Kreditor.AdrRefKunde.Nummer > 0 Then FileGen.Keywords.Add(Kreditor.Keyword_RefKdNr)
            If Kreditor.AdrRefKundeBaustelle IsNot Nothing AndAlso Kreditor.AdrRefKundeBaustelle.Nummer > 0 Then FileGen.Keywords.Add(Kreditor.Keyword_RefKdNrBaustelle)
            If Kreditor.Adr3 IsNot Nothing AndAlso Kreditor.Adr3.Nummer > 0 Then FileGen.Keywords.Add(Kreditor.Keyword_Adr3)
            If Kreditor.Adr4 IsNot Nothing AndAlso Kreditor.Adr4.Nummer > 0 Then FileGen.Keywords.Add(Kreditor.Keyword_Adr4)

            ' For Rechnung and Gutschrift each date is added only when it is actually set.
            If Kreditor.DokumentTyp = StrukturBase.KreditorDokumentenTyp.Rechnung OrElse _
               Kreditor.DokumentTyp = StrukturBase.KreditorDokumentenTyp.Gutschrift Then
                ' An unassigned Date has year 1 and is skipped. A date in year 2000, for example,
                ' passes the greater-than-1900 test and adds its keyword.
                If Kreditor.RechDatum.Year > 1900 Then FileGen.Keywords.Add(Kreditor.Keyword_RechDatum)
                If Kreditor.ValutaDatum.Year > 1900 Then FileGen.Keywords.Add(Kreditor.Keyword_ValutaDatum)
            End If

            If Kreditor.CustomKeywords IsNot Nothing Then
                For Each s As String In Kreditor.CustomKeywords
                    If IsStringLeer(s) = False Then
                        FileGen.Keywords.Add(s)
                    End If
                Next
            End If

            Dim AutoArchivFile As String = BackslashAnhängen(_AutoArchivPfad) & FileGen.FileName

            File.Copy(FilePath, AutoArchivFile)
            FileGen.WriteFile(_AutoArchivPfad, FileGen.FileName)
            MeldungenVerarbeiten(FileGen)
        Catch ex As Exception
            MsgBox("Bei der Archivierung ist ein Fehler aufgetreten." & vbNewLine & _
                   "Meldung: " & ex.Message & vbNewLine & _
                   "Details: " & ex.StackTrace, MsgBoxStyle.Critical, "Quatero Docbox Archivierung - Problem")

            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Takes a ready-made DocboxSchriftverkehrTyp with no convenience overload. It adds BestellNr,
    ''' address, construction-site and personnel keywords plus custom keywords, and has no date
    ''' keyword.
    ''' </summary>
    Public Function Archiviere_Schriftverkehr(ByVal SchriftverkehrTyp As DocboxSchriftverkehrTyp, ByVal FilePath As String) As Boolean
        Try
            If CheckConfig() = False Then
                Return False
            End If

            If File.Exists(FilePath) = False Then
                MsgBox("Die Datei '" & FilePath & "' welche Sie archivieren wollten konnte nicht gefunden werden oder Sie haben keinen " + _
                       "Zugriff auf das Verzeichnis.", MsgBoxStyle.Critical, "Quatero Docbox Archivierung - Achtung")
                Return False
            End If

            Dim FileGen As FileGenerator = New FileGenerator(_DocboxVersion)
            FileGen.FileName = GetDocboxFileName(FilePath)
            FileGen.DocBoxUserId = _BenutzerID
            FileGen.TargetMandator = _Mandant
            FileGen.TargetDocumentName = SchriftverkehrTyp.GetDokumentName(_RegisterAblageOption, FileGen.FileName)
            FileGen.TargetFolderPath = _Struktur.GetSchriftverkehrTargetFolderPath(SchriftverkehrTyp)
            FileGen.DocumentType = SchriftverkehrTyp.DokumentTyp.ToString
            If IsStringLeer(SchriftverkehrTyp.ProjektNr) = False Then FileGen.Keywords.Add(SchriftverkehrTyp.Keyword_ProjektNr)
            If IsStringLeer(SchriftverkehrTyp.VorgangsNr) = False Then FileGen.Keywords.Add(SchriftverkehrTyp.Keyword_VorgangsNr)
            If IsStringLeer(SchriftverkehrTyp.BestellNr) = False Then FileGen.Keywords.Add(SchriftverkehrTyp.Keyword_BestellNr)
            If IsStringLeer(SchriftverkehrTyp.DokumentTypNummer) = False Then FileGen.Keywords.Add(SchriftverkehrTyp.Keyword_DokumentTypNummer)
            If SchriftverkehrTyp.Adr IsNot Nothing AndAlso SchriftverkehrTyp.Adr.Nummer > 0 Then FileGen.Keywords.Add(SchriftverkehrTyp.Keyword_Adr)
            If SchriftverkehrTyp.AdrBaustelle IsNot Nothing AndAlso SchriftverkehrTyp.AdrBaustelle.Nummer > 0 Then FileGen.Keywords.Add(SchriftverkehrTyp.Keyword_AdrBaustelle)
            If SchriftverkehrTyp.Personal IsNot Nothing AndAlso SchriftverkehrTyp.Personal.Nummer > 0 Then FileGen.Keywords.Add(SchriftverkehrTyp.Keyword_Personal)
            If SchriftverkehrTyp.Adr3 IsNot Nothing AndAlso SchriftverkehrTyp.Adr3.Nummer > 0 Then FileGen.Keywords.Add(SchriftverkehrTyp.Keyword_Adr3)
            If SchriftverkehrTyp.Adr4 IsNot Nothing AndAlso SchriftverkehrTyp.Adr4.Nummer > 0 Then FileGen.Keywords.Add(SchriftverkehrTyp.Keyword_Adr4)

            If SchriftverkehrTyp.CustomKeywords IsNot Nothing Then
                For Each s As String In SchriftverkehrTyp.CustomKeywords
                    If IsStringLeer(s) = False Then
                        FileGen.Keywords.Add(s)
                    End If
                Next
            End If

            Dim AutoArchivFile As String = BackslashAnhängen(_AutoArchivPfad) & FileGen.FileName

            ' As in the other methods, the copy fails when the target name already exists, and the
            ' companion file is written only after a successful copy.
            File.Copy(FilePath, AutoArchivFile)
            FileGen.WriteFile(_AutoArchivPfad, FileGen.FileName)
            MeldungenVerarbeiten(FileGen)
        Catch ex As Exception
            MsgBox("Bei der Archivierung ist ein Fehler aufgetreten." & vbNewLine & _
                   "Meldung: " & ex.Message & vbNewLine & _
                   "Details: " & ex.StackTrace, MsgBoxStyle.Critical, "Quatero Docbox Archivierung - Problem")

            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Takes a ready-made DocboxZeiterfassungTyp. Only personnel and address keywords are added;
    ''' its custom keywords are not read, unlike in the other archiving methods.
    ''' </summary>
    Public Function Archiviere_Zeiterfassung(ByVal ZeiterfassungTyp As DocboxZeiterfassungTyp, ByVal FilePath As String) As Boolean
        Try
            If CheckConfig() = False Then
                Return False
            End If

            If File.Exists(FilePath) = False Then
                MsgBox("Die Datei '" & FilePath & "' welche Sie archivieren wollten konnte nicht gefunden werden oder Sie haben keinen " + _
                       "Zugriff auf das Verzeichnis.", MsgBoxStyle.Critical, "Quatero Docbox Archivierung - Achtung")
                Return False
            End If

            Dim FileGen As FileGenerator = New FileGenerator(_DocboxVersion)
            FileGen.FileName = GetDocboxFileName(FilePath)
            FileGen.DocBoxUserId = _BenutzerID
            FileGen.TargetMandator = _Mandant
            FileGen.TargetDocumentName = ZeiterfassungTyp.GetDokumentName(_RegisterAblageOption, FileGen.FileName)
            FileGen.TargetFolderPath = _Struktur.GetZeiterfassungTargetFolderPath(ZeiterfassungTyp)
            FileGen.DocumentType = ZeiterfassungTyp.DokumentTyp.ToString
            If ZeiterfassungTyp.Personal IsNot Nothing AndAlso ZeiterfassungTyp.Personal.Nummer > 0 Then FileGen.Keywords.Add(ZeiterfassungTyp.Keyword_Personal)
            If ZeiterfassungTyp.AdrKunde IsNot Nothing AndAlso ZeiterfassungTyp.AdrKunde.Nummer > 0 Then FileGen.Keywords.Add(ZeiterfassungTyp.Keyword_AdrKunde)
            If ZeiterfassungTyp.Adr3 IsNot Nothing AndAlso ZeiterfassungTyp.Adr3.Nummer > 0 Then FileGen.Keywords.Add(ZeiterfassungTyp.Keyword_Adr3)
            If ZeiterfassungTyp.Adr4 IsNot Nothing AndAlso ZeiterfassungTyp.Adr4.Nummer > 0 Then FileGen.Keywords.Add(ZeiterfassungTyp.Keyword_Adr4)

            ' Same copy-then-write order as the other archiving methods.
            Dim AutoArchivFile As String = BackslashAnhängen(_AutoArchivPfad) & FileGen.FileName
            File.Copy(FilePath, AutoArchivFile)
            FileGen.WriteFile(_AutoArchivPfad, FileGen.FileName)
            MeldungenVerarbeiten(FileGen)
        Catch ex As Exception
            MsgBox("Bei der Archivierung ist ein Fehler aufgetreten." & vbNewLine & _
                   "Meldung: " & ex.Message & vbNewLine & _
                   "Details: " & ex.StackTrace, MsgBoxStyle.Critical, "Quatero Docbox Archivierung - Problem")

            Return False
        End Try


        Return True
    End Function

    ''' <summary>
    ''' The success message is suppressed entirely when ArchiviertMeldungAusgeben is off in the
    ''' configuration. Warnings and errors go through MeldungAusgeben and are not affected.
    ''' </summary>
    Private Sub ArchiviertMeldungAusgeben(ByVal TargetDocumentName As String, ByVal TargetFolderPath As String)
        If _ArchiviertMeldungAusgeben = True Then
            Dim msg As String = String.Format("Das Dokument '{0}' wurde in der Docbox unter '{1}' abgelegt.", TargetDocumentName, TargetFolderPath)
            MeldungAusgeben(msg, MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' In batch mode the message is stored, and only a non-Information style updates
    ''' StapelMeldungenMsgBoxStyle. Otherwise it is shown at once.
    ''' </summary>
    Private Sub MeldungAusgeben(ByVal msg As String, ByVal msgBoxStyle As MsgBoxStyle)
        If Stapelverarbeitung Then
            StapelMeldungen.Add(msg)
            If msgBoxStyle <> MsgBoxStyle.Information Then
                StapelMeldungenMsgBoxStyle = msgBoxStyle
            End If
        Else
            MsgBox(msg, msgBoxStyle, "Quatero Docbox Archivierung - Information")
        End If
    End Sub

    ''' <summary>
    ''' With confirmation enabled, it waits on the log in _LogsPfad for the entry matching the
    ''' companion file. There are three outcomes: a read error is Critical; no new lines give an
    ''' Exclamation that archiving was not confirmed; otherwise only the first new line is judged.
    ''' OK gives the success message, and any other status gives a Critical message with the log
    ''' text.
    ''' </summary>
    Private Sub MeldungenVerarbeiten(ByVal fileGen As FileGenerator)
        If AufDocboxBestätigungWarten Then
            Dim logFileProvider As LogFileProvider = New LogFileProvider(_LogsPfad)
            Dim result As LogFileProvider.ReadLogResult = logFileProvider.WaitForAutoArchiveDocumentLog(fileGen.OutputFilename)

            If result.ErrorObject IsNot Nothing Then
                MeldungAusgeben(String.Format("Das Dokument '{0}' hat einen Fehler verursacht. Details: {1}", fileGen.TargetDocumentName, result.ErrorObject.Message), MsgBoxStyle.Critical)
                Return
            End If

            If result.NewLines Is Nothing OrElse result.NewLines.Count <= 0 Then
                MeldungAusgeben(String.Format("Für das Dokument '{0}' konnte die Archivierung nicht bestätigt werden!", fileGen.TargetDocumentName), MsgBoxStyle.Exclamation)
            Else
                Dim logLine = result.NewLines.First()
                If logLine.Status = LogFileProvider.LogStatus.OK Then
                    ArchiviertMeldungAusgeben(fileGen.TargetDocumentName, fileGen.TargetFolderPath)
                Else
                    MeldungAusgeben(String.Format("Bei der Archivierung des Dokuments '{0}' ist ein Problem aufgetreten.", fileGen.TargetDocumentName) & vbNewLine & String.Format("Details: {0}", logLine.Meldung), MsgBoxStyle.Critical)
                End If
            End If
        Else
            ' Without waiting, success is reported as soon as the files have been written, before
            ' the archive has processed them.
            ArchiviertMeldungAusgeben(fileGen.TargetDocumentName, fileGen.TargetFolderPath)
        End If
    End Sub

    ''' <summary>
    ''' Replaces every occurrence of the first literal in the file name with the second.
    ''' String.Replace is case-sensitive, so other spellings stay as they are. For example,
    ''' "ELO_4711.pdf" becomes "Doc_4711.pdf".
    ''' </summary>
    Private Function GetDocboxFileName(ByVal FilePath As String) As String
        Return UtilDienst.GetFileName(FilePath).Replace("ELO_", "Doc_")
    End Function

    ''' <summary>
    ''' Opens the archive in the portal and returns False on failed configuration or when the
    ''' process cannot be started. The full CheckConfig runs first, so a missing auto-archive folder
    ''' also blocks opening the portal.
    ''' </summary>
    Public Function DocboxArchivÖffnen() As Boolean
        If CheckConfig() = False Then
            Return False
        End If
        Try
            ' A slash is appended so the relative page can be concatenated directly.
            Dim newUrl As String = SlashAnhängen(_PortalUrl)
            ' For example, with folder ID 42, Version522 or later yields portal +
            ' "docbox/docs/main.xhtml?archive#42", and older versions yield portal +
            ' "docbox/docs/archive.xhtml#42". A folder ID of 0 or less opens the page without a
            ' fragment.
            If _DocboxVersion >= DocboxConfig.DocboxVersion.Version522 Then
                newUrl &= ARCHIV_URL_AB_V522
                If _ArchivOrdnerID > 0 Then
                    newUrl &= "?archive#" & _ArchivOrdnerID
                End If
            Else
                newUrl &= ARCHIV_URL
                If _ArchivOrdnerID > 0 Then
                    newUrl &= "#" & _ArchivOrdnerID
                End If
            End If
            ' Process.Start with a URL hands it to the system's default handler. Any exception it
            ' raises is caught below and shown as an invalid URL.
            System.Diagnostics.Process.Start(newUrl)
        Catch ex As Exception
            MsgBox("Ungültige URL" & vbNewLine & "Details: " & ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Return False
        End Try

        Return True

    End Function

#End Region

#Region "Erweiterte Eigenschaften"
    ''' <summary>
    ''' Changing this affects the next CheckConfig and the copy target of later archiving calls on
    ''' this instance.
    ''' </summary>
    Public Property AutoArchivPfad() As String
        Get
            Return _AutoArchivPfad
        End Get
        Set(ByVal value As String)
            _AutoArchivPfad = value
        End Set
    End Property

    ''' <summary>
    ''' A negative value makes every following CheckConfig fail.
    ''' </summary>
    Public Property BenutzerID() As Integer
        Get
            Return _BenutzerID
        End Get
        Set(ByVal value As Integer)
            _BenutzerID = value
        End Set
    End Property

    ''' <summary>
    ''' Replacing the Struktur changes both the archive name that CheckConfig tests and the target
    ''' folder paths for every document type.
    ''' </summary>
    Public Property Struktur() As Struktur
        Get
            Return _Struktur
        End Get
        Set(ByVal value As Struktur)
            _Struktur = value
        End Set
    End Property
#End Region

End Class
