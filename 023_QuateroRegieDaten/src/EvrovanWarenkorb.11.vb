' Builds an order basket from a stored work order and either exports it as an XML file, sends it
' at once, or parks it in an outbox folder and then sends the outbox. WarenkorbSenden goes through
' the selected rows and calls WarenkorbBesetzenUndSenden for each. That method checks the
' positions, creates a fresh m_Warenkorb, fills it through WarenkorbBesetzen and then branches on
' m_Standort. In the office branch, PostausgangSenden takes the first XML file from the outbox,
' sends the order and its documents, and archives the file into the "übertragen" subfolder. It
' repeats this until the outbox is empty or a send fails. The methods share m_Warenkorb,
' m_AuftragsGUID and m_clsEvrovanWarenKorb, so m_AuftragsGUID must be set before DokumenteSenden
' runs.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.WebService.TelbeNia
Imports Quatero.WebService.TelbeNia.NotebookAbgleich

Partial Public Class EvrovanWarenKorb

    Partial Public Class AuftragsDaten

        ' Klein-Implementierung - zur Zeit in allen Zeiten die gleichen Monteure

        Dim m_Standort As Quatero.WebService.TelbeNia.NotebookAbgleich.AuftragsTyp = VorgabenVerwalten.globalVorgaben.ABA_AktuellerStandort
        Dim m_ArtikelAbgleichÜberIdent As Boolean = False

        ''' <summary>
        ''' VB array bounds are inclusive, so (10, 1) gives 11 rows of 2 entries each (indices 0..10
        ''' and 0..1).
        ''' </summary>
        Dim ArbeitszeitMonteure(10, 1), PauseMonteure(10, 1), AnfahrtMonteure(10, 1) As Long
        Dim ArbeitszeitMonteureBezeichnung(10, 1), PauseMonteureBezeichnung(10, 1), AnfahrtMonteureBezeichnung(10, 1) As String

        ''' <summary>
        ''' Starts with the question marked as not yet asked and Cancel as the stored answer.
        ''' </summary>
        Private _DocboxFrage As New DokumenteDocboxFrage With {.DocboxFrageBereitsGestellt = False, .DocboxFrageAntwort = EvrovanMsgBoxResult.EvrovanCancel}

        ''' <summary>
        ''' Gives False for an empty number and True at the office location without any position
        ''' check. Elsewhere it gives False if any KleinteilElemente row of this KopfNummer has a
        ''' Kennziffer other than AP, LP or TP, or carries any position marker text.
        ''' </summary>
        Private Function PositionenVorSendenPrüfen(VorgangsNummer As String) As Boolean

            If UtilString.IsStringLeer(VorgangsNummer) Then
                Return False
            End If

            If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
                Return True
            End If

            ' Single quotes are doubled so the number stays inside the SQL literal, e.g. O'12
            ' becomes 'O''12'. A non-empty lookup result means at least one row with another
            ' Kennziffer exists.
            If Not UtilString.IsStringLeer(RegieAuftrag.SqlConnector.DLookUp("Kennziffer", "KleinteilElemente", "KopfNummer='" & VorgangsNummer.Replace("'", "''") & "' AND (Kennziffer<>'LP' AND Kennziffer<>'AP' AND Kennziffer<>'TP')")) Then
                EvrovanMsgBox.Show("Achtung - zur Zeit werden nur AP, LP und TP Position unterstützt.", EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureExclamation, "Senden nicht möglich")
                Return False
            End If

            ' isnull turns NULL into an empty string, so only rows with real marker text match the
            ' filter.
            If Not UtilString.IsStringLeer(RegieAuftrag.SqlConnector.DLookUp("KennungString", "KleinteilElemente", "KopfNummer='" & VorgangsNummer.Replace("'", "''") & "' AND isnull(KennungString,'') <>''")) Then
                EvrovanMsgBox.Show("Achtung - zur Zeit werden keine Positionskennzeichen (Alternativ, Eventual, Paket etc.) unterstützt.", EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureExclamation, "Senden nicht möglich")
                Return False
            End If

            Return True

        End Function

        ''' <summary>
        ''' If KopfLesen returns False, nothing is written, yet the function still returns True.
        ''' Only an exception gives False.
        ''' </summary>
        Private Function WarenkorbBesetzen(VorgangsNummer As String, clsRegieDaten As RegieAuftrag) As Boolean

            WarenkorbBesetzen = False

            Try
                If clsRegieDaten.KopfLesen() Then   ' Auftragsdaten in Warenkorb bringen
                    AuftragsDatenSchreiben(clsRegieDaten)
                    AdressDatenSchreiben(clsRegieDaten)
                    StundenDatenSchreiben(clsRegieDaten)
                    ' The header is written back after the three data writers have run and before
                    ' the positions are read.
                    clsRegieDaten.KopfSchreiben()
                    Dim clsRegiePositionen As New RegiePositionen(clsRegieDaten.Auftrag, "")
                    ' The count check avoids reading when there are no positions. The Do loop then
                    ' handles the ReadFirst record and continues while ReadNext returns True.
                    If clsRegiePositionen.GetAnzahlPositionen > 0 Then
                        If clsRegiePositionen.PositionenLesen(RegieAuftrag.LeseArt.ReadFirst) Then
                            Do
                                PositionsDatenSchreiben(clsRegiePositionen)
                            Loop While clsRegiePositionen.PositionenLesen(RegieAuftrag.LeseArt.ReadNext)
                        End If
                    End If

                End If
                Return True

            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Loads the XML into the ByRef argument and returns True only when an object came back. If
        ''' loading throws, the argument keeps its previous value, which is why the outbox reader
        ''' sets it to Nothing first.
        ''' </summary>
        Private Function WarenkorbImport(ByRef Warenkorb As WarenkorbXML.Warenkorb, DateiName As String) As Boolean

            WarenkorbImport = False

            Try
                Warenkorb = WarenkorbXML.Warenkorb.LoadFromFile(DateiName)
                Return (Warenkorb IsNot Nothing)
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Counts the *.XML files in the outbox folder. On the usual case-insensitive Windows file
        ''' system this also matches the ".xml" names written by WarenkopExport.
        ''' </summary>
        Public Shared Function AnzahlAufträgeImPostausgang() As Integer

            Dim PostAusgangVerzeichnis As String = AllgemeineFunktionen.GetPostausgangVerzeichnis()
            Dim di As New IO.DirectoryInfo(PostAusgangVerzeichnis)
            Dim files As IO.FileInfo() = di.GetFiles("*.XML")
            Return UtilInt.NZ(files.Count)

        End Function

        ''' <summary>
        ''' Copies the file to übertragen\&lt;Vorgang&gt;.ok and then decides by the
        ''' Warenkorb_DokumenteNachSendenNichtLöschen setting whether the source file is deleted.
        ''' Errors are only shown, because a Sub gives no result to the caller.
        ''' </summary>
        Public Shared Sub PostausgangsDateiSichern(Vorgang As String, DateiName As String)

            Dim UnterVerzeichnis As String = AllgemeineFunktionen.GetPostausgangVerzeichnis() & "\" & "übertragen"

            Try

                ' The subfolder is created first so the copy cannot fail on a missing target
                ' directory.
                If Not FileIO.FileSystem.DirectoryExists(UnterVerzeichnis) Then
                    FileIO.FileSystem.CreateDirectory(UnterVerzeichnis)
                End If

                Dim VorgangName = UnterVerzeichnis + "\" + Vorgang + ".ok"
                ' FileSystem.CopyFile without the overwrite flag throws if the target exists, so
                ' an older archive copy is removed first.
                If FileIO.FileSystem.FileExists(VorgangName) Then
                    FileIO.FileSystem.DeleteFile(VorgangName)
                End If

                If FileIO.FileSystem.FileExists(DateiName) Then
                    FileIO.FileSystem.CopyFile(DateiName, VorgangName)
                End If

                If VorgabenVerwalten.globalVorgaben.Warenkorb_DokumenteNachSendenNichtLöschen Then
                    ' With the setting on, only files whose last four lowercase characters are
                    ' .jpg, docx, .doc or .pdf are deleted. The inner check excludes .bmp again,
                    ' and any other file stays in place. For example, Foto.JPG lowercases to
                    ' ".jpg" and is deleted.
                    If UtilString.Right(DateiName.ToLower, 4) = ".jpg" _
                            OrElse UtilString.Right(DateiName.ToLower, 4) = "docx" _
                              OrElse UtilString.Right(DateiName.ToLower, 4) = ".doc" _
                                OrElse UtilString.Right(DateiName.ToLower, 4) = ".bmp" _
                                    OrElse UtilString.Right(DateiName.ToLower, 4) = ".pdf" Then
                        If Not UtilString.Right(DateiName.ToLower, 4) = ".bmp" Then
                            FileIO.FileSystem.DeleteFile(DateiName)
                        End If
                    End If
                Else
                    ' With the setting off, the source file is always deleted, whatever its
                    ' extension.
                    FileIO.FileSystem.DeleteFile(DateiName)
                End If

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End Sub

        ''' <summary>
        ''' Takes only the first file from the GetFiles listing, whose order is not guaranteed. It
        ''' returns that file's name through the ByRef argument even if the import fails, and copies
        ''' the basket's AuftragsGUID into m_AuftragsGUID on success. With no XML file it returns
        ''' False.
        ''' </summary>
        Private Function PostAusgangsVerzeichnisLesen(ByRef Warenkorb As WarenkorbXML.Warenkorb, ByRef DateinameAktuellerVorgang As String) As Boolean

            Dim PostAusgangVerzeichnis As String = AllgemeineFunktionen.GetPostausgangVerzeichnis()

            Dim di As New IO.DirectoryInfo(PostAusgangVerzeichnis)
            Dim files As IO.FileInfo() = di.GetFiles("*.XML")

            If files.Count > 0 Then
                For Each fi As IO.FileInfo In files
                    If Not UtilString.IsStringLeer(fi.FullName) Then
                        DateinameAktuellerVorgang = fi.FullName
                        Warenkorb = Nothing
                        PostAusgangsVerzeichnisLesen = WarenkorbImport(Warenkorb, fi.FullName)
                        If PostAusgangsVerzeichnisLesen Then
                            m_AuftragsGUID = Warenkorb.AuftragsGUID
                        End If
                        Exit For
                    End If
                Next fi
            Else
                Return False
            End If

        End Function

        ''' <summary>
        ''' The directory string is joined directly with the offer number, so it must end with a
        ''' separator: "C:\Post\" and "4711" give "C:\Post\4711.xml". Exceptions are swallowed and
        ''' only show up as False.
        ''' </summary>
        Private Function WarenkopExport(Warenkorb As WarenkorbXML.Warenkorb, Verzeichnis As String) As Boolean

            Try
                Dim FileName As String = Verzeichnis
                Warenkorb.SaveToFile(FileName & Warenkorb.Angebotsnummer & ".xml")
                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Sends the documents at once, or else writes a KT_ABA_Attachments record with Gesendet =
        ''' False so they can be sent later. Both paths use m_AuftragsGUID, which must already hold
        ''' the order's GUID.
        ''' </summary>
        Private Function DokumenteSenden(Warenkorb As WarenkorbXML.Warenkorb, AttachmentsGleichSchicken As Boolean) As Boolean

            DokumenteSenden = True

            Try
                Dim clsDokumente As New Dokumente(m_clsEvrovanWarenKorb, Warenkorb.Angebotsnummer, m_Standort, m_AuftragsGUID)
                If AttachmentsGleichSchicken Then
                    DokumenteSenden = clsDokumente.DokumenteSenden()
                Else
                    Dim attach As New KT_ABA_Attachments
                    attach.Nummer = Warenkorb.Angebotsnummer
                    attach.AuftragGUID = m_AuftragsGUID
                    attach.Gesendet = False
                    attach.Schreiben()
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try

        End Function

        ' Auftrag exportieren - ohne Bezug auf irgendein Internet oder FTP Stuff, nur GCC
        Private Function WarenkorbBesetzenUndExportieren(VorgangsNummer As String) As Boolean

            ' Created outside the Try, so an exception from this constructor goes to the caller
            ' instead of the message box.
            Dim clsRegieDaten As New RegieAuftrag(VorgangsNummer)
            WarenkorbBesetzenUndExportieren = False

            Try
                ' A fresh basket is needed before WarenkorbBesetzen, and the result is saved into
                ' the order's document folder by GetDocVerzeichnis. This path skips
                ' PositionenVorSendenPrüfen.
                m_Warenkorb = New WarenkorbXML.Warenkorb
                If WarenkorbBesetzen(VorgangsNummer, clsRegieDaten) Then   ' Auftragsdaten in Warenkorb bringen
                    WarenkorbBesetzenUndExportieren = WarenkopExport(m_Warenkorb, AllgemeineFunktionen.GetDocVerzeichnis(VorgangsNummer))
                End If
            Catch ex As Exception
                ' Aufräumen / verwerfen
                MsgBox(ex.ToString)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Any exception from the ping is taken as no connection.
        ''' </summary>
        Private Function InternetDa() As Boolean
            Try
                My.Computer.Network.Ping("www.google.de")
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Returns the Boolean result boxed as Object. With VerzeichnisLesen False, it sends the
        ''' m_Warenkorb already in memory, and because no file name is known, nothing is archived
        ''' afterwards.
        ''' </summary>
        Private Function PostausgangSenden(ByRef clsRegieDaten As RegieAuftrag, Optional VerzeichnisLesen As Boolean = True) As Object

            Dim Result As Boolean = False

            Try
                ' AndAlso shows the dialog only after a successful ping. Any answer other than
                ' Yes, or a failed ping, leaves the outbox untouched and only reports how many
                ' files it holds.
                If InternetDa() AndAlso EvrovanMsgBox.Show("Internetverbindung erfolgreich geprüft", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureInformation, _
                                 "Auftrag senden", "im Postausgang parken", "Auftrag sofort senden") = EvrovanMsgBoxResult.EvrovanYes Then
                    Dim counter As Integer = 0
                    Dim DateinameAktuellerVorgang As String = ""
                    If VerzeichnisLesen Then
                        PostAusgangsVerzeichnisLesen(m_Warenkorb, DateinameAktuellerVorgang)
                    End If

                    ' For ABA Only
                    Dim SendDocsWithEachOrder As Boolean = EvrovanMsgBox.Show("Sollen die Anhänge (z.B. Fotos) gleich mit gesendet werden", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureInformation, _
                                                                "Anhänge senden", "später manuell", "Anhänge übertragen") = EvrovanMsgBoxResult.EvrovanYes

                    ' Each pass sends one basket, archives its file, and reads the next outbox
                    ' file. With A.xml and B.xml both sent successfully, counter ends at 2 and the
                    ' loop stops when the read finds no file.
                    Do
                        If m_Warenkorb Is Nothing Then
                            EvrovanMsgBox.Show("Kein gültiger Auftrag zum Senden gefunden. Datei: " & UtilString.NZ(DateinameAktuellerVorgang) & ". Die Datei befindet sich weiterhin im Postausgang")
                            Result = False
                            Exit Do
                        End If
                        ' AndAlso sends the documents only after the order itself was sent
                        ' successfully.
                        Result = SendeAuftrag(m_Warenkorb.AuftragsStatus) AndAlso DokumenteSenden(m_Warenkorb, SendDocsWithEachOrder)
                        If Result Then
                            If Not UtilString.IsStringLeer(DateinameAktuellerVorgang) Then
                                ' The archive copy is named after the offer number, not the outbox
                                ' file name.
                                PostausgangsDateiSichern(m_Warenkorb.Angebotsnummer, DateinameAktuellerVorgang)
                            End If
                        Else
                            EvrovanMsgBox.Show("Beim Versenden der Datei " & UtilString.NZ(DateinameAktuellerVorgang) & " ist ein Fehler aufgetreten. Die Datei befindet sich weiterhin im Postausgang")
                            Exit Do
                        End If
                        counter += 1
                        ' Cleared before the next read so a failed message does not show the name
                        ' of the file just handled.
                        DateinameAktuellerVorgang = ""
                        If Not PostAusgangsVerzeichnisLesen(m_Warenkorb, DateinameAktuellerVorgang) Then
                            Exit Do
                        End If
                    Loop
                    EvrovanMsgBox.Show("Es wurden " & counter.ToString & " Aufträge aus dem Postausgang an den quatero Web Service übertragen.")
                Else
                    EvrovanMsgBox.Show("Es befinden sich jetzt " & AnzahlAufträgeImPostausgang.ToString & " Aufträge im Postausgang.")
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try

            Return Result

        End Function

        ''' <summary>
        ''' Sets the recipient to this device's own number and the type to office, then sends the
        ''' whole outbox read from disk. CBool unboxes the Boolean returned by PostausgangSenden.
        ''' </summary>
        Public Function PostausgangInsBüroSenden() As Boolean

            Dim clsRegieDaten As New RegieAuftrag
            PostausgangInsBüroSenden = False

            m_clsEvrovanWarenKorb.FuerMitarbeiterNrFld = VorgabenVerwalten.globalVorgaben.ABA_GeräteNummer
            m_clsEvrovanWarenKorb.AuftragsTyp = NotebookAbgleich.AuftragsTyp.Buero

            Return CBool(PostausgangSenden(clsRegieDaten, True))

        End Function

        ' Auftrag besetzen und senden
        Private Function WarenkorbBesetzenUndSenden(VorgangsNummer As String, EmpfängerGeräteNummer As Integer) As Boolean

            ' Validation runs before the order is loaded, so rejected orders never touch the
            ' RegieAuftrag data.
            If Not PositionenVorSendenPrüfen(VorgangsNummer) Then
                Return False
            End If

            Dim clsRegieDaten As New RegieAuftrag(VorgangsNummer)
            WarenkorbBesetzenUndSenden = False

            Try
                m_Warenkorb = New WarenkorbXML.Warenkorb
                ' The recipient device number must be set on the parent basket before the data is
                ' filled in.
                m_clsEvrovanWarenKorb.FuerMitarbeiterNrFld = UtilInt.NZ(EmpfängerGeräteNummer, 0)
                If WarenkorbBesetzen(VorgangsNummer, clsRegieDaten) Then   ' Auftragsdaten in Warenkorb bringen
                    ' Signature and PDF are copied only when present, while the signer name
                    ' defaults to an empty string.
                    If Unterschrift IsNot Nothing Then
                        m_Warenkorb.Signatur = Unterschrift
                    End If
                    m_Warenkorb.Unterzeichner = UtilString.NZ(Unterzeichner, "")
                    If PDF IsNot Nothing Then
                        m_Warenkorb.PDF = PDF
                    End If
                    ' The Specified flags follow the XmlSerializer pattern that decides whether
                    ' optional values are written. The status and e-mail fields are only filled at
                    ' the office location.
                    m_Warenkorb.eMailSendenSpecified = True
                    If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
                        m_Warenkorb.AuftragsStatusSpecified = True
                        m_Warenkorb.eMailSenden = UtilBool.NZ(EmailAnKundenSenden)
                        m_Warenkorb.eMailText = UtilString.NZ(VorgabenVerwalten.globalVorgaben.GET_ABA_Email_Text)
                        m_Warenkorb.eMailBetreff = UtilString.NZ(VorgabenVerwalten.globalVorgaben.Web_ABA_Email_Betreff)
                        m_Warenkorb.eMailCC = UtilString.NZ(VorgabenVerwalten.globalVorgaben.Web_ABA_Email_CC)
                    End If

                    ' After both iPad sends succeed, the appointment data receives whatever value
                    ' m_AuftragsGUID holds at that point.
                    m_AuftragsGUID = UtilString.NZ(clsRegieDaten.ABATerminDaten.AuftragGUID)

                    ' The iPad path sends directly with status Neu and attachments at once, and
                    ' returns True only if both succeed. Locations other than iPad and office fall
                    ' through with False.
                    If m_Standort = NotebookAbgleich.AuftragsTyp.IPad Then
                        If SendeAuftrag(NotebookAbgleich.StatusTyp.Neu) AndAlso DokumenteSenden(m_Warenkorb, True) Then
                            clsRegieDaten.ABATerminDaten.AuftragGUID = m_AuftragsGUID
                            clsRegieDaten.ABATerminDaten.Schreiben(UtilInt.NZ(EmpfängerGeräteNummer, 0), True)
                            WarenkorbBesetzenUndSenden = True
                        End If
                    ElseIf m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
                        ' Storing the GUID in the basket keeps it in the outbox XML, where
                        ' PostAusgangsVerzeichnisLesen restores it into m_AuftragsGUID.
                        m_Warenkorb.AuftragsGUID = m_AuftragsGUID

                        ' If the export fails, No returns False, and any other answer carries on.
                        ' PostausgangSenden then gets False for VerzeichnisLesen and sends the
                        ' in-memory basket without a file.
                        If Not WarenkopExport(m_Warenkorb, AllgemeineFunktionen.GetPostausgangVerzeichnis()) Then
                            WarenkorbBesetzenUndSenden = False
                            If EvrovanMsgBox.Show("Der aktuelle Auftrag konnte nicht in den Postausgang übertragen werden", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureInformation, _
                                               "senden versuchen", "senden abbrechen", "Fehler beim Postausgang") = EvrovanMsgBoxResult.EvrovanNo Then
                                Return WarenkorbBesetzenUndSenden
                            End If
                        Else
                            WarenkorbBesetzenUndSenden = True
                        End If
                        ' After a successful export the outbox is read from disk, including the
                        ' file just written. PostausgangSenden's result is not used, so the return
                        ' value reflects only the export.
                        If PostausgangSenden(clsRegieDaten, WarenkorbBesetzenUndSenden) Then
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Aufräumen verwerfen
                MsgBox(ex.ToString, MsgBoxStyle.Critical)
                Return False
            End Try

        End Function


        ''' <summary>
        ''' Sends every row whose Abgleichen is true and whose device number and Vorgang are not
        ''' empty. The return value is the result of the last attempted row only: a success followed
        ''' by a failure gives False, and a failure followed by a success gives True.
        ''' </summary>
        Private Function WarenkorbSenden(dtVorgänge As DataTable) As Boolean

            WarenkorbSenden = False
            Dim WarenkorbOK As Boolean = False

            Try
                ' An empty or missing table is reported to the user and logged as critical, and
                ' the function returns False.
                If dtVorgänge Is Nothing OrElse dtVorgänge.Rows.Count = 0 Then
                    EvrovanMsgBox.Show("Es wurde kein gültiger Auftrag (Termin / Zeit / Monteur prüfen) zum Senden übergeben", EvrovanMsgBoxStyle.PictureExclamation)
                    AllgemeineFunktionen.LogSchreiben("Warenkorb senden - Kein Satz", Quatero.Basis.ProgLog.Wichtigkeit.kritisch)
                Else
                    Dim WarenkorbGerätenummer As Integer
                    For Each Vorgang As DataRow In dtVorgänge.Rows
                        If Not m_clsEvrovanWarenKorb.EvrovanCloud Then
                            WarenkorbGerätenummer = UtilInt.NZ(Vorgang.Item("Gerätenummer"))
                        Else
                            ' In cloud mode every row uses the fixed number 999, and the
                            ' Gerätenummer column is not read.
                            WarenkorbGerätenummer = 999
                        End If
                        If UtilBool.NZ(Vorgang.Item("Abgleichen")) Then
                            If Not UtilInt.NumLeer(WarenkorbGerätenummer) Then
                                If Not UtilString.IsStringLeer(UtilString.NZ(Vorgang.Item("Vorgang"))) Then
                                    WarenkorbOK = WarenkorbBesetzenUndSenden(CStr(Vorgang.Item("Vorgang")), UtilInt.NZ(WarenkorbGerätenummer))
                                    If WarenkorbOK Then
                                    Else
                                        EvrovanMsgBox.Show("Der Vorgang: " & Vorgang.Item("Vorgang") & " konnte nicht gesendet werden", EvrovanMsgBoxStyle.PictureExclamation)
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
                Return WarenkorbOK

            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try

        End Function

        ' 2015.1 Xml export selektierte Aufträge
        Public Function VorgangExportieren(VorgangsNummer As String) As Boolean

            ' Export only, with no position check and no sending.
            Return WarenkorbBesetzenUndExportieren(VorgangsNummer)

        End Function

        Public Function SendeSelektierteAufträge(dtVorgänge As DataTable) As Boolean

            ' Entry point for sending the selected orders table.
            Return WarenkorbSenden(dtVorgänge)

        End Function

        ''' <summary>
        ''' Starts without an order GUID, which PostAusgangsVerzeichnisLesen or
        ''' WarenkorbBesetzenUndSenden assigns later.
        ''' </summary>
        Public Sub New(clsEvrovanWarenKorb As EvrovanWarenKorb)

            m_clsEvrovanWarenKorb = clsEvrovanWarenKorb
            m_AuftragsGUID = ""

        End Sub

        ''' <summary>
        ''' Keeps xmlGUID in m_xmlGUID, unlike the other constructor, and does not set
        ''' m_AuftragsGUID.
        ''' </summary>
        Public Sub New(xmlGUID As String, clsEvrovanWarenKorb As EvrovanWarenKorb)

            m_clsEvrovanWarenKorb = clsEvrovanWarenKorb
            m_xmlGUID = xmlGUID

        End Sub

        ''' <summary>
        ''' The values start at 1, so 0 is not a defined ZeitArt member.
        ''' </summary>
        Public Enum ZeitArt
            Anfahrt = 1
            Arbeit = 2
            Pause = 3
        End Enum

        Dim MerkeBestimmtenAuftragGUID As String = ""

    End Class


End Class
