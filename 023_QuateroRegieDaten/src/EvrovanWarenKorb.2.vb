' Keeps a per-program copy of a fetched order list in Regie_EvrovanWaren_AuftragsListe and reads
' it back for the basket grid. The write step first deletes the rows for the ProgID, or only those
' with the current status. It then inserts each order not yet present, adding the monteur name and
' the postal code from KleinteilKopf. Loading runs either directly or through an async SQL
' callback; the callback writes the table, sets the shared HandleCallBackGesetzt flag and calls
' the caller's delegate, and the direct path consumes that flag once instead of reading again.
' Reading back also registers unknown devices and, for Werkstatt, archives and deletes orders
' cancelled by the office; the nested Dokumente class fetches attachment lists through a stored
' procedure.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Regie_Utilities.ManuelleDokumente

Partial Public Class EvrovanWarenKorb
    Partial Public Class AuftragsListe
#Region " Klassenvariable "

        'Callback

        Private Shared _HandleCallBackGesetzt As Boolean
        ''' <summary>
        ''' Signature of the caller's callback, invoked after the async load with a filter string
        ''' and the list instance that wrote the table.
        ''' </summary>
        Delegate Sub del_grdWarenkorbSetzen_Async(strFilter As String, clsWarenkorbAuftrag As AuftragsListe)
