' Exchanges work-order baskets between this program and a remote order list, using stored
' procedures on the connection from RegieAuftrag.SqlConnector. HoleSelektierteAufträge picks the
' rows flagged Verarbeiten, checks each row's status against the current location (m_Standort) and
' calls GetAuftrag, which downloads and stores the basket named by m_xmlGUID. SendeAuftrag uploads
' either a full serialized basket, with equipment and measurement XML when present, or only a
' status. It sends only a status when Warenkorb_Status_Update has set m_Warenkorb to Nothing for
' the call. The public status setters all go through AuftragStatusAufWebServiceSetzen, and
' Get_UGLDaten fetches UGL data into m_UGL_Warenkorb. Every call overwrites the shared fields m_rc
' and m_FehlerTxt, so read them right after the call.
Imports Quatero
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.WebService.TelbeNia.WarenkorbXML

Partial Public Class EvrovanWarenKorb

    Partial Public Class AuftragsDaten


        ''' <summary>
        ''' Sends the basket, or only a status when m_Warenkorb is Nothing. The default status is
        ''' Neu.
        ''' </summary>
        Private Function SendeAuftrag(Optional ByVal Status As WebService.TelbeNia.NotebookAbgleich.StatusTyp = WebService.TelbeNia.NotebookAbgleich.StatusTyp.Neu) As Boolean
            Try
                ' The flag chooses the stored procedure further down. It can only become True when
                ' a basket is present and the location is IPad, or Notebook with the global
                ' setting enabled.
                Dim blnMitAusstattungUndMesswerten As Boolean = False
                Dim AS_XML As String = ""
                Dim MW_XML As String = ""
                ' When m_Warenkorb is Nothing, which is the status-only call from
                ' Warenkorb_Status_Update, no XML is collected and the plain procedure is used.
                If Not IsNothing(m_Warenkorb) Then
                    ' The inner And is not short-circuiting, so globalVorgaben() is evaluated
                    ' whenever the location is not IPad, including locations other than Notebook.
                    If m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.IPad OrElse (m_Standort = Quatero.WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Notebook And VorgabenVerwalten.globalVorgaben().Warenkorb_MitAusstattungUndMessewerteSenden) Then
                        If m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.IPad Then
                            ' On IPad the equipment and measurement XML are built from the
                            ' basket's offer number and order GUID.
                            Dim clsABA_AM As New AusstattungUndMesswerte(True, m_Warenkorb.Angebotsnummer, m_Warenkorb.AuftragsGUID)
                            AS_XML = clsABA_AM.GetAusstattungWarenkorb
                            MW_XML = clsABA_AM.GetMesswerteWarenkorb
                        Else
                            'Alte Daten ohne Rahmen
                            Dim AS_Neu As Integer = RegieAuftrag.SqlConnector.DLookUp("AusstattungsNummer", "Kleinteilkopf", "Nummer='" & Replace(UtilString.NZ(m_Warenkorb.Angebotsnummer, ""), "'", "''") & "'")
                            ' XML is only built when NumLeer reports the looked-up number as not
                            ' empty. Otherwise both strings stay "" and the flag below stays
                            ' False.
                            If Not UtilDouble.NumLeer(AS_Neu) Then
                                Dim clsAM As New AusstattungUndMesswerte(True)
                                clsAM.AussatattungsNummer = AS_Neu

                                AS_XML = clsAM.GetAusstattungWarenkorb
                                MW_XML = clsAM.GetMesswerteWarenkorb
                            End If
                        End If

                        ' The flag is True as soon as either XML is non-empty. For example, with
                        ' no equipment XML but some measurement XML, the extended procedure is
                        ' used and @Ausstattung is sent as "".
                        blnMitAusstattungUndMesswerten = Not IsStringLeer(AS_XML) Or Not IsStringLeer(MW_XML)
                    End If
                End If

                ' An employee number of 0 is replaced by 1 before the plausibility check, so
                ' neither the check nor @MitarbeiterNr ever sees 0.
                If m_clsEvrovanWarenKorb.MitarbeiterNrFld = 0 Then
                    m_clsEvrovanWarenKorb.MitarbeiterNrFld = 1
                End If

                ' If the plausibility check fails, the method returns False before any database
                ' contact.
                If Not AuftragPlausiChecken() Then
                    Return False
                End If
                Dim cmd As New SqlClient.SqlCommand

                ' Gives the in/out error-text parameter a 120-character starting value, because no
                ' explicit size is declared for it.
                m_FehlerTxt = Space(120)

                cmd.Connection = RegieAuftrag.SqlConnector.GetSqlCon
                ' Allows the procedure up to 180 seconds.
                cmd.CommandTimeout = 180
                cmd.CommandType = CommandType.StoredProcedure

                ' The @Ausstattung and @Messwerte parameters are only added for
                ' NotebookAbgleich_SendeAuftrag2. Empty XML is normalized to "".
                If blnMitAusstattungUndMesswerten Then
                    cmd.CommandText = "NotebookAbgleich_SendeAuftrag2"

                    If IsStringLeer(AS_XML) Then
                        cmd.Parameters.AddWithValue("@Ausstattung", "")
                    Else
                        cmd.Parameters.AddWithValue("@Ausstattung", AS_XML)
                    End If

                    If IsStringLeer(MW_XML) Then
                        cmd.Parameters.AddWithValue("@Messwerte", "")
                    Else
                        cmd.Parameters.AddWithValue("@Messwerte", MW_XML)
                    End If
                Else
                    cmd.CommandText = "NotebookAbgleich_SendeAuftrag"
                End If

                cmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsEvrovanWarenKorb.Evrovan_ServerNr)
                cmd.Parameters.AddWithValue("@MDEVersion", App.Globals.ProgrammVersion)
                cmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsEvrovanWarenKorb.Evrovan_KdNr)
                cmd.Parameters.AddWithValue("@MitarbeiterNr", m_clsEvrovanWarenKorb.MitarbeiterNrFld)

                cmd.Parameters.AddWithValue("@FuerMitarbeiterNr", m_clsEvrovanWarenKorb.FuerMitarbeiterNrFld)

                cmd.Parameters.AddWithValue("@Benutzer", m_clsEvrovanWarenKorb.Benutzer)
                cmd.Parameters.AddWithValue("@Passwort", m_clsEvrovanWarenKorb.Passwort)

                ' In a status-only call the basket parameter is an empty string.
                If IsNothing(m_Warenkorb) Then
                    cmd.Parameters.AddWithValue("@Warenkorb", "")
                Else
                    cmd.Parameters.AddWithValue("@Warenkorb", m_Warenkorb.Serialize)
                End If

                cmd.Parameters.AddWithValue("@Status", Status)

                ' On IPad the shared object's AuftragsTyp is overwritten with IPad, and the change
                ' stays in place for later calls.
                If m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.IPad Then
                    m_clsEvrovanWarenKorb.AuftragsTyp = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.IPad
                End If
                cmd.Parameters.AddWithValue("@Typ", m_clsEvrovanWarenKorb.AuftragsTyp)

                ' Declared with an explicit length of 36, the length of a hyphenated GUID string,
                ' so the procedure can hand back a GUID. It starts with the currently held
                ' m_AuftragsGUID.
                Dim tmp_Parameter As New SqlClient.SqlParameter("@AuftragsGUID", SqlDbType.NVarChar, 36)
                tmp_Parameter.Value = m_AuftragsGUID
                cmd.Parameters.Add(tmp_Parameter)
                cmd.Parameters("@AuftragsGUID").Direction = ParameterDirection.InputOutput

                cmd.Parameters.AddWithValue("@rc", m_rc)
                cmd.Parameters("@rc").Direction = ParameterDirection.InputOutput

                cmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                cmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

                cmd.ExecuteNonQuery()

                ' NZ turns DBNull results into 0 and "", so a procedure that leaves @rc unset
                ' counts as success.
                m_rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(cmd.Parameters("@FehlerTxt").Value)

                ' A GUID returned by the procedure is adopted only when none was held before. An
                ' existing m_AuftragsGUID is never replaced here.
                If UtilString.IsStringLeer(m_AuftragsGUID) Then
                    If Not UtilString.IsStringLeer(tmp_Parameter.Value) Then
                        m_AuftragsGUID = UtilString.NZ(tmp_Parameter.Value)
                    End If
                End If

                ' A return code of 0 means success. Any other code shows the returned error text
                ' and logs the code as critical.
                If m_rc = 0 Then
                    SendeAuftrag = True
                    ProgLog.Anlegen(ProgLog.EvrovanModul.ABA_Online, "Aufträge Senden", ProgLog.Wichtigkeit.unkritisch)
                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.DefaultButtonYes + EvrovanMsgBoxStyle.PictureCritical + vbOKOnly, "Sende Auftrag - Fehler bei der Verbindung")
                    ProgLog.Anlegen(ProgLog.EvrovanModul.ABA_Online, "Aufträge Senden - Fehler: " & m_rc.ToString, ProgLog.Wichtigkeit.kritisch)
                    SendeAuftrag = False
                End If
            Catch ex As Exception
                ' Any exception is shown in full to the user and the send counts as failed.
                MsgBox(ex.ToString)
                SendeAuftrag = False
            End Try

        End Function

        ''' <summary>
        ''' Downloads UGL data through EvrovanService_UGL_Download, using the dealer access data
        ''' stored under record "0001". URL, DateiName and Size are passed through unchanged. On
        ''' success the returned basket is stored in m_UGL_Warenkorb before UGL_PositionenEinfügen
        ''' is called with VorgangsNummer.
        ''' </summary>
        Public Function Get_UGLDaten(ByVal VorgangsNummer As String, URL As String, DateiName As String, Size As Integer) As Boolean
            Try

                Dim HändlerDatanormOnline As New Artikel.Daten.Sätze.Händler_DatanormOnline

                ' If record "0001" cannot be read, the user is told to fetch the device
                ' configuration again and no database call is made.
                If Not HändlerDatanormOnline.Lesen("0001") Then
                    EvrovanMsgBox.Show("Es wurden keinen Zugangsdaten für eine Online Abfrage gefunden. Diese müssen vom Büro angelegt werden -> Dann rufen Sie bitte die Gerätekonfiguration erneut ab")
                    Return False
                End If

                ' Company number, user, password and customer number must all be filled. OrElse
                ' stops at the first empty field.
                If IsStringLeer(HändlerDatanormOnline.FirmenNummer) OrElse IsStringLeer(HändlerDatanormOnline.Benutzer_IDS) OrElse IsStringLeer(HändlerDatanormOnline.Passwort_IDS) OrElse IsStringLeer(HändlerDatanormOnline.KundenNummer_IDS) Then
                    EvrovanMsgBox.Show("Es wurden nicht alle Zugangsdaten für eine Online Abfrage angegeben. Diese müssen vom Büro vollständig eingetragen werden -> Dannach rufen Sie bitte die Gerätekonfiguration erneut ab")
                    Return False
                End If

                Dim cmd As New SqlClient.SqlCommand

                m_FehlerTxt = Space(120)

                cmd.Connection = RegieAuftrag.SqlConnector.GetSqlCon
                cmd.CommandTimeout = 180
                cmd.CommandType = CommandType.StoredProcedure

                cmd.CommandText = "EvrovanService_UGL_Download"

                cmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsEvrovanWarenKorb.Evrovan_ServerNr)
                cmd.Parameters.AddWithValue("@SoapTimeout", 3000)
                cmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsEvrovanWarenKorb.Evrovan_KdNr)
                cmd.Parameters.AddWithValue("@Size", Size)
                cmd.Parameters.AddWithValue("@FirmenNr", HändlerDatanormOnline.FirmenNummer)
                cmd.Parameters.AddWithValue("@Version", m_clsEvrovanWarenKorb.MDEVersion)
                cmd.Parameters.AddWithValue("@URL", URL)
                cmd.Parameters.AddWithValue("@Dateiname", DateiName)
                cmd.Parameters.AddWithValue("@Username", HändlerDatanormOnline.Benutzer_IDS)
                cmd.Parameters.AddWithValue("@Passwort", HändlerDatanormOnline.Passwort_IDS)
                cmd.Parameters.AddWithValue("@SHKConnect_Kdnr", HändlerDatanormOnline.KundenNummer_IDS)

                cmd.Parameters.AddWithValue("@rc", m_rc)
                cmd.Parameters("@rc").Direction = ParameterDirection.InputOutput

                ' m_FehlerAnzahl is reset to 0 and sent as an in/out parameter, but it is not read
                ' back after the call.
                m_FehlerAnzahl = 0
                cmd.Parameters.AddWithValue("@FehlerAnzahl", m_FehlerAnzahl)
                cmd.Parameters("@FehlerAnzahl").Direction = ParameterDirection.InputOutput

                cmd.Parameters.AddWithValue("@Fehlertxt", m_FehlerTxt)
                cmd.Parameters("@Fehlertxt").Direction = ParameterDirection.InputOutput

                ' A size of -1 makes the parameter nvarchar(max), so the returned basket XML is
                ' not cut to a fixed length. It starts as "".
                cmd.Parameters.Add("@Warenkorb", SqlDbType.NVarChar, -1)
                cmd.Parameters("@Warenkorb").Value = ""
                cmd.Parameters("@Warenkorb").Direction = ParameterDirection.InputOutput

                cmd.ExecuteNonQuery()

                m_rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(cmd.Parameters("@Fehlertxt").Value)

                If m_rc = 0 Then
                    ' The result is only deserialized when the return code is 0. The stored basket
                    ' is in place before positions are inserted into the given Vorgang.
                    m_UGL_Warenkorb = WebService.TelbeNia.WarenkorbXML.Warenkorb.Deserialize(cmd.Parameters("@Warenkorb").Value)
                    UGL_PositionenEinfügen(VorgangsNummer)

                    ProgLog.Anlegen(ProgLog.EvrovanModul.ABA_Online, "UGL Daten abgerufen", ProgLog.Wichtigkeit.unkritisch)

                    Return True
                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.DefaultButtonYes + EvrovanMsgBoxStyle.PictureCritical + vbOKOnly, "UGL Daten abrufen - Fehler bei der Verbindung")
                    ProgLog.Anlegen(ProgLog.EvrovanModul.ABA_Online, "UGS Daten abgerufen - Fehler: " & m_rc.ToString, ProgLog.Wichtigkeit.kritisch)
                    Return False
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Downloads the basket named by m_xmlGUID, which the caller must set first, as
        ''' HoleSelektierteAufträge does for each row. On success it replaces m_Warenkorb, runs
        ''' Warenkorb_DatenVerarbeiten, and stores any equipment and measurement data in the way
        ''' that matches the location.
        ''' </summary>
        Private Function GetAuftrag() As Boolean
            Try

                Dim cmd As New SqlClient.SqlCommand

                m_FehlerTxt = Space(120)

                cmd.Connection = RegieAuftrag.SqlConnector.GetSqlCon
                cmd.CommandTimeout = 180
                cmd.CommandType = CommandType.StoredProcedure

                cmd.CommandText = "NotebookAbgleich_GetAuftrag"

                cmd.Parameters.AddWithValue("@Evrovan_ServerNr", m_clsEvrovanWarenKorb.Evrovan_ServerNr)
                cmd.Parameters.AddWithValue("@MDEVersion", App.Globals.ProgrammVersion)
                cmd.Parameters.AddWithValue("@Evrovan_Kdnr", m_clsEvrovanWarenKorb.Evrovan_KdNr)
                cmd.Parameters.AddWithValue("@MitarbeiterNr", m_clsEvrovanWarenKorb.MitarbeiterNrFld)
                cmd.Parameters.AddWithValue("@Benutzer", m_clsEvrovanWarenKorb.Benutzer)
                cmd.Parameters.AddWithValue("@Passwort", m_clsEvrovanWarenKorb.Passwort)
                cmd.Parameters.AddWithValue("@xmlGUID", m_xmlGUID)

                ' The basket, equipment and measurement outputs are all nvarchar(max) in/out
                ' parameters that start as "", so large XML comes back whole.
                cmd.Parameters.Add("@Warenkorb", SqlDbType.NVarChar, -1)
                cmd.Parameters("@Warenkorb").Value = ""
                cmd.Parameters("@Warenkorb").Direction = ParameterDirection.InputOutput

                cmd.Parameters.Add("@Ausstattung", SqlDbType.NVarChar, -1)
                cmd.Parameters("@Ausstattung").Value = ""
                cmd.Parameters("@Ausstattung").Direction = ParameterDirection.InputOutput

                cmd.Parameters.Add("@Messwerte", SqlDbType.NVarChar, -1)
                cmd.Parameters("@Messwerte").Value = ""
                cmd.Parameters("@Messwerte").Direction = ParameterDirection.InputOutput


                cmd.Parameters.AddWithValue("@rc", m_rc)
                cmd.Parameters("@rc").Direction = ParameterDirection.InputOutput

                cmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                cmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

                cmd.ExecuteNonQuery()

                m_rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(cmd.Parameters("@FehlerTxt").Value)

                If m_rc = 0 Then
                    ' The downloaded basket replaces m_Warenkorb and is processed by
                    ' Warenkorb_DatenVerarbeiten before its attachments are stored.
                    m_Warenkorb = WebService.TelbeNia.WarenkorbXML.Warenkorb.Deserialize(cmd.Parameters("@Warenkorb").Value)
                    Dim XMLGUID As String = m_Warenkorb.AuftragsGUID

                    Warenkorb_DatenVerarbeiten()

                    ' Attachments are handled on IPad, or whenever the global setting is on. With
                    ' the setting on at a location that is neither Notebook nor IPad, nothing is
                    ' stored.
                    If VorgabenVerwalten.globalVorgaben().Warenkorb_MitAusstattungUndMessewerteSenden Or m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.IPad Then
                        If m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Notebook Then
                            ' On Notebook the GUID and offer number are passed in that order, and
                            ' equipment and measurements are each written only when their XML is
                            ' non-empty.
                            Dim clsABA_AM As New AusstattungUndMesswerte(True, m_Warenkorb.AuftragsGUID, m_Warenkorb.Angebotsnummer)

                            clsABA_AM.Ausstattung = cmd.Parameters("@Ausstattung").Value
                            clsABA_AM.Messwerte = cmd.Parameters("@Messwerte").Value

                            If Not UtilString.IsStringLeer(clsABA_AM.Ausstattung) Then
                                clsABA_AM.SetAusstattungWarenkorb()
                            End If

                            If Not UtilString.IsStringLeer(clsABA_AM.Messwerte) Then
                                clsABA_AM.SetMesswerteWarenkorb()
                            End If
                        ElseIf m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.IPad Then
                            ' On IPad both XML values go to KT_ABA_Notebook and are written with
                            ' Schreibart Alles, whether or not they are empty.
                            Dim clsABA_AM As New KT_ABA_Notebook(m_Warenkorb.AuftragsGUID, m_Warenkorb.Angebotsnummer)
                            clsABA_AM.AusstattungXML = cmd.Parameters("@Ausstattung").Value
                            clsABA_AM.MesswerteXML = cmd.Parameters("@Messwerte").Value
                            clsABA_AM.Schreiben(KT_ABA_Notebook.eSchreibart.Alles)
                        End If

                    End If

                    ProgLog.Anlegen(ProgLog.EvrovanModul.ABA_Online, "Aufträge abrufen", ProgLog.Wichtigkeit.unkritisch)
                    Return True
                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.DefaultButtonYes + EvrovanMsgBoxStyle.PictureCritical + vbOKOnly, "Hole Auftrag - Fehler bei der Verbindung")
                    ProgLog.Anlegen(ProgLog.EvrovanModul.ABA_Online, "Aufträge abrufen - Fehler: " & m_rc.ToString, ProgLog.Wichtigkeit.kritisch)
                    Return False
                End If

            Catch ex As Exception
                ' Unlike the other methods, an exception here returns False without any message,
                ' so the caller only sees the failed result.
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Clears Verarbeiten on every list row of this ProgID first, then sets it only on the
        ''' requested GUID, so HoleSelektierteAufträge fetches just that order. Reversing the two
        ''' updates would leave no row selected.
        ''' </summary>
        Public Function HoleBestimmtenAuftrag(ByVal AuftragGUID As String) As Boolean
            RegieAuftrag.SqlConnector.RunSql("Update Regie_EvrovanWaren_AuftragsListe SET Verarbeiten=0 WHERE ProgID='" & Replace(m_clsEvrovanWarenKorb.ProgID, "'", "''") & "'")
            RegieAuftrag.SqlConnector.RunSql("Update Regie_EvrovanWaren_AuftragsListe SET Verarbeiten=1 WHERE ProgID='" & Replace(m_clsEvrovanWarenKorb.ProgID, "'", "''") & "' AND AuftragsGUID='" & Replace(AuftragGUID, "'", "''") & "'")
            ' The remembered GUID is kept while the fetch runs. HoleSelektierteAufträge resets it
            ' to "" when it finishes, on success and on exception.
            MerkeBestimmtenAuftragGUID = AuftragGUID
            HoleBestimmtenAuftrag = HoleSelektierteAufträge()
        End Function

        ''' <summary>
        ''' Each public status setter below passes its own StatusTyp and default status text to
        ''' AuftragStatusAufWebServiceSetzen, always with AuftragStornieren set to False.
        ''' </summary>
        Public Sub Auftrag_AufTeilerledigtSetzen_Note(ByVal GeräteNummer As Integer, ByVal AuftragGUID As String, ByVal Vorgang As String, Optional ByVal StatusTextFürArbeitsauftrag As String = "teilerled. WEB")
            AuftragStatusAufWebServiceSetzen(WebService.TelbeNia.NotebookAbgleich.StatusTyp.TeilErledigt, GeräteNummer, AuftragGUID, Vorgang, False, StatusTextFürArbeitsauftrag)
        End Sub

        Public Sub Auftrag_AufLeistungErbrachtSetzen_Note(ByVal GeräteNummer As Integer, ByVal AuftragGUID As String, ByVal Vorgang As String, Optional ByVal StatusTextFürArbeitsauftrag As String = "erledigt WEB")
            AuftragStatusAufWebServiceSetzen(WebService.TelbeNia.NotebookAbgleich.StatusTyp.LeistungErbracht, GeräteNummer, AuftragGUID, Vorgang, False, StatusTextFürArbeitsauftrag)
        End Sub

        Public Sub Auftrag_AufGesehenSetzen(ByVal GeräteNummer As Integer, ByVal AuftragGUID As String, ByVal Vorgang As String, Optional ByVal StatusTextFürArbeitsauftrag As String = "in Bearbeitung")
            ' On IPad the caller's text is replaced by the configured text
            ' Web_ABA_NachEmpfang_AufNote.
            If m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.IPad Then
                StatusTextFürArbeitsauftrag = VorgabenVerwalten.globalVorgaben().Web_ABA_NachEmpfang_AufNote
            End If

            AuftragStatusAufWebServiceSetzen(WebService.TelbeNia.NotebookAbgleich.StatusTyp.Gesehen, GeräteNummer, AuftragGUID, Vorgang, False, StatusTextFürArbeitsauftrag)
        End Sub

        Public Sub Auftrag_AufErledigtSetzen(ByVal GeräteNummer As Integer, ByVal AuftragGUID As String, ByVal Vorgang As String, Optional ByVal StatusTextFürArbeitsauftrag As String = "erledigt WEB")
            AuftragStatusAufWebServiceSetzen(WebService.TelbeNia.NotebookAbgleich.StatusTyp.Erledigt, GeräteNummer, AuftragGUID, Vorgang, False, StatusTextFürArbeitsauftrag)
        End Sub


        Public Sub Auftrag_AufArchiviertSetzen(ByVal GeräteNummer As Integer, ByVal AuftragGUID As String, ByVal Vorgang As String, Optional ByVal StatusTextFürArbeitsauftrag As String = "archiviert WEB")
            AuftragStatusAufWebServiceSetzen(WebService.TelbeNia.NotebookAbgleich.StatusTyp.Archiviert, GeräteNummer, AuftragGUID, Vorgang, False, StatusTextFürArbeitsauftrag)
        End Sub

        Public Sub Auftrag_AufStorniertSetzen(ByVal GeräteNummer As Integer, ByVal AuftragGUID As String, ByVal Vorgang As String, Optional ByVal StatusTextFürArbeitsauftrag As String = "storniert WEB")
            AuftragStatusAufWebServiceSetzen(WebService.TelbeNia.NotebookAbgleich.StatusTyp.StorniertVomBuero, GeräteNummer, AuftragGUID, Vorgang, False, StatusTextFürArbeitsauftrag)
        End Sub

        Public Sub Auftrag_AufAbgelehntSetzen(ByVal GeräteNummer As Integer, ByVal AuftragGUID As String, ByVal Vorgang As String, Optional ByVal StatusTextFürArbeitsauftrag As String = "abgelehnt WEB")
            AuftragStatusAufWebServiceSetzen(WebService.TelbeNia.NotebookAbgleich.StatusTyp.VomHandwerkerAbgelehnt, GeräteNummer, AuftragGUID, Vorgang, False, StatusTextFürArbeitsauftrag)
        End Sub

        ''' <summary>
        ''' On Notebook, local device data is released first. The status is then sent through
        ''' Warenkorb_Status_Update, and finally a non-empty status text is written to the Vorgang's
        ''' KleinteilKopf row.
        ''' </summary>
        Private Sub AuftragStatusAufWebServiceSetzen(ByVal Status As WebService.TelbeNia.NotebookAbgleich.StatusTyp, ByVal GeräteNummer As Integer, ByVal AuftragGUID As String, ByVal Vorgang As String, Optional ByVal AuftragStornieren As Boolean = False, Optional ByVal StatusTextFürArbeitsauftrag As String = "")
            If m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Notebook Then
                ' The PDA link for the device removes the orders for this Vorgang key, and the
                ' equipment and measurement records for the Vorgang's equipment number are
                ' unlocked.
                Dim PDALink As New PDA_LINK(GeräteNummer)

                PDALink.DatenAufPDA = False
                PDALink.strKey = UtilString.NZ(Vorgang)
                PDALink.LöscheAufträge(False)

                Kundendienst.Allgemein.KDAnlageProvider.AnlageSetGesperrt(GetAusstattungsNummerFromVorgang(Vorgang), False)

                Kundendienst.Allgemein.KDMesswerteProvider.MesswerteSetGesperrt(GetAusstattungsNummerFromVorgang(Vorgang), False)

                ProgLog.Anlegen(ProgLog.EvrovanModul.ABA_Online, "Auftrag lokal freigegeben: " & Vorgang & ", Gerät:" & GeräteNummer.ToString, ProgLog.Wichtigkeit.unkritisch)
            End If

            ' This runs at every location, and its result is not checked, so the local status text
            ' below is written even if the send failed.
            Warenkorb_Status_Update(AuftragGUID, GeräteNummer, Status)

            If StatusTextFürArbeitsauftrag <> "" Then
                ' Rows whose ABA_Status is already 'abgelehnt WEB' are left alone. For example, a
                ' later "erledigt WEB" does not overwrite a rejection. A failed update is reported
                ' to the user.
                If Not RegieAuftrag.SqlConnector.RunSql("Update KleinteilKopf SET ABA_Status='" & Replace(StatusTextFürArbeitsauftrag, "'", "''") & "' WHERE Nummer='" & Replace(UtilString.NZ(Vorgang), "'", "''") & "' AND ABA_Status<>'abgelehnt WEB'") Then
                    EvrovanMsgBox.Show("Der Status bei Vorgang: " & UtilString.NZ(Vorgang) & " konnte nicht verändert werden", EvrovanMsgBoxStyle.DefaultButtonYes Or EvrovanMsgBoxStyle.PictureCritical Or vbOKOnly)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Decides from the row's Status whether the current location may fetch the order. Notebook
        ''' accepts rejected, performed or partially done orders, IPad accepts only new orders, and
        ''' any other location accepts none. A null status counts as 0.
        ''' </summary>
        Private Function AuftragHolenZugelassen(ByVal r As DataRow) As Boolean
            If m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Notebook Then
                '-> AbgelehntWEB, teilerledigtWEB; erledigtWEB
                Return UtilInt.NZ(r("Status")) = WebService.TelbeNia.NotebookAbgleich.StatusTyp.VomHandwerkerAbgelehnt Or UtilInt.NZ(r("Status")) = WebService.TelbeNia.NotebookAbgleich.StatusTyp.LeistungErbracht Or UtilInt.NZ(r("Status")) = WebService.TelbeNia.NotebookAbgleich.StatusTyp.TeilErledigt
            ElseIf m_Standort = Quatero.WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.IPad Then
                Return UtilInt.NZ(r("Status")) = WebService.TelbeNia.NotebookAbgleich.StatusTyp.Neu
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Processes every selected list row of this ProgID in turn. The result reflects only the
        ''' last row with a non-empty XMLGUID. For example, if the rows are first allowed and then
        ''' disallowed, the result is False even though the first order was fetched. With no usable
        ''' rows the result is False.
        ''' </summary>
        Public Function HoleSelektierteAufträge() As Boolean
            Dim Erg As Boolean = False

            Try

                Dim dt As DataTable = RegieAuftrag.SqlConnector.GetData("SELECT Status, XMLGUID, FuerMitarbeiterNr as GeräteNummer FROM Regie_EvrovanWaren_AuftragsListe_View WHERE ProgID='" & Replace(m_clsEvrovanWarenKorb.ProgID, "'", "''") & "' AND Verarbeiten<>0 ")

                For Each r As DataRow In dt.Rows
                    ' m_xmlGUID and m_GeräteNummer are overwritten per row. GetAuftrag reads the
                    ' GUID from the field rather than taking it as an argument.
                    m_xmlGUID = UtilString.NZ(r("XMLGUID"))
                    m_GeräteNummer = UtilInt.NZ(r("GeräteNummer"), 0)

                    ' Rows without an XMLGUID are skipped and leave the result unchanged.
                    If Not UtilString.IsStringLeer(m_xmlGUID) Then
                        If AuftragHolenZugelassen(r) Then
                            Erg = GetAuftrag()
                        Else
                            Erg = False
                            MsgBox("Sie können den Auftrag nicht abrufen - Status nicht zugelassen am aktuellen Standort")
                        End If
                    End If
                Next

                MerkeBestimmtenAuftragGUID = ""
            Catch ex As Exception
                MsgBox(ex.ToString)
                MerkeBestimmtenAuftragGUID = ""
            End Try

            Return Erg

        End Function

        ''' <summary>
        ''' Sends only a status. It holds the current basket aside and sets m_Warenkorb to Nothing,
        ''' so SendeAuftrag omits the basket and uses the plain procedure. It then restores the
        ''' basket. SendeAuftrag catches its own exceptions, so the restore is reached after it
        ''' returns.
        ''' </summary>
        Public Function Warenkorb_Status_Update(ByVal AuftragGUID As String, ByVal EmpfängerGeräteNummer As Integer, ByVal Status As Quatero.WebService.TelbeNia.NotebookAbgleich.StatusTyp) As Boolean
            Try
                ' SendeAuftrag sends this GUID as @AuftragsGUID, and the field keeps this value
                ' after the call.
                m_AuftragsGUID = AuftragGUID
                Dim tmpWebService As New Quatero.WebService.TelbeNia.WarenkorbXML.Warenkorb
                tmpWebService = m_Warenkorb
                m_Warenkorb = Nothing

                ' The recipient device number stays set on the shared object after the call and is
                ' used by later sends.
                m_clsEvrovanWarenKorb.FuerMitarbeiterNrFld = UtilInt.NZ(EmpfängerGeräteNummer, 0)

                Dim erg As Boolean = SendeAuftrag(Status)
                If erg Then
                    ProgLog.Anlegen(ProgLog.EvrovanModul.ABA_Online, "Auftragsliste: Status geändert", ProgLog.Wichtigkeit.unkritisch)
                End If
                m_Warenkorb = tmpWebService
                Return erg
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try
        End Function
    End Class

End Class
