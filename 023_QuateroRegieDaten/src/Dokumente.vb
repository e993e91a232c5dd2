' Uploads and downloads order documents and master-data packages between this client and a server,
' using stored procedures on the connection from RegieAuftrag.SqlConnector. Dokumente uploads a
' file in two steps: it copies the file into a transfer directory, which
' GetÜbertragungsVerzeichnis can give either as seen by the client or as seen by the server, then
' registers the server-side path through Senden. Downloads walk the attachment list and hand each
' entry to GetAttachment and AttachmentsAblegen. The helpers share per-attachment state in fields
' (type, GUID, file name), so each caller sets those fields before sending. Stammdaten sends or
' fetches one master-data package per call, and every call reports its outcome in a message box
' and a Boolean.
Imports System.Data.SqlClient
Imports System.IO
Imports Quatero.Basis
Imports Quatero.Basis.ProgLog
Imports Quatero.Basis.Datentypen
Imports Quatero.Docbox.DocboxProperty
Imports Quatero.Docbox
Imports Quatero.Basis.Forms
Imports Quatero.WebService.TelbeNia.NotebookAbgleich
Imports Quatero.Basis.IxmeTo


Partial Public Class EvrovanWarenKorb

    Partial Public Class Dokumente
        ''' <summary>
        ''' Supplies the server number, customer number, employee number, user and password that go
        ''' into every stored procedure call; Senden refuses to run while this is Nothing.
        ''' </summary>
        Protected m_clsEvrovanWarenKorb As EvrovanWarenKorb
        ''' <summary>
        ''' Starts from the global default location; Senden passes the attachment GUID only when
        ''' this is RegieAuftrag or WebWertBrief, and sends an empty string otherwise.
        ''' </summary>
        Private m_Standort As AuftragsTyp = VorgabenVerwalten.globalVorgaben.ABA_AktuellerStandort
        Private m_Bezeichnung As String = ""
        ''' <summary>
        ''' Holds the file path as the server sees it, set by StartSenden just before Senden reads
        ''' it.
        ''' </summary>
        Private m_Dateiname As String = ""
        Private m_SpeichernUnter As String = ""
        ''' <summary>
        ''' Return code and error text of the last stored procedure call; each call resets both
        ''' before it runs.
        ''' </summary>
        Private m_rc As Long
        Private m_FehlerTxt As String
        ''' <summary>
        ''' Set by DokumenteEmpfangen to the server-side view of the transfer directory.
        ''' </summary>
        Private m_EmpfangsVerzeichnis As String
        Private m_AuftragsGUID As String
        ''' <summary>
        ''' Per-attachment state written by the receive loop and by DokumenteSenden, and read by
        ''' GetAttachment, AttachmentsAblegen and Senden, so it must be set before those calls.
        ''' </summary>
        Private m_AttachmentGUID As String
        Private m_AttachmentTyp As AttachmentTyp


        Public Property VorgangsNummer As String

        Public Property SendMail As Boolean = False

        ''' <summary>
        ''' Fetches the attachment list and processes each row in turn, returning True as soon as at
        ''' least one attachment has been fetched and filed; it returns False on an empty list, when
        ''' no row succeeds, or on an exception.
        ''' </summary>
        Public Function DokumenteEmpfangen() As Boolean
            Try
                Dim blnEnde = False
                ' Resets the type so a previous run's value cannot leak into an empty or failing
                ' run.
                m_AttachmentTyp = 0
                Dim tabAttachments As DataTable = Me.GetAttachmentListe()

                If Not tabAttachments Is Nothing AndAlso tabAttachments.Rows.Count > 0 Then
                    ' Both names refer to one transfer directory, once as the server addresses it
                    ' and once as this client does, so only the client view can be created
                    ' locally.
                    Dim strKundenpfad = GetÜbertragungsVerzeichnis(VerzeichnisSicht.VomServer)
                    Dim strVerzeichnis = GetÜbertragungsVerzeichnis(VerzeichnisSicht.VomClient)
                    If Not FileIO.FileSystem.DirectoryExists(strVerzeichnis) Then FileIO.FileSystem.CreateDirectory(strVerzeichnis)
                    m_EmpfangsVerzeichnis = strKundenpfad
                    Dim i As Integer = 1
                    ProgLog.Anlegen(ProgLog.EvrovanModul.ABA_Online, "Dokumente - Dokumente vorhanden: " & UtilInt.NZ(tabAttachments.Rows.Count), ProgLog.Wichtigkeit.unkritisch)
                    For Each rAttachment As DataRow In tabAttachments.Rows
                        m_AttachmentGUID = CStr(rAttachment.Item("AttachmentGUID"))
                        ' The row's type is converted with CInt, so a non-numeric or null value
                        ' throws and ends the whole loop through the Catch.
                        m_AttachmentTyp = CInt(rAttachment.Item("AttachmentTyp"))
                        If Me.GetAttachment() Then
                            ' Only attachments of type Sonstiges are filed with the email flag;
                            ' pictures and every other type pass False.
                            Dim blnEmail As Boolean = m_AttachmentTyp = AttachmentTyp.Sonstiges
                            ' A later failing attachment does not reset the flag, so one success
                            ' is enough for a True result.
                            If CBool(Me.AttachmentsAblegen(blnEmail)) Then
                                blnEnde = True
                            End If
                        End If
                        i += 1
                    Next
                Else
                    If App.IsDebug Then
                    End If
                End If
                Return blnEnde
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try
        End Function

        Private Function Senden() As Boolean
            Try
                If Not m_clsEvrovanWarenKorb Is Nothing Then
                    Dim myCmd As New SqlCommand
                    m_rc = 0
                    ' The 120-space value gives the in/out @FehlerTxt parameter its length,
                    ' because AddWithValue sizes string parameters from their value, so the
                    ' returned error text fits in 120 characters.
                    m_FehlerTxt = Space(120)

                    myCmd.Connection = RegieAuftrag.SqlConnector.GetSqlCon
                    myCmd.CommandTimeout = 180
                    myCmd.CommandType = CommandType.StoredProcedure
                    myCmd.CommandText = "NotebookAbgleich_SendeAttachment"
                    myCmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsEvrovanWarenKorb.Evrovan_ServerNr)
                    myCmd.Parameters.AddWithValue("@MDEVersion", App.Globals.ProgrammVersion)
                    myCmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsEvrovanWarenKorb.Evrovan_KdNr)
                    myCmd.Parameters.AddWithValue("@MitarbeiterNr", m_clsEvrovanWarenKorb.MitarbeiterNrFld)
                    myCmd.Parameters.AddWithValue("@Benutzer", m_clsEvrovanWarenKorb.Benutzer)
                    myCmd.Parameters.AddWithValue("@Passwort", m_clsEvrovanWarenKorb.Passwort)
                    myCmd.Parameters.AddWithValue("@Sendmail", SendMail)
                    myCmd.Parameters.AddWithValue("@AuftragsGUID", m_AuftragsGUID)
                    myCmd.Parameters.AddWithValue("@AttachmentTyp", m_AttachmentTyp)
                    ' An empty description is sent as "Dokumente".
                    myCmd.Parameters.AddWithValue("@Bezeichnung", UtilString.NZ(m_Bezeichnung, "Dokumente"))
                    myCmd.Parameters.AddWithValue("@Dateiname", m_Dateiname)
                    ' The GUID is sent as in/out NVarChar(36); with any other location an empty
                    ' string goes out whatever m_AttachmentGUID holds.
                    Dim parAttachmentGUID = New SqlParameter("@AttachmentGUID", SqlDbType.NVarChar, 36)
                    If m_Standort = AuftragsTyp.RegieAuftrag Then
                        parAttachmentGUID.Value = UtilString.NZ(m_AttachmentGUID)
                    ElseIf m_Standort = AuftragsTyp.WebWertBrief Then
                        parAttachmentGUID.Value = UtilString.NZ(m_AttachmentGUID)
                    Else
                        parAttachmentGUID.Value = ""
                    End If
                    myCmd.Parameters.Add(parAttachmentGUID)
                    myCmd.Parameters("@AttachmentGUID").Direction = ParameterDirection.InputOutput

                    myCmd.Parameters.AddWithValue("@rc", m_rc)
                    myCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
                    myCmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                    myCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

                    myCmd.ExecuteNonQuery()

                    ' Null output values become 0 and an empty string through the NZ helpers
                    ' before the code checks them.
                    m_rc = UtilInt.NZ(myCmd.Parameters("@rc").Value)
                    m_FehlerTxt = UtilString.NZ(myCmd.Parameters("@FehlerTxt").Value)
                    If m_rc = 0 Then
                        Return True
                    Else
                        ' The server's error text is shown to the user and the caller only gets
                        ' False.
                        EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureCritical, "Dokumente - Fehler bei der Verbindung")
                        Return False
                    End If
                Else
                    m_FehlerTxt = "Es wurde kein gültiger Warenkorb übergeben - senden nicht möglich"
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureCritical, "Dokumente - Fehler bei der Verbindung")
                    Return False
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Has no As clause, so it returns Object; callers convert the result with CBool.
        ''' </summary>
        Private Function StartSenden(ByVal DateinameMitPfad As String)
            Try
                ' An empty path returns False at once, without copying anything or contacting the
                ' server.
                If Not UtilString.IsStringLeer(DateinameMitPfad) Then
                    Dim strFile As String = UtilDienst.GetFileName(DateinameMitPfad)
                    If Not FileIO.FileSystem.DirectoryExists(GetÜbertragungsVerzeichnis(VerzeichnisSicht.VomClient)) Then FileIO.FileSystem.CreateDirectory(GetÜbertragungsVerzeichnis(VerzeichnisSicht.VomClient))
                    Dim strCopy As String = GetÜbertragungsVerzeichnis(VerzeichnisSicht.VomClient) & strFile
                    ' FileSystem.CopyFile does not overwrite by default and would throw if the
                    ' target existed, so an older copy with the same name is deleted first.
                    If FileIO.FileSystem.FileExists(strCopy) Then FileIO.FileSystem.DeleteFile(strCopy)
                    FileIO.FileSystem.CopyFile(DateinameMitPfad, strCopy)
                    ' The directory is concatenated directly, so it must end in a path separator;
                    ' for example "C:\Fotos\a.png" is copied to the client view plus "a.png", and
                    ' the server is told the server view plus "a.png".
                    Me.m_Dateiname = GetÜbertragungsVerzeichnis(VerzeichnisSicht.VomServer) & strFile
                    Me.m_Bezeichnung = "Dokument"
                    Return Me.Senden
                Else
                    Return False
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)

                Return False
            End Try
        End Function

        ''' <summary>
        ''' Uploads the pictures (*.png, *.jpg) and the documents (*.doc*, *.pdf) from one
        ''' directory, and archives each file that uploaded successfully under VorgangsNummer.
        ''' </summary>
        Private Function DokumenteSenden(ByVal SourceVerz As String) As Boolean
            Dim blnEnde = True
            Try
                ' If the directory holds no files, nothing is sent and the result is still True.
                If GetAnzDateienImVerzeichnis(SourceVerz) > 0 Then
                    Dim di As New IO.DirectoryInfo(SourceVerz)
                    Dim aryFi As IO.FileInfo() = di.GetFiles("*.png")
                    ' The type is set before each extension group because Senden reads
                    ' m_AttachmentTyp for every file in the group.
                    m_AttachmentTyp = AttachmentTyp.Bild
                    For Each fi As FileInfo In aryFi
                        If CBool(Me.StartSenden(fi.FullName)) Then
                            ' Only files the server accepted are passed to
                            ' PostausgangsDateiSichern; a failed file stays where it is.
                            Call AuftragsDaten.PostausgangsDateiSichern(Me.VorgangsNummer, fi.FullName)
                        End If
                    Next
                    aryFi = di.GetFiles("*.jpg")
                    m_AttachmentTyp = AttachmentTyp.Bild
                    For Each fi As FileInfo In aryFi
                        If CBool(Me.StartSenden(fi.FullName)) Then
                            Call AuftragsDaten.PostausgangsDateiSichern(Me.VorgangsNummer, fi.FullName)
                        End If
                    Next
                    m_AttachmentTyp = AttachmentTyp.Sonstiges
                    ' The trailing wildcard also matches extensions that start with "doc", such as
                    ' .docx; files with extensions outside the four patterns are never sent.
                    aryFi = di.GetFiles("*.doc*")
                    For Each fi As FileInfo In aryFi
                        If CBool(Me.StartSenden(fi.FullName)) Then
                            Call AuftragsDaten.PostausgangsDateiSichern(Me.VorgangsNummer, fi.FullName)
                        End If
                    Next
                    m_AttachmentTyp = AttachmentTyp.Sonstiges
                    aryFi = di.GetFiles("*.pdf")
                    For Each fi As FileInfo In aryFi
                        If CBool(Me.StartSenden(fi.FullName)) Then
                            Call AuftragsDaten.PostausgangsDateiSichern(Me.VorgangsNummer, fi.FullName)
                        End If
                    Next

                End If
                ' Failed uploads of single files do not change the result; only an exception gives
                ' False.
                Return blnEnde
            Catch ex As Exception
                MsgBox("DokumenteSenden:" & ex.ToString)
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Works through the queued rows of KT_ABA_Attachments; for each row it sets the order GUID
        ''' and number, sends that order's documents, then marks the row as sent by its ID.
        ''' </summary>
        Public Sub DokumenteSendenVomNote()
            Dim objData As New KT_ABA_Attachments   ' Daten für Zugriff auf DB.KT_ABA_Attachments
            Dim t As DataTable = objData.ZuSendendt
            If Not t Is Nothing AndAlso t.Rows.Count > 0 Then
                For Each row As DataRow In t.Rows
                    ' The location is fixed to WebWertBrief for every queued row, so the
                    ' attachment GUID is passed on, and the instance keeps this location after the
                    ' loop.
                    m_Standort = AuftragsTyp.WebWertBrief
                    m_AuftragsGUID = UtilString.NZ(row.Item("AuftragGUID"))
                    VorgangsNummer = UtilString.NZ(row.Item("Nummer"))
                    DokumenteSenden()
                    objData.ID = UtilInt.NZ(row.Item("ID"))
                    ' The row is marked as sent whatever DokumenteSenden returned.
                    objData.GesendetSetzen()
                Next
            End If

        End Sub
        ''' <summary>
        ''' Sends the files in the order's send directory, then every standard document of the
        ''' Kundendienst section whose file exists.
        ''' </summary>
        Public Function DokumenteSenden() As Boolean
            Dim blnEnde = True
            Try
                Dim strSourceVerz = GetDocSendeVerzeichnis(VorgangsNummer)
                ' The Boolean from the directory pass is ignored; this method returns True unless
                ' an exception occurs.
                Call DokumenteSenden(strSourceVerz)

                Dim colDoks As New Quatero.Dokumente.Daten.Sätze.Standard_Dokumente_Verarbeiten
                colDoks.Programmteil = Quatero.Dokumente.Daten.Sätze.Dokumente.Programmteile.Kundendienst
                ' StandardDokumenteColErzeugen must run before the loop, because it fills
                ' colDokumenteEinesProgTeils for the section set above.
                colDoks.StandardDokumenteColErzeugen()

                For Each objDok As Quatero.Dokumente.Daten.Sätze.Dokumente In colDoks.colDokumenteEinesProgTeils

                    ' Each path goes through GetDateinameAllgemein before the check; a missing
                    ' file produces a message and the loop moves on to the next document.
                    If FileIO.FileSystem.FileExists(App.ProgPfad.GetDateinameAllgemein(objDok.PfadMitDatei)) = True Then
                        ' Standard documents are sent with whatever m_AttachmentTyp was left over,
                        ' which is Sonstiges once the directory pass ran its loops, and they are
                        ' not archived.
                        StartSenden(App.ProgPfad.GetDateinameAllgemein(objDok.PfadMitDatei))
                    Else
                        EvrovanMsgBox.Show("Bitte prüfen Sie Ihre Dokumente. Die Datei: " & objDok.PfadMitDatei & " konnte nicht gefunden werden")
                    End If
                Next

            Catch ex As Exception
                MsgBox("DokumenteSenden:" & ex.ToString)
                Return False
            End Try
            Return blnEnde
        End Function

        ''' <summary>
        ''' Sets only the basket, so the location stays at the global default and the order GUID and
        ''' number remain unset until assigned.
        ''' </summary>
        Public Sub New(ByVal clsEvrovanWarenKorb As EvrovanWarenKorb)
            m_clsEvrovanWarenKorb = clsEvrovanWarenKorb
        End Sub

        ''' <summary>
        ''' Sets the basket, order number, location and order GUID that Senden later passes to the
        ''' server.
        ''' </summary>
        Public Sub New(ByVal clsEvrovanWarenKorb As EvrovanWarenKorb, ByVal Vorgang As String, ByVal Standort As AuftragsTyp, ByVal AuftragsGUID As String)
            m_Standort = Standort
            m_clsEvrovanWarenKorb = clsEvrovanWarenKorb
            m_AuftragsGUID = AuftragsGUID
            VorgangsNummer = Vorgang
        End Sub
    End Class

    Partial Public Class Stammdaten
        ''' <summary>
        ''' Supplies the connection identity and credentials for both stored procedure calls of this
        ''' class.
        ''' </summary>
        Protected m_clsEvrovanWarenKorb As EvrovanWarenKorb
        Private m_rc As Long
        Private m_FehlerTxt As String
        Public Property StammdatenTyp As StammdatenTyp
        Public Property PackTyp As PackTyp
        Public Property EmpfangsVerzeichnis As String
        ''' <summary>
        ''' Declared without a type and therefore Object; SendeStammDaten converts it to String when
        ''' it needs it as message text.
        ''' </summary>
        Public Property Bezeichnung

        ''' <summary>
        ''' Also untyped; EmpfangeStammDaten overwrites it with the file name the server returns.
        ''' </summary>
        Public Property strStammZipDateiName


        ''' <summary>
        ''' Uploads the package named in strStammZipDateiName through
        ''' NotebookAbgleich_SendeStammdaten and reports success or the server's error text to the
        ''' user.
        ''' </summary>
        Public Function SendeStammDaten(Optional Anzahl As Integer = 0, Optional Meldungstext As String = "") As Boolean
            Try
                Dim myCmd As New SqlCommand
                m_rc = 0
                m_FehlerTxt = Space(120)

                myCmd.Connection = RegieAuftrag.SqlConnector.GetSqlCon
                myCmd.CommandTimeout = 180
                myCmd.CommandType = CommandType.StoredProcedure
                myCmd.CommandText = "NotebookAbgleich_SendeStammdaten"
                myCmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsEvrovanWarenKorb.Evrovan_ServerNr)
                myCmd.Parameters.AddWithValue("@MDEVersion", App.Globals.ProgrammVersion)
                myCmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsEvrovanWarenKorb.Evrovan_KdNr)
                myCmd.Parameters.AddWithValue("@MitarbeiterNr", m_clsEvrovanWarenKorb.MitarbeiterNrFld)
                myCmd.Parameters.AddWithValue("@Benutzer", m_clsEvrovanWarenKorb.Benutzer)
                myCmd.Parameters.AddWithValue("@Passwort", m_clsEvrovanWarenKorb.Passwort)
                myCmd.Parameters.AddWithValue("@StammdatenTyp", Me.StammdatenTyp)
                myCmd.Parameters.AddWithValue("@PackTyp", Me.PackTyp)
                ' An empty description is sent as "EVROVAN_Stammdaten".
                myCmd.Parameters.AddWithValue("@Bezeichnung", UtilString.NZ(Me.Bezeichnung, "EVROVAN_Stammdaten"))
                myCmd.Parameters.AddWithValue("@Dateiname", Me.strStammZipDateiName)
                myCmd.Parameters.AddWithValue("@rc", m_rc)
                myCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
                myCmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                myCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

                myCmd.ExecuteNonQuery()

                m_rc = UtilInt.NZ(myCmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(myCmd.Parameters("@FehlerTxt").Value)
                ' An empty message text falls back to Bezeichnung, so the success message always
                ' names something the caller set.
                If UtilString.IsStringLeer(Meldungstext) Then
                    Meldungstext = CType(Me.Bezeichnung, String)
                End If
                If m_rc = 0 Then
                    ' For example Anzahl 5 and Meldungstext "Artikel" show "Stammdaten:5 Artikel
                    ' wurden erfolgreich übertragen"; with Anzahl 0 the count is left out.
                    If Anzahl > 0 Then
                        EvrovanMsgBox.Show("Stammdaten:" & Anzahl.ToString & " " & Meldungstext & " wurden erfolgreich übertragen", EvrovanMsgBoxStyle.PictureInformation, "Stammdaten auf Webservice")
                    Else
                        EvrovanMsgBox.Show("Stammdaten:" & Meldungstext & " wurden erfolgreich übertragen", EvrovanMsgBoxStyle.PictureInformation, "Stammdaten auf Webservice")
                    End If
                    Return True
                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureCritical, "Sende Stammdaten - Fehler bei der Verbindung")
                    Return False
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)

                Return False
            End Try

        End Function
        ''' <summary>
        ''' Asks the server through NotebookAbgleich_GetStammdaten for the package of this
        ''' StammdatenTyp, passing EmpfangsVerzeichnis as the target directory, and reads back the
        ''' file name and pack type.
        ''' </summary>
        Public Function EmpfangeStammDaten() As Boolean
            Try
                Dim myCmd As New SqlCommand
                m_rc = 0
                m_FehlerTxt = Space(120)
                ' The 120 spaces size the in/out @Dateiname parameter, so the returned file name
                ' can be up to 120 characters long.
                Me.strStammZipDateiName = Space(120)
                myCmd.Connection = RegieAuftrag.SqlConnector.GetSqlCon
                myCmd.CommandTimeout = 180
                myCmd.CommandType = CommandType.StoredProcedure
                myCmd.CommandText = "NotebookAbgleich_GetStammdaten"
                myCmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsEvrovanWarenKorb.Evrovan_ServerNr)
                myCmd.Parameters.AddWithValue("@MDEVersion", App.Globals.ProgrammVersion)
                myCmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsEvrovanWarenKorb.Evrovan_KdNr)
                myCmd.Parameters.AddWithValue("@MitarbeiterNr", m_clsEvrovanWarenKorb.MitarbeiterNrFld)
                myCmd.Parameters.AddWithValue("@Benutzer", m_clsEvrovanWarenKorb.Benutzer)
                myCmd.Parameters.AddWithValue("@Passwort", m_clsEvrovanWarenKorb.Passwort)
                myCmd.Parameters.AddWithValue("@StammdatenTyp", Me.StammdatenTyp)
                myCmd.Parameters.AddWithValue("@Directory", Me.EmpfangsVerzeichnis)
                myCmd.Parameters.AddWithValue("@Dateiname", Me.strStammZipDateiName)
                myCmd.Parameters("@Dateiname").Direction = ParameterDirection.InputOutput
                myCmd.Parameters.AddWithValue("@PackTyp", Me.PackTyp)
                myCmd.Parameters("@PackTyp").Direction = ParameterDirection.InputOutput
                myCmd.Parameters.AddWithValue("@rc", m_rc)
                myCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
                myCmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                myCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

                myCmd.ExecuteNonQuery()

                m_rc = UtilInt.NZ(myCmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(myCmd.Parameters("@FehlerTxt").Value)
                ' File name and pack type are taken over before @rc is checked, so they change
                ' even when the call reports an error.
                Me.strStammZipDateiName = UtilString.NZ((myCmd.Parameters("@Dateiname").Value))
                Me.PackTyp = UtilInt.NZ((myCmd.Parameters("@Packtyp").Value))
                If m_rc = 0 Then
                    EvrovanMsgBox.Show("Stammdaten:" & Me.Bezeichnung & " wurden erfolgreich empfangen", EvrovanMsgBoxStyle.PictureInformation, "Stammdaten vom Webservice abrufen")
                    Return True
                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureCritical, "Stammdaten - Fehler bei der Verbindung")
                    Return False
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)

                Return False
            End Try
        End Function

        ''' <summary>
        ''' The pack type starts as Zip; EmpfangeStammDaten may replace it with the type the server
        ''' returns.
        ''' </summary>
        Public Sub New(ByVal clsEvrovanWarenKorb As EvrovanWarenKorb, ByVal StammDatenArt As StammdatenTyp)
            m_clsEvrovanWarenKorb = clsEvrovanWarenKorb
            Me.StammdatenTyp = StammDatenArt
            Me.PackTyp = Quatero.WebService.TelbeNia.NotebookAbgleich.PackTyp.Zip
        End Sub


        Partial Public Class iPadKonfiguration
            Public Property StammdatenTyp As Integer
            Public Property Bezeichnung As String
            Public Property Dateiname As String
            Private m_Geräte_Nummer As Integer
            Private m_clsStammdaten As Stammdaten
            Private m_rc As Long
            Private m_FehlerTxt As String
            Private m_strKonfigZipDateiName_lokal As String
            Private m_strKonfigZipDateiName_Server As String

            Private Function KonfigPlausiChecken(ByVal r As DataRow) As Boolean
                Return True
            End Function

            ''' <summary>
            ''' Looks up the dealer record keyed by the global Web_ABA_HKZ_GC setting and, if it is
            ''' found, writes its firm and customer numbers into the ByRef arguments.
            ''' </summary>
            Private Sub GC_Daten_lesen(ByRef GC_Firmennummer As String, ByRef GC_KundenNummer As String)
                Dim objGCData As New Quatero.Artikel.Daten.Sätze.Händler_DatanormOnline

                ' If Lesen fails, both arguments keep the values the caller passed in.
                If objGCData.Lesen(UtilString.NZ(VorgabenVerwalten.globalVorgaben.Web_ABA_HKZ_GC)) Then


                    GC_Firmennummer = UtilString.NZ(objGCData.FirmenNummer)
                    GC_KundenNummer = UtilString.NZ(objGCData.KundenNummer, "")

                End If
            End Sub
        End Class
    End Class
End Class