#End Region


        ''' <summary>
        ''' Returns False only when dt is Nothing, and then the table is left untouched; otherwise
        ''' it returns True even if no row was inserted.
        ''' </summary>
        Public Function Regie_EvrovanWaren_AuftragsListe_Schreiben(dt As DataTable, Optional FürHistorie As Boolean = False) As Boolean

            Dim strSQL As String

            If dt IsNot Nothing Then
                ' When StatusTyp is Alle and this is not a history write, every row of the ProgID
                ' is removed. In the other branch the extra "n=Alle" term makes the condition true
                ' when StatusTyp is Alle, so a history write with Alle also clears the whole
                ' ProgID.
                If StatusTyp = WebService.TelbeNia.NotebookAbgleich.StatusTyp.Alle And FürHistorie = False Then
                    ' Single quotes in the ProgID are doubled so the value stays one SQL string
                    ' literal; the same escaping is used for every literal built below.
                    strSQL = "DELETE FROM Regie_EvrovanWaren_AuftragsListe WHERE ProgID='" & Replace(UtilString.NZ(clsEvrovanWarenKorb.ProgID), "'", "''") & "'"
                Else
                    strSQL = "DELETE FROM Regie_EvrovanWaren_AuftragsListe WHERE ProgID='" & Replace(UtilString.NZ(clsEvrovanWarenKorb.ProgID), "'", "''") & "' AND " & "(Status=" & CInt(StatusTyp).ToString & " OR " & CInt(StatusTyp).ToString & "=" & WebService.TelbeNia.NotebookAbgleich.StatusTyp.Alle & ")"

                End If
                ' Debug.Print is compiled only in debug builds, so these DCount queries run only
                ' there.
                Debug.Print("Vor:" & RegieAuftrag.SqlConnector.DCount("AuftragsGUID", "Regie_EvrovanWaren_AuftragsListe", "ProgID='" & Replace(UtilString.NZ(clsEvrovanWarenKorb.ProgID), "'", "''") & "'"))
                RegieAuftrag.SqlConnector.RunSql(strSQL)

                Debug.Print("Nach:" & RegieAuftrag.SqlConnector.DCount("AuftragsGUID", "Regie_EvrovanWaren_AuftragsListe", "ProgID='" & Replace(UtilString.NZ(clsEvrovanWarenKorb.ProgID), "'", "''") & "'"))

                Debug.Print("Schreibe:" & dt.Rows.Count.ToString)

                ' One device object and one order object are created before the loop and reused
                ' for every row.
                Dim clsMobileGeräteDaten As New MobileGeräteDaten
                Dim clsAuftrag As New AuftragsDaten(clsEvrovanWarenKorb)
                For Each row As DataRow In dt.Rows
                    ' Rows whose AuftragsGUID already exists for the ProgID are skipped, for
                    ' example rows kept by the status-limited delete. If dt holds the same GUID
                    ' twice, the first is inserted and the second then finds it and is skipped.
                    If UtilInt.NZ(RegieAuftrag.SqlConnector.DCount("AuftragsGUID", "Regie_EvrovanWaren_AuftragsListe", "ProgID='" & Replace(UtilString.NZ(clsEvrovanWarenKorb.ProgID), "'", "''") & "' AND AuftragsGUID='" & Replace(UtilString.NZ(row("AuftragsGUID")), "'", "''") & "'")) = 0 Then
                        'Auftrag normal schreiben


                        If AuftragListeMitarbeiterPlausi(row, FürHistorie) = True Then

                            ' Each accepted row becomes one insert; columns not added here keep
                            ' their database defaults.
                            Dim shortInsert As New SqlShortInsert("Regie_EvrovanWaren_AuftragsListe")
                            shortInsert.AddFeldWithValue("ProgID", UtilString.NZ(clsEvrovanWarenKorb.ProgID))
                            shortInsert.AddFeldWithValue("AuftragsGUID", UtilString.NZ(row("AuftragsGUID")))
                            shortInsert.AddFeldWithValue("VorgangsNr", UtilString.NZ(row("VorgangsNr")))
                            shortInsert.AddFeldWithValue("Bezeichnung", UtilString.NZ(row("Bezeichnung")))
                            shortInsert.AddFeldWithValue("LetzteAenderung", UtilDate.NZ(row("LetzteAenderung")))
                            ' AnlageDatum is filled from LetzteAenderung as well, so both columns
                            ' start with the same value.
                            shortInsert.AddFeldWithValue("AnlageDatum", UtilDate.NZ(row("LetzteAenderung")))
                            shortInsert.AddFeldWithValue("geplanterTermin", UtilDate.NZ(row("geplanterTermin")))

                            ' MitarbeiterNr comes from this list instance, not from the row; the
                            ' row only supplies FuerMitarbeiterNr.
                            shortInsert.AddFeldWithValue("MitarbeiterNr", UtilInt.NZ(m_MitarbeiterNummer))

                            shortInsert.AddFeldWithValue("FuerMitarbeiterNr", UtilInt.NZ(row("FuerMitarbeiterNr")))


                            ' Monteur_Name is added only when the row has a device number;
                            ' otherwise the column is left out of the insert.
                            If UtilInt.NumLeer(row("FuerMitarbeiterNr")) = False Then
                                Dim clsMobileGeräteDaten1 As New MobileGeräteDaten
                                ' The lookup uses the shared device object from before the loop,
                                ' with its number switched to this row's device.
                                clsMobileGeräteDaten.Nummer = row("FuerMitarbeiterNr")
                                Dim MonteurName As String = UtilString.NZ(clsMobileGeräteDaten.GetMonteurNameFromGerät)

                                shortInsert.AddFeldWithValue("Monteur_Name", MonteurName)
                            End If


                            ' For LeistungErbracht or Erledigt, two documents are subtracted:
                            ' AnzDok 5 is stored as 3. If reading the row throws, AnzahlDokumente
                            ' is left out of the insert.
                            Try
                                If UtilInt.NZ(row("Status")) = WebService.TelbeNia.NotebookAbgleich.StatusTyp.LeistungErbracht Or UtilInt.NZ(row("Status")) = WebService.TelbeNia.NotebookAbgleich.StatusTyp.Erledigt Then
                                    shortInsert.AddFeldWithValue("AnzahlDokumente", UtilInt.NZ(row("AnzDok")) - 2)
                                Else
                                    shortInsert.AddFeldWithValue("AnzahlDokumente", UtilInt.NZ(row("AnzDok")))
                                End If
                            Catch ex As Exception
                            End Try

                            shortInsert.AddFeldWithValue("Status", UtilInt.NZ(row("Status")))

                            shortInsert.AddFeldWithValue("xmlGUID", UtilString.NZ(row("xmlGUID")))

                            shortInsert.AddFeldWithValue("Arbeit_Name", UtilString.NZ(row("Suchname")))
                            shortInsert.AddFeldWithValue("Arbeit_Straße", UtilString.NZ(row("Strasse")))
                            ' The postal code is looked up in KleinteilKopf by VorgangsNr rather
                            ' than taken from the row; with no match NZ gives an empty string.
                            Dim PLZ As String = UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("B_PLZ", "KleinteilKopf", "Nummer='" & Replace(UtilString.NZ(row("VorgangsNr")), "'", "''") & "'"))
                            shortInsert.AddFeldWithValue("Arbeit_PLZ", PLZ)
                            shortInsert.AddFeldWithValue("Arbeit_Ort", UtilString.NZ(row("Ort")))
                            shortInsert.AddFeldWithValue("Arbeit_Telefon", UtilString.NZ(row("Telefon")))
                            shortInsert.AddFeldWithValue("Arbeit_Handy", UtilString.NZ(row("Mobil")))

                            ' The Verarbeiten flag is derived from the row status by
                            ' EingeleseneAufträgeMarkieren.
                            shortInsert.AddFeldWithValue("Verarbeiten", EingeleseneAufträgeMarkieren(UtilInt.NZ(row("Status"))))

                            shortInsert.Execute()
                        Else
                            'Auftrag, welcher im Notebook auf neu steht, aber bereits von einem MItarbeiter in Bearbeitung ist
                            'auf erledigt WEB setzen und wieder freigeben
                            EvrovanMsgBox.Show("Auftrag: " & UtilString.NZ(row("VorgangsNr")) & " wird auf dem Webservice auf erledigt gesetzt und im Regieprogramm wieder freigegeben", EvrovanMsgBoxStyle.PictureExclamation)
                            ' Nothing is inserted for such a row; the order is set to done on the
                            ' web side for its device with the text "erledigt WEB".
                            clsAuftrag.Auftrag_AufErledigtSetzen(UtilInt.NZ(row("FuerMitarbeiterNr")), UtilString.NZ(row("AuftragsGUID")), UtilString.NZ(row("VorgangsNr")), "erledigt WEB")
                        End If


                    End If
                Next

                Return True

            Else
                Return False
            End If

        End Function

        ''' <summary>
        ''' Shared by all instances: set by the async callback and cleared by the next
        ''' AuftragListeTempTabelleFüllen, which then skips its own read once.
        ''' </summary>
        Public Shared Property HandleCallBackGesetzt As Boolean
            Get
                Return _HandleCallBackGesetzt
            End Get
            Set(value As Boolean)
                _HandleCallBackGesetzt = value
            End Set
        End Property

        ''' <summary>
        ''' Completion handler for the async query; it expects result.AsyncState to be the
        ''' SqlCommand that started it.
        ''' </summary>
        Private Sub AuftragListe_HandleCallback(ByVal result As IAsyncResult)
            Try

                Dim cmd As SqlClient.SqlCommand = CType(result.AsyncState, SqlClient.SqlCommand)
                Dim reader As SqlClient.SqlDataReader

                ' A nonzero @rc shows @FehlerTxt and skips the reader, so the table, the flag and
                ' the caller's delegate are all left alone.
                m_rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(cmd.Parameters("@FehlerTxt").Value)
                If Not m_rc = 0 Then
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureExclamation Or EvrovanMsgBoxStyle.ButtonOKOnly, "Auftragsliste CallBack - Fehler bei der Verbindung")
                Else
                    reader = cmd.EndExecuteReader(result)
                    Dim dt As New DataTable
                    If Not reader Is Nothing Then
                        dt.Load(reader)
                        reader.Close()
                        reader = Nothing
                        Debug.Print("HandleCallBackGesetzt -> True")
                        Debug.Print("AuftragListe_HandleCallback -> dann Schreiben Aufruf")
                        ' The flag is set before writing, so a later direct call to
                        ' AuftragListeTempTabelleFüllen sees it and does not read and write a
                        ' second time.
                        HandleCallBackGesetzt = True
                        'Hier kein BeginInvoke benötigt, da bereits in einem neuen Thread von CallBack aufgerufen
                        Regie_EvrovanWaren_AuftragsListe_Schreiben(dt)
                        ' The caller's delegate runs on the callback thread, with filter "1=1" and
                        ' this instance, after the table has been written.
                        m_AuftragsListeCallBack.Invoke("1=1", Me)
                    End If
                End If
            Catch ex As Exception
                ' Any error in the handler only shows a message box; the delegate is not called.
                MsgBox(ex.ToString)
            End Try
        End Sub


        ''' <summary>
        ''' The write in the callback uses the default FürHistorie of False.
        ''' </summary>
        Public Sub AuftragListeTempTabelleFüllen_Async(AuftragsListeCallBack As del_grdWarenkorbSetzen_Async, Optional FürHistorie As Boolean = False)
            ' WaitChange is set here and reset in AuftragListeTempTabelleFüllen.
            WaitChange = True
            m_AuftragsListeCallBack = AuftragsListeCallBack
            Dim cb As New AsyncCallback(AddressOf Me.AuftragListe_HandleCallback)
            GetAuftragsListe(cb)

        End Sub

        ''' <summary>
        ''' When the flag is set, it is cleared and the function returns False, so
        ''' AuftragsListeAbrufen returns Nothing for that one call; the next call reads and writes
        ''' directly.
        ''' </summary>
        Private Function AuftragListeTempTabelleFüllen(Optional FürHistorie As Boolean = False) As Boolean
            Try

                WaitChange = False
                'Hier auch das Callback Flag prüfen 
                'Wenn True dann von "HandleCallBack_XMLLesen" aufgerufen und dann Flag wieder auf False setzen und Sub anhalten


                If HandleCallBackGesetzt = True Then

                    HandleCallBackGesetzt = False
                    Debug.Print("HandleCallBackGesetzt -> True")
                Else
                    Debug.Print("HandleCallBackGesetzt -> False")
                    Debug.Print("AuftragListeTempTabelleFüllen -> dann Schreiben Aufruf")
                    'Hier Direktlesen
                    Dim dt As DataTable = GetAuftragsListe(Nothing)
                    Return Regie_EvrovanWaren_AuftragsListe_Schreiben(dt, FürHistorie)
                End If


            Catch ex As Exception
                EvrovanMsgBox.Show(ex.ToString)
                ' The flag is reset on error so the following call is not skipped.
                HandleCallBackGesetzt = False
                Return False
            End Try
            Return False
        End Function

        'hier den Abgleich mit den Geräten
        Private Sub EvrovanCloudGerätPrüfen()
            ' Makes sure a device record with number 999 exists, creating it silently when Lesen
            ' fails.
            Dim clsGerät As New MobileGeräteDaten
            clsGerät.MitMeldungen = False
            clsGerät.Nummer = 999

            If clsGerät.Lesen = False Then
                clsGerät.Anlegen(999)
            End If

        End Sub
        ''' <summary>
        ''' Creates a device record for every GeräteNummer in dt that Lesen cannot find; messages
        ''' are switched off so this runs silently.
        ''' </summary>
        Private Sub GeräteChecken(ByVal dt As DataTable)
            Dim clsGerät As New MobileGeräteDaten

            clsGerät.MitMeldungen = False

            For Each row As DataRow In dt.Rows

                clsGerät.Nummer = row("GeräteNummer")
                If clsGerät.Lesen = False Then
                    clsGerät.Anlegen(row("GeräteNummer"))
                End If
            Next

        End Sub
        ''' <summary>
        ''' strFilter is inserted into the WHERE clause as raw SQL and defaults to "1=1". Returns
        ''' Nothing when the refresh fails or is skipped.
        ''' </summary>
        Public Function AuftragsListeAbrufen(Optional strFilter As String = "1=1", Optional FürHistorie As Boolean = False, Optional NurDatenAusTabelleLesen As Boolean = False, Optional NeueAufträgeMarkieren As Boolean = False) As SqlConnectResult
            Dim dataEdit As SqlConnectResult = Nothing

            Dim strSql As String = "SELECT [VorgangsNr] AS Vorgang,[Bezeichnung], Status, AnzahlDokumente, geplanterTermin, [AnlageDatum] as Angelegt, [LetzteAenderung] as Geändert,[Verarbeiten] as Abgleichen, [ID], [AuftragsGUID], [xmlGUID], dbo.Regie_GetValidMonteurNummer(MitarbeiterNr) as Monteur, Arbeit_Name, Arbeit_Straße, Arbeit_PLZ, Arbeit_Ort, Arbeit_Telefon, Arbeit_Handy, FuerMitarbeiterNr as GeräteNummer, Monteur_Name, Kostenstelle FROM Regie_EvrovanWaren_AuftragsListe_View"

            strSql = strSql & " WHERE " & strFilter
            ' The ProgID condition is joined with AND, which binds tighter than OR; a filter "A OR
            ' B" must be passed in parentheses, or rows matching A of any ProgID are returned.
            strSql = strSql & " AND ProgID='" & Replace(UtilString.NZ(clsEvrovanWarenKorb.ProgID), "'", "''") & "' "


            ' With NurDatenAusTabelleLesen the stored table is read as it is, with no refresh and
            ' no marking.
            If NurDatenAusTabelleLesen = True Then
                dataEdit = RegieAuftrag.SqlConnector.GetDataEdit(strSql)
                GeräteChecken(dataEdit.DataTable)
            Else
                Debug.Print("AuftragsListeAbrufen -> dann AuftragListeTempTabelleFüllen")
                If AuftragListeTempTabelleFüllen(FürHistorie) = True Then

                    ' Werkstatt marks rows with status Neu, and Montage marks rows with
                    ' LeistungErbracht; any other Standort marks nothing.
                    If NeueAufträgeMarkieren = True Then
                        If clsEvrovanWarenKorb.Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Werkstatt Then
                            'Nur Neue Aufträge UpDate Werkstatt
                            RegieAuftrag.SqlConnector.RunSql("Update Regie_EvrovanWaren_AuftragsListe SET Verarbeiten=1 WHERE Status=" & WebService.TelbeNia.NotebookAbgleich.StatusTyp.Neu & " AND ProgID='" & Replace(UtilString.NZ(clsEvrovanWarenKorb.ProgID), "'", "''") & "'")
                        ElseIf clsEvrovanWarenKorb.Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Montage Then
                            'Nur Neue Aufträge UpDate Montage
                            RegieAuftrag.SqlConnector.RunSql("Update Regie_EvrovanWaren_AuftragsListe SET Verarbeiten=1 WHERE Status=" & WebService.TelbeNia.NotebookAbgleich.StatusTyp.LeistungErbracht & " AND ProgID='" & Replace(UtilString.NZ(clsEvrovanWarenKorb.ProgID), "'", "''") & "'")
                        End If
                    End If


                    dataEdit = RegieAuftrag.SqlConnector.GetDataEdit(strSql)
                    GeräteChecken(dataEdit.DataTable)
                Else
                    dataEdit = Nothing
                End If
            End If
            DokumenteInVorgängenCheck()
            ' The storno check runs for Werkstatt even when the refresh failed and dataEdit is
            ' Nothing.
            If clsEvrovanWarenKorb.Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Werkstatt Then
                AuftragsstornosChecken()
            End If

            AuftragsListeAbrufen = dataEdit

        End Function

        Private Sub DokumenteInVorgängenCheck()

        End Sub

        Private Sub AuftragsstornosChecken()
            ' The inner join with KleinteilKopf limits the check to cancelled orders whose Vorgang
            ' still exists, so a deleted Vorgang is not found again on the next call.
            Dim sql As String = "SELECT [VorgangsNr] AS Vorgang, Status,[AuftragsGUID], [xmlGUID], dbo.Regie_GetValidMonteurNummer(MitarbeiterNr) as Monteur, FuerMitarbeiterNr as GeräteNummer, geplanterTermin,Arbeit_Name, Arbeit_Ort FROM Regie_EvrovanWaren_AuftragsListe_View " & " INNER JOIN KleinteilKopf ON (KleinteilKopf.Nummer=Regie_EvrovanWaren_AuftragsListe_View.VorgangsNr) " & " WHERE Status=" & WebService.TelbeNia.NotebookAbgleich.StatusTyp.StorniertVomBuero & " AND ProgID='" & Replace(UtilString.NZ(clsEvrovanWarenKorb.ProgID), "'", "''") & "'"
            Try
                Dim dt As DataTable = RegieAuftrag.SqlConnector.GetData(sql)

                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then

                    ' Each cancelled order is archived on its device as "Storno Büro", and then
                    ' its Vorgang is loaded and deleted. An exception stops the remaining rows.
                    EvrovanMsgBox.Show("Achtung - Aufträge (" & dt.Rows.Count.ToString & ")  wurden vom Büro storniert. Diese werden jetzt vom mobilen Gerät gelöscht")
                    Dim clsAuftrag As New AuftragsDaten(clsEvrovanWarenKorb)
                    For Each row As DataRow In dt.Rows
                        clsAuftrag.Auftrag_AufArchiviertSetzen(UtilInt.NZ(row("GeräteNummer")), UtilString.NZ(row("AuftragsGUID")), UtilString.NZ(row("Vorgang")), "Storno Büro")

                        'lösche den Vorgang automatisch
                        EvrovanMsgBox.Show("Lösche Vorgang: " & UtilString.NZ(row("Vorgang")) & ", " & UtilString.NZ(row("geplanterTermin")) & ", " & UtilString.NZ(row("Arbeit_Name")))
                        Dim vorgangsDaten As New Daten(row("Vorgang"))

                        vorgangsDaten.AuftragLesen()
                        vorgangsDaten.clsRegieauftrag.Auftrag.Löschen(True)
                    Next
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub

        ''' <summary>
        ''' Shared setup for every constructor: device 999 is ensured, the filter is reset to "1=1",
        ''' and marking on import follows the global basket default.
        ''' </summary>
        Private Sub init()

            EvrovanCloudGerätPrüfen()
            FilterFürAuftragsliste = "1=1"
            AufträgeBeimEinlesenMarkiert = UtilBool.NZ(VorgabenVerwalten.globalVorgaben.Warenkorb_EmpfangenenABA_Anhaken)
        End Sub

        Public Sub New(Status As WebService.TelbeNia.NotebookAbgleich.StatusTyp, Gerät As WebService.TelbeNia.NotebookAbgleich.AuftragsTyp, clsEvrovanWarenKorb As EvrovanWarenKorb)
            Me.clsEvrovanWarenKorb = clsEvrovanWarenKorb
            StatusTyp = Status
            GeräteTyp = Gerät
            init()
        End Sub
        Public Sub New(clsEvrovanWarenKorb As EvrovanWarenKorb)
            Me.clsEvrovanWarenKorb = clsEvrovanWarenKorb
            ' Zero is used as the default for both enum fields.
            StatusTyp = 0
            GeräteTyp = 0
            init()
        End Sub

        ''' <summary>
        ''' Leaves clsEvrovanWarenKorb Nothing. It must be set before calling any method that
        ''' filters by ProgID.
        ''' </summary>
        Public Sub New()
            init()
        End Sub


    End Class

    ''' <summary>
    ''' Holds the return code, the error text and the xmlGUID for a basket read callback, plus a new
    ''' Warenkorb per instance.
    ''' </summary>
    Public Class PositionsDaten
        Private m_clsEvrovanWarenKorb As EvrovanWarenKorb

        'warenkorb read callback 
        Dim m_rc As Long
        Dim m_FehlerTxt As String

        'Temp für Callback
        Dim m_xmlGUID As String
        Public Property m_Warenkorb As New WebService.TelbeNia.WarenkorbXML.Warenkorb()
    End Class


    ''' <summary>
    ''' Carries whether the Docbox question has already been asked, together with the answer that
    ''' was given.
    ''' </summary>
    Public Class DokumenteDocboxFrage
        Public Property DocboxFrageBereitsGestellt As Boolean
        Public Property DocboxFrageAntwort As Basis.Forms.EvrovanMsgBoxResult
    End Class

    Partial Public Class Dokumente
