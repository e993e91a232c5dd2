' Fetches document attachments that a web-service backend holds for this client, copies each one
' from a transfer directory into the document folder of its Vorgang, books it into the document
' management, can archive it in Docbox and finally marks it as loaded on the server.
' AlteDokumenteEmpfangen drives the flow: it picks the attachment status from m_Standort and lists
' matching attachments through GetAttachmentListeByStatus. For each selected row it calls
' GetAttachment and then AttachmentsAblegen, which calls DokumenteBuchen,
' DokumentInDocboxArchivieren and SetAttachmentStatus. These steps pass no arguments for the
' current attachment and read shared fields instead: m_AttachmentGUID, m_AttachmentTyp,
' m_Dateiname, m_EmpfangsVerzeichnis, m_SpeichernUnter, VorgangsNummer and AttachmentStatus, so
' each field must be set before the step that reads it. Every stored-procedure call reports
' success through m_rc (0 means success) and an error text through m_FehlerTxt.
Option Explicit On

Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datenbank
Imports Quatero.Dokumente.Daten.Sätze
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports System.IO
Imports Quatero.Basis.ProgLog
Imports Quatero.Basis.Registry

#If True Then
Partial Public Class EvrovanWarenKorb
    Partial Public Class Dokumente


        Private Function SetAttachmentStatus() As DataTable
            Try

                Dim cmdSql As New SqlClient.SqlCommand

                ' Gives the InputOutput parameter a 120-character value, so the size SqlClient
                ' infers from that value leaves room for the returned error text.
                m_FehlerTxt = Space(120)
                cmdSql.Connection = RegieAuftrag.SqlConnector.GetSqlConNeu
                ' A value of -1 in FuerMitarbeiterNrFld is turned into 0 before the call; the
                ' value sent as @MitarbeiterNr comes from MitarbeiterNrFld.
                If m_clsEvrovanWarenKorb.FuerMitarbeiterNrFld = -1 Then
                    m_clsEvrovanWarenKorb.FuerMitarbeiterNrFld = 0
                End If
                cmdSql.CommandTimeout = SqlConnector.GetSqlTimeOut
                cmdSql.CommandType = CommandType.StoredProcedure
                cmdSql.CommandText = "NotebookAbgleich_SetAttachmentStatus"
                cmdSql.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsEvrovanWarenKorb.Evrovan_ServerNr)
                cmdSql.Parameters.AddWithValue("@MDEVersion", App.Globals.ProgrammVersion)
                cmdSql.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsEvrovanWarenKorb.Evrovan_KdNr)
                cmdSql.Parameters.AddWithValue("@MitarbeiterNr", m_clsEvrovanWarenKorb.MitarbeiterNrFld)
                cmdSql.Parameters.AddWithValue("@Benutzer", m_clsEvrovanWarenKorb.Benutzer)
                cmdSql.Parameters.AddWithValue("@Passwort", m_clsEvrovanWarenKorb.Passwort)
                cmdSql.Parameters.AddWithValue("@AttachmentGUID", m_AttachmentGUID)
                cmdSql.Parameters.AddWithValue("@AttachmentStatus", AttachmentStatus)
                ' @rc is sent with whatever m_rc currently holds, which is not reset here; success
                ' is judged only by the value that comes back.
                cmdSql.Parameters.AddWithValue("@rc", m_rc)
                cmdSql.Parameters("@rc").Direction = ParameterDirection.InputOutput
                cmdSql.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                cmdSql.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
                ' Output parameters can be read only after GetData has run the command, so they
                ' are read on the next lines.
                Dim c_dt_AuftragDaten As DataTable = RegieAuftrag.SqlConnector.GetData(cmdSql)
                ' Both outputs pass through the NZ helpers before use, so the checks below compare
                ' a number and a string rather than a raw parameter value.
                m_rc = UtilInt.NZ(cmdSql.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(cmdSql.Parameters("@FehlerTxt").Value)

                If m_rc = 0 Then
                    Return c_dt_AuftragDaten
                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.ButtonOKOnly,
                              "SetAttachmentStatus - Fehler bei der Verbindung")
                    Return Nothing
                End If

            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Private Function GetAttachmentListeByStatus() As DataTable
            Try

                Dim cmdSql As New SqlClient.SqlCommand

                ' Unlike SetAttachmentStatus, this resets m_rc to 0 first, so @rc always goes out
                ' as 0.
                m_rc = 0
                m_FehlerTxt = Space(120)
                cmdSql.Connection = RegieAuftrag.SqlConnector.GetSqlConNeu
                If m_clsEvrovanWarenKorb.FuerMitarbeiterNrFld = -1 Then
                    m_clsEvrovanWarenKorb.FuerMitarbeiterNrFld = 0
                End If
                cmdSql.CommandTimeout = SqlConnector.GetSqlTimeOut
                cmdSql.CommandType = CommandType.StoredProcedure
                cmdSql.CommandText = "NotebookAbgleich_GetAttachmentsByStatus"
                cmdSql.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsEvrovanWarenKorb.Evrovan_ServerNr)
                cmdSql.Parameters.AddWithValue("@MDEVersion", App.Globals.ProgrammVersion)
                cmdSql.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsEvrovanWarenKorb.Evrovan_KdNr)
                cmdSql.Parameters.AddWithValue("@MitarbeiterNr", m_clsEvrovanWarenKorb.MitarbeiterNrFld)
                cmdSql.Parameters.AddWithValue("@Benutzer", m_clsEvrovanWarenKorb.Benutzer)
                cmdSql.Parameters.AddWithValue("@Passwort", m_clsEvrovanWarenKorb.Passwort)
                cmdSql.Parameters.AddWithValue("@AttachmentStatus", AttachmentStatus)
                cmdSql.Parameters.AddWithValue("@rc", m_rc)
                cmdSql.Parameters("@rc").Direction = ParameterDirection.InputOutput
                cmdSql.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                cmdSql.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
                Dim c_dt_AuftragDaten As DataTable = RegieAuftrag.SqlConnector.GetData(cmdSql)
                m_rc = UtilInt.NZ(cmdSql.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(cmdSql.Parameters("@FehlerTxt").Value)

                If m_rc = 0 Then

                    Return c_dt_AuftragDaten
                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.ButtonOKOnly,
                              "AttachmentsByStatus - Fehler bei der Verbindung")
                    Return Nothing
                End If


            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Asks the server to place the attachment m_AttachmentGUID into the directory
        ''' m_EmpfangsVerzeichnis and returns its file name in m_Dateiname. It has no Try block, so
        ''' SQL exceptions reach AlteDokumenteEmpfangen, whose catch ends the whole loop. The caller
        ''' does not check the Boolean result; the file-existence test in AttachmentsAblegen decides
        ''' whether anything is filed.
        ''' </summary>
        Private Function GetAttachment() As Boolean

            Dim cmdSql As New SqlClient.SqlCommand

            m_rc = 0
            m_FehlerTxt = Space(120)
            ' A 120-character placeholder sizes the @Dateiname output, which works like
            ' @FehlerTxt.
            m_Dateiname = Space(120)
            cmdSql.Connection = RegieAuftrag.SqlConnector.GetSqlCon
            cmdSql.CommandTimeout = SqlConnector.GetSqlTimeOut
            cmdSql.CommandType = CommandType.StoredProcedure
            cmdSql.CommandText = "NotebookAbgleich_GetAttachment"
            cmdSql.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsEvrovanWarenKorb.Evrovan_ServerNr)
            cmdSql.Parameters.AddWithValue("@MDEVersion", App.Globals.ProgrammVersion)
            cmdSql.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsEvrovanWarenKorb.Evrovan_KdNr)
            cmdSql.Parameters.AddWithValue("@MitarbeiterNr", m_clsEvrovanWarenKorb.MitarbeiterNrFld)
            cmdSql.Parameters.AddWithValue("@Benutzer", m_clsEvrovanWarenKorb.Benutzer)
            cmdSql.Parameters.AddWithValue("@Passwort", m_clsEvrovanWarenKorb.Passwort)
            cmdSql.Parameters.AddWithValue("@AttachmentGUID", m_AttachmentGUID)
            ' This is the server's view of the transfer directory, set by AlteDokumenteEmpfangen
            ' just before the loop.
            cmdSql.Parameters.AddWithValue("@Directory", m_EmpfangsVerzeichnis)
            cmdSql.Parameters.AddWithValue("@Dateiname", m_Dateiname)
            cmdSql.Parameters("@Dateiname").Direction = ParameterDirection.InputOutput
            cmdSql.Parameters.AddWithValue("@AttachmentTyp", m_AttachmentTyp)
            cmdSql.Parameters("@Dateiname").Direction = ParameterDirection.InputOutput
            cmdSql.Parameters.AddWithValue("@rc", m_rc)
            cmdSql.Parameters("@rc").Direction = ParameterDirection.InputOutput
            cmdSql.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
            cmdSql.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
            ' The procedure returns no rows here, only the output parameters read below.
            cmdSql.ExecuteNonQuery()
            m_rc = UtilInt.NZ(cmdSql.Parameters("@rc").Value)
            ' Appending ";" and the GUID lets the message box below name the attachment that
            ' failed.
            m_FehlerTxt = UtilString.NZ(cmdSql.Parameters("@FehlerTxt").Value) & ";" & UtilString.NZ(m_AttachmentGUID)
            ' AttachmentsAblegen joins this name directly to m_EmpfangsVerzeichnis to find the
            ' received file.
            m_Dateiname = UtilString.NZ(cmdSql.Parameters("@Dateiname").Value)

            If m_rc = 0 Then
                Return True
            Else
                EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.ButtonOKOnly,
                              "Fehler beim Attachment laden")

                Return False
            End If

        End Function

        ''' <summary>
        ''' Books the stored file as a single document with one keyword through
        ''' Buchen.EinzelneDokumenteBuchen. The document is linked to the current VorgangsNummer as
        ''' RegieNr, with the Kundendienst program part and a rating of 0. Datei stays empty because
        ''' the full path goes into PfadMitDatei.
        ''' </summary>
        Private Sub DokumenteBuchen(Datei As String)

            Dim colDokumente As New List(Of Dokumente_Verarbeiten)
            Dim clsDokumente As New Dokumente_Verarbeiten
            Dim colSchlagworte As New List(Of Dokumente_Schlagworte_Link)
            With clsDokumente
                .Datei = ""
                .PfadMitDatei = Datei
                .Programmteil = Global.Quatero.Dokumente.Daten.Sätze.Dokumente.Programmteile.Kundendienst
                .Beschreibung = "ABA Online Daten"
                .RegieNr = VorgangsNummer
                .Bewertung = 0
            End With
            colDokumente.Add(clsDokumente)

            Dim clsSchlagwort As New Dokumente_Schlagworte_Link
            clsSchlagwort.Bezeichnung = "ABA-Online"
            colSchlagworte.Add(clsSchlagwort)

            Dim clsBuchen As New Buchen
            clsBuchen.colDokumente = colDokumente
            clsBuchen.colSchlagworte = colSchlagworte
            clsBuchen.EinzelneDokumenteBuchen("")

        End Sub


        ''' <summary>
        ''' Archivieren des file in Docbox (wenn aktiviert)
        ''' </summary>
        ''' <param name="Datei">Voller Pfad und Dateiname des zu 
        ''' archivierenden file</param>
        Private Sub DokumentInDocboxArchivieren(DokumentName As String, Datei As String)
            '--- DOCBOX
            If Docbox.Allgemein.DocboxConfigBase.DocboxArchivierung Then
                ' DokumentName (the received file name) is only used for this test and for the
                ' question text; Datei, the stored path, is what gets archived and logged.
                If IsSignaturPNG(DokumentName) Then
                    ' Signatur PNG nicht archivieren
                    Exit Sub
                End If

                ' When the configuration asks before archiving, the question is asked once per
                ' DocboxFrage object. Its answer is then reused for every later document that
                ' shares the object. Any answer other than Yes skips archiving. If DocboxFrage is
                ' Nothing, nothing is asked and the document is archived.
                Dim bolArchivieren As Boolean = True
                If Docbox.DocboxConfig.ArchivierungFrage = Docbox.DocboxConfig.ArchivierungFrageOption.VorArchivierungFragen Then
                    If DocboxFrage IsNot Nothing Then
                        If DocboxFrage.DocboxFrageBereitsGestellt = False Then
                            DocboxFrage.DocboxFrageAntwort = EvrovanMsgBox.Show("Möchten Sie das Dokument '" & UtilString.NZ(DokumentName) & "' archivieren?",
                                                                             EvrovanMsgBoxStyle.ButtonYesNo,
                                                                             "Archivieren",
                                                                             "Nicht archivieren",
                                                                             "Docbox Bestätigung")
                            DocboxFrage.DocboxFrageBereitsGestellt = True
                        End If
                        If Not DocboxFrage.DocboxFrageAntwort = EvrovanMsgBoxResult.EvrovanYes Then
                            '--- nicht archivieren
                            bolArchivieren = False
                            ProgLog.Anlegen(EvrovanModul.Allgemein, String.Format("DOCBOX: Für Dokument '{0}' und Vorgang '{1}' wurde Docbox NICHT archivieren gewählt.",
                                                                            UtilString.NZ(Datei),
                                                                            UtilString.NZ(VorgangsNummer)), Wichtigkeit.kritisch)
                        End If
                    Else
                        Debug.Print("ACHTUNG! Docbox ArchivierungFrage ist deaktiviert, da keine Speicher Referenz übergeben wurde! Document wird immer archiviert wenn Docbox aktiv.")
                    End If
                End If

                '--- Check ob Dokument archiviert werden soll
                If bolArchivieren Then
                    Dim strAktNummer As String = ""
                    Dim strProjektNummer As String = ""
                    Dim lngEndKundenNummer As Integer = 0
                    Dim lngDebitorenNummer As Integer = 0

                    ' The order head fills the archive keys. If KopfLesen fails or the order
                    ' number is empty, archiving still runs, with empty strings and zeros.
                    Dim clsRegieAuftrag As New RegieAuftrag(VorgangsNummer)
                    If clsRegieAuftrag.KopfLesen Then
                        If UtilString.IsStringLeer(clsRegieAuftrag.Auftrag?.Nummer) = False Then
                            strAktNummer = clsRegieAuftrag.GetAktNummerFromVorgang
                            strProjektNummer = UtilString.NZ(clsRegieAuftrag.Auftrag?.ProjektNummer)
                            ' The billing address number is passed as the end-customer number and
                            ' the work address number as the debtor number.
                            lngEndKundenNummer = CInt(clsRegieAuftrag.AdresseRechnung?.KundenNummer)
                            lngDebitorenNummer = CInt(clsRegieAuftrag.AdresseArbeit?.KundenNummer)
                        End If
                    End If

                    '--- eigentliches archivieren in Docbox
                    Dim clsArchivProvider As New Docbox.ArchivProvider
                    ' The document is archived under today's date with document type Sonstiges;
                    ' the result only decides which log entry is written.
                    If clsArchivProvider.Archiviere_Debitor(Datei,
                                                            lngEndKundenNummer,
                                                            lngDebitorenNummer,
                                                            strProjektNummer,
                                                            VorgangsNummer,
                                                            Date.Today,
                                                            Docbox.Allgemein.StrukturBase.DebitorDokumentenTyp.Sonstiges,
                                                            strAktNummer,
                                                            False) Then
                        '--- archivieren erfolgreich
                        ProgLog.Anlegen(EvrovanModul.Allgemein, String.Format("DOCBOX: Dokument '{0}' für Vorgang '{1}' wurde archiviert.",
                                                                        UtilString.NZ(Datei),
                                                                        UtilString.NZ(VorgangsNummer)), Wichtigkeit.unkritisch)
                    Else
                        '--- archivieren fehlgeschlagen
                        ProgLog.Anlegen(EvrovanModul.Allgemein, String.Format("DOCBOX: Dokument '{0}' für Vorgang '{1}' wurde aufgrund von Problemen NICHT archiviert.",
                                                                        UtilString.NZ(Datei),
                                                                        UtilString.NZ(VorgangsNummer)), Wichtigkeit.kritisch)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Check ob es etwa die (Fake) signatur PNG ist die auch im Webservice vorbei kommt, i.e.
        ''' wenn mit "signatur.png" endet --> return True
        ''' </summary>
        Private Function IsSignaturPNG(Dateiname As String) As Boolean
            ' Matches case-insensitively on the file name's end: "Kunde_Signatur.PNG" gives
            ' "signatur.png" after ToLower and returns True; an empty name returns False.
            If UtilString.IsStringLeer(Dateiname) = False Then
                Dim strSearchText As String = "signatur.png"
                If UtilString.Right(Dateiname, strSearchText.Length).ToLower = strSearchText Then
                    Return True
                End If
            End If
            Return False
        End Function

        ''' <summary>
        ''' Attachment, welche ein Byte Array sind, in Datei speichern
        ''' </summary>
        ''' <param name="Dateiname">Dateiname mit Pfad, wohin</param>
        Private Function AttachmentInDateiSpeichern(ByVal byteData As Object, Dateiname As String) As Boolean
            ' The result starts as False and becomes True as soon as byteData has a length greater
            ' than 0, before any write. An exception during the write shows a message box and
            ' resets it to False. Empty data returns False and leaves any existing file untouched.
            Try
                AttachmentInDateiSpeichern = False

                ' byteData is an Object, so Length is resolved at run time; the write below casts
                ' it to Byte().
                If UtilInt.NZ(byteData.Length) > 0 Then
                    AttachmentInDateiSpeichern = True

                    If FileIO.FileSystem.FileExists(Dateiname) Then FileIO.FileSystem.DeleteFile(Dateiname)
                    Dim fsData As New FileStream(Dateiname, FileMode.Create)
                    fsData.Write(CType(byteData, Byte()), 0, byteData.Length)
                    fsData.Close()

                End If
            Catch ex As Exception
                MsgBox("AttachmentInDateiSpeichern:" & ex.ToString)
                AttachmentInDateiSpeichern = False
            End Try
        End Function

        ''' <summary>
        ''' Holt noch nicht abgelegte Dokumente (von von der Webservice auf das verknüpfe
        ''' Netzlaufwerk).
        ''' Sind erst 'ProgrammStatus = ABA gedruckt' bzw. ""ABA versendet" markiert.
        ''' </summary>
        ''' <param name="BestimmteAuftragGUID">Wenn gesetzt nur bestimmte Auftrag verarbeiten</param>
        Public Function AlteDokumenteEmpfangen(Optional BestimmteAuftragGUID As String = "") As Boolean
            '->  neue Dokumente abholen

            m_AttachmentTyp = WebService.TelbeNia.NotebookAbgleich.AttachmentTyp.Alle
            ' Orders still on site (Offen) fetch attachments marked ABA_versendet, and processed
            ' ones in the workshop (Verarbeitet) fetch those marked ABA_gedruckt. Any other
            ' m_Standort leaves AttachmentStatus as it was.
            If m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Offen Then ' Vor Ort Auftrag
                AttachmentStatus = WebService.TelbeNia.NotebookAbgleich.AttachmentStatusTyp.ABA_versendet
            ElseIf m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Verarbeitet Then ' in Werkstatt
                AttachmentStatus = WebService.TelbeNia.NotebookAbgleich.AttachmentStatusTyp.ABA_gedruckt
            End If

            Dim c_dt_Attachment As DataTable

            c_dt_Attachment = GetAttachmentListeByStatus()

            ' The result is set to True here and never changed afterwards, so it does not reflect
            ' listing failures, skipped rows or exceptions.
            AlteDokumenteEmpfangen = True

            If c_dt_Attachment IsNot Nothing AndAlso c_dt_Attachment.Rows.Count > 0 Then
                Dim strSpeichernZu As String
                Dim strVerzeichnisVomKunden As String
                Dim strVerzeichnisVomClient As String
                Dim strVerzDoksVomKunden As String
                Dim strVerzDoksVomClient As String
                Dim lngZaehler As Integer
                Dim clsTermin As TerminDaten
                Dim strVorgangDokVomClient As String
                Dim bolDoksVorhanden As Boolean

                Try

                    ProgLog.Anlegen(EvrovanModul.Terminplaner, "Alte Dokumente vorhanden: " & UtilInt.NZ(c_dt_Attachment.Rows.Count, 0), Wichtigkeit.unkritisch)

                    EvrovanMsgBox.Show("Dokumente, von bereits verarbeiteten Vorgängen, werden jetzt geladen. Je nach Größe kann dieser Vorgang mehrere Minuten benötigen",
                                    EvrovanMsgBoxStyle.PictureInformation, "OK", "", "AlteDoks", "SpeichernMeldung", "Dokumente vom QUATERO Webservice")


                    ' Two views of the same transfer directory: the server view is sent to the
                    ' stored procedure and used as the copy source, while the client view is
                    ' created locally if missing.
                    strVerzeichnisVomKunden = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer)
                    strVerzeichnisVomClient = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient)

                    If Not FileIO.FileSystem.DirectoryExists(strVerzeichnisVomClient) Then
                        FileIO.FileSystem.CreateDirectory(strVerzeichnisVomClient)
                        ProgLog.Anlegen(EvrovanModul.Terminplaner, "Alte Dokumente - VomClientPfad anlegen " & strVerzeichnisVomClient, Wichtigkeit.unkritisch)
                    End If

                    strVerzDoksVomKunden = UtilString.MakeDirNameWithBackSlash(UtilString.MakeDirNameWithBackSlash(strVerzeichnisVomKunden) & "Doks")
                    strVerzDoksVomClient = UtilString.MakeDirNameWithBackSlash(UtilString.MakeDirNameWithBackSlash(strVerzeichnisVomClient) & "Doks")

                    If Not FileIO.FileSystem.DirectoryExists(strVerzDoksVomClient) Then
                        FileIO.FileSystem.CreateDirectory(strVerzDoksVomClient)
                        ProgLog.Anlegen(EvrovanModul.Terminplaner, "Alte Dokumente - VerzVorgangPfad anlegen " & strVerzDoksVomClient, Wichtigkeit.unkritisch)
                    End If

                    ' GetAttachment sends this directory to the server, and AttachmentsAblegen
                    ' copies from it, so it must be set before the loop.
                    m_EmpfangsVerzeichnis = strVerzeichnisVomKunden

                    lngZaehler = 1

                    clsTermin = New TerminDaten

                    For Each c_dr_Attachment As DataRow In c_dt_Attachment.Rows

                        m_AttachmentGUID = CStr(c_dr_Attachment("AttachmentGUID"))
                        m_AttachmentTyp = CType(c_dr_Attachment("AttachmentTyp"), WebService.TelbeNia.NotebookAbgleich.AttachmentTyp)

                        ' When received ABA documents are to be printed, a row of the order given
                        ' in BestimmteAuftragGUID is processed. A PDF or ABA_PDF_Client row of any
                        ' other order is skipped. Any other row type keeps the flag from the
                        ' previous row, which starts as False. With the setting off, every row is
                        ' processed.
                        If VorgabenVerwalten.globalVorgaben.EmpfangenenABADrucken Then
                            If Not UtilString.IsStringLeer(BestimmteAuftragGUID) AndAlso c_dr_Attachment("AuftragsGUID") = BestimmteAuftragGUID Then
                                bolDoksVorhanden = True
                            Else
                                If m_AttachmentTyp = WebService.TelbeNia.NotebookAbgleich.AttachmentTyp.PDF Or m_AttachmentTyp = WebService.TelbeNia.NotebookAbgleich.AttachmentTyp.ABA_PDF_Client Then
                                    bolDoksVorhanden = False
                                End If
                            End If
                        Else
                            bolDoksVorhanden = True
                        End If

                        If bolDoksVorhanden Then
                            ' Clearing both values stops the previous attachment's Vorgang number
                            ' and file name from leaking into this one.
                            VorgangsNummer = ""
                            m_Dateiname = ""
                            clsTermin.MitMeldungen = False
                            ' Messages are turned off so a row whose order cannot be read is
                            ' skipped quietly.
                            If clsTermin.Lesen(CStr(c_dr_Attachment("AuftragsGUID"))) Then
                                ' This path is built only for the log line below.
                                strVorgangDokVomClient = CStr(UtilString.MakeDirNameWithBackSlash(m_EmpfangsVerzeichnis) & c_dr_Attachment("Dateiname"))
                                ProgLog.Anlegen(EvrovanModul.Terminplaner, "Alte Dokumente - Datei ablegen: " & strVorgangDokVomClient, Wichtigkeit.unkritisch)
                                ' GetAttachment fills m_Dateiname; VorgangsNummer is then taken
                                ' from the order, because AttachmentsAblegen builds the target
                                ' name from both.
                                GetAttachment()
                                VorgangsNummer = clsTermin.Nummer
                                ' Only AttachmentTyp.PDF counts as an ABA PDF for printing;
                                ' ABA_PDF_Client does not.
                                AttachmentsAblegen((m_AttachmentTyp = WebService.TelbeNia.NotebookAbgleich.AttachmentTyp.PDF), CStr(c_dr_Attachment("AuftragsGUID")), BestimmteAuftragGUID)
                            End If
                        End If
                    Next

                Catch ex As Exception
                    ' One exception ends the loop, so the remaining rows stay unprocessed until
                    ' the next run.
                    MsgBox(ex.ToString)
                    ProgLog.Anlegen(EvrovanModul.Terminplaner, "Dokumente: exception ausgelöst", Wichtigkeit.kritisch)
                End Try

            End If

            '<-  neue Dokumente abholen

            Return AlteDokumenteEmpfangen

        End Function


        ''' <summary>
        ''' Copies the received file m_EmpfangsVerzeichnis &amp; m_Dateiname to the document folder
        ''' of VorgangsNummer. It then books the copy, archives it unless it replaced an earlier
        ''' copy, marks the attachment as loaded and may print it. The result is a Boolean returned
        ''' as Object. It is True once the source file was found.
        ''' </summary>
        Private Function AttachmentsAblegen(Optional Ist_Aba_PDF As Boolean = False, Optional AktuelleAuftragGUID As String = "", Optional BestimmteAuftragGUID As String = "") As Object
            AttachmentsAblegen = False
            Try
                Dim strEndung As String
                Dim strNameOhneEndung As String
                Dim blnOverwriteDokument As Boolean

                ProgLog.Anlegen(EvrovanModul.Terminplaner, "Empfange Dokumente: " & UtilString.NZ(m_Dateiname), Wichtigkeit.unkritisch)

                ' The last four characters are taken as the extension. For example, "Bericht.pdf"
                ' with VorgangsNummer "R123" becomes "Bericht_R123.pdf". A name shorter than four
                ' characters makes Left throw; the catch then logs the error and returns False
                ' before the status is updated.
                strEndung = Right(m_Dateiname, 4)
                strNameOhneEndung = Left(m_Dateiname, Len(m_Dateiname) - 4)

                m_SpeichernUnter = AllgemeineFunktionen.GetDocEmpfangsDateiNameMitVerzeichnis(VorgangsNummer, (UtilString.MakeValidFileName(strNameOhneEndung & "_" & VorgangsNummer & strEndung)))

                blnOverwriteDokument = False
                ' An existing target is deleted and remembered, so that the document is booked
                ' again but not archived a second time.
                If FileIO.FileSystem.FileExists(m_SpeichernUnter) Then
                    blnOverwriteDokument = True
                    FileIO.FileSystem.DeleteFile(m_SpeichernUnter)
                    ProgLog.Anlegen(EvrovanModul.Terminplaner, "Dokumente vorhanden, wird gelöscht: " & UtilString.NZ(m_SpeichernUnter), Wichtigkeit.unkritisch)
                End If

                If FileIO.FileSystem.FileExists(m_EmpfangsVerzeichnis & m_Dateiname) Then
                    ProgLog.Anlegen(EvrovanModul.Terminplaner, "Empfangenes Dokumente ablegen: " & UtilString.NZ(m_EmpfangsVerzeichnis & m_Dateiname & "==>" & m_SpeichernUnter), Wichtigkeit.unkritisch)
                    FileSystem.FileCopy(m_EmpfangsVerzeichnis & m_Dateiname, m_SpeichernUnter)
                    If FileIO.FileSystem.FileExists(m_SpeichernUnter) Then
                        ProgLog.Anlegen(EvrovanModul.Terminplaner, "Empfangenes Dokumente wurde abgelegt: " & UtilString.NZ(m_SpeichernUnter), Wichtigkeit.unkritisch)
                    Else
                        ProgLog.Anlegen(EvrovanModul.Terminplaner, "Fehler: Empfangenes Dokumente nicht abgelegt: " & UtilString.NZ(m_SpeichernUnter), Wichtigkeit.kritisch)
                    End If

                    ' This is set even when the check above logged that the copy is missing.
                    AttachmentsAblegen = True

                    DokumenteBuchen(m_SpeichernUnter)
                    If blnOverwriteDokument = False Then DokumentInDocboxArchivieren(m_Dateiname, m_SpeichernUnter)   'nicht nochmal archiviern (SRM-739)
                Else
                    ProgLog.Anlegen(EvrovanModul.Terminplaner, "Empfangenes Dokumente nicht gefunden: " & UtilString.NZ(m_EmpfangsVerzeichnis & m_Dateiname), Wichtigkeit.kritisch)
                End If

                ' The status becomes geladen whether or not the source file was found, so a
                ' missing file is not offered again under the old status.
                AttachmentStatus = WebService.TelbeNia.NotebookAbgleich.AttachmentStatusTyp.geladen

                ' The GUID sent is still m_AttachmentGUID from the caller's current row; the
                ' returned table is not used.
                SetAttachmentStatus()

                ' Printing needs all of these: an ABA PDF, a stored copy, the print setting, and a
                ' positive check from AcrobatReaderVorhanden. If BestimmteAuftragGUID is given,
                ' only that order's PDF is printed; otherwise every such PDF is printed.
                If Ist_Aba_PDF Then
                    If FileIO.FileSystem.FileExists(m_SpeichernUnter) Then
                        If VorgabenVerwalten.globalVorgaben.EmpfangenenABADrucken Then
                            If AllgemeineFunktionen.AcrobatReaderVorhanden Then
                                'Es ist nur einen Auftrag bestimmt worden, nur diesen Ausdrucken
                                Try
                                    If Not UtilString.IsStringLeer(BestimmteAuftragGUID) Then
                                        If BestimmteAuftragGUID = AktuelleAuftragGUID Then
                                            AllgemeineFunktionen.PdfDrucken(m_SpeichernUnter)
                                        End If
                                    Else
                                        AllgemeineFunktionen.PdfDrucken(m_SpeichernUnter)
                                    End If
                                Catch ex As Exception
                                    EvrovanMsgBox.Show("Fehler beim Druck des PDF: " & ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
                                End Try
                            End If
                        End If
                    End If
                End If

            Catch ex As Exception
                ' Any failure while storing, booking or archiving lands here and returns False; if
                ' it happens before the status step, the attachment keeps its server status.
                ProgLog.Anlegen(EvrovanModul.Terminplaner, "Fehler bei Attachemnt empfang: " & UtilString.NZ(m_Dateiname), Wichtigkeit.kritisch)
                AttachmentsAblegen = False
            End Try
        End Function
    End Class
End Class
#End If