#Region " Klassenvariable "


#End Region

        Public Property TerminNummer As String
        Public Property AttachmentStatus As WebService.TelbeNia.NotebookAbgleich.AttachmentStatusTyp


        Public Property DocboxFrage As DokumenteDocboxFrage

        Private m_Geräte_Nummer As Integer


#Region " private"



        Private Function GetAttachmentListe() As DataTable
            Try
                Dim cmd As New SqlClient.SqlCommand
                ' The 120-space value gives the InputOutput @FehlerTxt parameter a size of 120,
                ' because AddWithValue takes the size from the value, so longer error text would
                ' be cut.
                m_FehlerTxt = Space(120)

                cmd.Connection = RegieAuftrag.SqlConnector.GetSqlConNeu

                ' A device number of -1 is changed to 0 on the shared basket object itself, so the
                ' change outlasts this call.
                If m_clsEvrovanWarenKorb.FuerMitarbeiterNrFld = -1 Then
                    m_clsEvrovanWarenKorb.FuerMitarbeiterNrFld = 0
                End If

                ' The timeout of 180 seconds applies only to this procedure call.
                cmd.CommandTimeout = 180
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "NotebookAbgleich_AttachmentListe"
                cmd.Parameters.AddWithValue("@Evrovan_ServerNr", UtilInt.NZ(m_clsEvrovanWarenKorb.Evrovan_ServerNr))
                cmd.Parameters.AddWithValue("@MDEVersion", UtilString.NZ(Basis.App.ProgrammVersion))
                cmd.Parameters.AddWithValue("@Evrovan_Kdnr", UtilInt.NZ(m_clsEvrovanWarenKorb.Evrovan_KdNr))
                cmd.Parameters.AddWithValue("@MitarbeiterNr", m_clsEvrovanWarenKorb.MitarbeiterNrFld)
                cmd.Parameters.AddWithValue("@Benutzer", UtilString.NZ(m_clsEvrovanWarenKorb.Benutzer))
                cmd.Parameters.AddWithValue("@Passwort", UtilString.NZ(m_clsEvrovanWarenKorb.Passwort))
                cmd.Parameters.AddWithValue("@AuftragsGUID", UtilString.NZ(m_AuftragsGUID))
                cmd.Parameters.AddWithValue("@AttachmentTyp", UtilInt.NZ(m_AttachmentTyp))
                cmd.Parameters.AddWithValue("@rc", m_rc)
                cmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
                cmd.Parameters.AddWithValue("@FehlerTxt", m_FehlerTxt)
                cmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput

                Dim dt As DataTable = RegieAuftrag.SqlConnector.GetData(cmd)
                m_rc = UtilInt.NZ(cmd.Parameters("@rc").Value)
                m_FehlerTxt = UtilString.NZ(cmd.Parameters("@FehlerTxt").Value)

                If m_rc = 0 Then
                    Return dt
                Else
                    EvrovanMsgBox.Show(m_FehlerTxt, EvrovanMsgBoxStyle.PictureExclamation Or EvrovanMsgBoxStyle.ButtonOKOnly, "Attachmentliste - Fehler bei der Verbindung")
                    Return Nothing
                End If
            Catch ex As Exception
                ' Exceptions are swallowed and give Nothing, as a nonzero @rc does, but without a
                ' message.
                Return Nothing
            End Try
        End Function

#End Region

    End Class

End Class
