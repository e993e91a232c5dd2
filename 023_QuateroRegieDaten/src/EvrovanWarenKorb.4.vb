' Moves the mobile-device configuration between the local settings database and an XML file
' carried by the owning Stammdaten transfer object. KonfigurationSenden gathers company and e-mail
' settings, plus every MobileGeräte row that passes KonfigPlausiChecken, into an iPadConfig
' object. It saves that object as iPadConfig.xml in the transfer directory and hands it to
' SendeStammDaten. KonfigurationEmpfangen runs the other way: it clears stale files, calls
' EmpfangeStammDaten, unpacks if needed and loads the XML, then writes the header back into the
' global settings and the dealer access record before rebuilding MobileGeräte from the device
' list. Both directions set the Stammdaten object's Bezeichnung, file name and PackTyp just before
' the transfer call, and both report exceptions in a message box with a False result.
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports Quatero.GC_Dateien
Imports Quatero.WebService.TelbeNia


Partial Public Class EvrovanWarenKorb

    Partial Public Class Stammdaten

        Partial Public Class iPadKonfiguration


            ''' <summary>
            ''' Returns True once the file has been written and SendeStammDaten has been called.
            ''' Returns False if the old local XML cannot be deleted or if any exception is raised;
            ''' in that case the exception text is shown. The result of SendeStammDaten itself is
            ''' not examined.
            ''' </summary>
            Public Function KonfigurationSenden() As Boolean

                Dim blnReturn As Boolean = True

                Try
                    Dim tabGeräte As DataTable

                    Dim ConfigXML As New EvrovanPadXML.iPadConfig
                    ' The customer number comes from the owning warehouse-basket object and the
                    ' other header values come from the global settings. Each value passes through
                    ' NZ, so a missing setting becomes a default value instead of Nothing.
                    ConfigXML.Firmenadresse.AdressNr = UtilString.NZ(m_clsStammdaten.m_clsEvrovanWarenKorb.Evrovan_KdNr)
                    ConfigXML.Firmenadresse.Name1 = UtilString.NZ(VorgabenVerwalten.globalVorgaben().Firma_Bez1)
                    ConfigXML.Firmenadresse.Strasse = UtilString.NZ(VorgabenVerwalten.globalVorgaben().Firma_Straße)
                    ConfigXML.Firmenadresse.PLZ = UtilString.NZ(VorgabenVerwalten.globalVorgaben().Firma_PLZ)
                    ConfigXML.Firmenadresse.Ort = UtilString.NZ(VorgabenVerwalten.globalVorgaben().Firma_Ort)
                    ConfigXML.Firmenadresse.Telefonnummer = UtilString.NZ(VorgabenVerwalten.globalVorgaben().Firma_Telefon)
                    ConfigXML.Firmenadresse.eMail = UtilString.NZ(VorgabenVerwalten.globalVorgaben().Firma_eMail)
                    ConfigXML.eMailAnKundeSenden = UtilBool.NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_EmailSenden)
                    ' Each optional value in the config object is paired with a ...Specified flag,
                    ' and setting the flag True marks the value as present in the file.
                    ConfigXML.eMailAnKundeSendenSpecified = True
                    With ConfigXML
                        GC_Daten_lesen(.GCFirmennummer, .GCKundennummer)
                    End With

                    ' Empty address fields are replaced by a single space, so each of these
                    ' elements carries a non-empty value. The eMail field is not padded and may
                    ' stay empty.
                    If (UtilString.IsStringLeer(ConfigXML.Firmenadresse.Name1)) Then ConfigXML.Firmenadresse.Name1 = " "
                    If (UtilString.IsStringLeer(ConfigXML.Firmenadresse.Strasse)) Then ConfigXML.Firmenadresse.Strasse = " "
                    If (UtilString.IsStringLeer(ConfigXML.Firmenadresse.PLZ)) Then ConfigXML.Firmenadresse.PLZ = " "
                    If (UtilString.IsStringLeer(ConfigXML.Firmenadresse.Ort)) Then ConfigXML.Firmenadresse.Ort = " "
                    If (UtilString.IsStringLeer(ConfigXML.Firmenadresse.Telefonnummer)) Then ConfigXML.Firmenadresse.Telefonnummer = " "

                    ConfigXML.eMailBetreff = UtilString.NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_Email_Betreff)
                    ConfigXML.eMailCC = UtilString.NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_Email_CC)
                    ConfigXML.eMailText = UtilString.NZ(VorgabenVerwalten.globalVorgaben().GET_ABA_Email_Text())
                    ConfigXML.eMailAbsenderDisplayname = UtilString.NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_Email_AbsenderName, "")
                    ConfigXML.eMailAbsenderAdresse = UtilString.NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_Email_AbsenderAdresse, "")

                    ' Device number 1 is left out of the export. Every other row is offered to
                    ' KonfigPlausiChecken, and only rows that pass become entries in
                    ' ConfigXML.Geraet.
                    tabGeräte = RegieAuftrag.SqlConnector.GetData("SELECT * FROM MobileGeräte WHERE Nummer<>1")
                    For Each rowGerät As DataRow In tabGeräte.Rows
                        If (KonfigPlausiChecken(rowGerät)) Then
                            Dim GeraetXML As New EvrovanPadXML.iPadConfigGeraeteTyp

                            GeraetXML.GeraeteID = UtilString.NZ(rowGerät("Nummer"))
                            GeraetXML.MitarbeiterNr = UtilString.NZ(rowGerät("MonteurNummer"))
                            GeraetXML.Benutzer = UtilString.NZ(rowGerät("Benutzer"))
                            GeraetXML.GeraeteeMailCC = UtilString.NZ(rowGerät("Email"))
                            ' An empty Mwst column falls back to the global full VAT rate. A value
                            ' above 1 is read as a percentage and turned into a fraction, so 19
                            ' becomes 0.19 while 0.19 stays unchanged. MwStSpecified is set only
                            ' when the resulting rate is not empty by NumLeer.
                            If (UtilDouble.NumLeer(rowGerät("Mwst"))) Then
                                GeraetXML.MwSt = VorgabenVerwalten.globalVorgaben().MwstSatz_Voll
                            Else
                                GeraetXML.MwSt = UtilDouble.NZ(rowGerät("Mwst"))
                            End If
                            If (UtilDouble.NZ(GeraetXML.MwSt) > 1) Then GeraetXML.MwSt = UtilDouble.NZ(GeraetXML.MwSt) / 100
                            GeraetXML.MwStSpecified = Not UtilDouble.NumLeer(GeraetXML.MwSt)
                            GeraetXML.TerminAendern = UtilBool.NZ(rowGerät("TerminAendern"))
                            GeraetXML.TerminAendernSpecified = True

                            GeraetXML.PreiseZeigen = UtilBool.NZ(rowGerät("PreiseAnzeigen"))
                            GeraetXML.PreiseZeigenSpecified = True
                            GeraetXML.RechnungsAdresseZeigen = UtilBool.NZ(rowGerät("RechnungsAdresseAnzeigen"))
                            GeraetXML.RechnungsAdresseZeigenSpecified = True
                            GeraetXML.AdressenAbrufen = UtilBool.NZ(rowGerät("AdressenAbrufen"))
                            GeraetXML.AdressenAbrufenSpecified = True
                            GeraetXML.ArtikelNummerDrucken = UtilBool.NZ(rowGerät("ArtikelNummerDrucken"))
                            GeraetXML.ArtikelNummerDruckenSpecified = True

                            ' The second NZ argument is the value used for an empty column: 15 for
                            ' Zeitraster and StatusTimerMinuten, and 30 for Skin, which is read
                            ' from the Hintergrund column.
                            GeraetXML.Zeitraster = UtilString.NZ(rowGerät("Zeitraster"), 15)
                            GeraetXML.StatusTimerMinuten = UtilString.NZ(rowGerät("StatusTimerMinuten"), 15)
                            GeraetXML.Skin = UtilString.NZ(rowGerät("Hintergrund"), 30)

                            GeraetXML.GeraeteArt = UtilInt.NZ(rowGerät("GeraeteArt"))

                            ' Per-device GC credentials come from the IDS_Benutzer and
                            ' IDS_Passwort columns and become an empty string when the column is
                            ' empty. On receipt, GeräteDatenFelderSetzen writes them back to the
                            ' same columns.
                            GeraetXML.GCBenutzer = UtilString.NZ(rowGerät("IDS_Benutzer"), "")
                            GeraetXML.GCPasswort = UtilString.NZ(rowGerät("IDS_Passwort"), "")

                            ' Equipment and measured-value permissions are exported only when
                            ' Warenkorb_MitAusstattungUndMessewerteSenden is on. Otherwise their
                            ' Specified flags stay False, and on receipt GeräteDatenFelderSetzen
                            ' skips both columns.
                            If (VorgabenVerwalten.globalVorgaben().Warenkorb_MitAusstattungUndMessewerteSenden) Then
                                GeraetXML.AusstattungBearbeiten = UtilBool.NZ(rowGerät("AusstattungBearbeiten"))
                                GeraetXML.AusstattungBearbeitenSpecified = True
                                GeraetXML.MesswerteBearbeiten = UtilBool.NZ(rowGerät("MesswerteBearbeiten"))
                                GeraetXML.MesswerteBearbeitenSpecified = True
                            End If

                            ConfigXML.Geraet.Add(GeraetXML)
                        End If
                    Next

                    ' The same file name is built from one transfer directory, once as seen from
                    ' the client and once as seen from the server. The XML is written through the
                    ' client path, while SendeStammDaten receives the server path.
                    Dim strKonfig_lokaleDatei As String = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "iPadConfig.xml"
                    Dim strKonfig_ServerDatei As String = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomServer) & "iPadConfig.xml"
                    m_strKonfigZipDateiName_lokal = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient) & "iPadConfig.7z"
                    ' A leftover file from an earlier run is deleted first. If it still exists
                    ' afterwards, the user is told to remove it by hand and Exit Try leaves with
                    ' False, so nothing is written or sent.
                    If (FileIO.FileSystem.FileExists(strKonfig_lokaleDatei)) Then
                        FileIO.FileSystem.DeleteFile(strKonfig_lokaleDatei)
                        If (FileIO.FileSystem.FileExists(strKonfig_lokaleDatei)) Then
                            EvrovanMsgBox.Show("Die lokale Datei: " & strKonfig_lokaleDatei & " konnte nicht gelöscht werden. Bitte versuchen Sie diese manuel zu löschen und starten Sie die Übertragung erneut", EvrovanMsgBoxStyle.PictureCritical)
                            blnReturn = False
                            Exit Try
                        End If
                    End If

                    ConfigXML.SaveToFile(strKonfig_lokaleDatei)

                    ' These transfer fields live on the shared Stammdaten object, which
                    ' KonfigurationEmpfangen also sets, so they are assigned right before
                    ' SendeStammDaten.
                    With m_clsStammdaten
                        .Bezeichnung = "iPadConfig"
                        .strStammZipDateiName = strKonfig_ServerDatei
                        .PackTyp = NotebookAbgleich.PackTyp.Zip
                        .SendeStammDaten(0, "Konfiguration")
                    End With

                    blnReturn = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    blnReturn = False
                End Try


                Return blnReturn
            End Function

            ''' <summary>
            ''' Copies the received header into the global settings with one VorgabenSchreiben call
            ''' per key, each tagged with its type name; the mail text goes through
            ''' SET_ABA_Email_Text. The GC company and customer numbers go to dealer access record
            ''' 0001 instead. The sender display name and sender address that KonfigurationSenden
            ''' exports are not written back here.
            ''' </summary>
            Private Sub GrundKonfigurationSchreiben(ByVal xmlConfigKopf As EvrovanPadXML.iPadConfig)
                VorgabenVerwalten.globalVorgaben().VorgabenSchreiben("Firma_Bez1", UtilString.NZ(xmlConfigKopf.Firmenadresse.Name1), "string", False)
                VorgabenVerwalten.globalVorgaben().VorgabenSchreiben("Firma_Straße", UtilString.NZ(xmlConfigKopf.Firmenadresse.Strasse), "string", False)
                VorgabenVerwalten.globalVorgaben().VorgabenSchreiben("Firma_PLZ", UtilString.NZ(xmlConfigKopf.Firmenadresse.PLZ), "string", False)
                VorgabenVerwalten.globalVorgaben().VorgabenSchreiben("Firma_Ort", UtilString.NZ(xmlConfigKopf.Firmenadresse.Ort), "string", False)
                VorgabenVerwalten.globalVorgaben().VorgabenSchreiben("Firma_Telefon", UtilString.NZ(xmlConfigKopf.Firmenadresse.Telefonnummer), "string", False)
                VorgabenVerwalten.globalVorgaben().VorgabenSchreiben("Firma_eMail", UtilString.NZ(xmlConfigKopf.Firmenadresse.eMail), "string", False)
                VorgabenVerwalten.globalVorgaben().VorgabenSchreiben("Web_ABA_EmailSenden", UtilBool.NZ(xmlConfigKopf.eMailAnKundeSenden), "boolean", False)
                VorgabenVerwalten.globalVorgaben().VorgabenSchreiben("Web_ABA_Email_Betreff", UtilString.NZ(xmlConfigKopf.eMailBetreff), "string", False)
                VorgabenVerwalten.globalVorgaben().VorgabenSchreiben("Web_ABA_Email_CC", UtilString.NZ(xmlConfigKopf.eMailCC), "string", False)
                VorgabenVerwalten.globalVorgaben().SET_ABA_Email_Text(UtilString.NZ(xmlConfigKopf.eMailText))

                IDS_Grunddaten_Schreiben(UtilString.NZ(xmlConfigKopf.GCFirmennummer), UtilString.NZ(xmlConfigKopf.GCKundennummer))
            End Sub
            ''' <summary>
            ''' Upserts dealer access record 0001. If the record exists, it is read, changed and
            ''' saved with Bearbeiten; otherwise a new record is created with FirmenBez "IDS
            ''' Händler". User and password are each stored in both the plain field and the _IDS
            ''' field.
            ''' </summary>
            Private Sub IDS_PersonenDaten_Schreiben(ByVal Benutzer As String, ByVal Passwort As String)
                Dim dsZugangsdaten As New Händler_DatanormOnline

                If (dsZugangsdaten.SchonDa("0001")) Then
                    dsZugangsdaten.Lesen("0001")
                    dsZugangsdaten.Benutzer = Benutzer
                    dsZugangsdaten.Benutzer_IDS = Benutzer
                    dsZugangsdaten.Passwort = Passwort
                    dsZugangsdaten.Passwort_IDS = Passwort
                    dsZugangsdaten.Bearbeiten("0001")
                Else
                    dsZugangsdaten.HKZ = "0001"
                    dsZugangsdaten.Benutzer = Benutzer
                    dsZugangsdaten.Benutzer_IDS = Benutzer
                    dsZugangsdaten.Passwort = Passwort
                    dsZugangsdaten.Passwort_IDS = Passwort
                    dsZugangsdaten.FirmenBez = "IDS Händler"
                    dsZugangsdaten.Anlegen()
                End If
            End Sub

            ''' <summary>
            ''' Performs the same upsert on record 0001 as IDS_PersonenDaten_Schreiben, but for
            ''' company and customer number, and sets Warenkorb True in both branches. The two
            ''' methods set different fields of the same record.
            ''' </summary>
            Private Sub IDS_Grunddaten_Schreiben(ByVal FirmenNummer As String, ByVal KundenNummer As String)
                Dim dsZugangsdaten As New Händler_DatanormOnline

                If (dsZugangsdaten.SchonDa("0001")) Then
                    dsZugangsdaten.Lesen("0001")
                    dsZugangsdaten.FirmenNummer = FirmenNummer
                    dsZugangsdaten.KundenNummer = KundenNummer
                    dsZugangsdaten.KundenNummer_IDS = KundenNummer
                    dsZugangsdaten.Warenkorb = True
                    dsZugangsdaten.Bearbeiten("0001")
                Else
                    dsZugangsdaten.HKZ = "0001"
                    dsZugangsdaten.FirmenNummer = FirmenNummer
                    dsZugangsdaten.KundenNummer = KundenNummer
                    dsZugangsdaten.KundenNummer_IDS = KundenNummer
                    dsZugangsdaten.FirmenBez = "IDS Händler"
                    dsZugangsdaten.Warenkorb = True
                    dsZugangsdaten.Anlegen()
                End If
            End Sub

            ''' <summary>
            ''' Fills one MobileGeräte row from a received device entry and runs the statement.
            ''' Because sqlShort is typed Object, the calls are late-bound (which needs Option
            ''' Strict Off). It accepts a SqlShortInsert or a SqlShortUpdate, and a missing
            ''' AddFeldWithValue or Execute member fails only at run time.
            ''' </summary>
            Private Sub GeräteDatenFelderSetzen(ByVal sqlShort As Object, ByVal Geraet As EvrovanPadXML.iPadConfigGeraeteTyp)
                ' The device ID fills both Nummer and GeräteID.
                sqlShort.AddFeldWithValue("Nummer", UtilInt.NZ(Geraet.GeraeteID))
                sqlShort.AddFeldWithValue("GeräteID", UtilInt.NZ(Geraet.GeraeteID))
                sqlShort.AddFeldWithValue("Bezeichnung", UtilString.NZ(Geraet.Benutzer))
                sqlShort.AddFeldWithValue("MonteurNummer", UtilInt.NZ(Geraet.MitarbeiterNr))
                sqlShort.AddFeldWithValue("Mwst", UtilInt.NZ(Geraet.MwSt))
                ' Columns guarded by a Specified flag are added only when the flag is set. An
                ' insert then leaves such a column to the database default, and an update keeps
                ' the stored value.
                If (Geraet.AusstattungBearbeitenSpecified) Then sqlShort.AddFeldWithValue("AusstattungBearbeiten", UtilBool.NZ(Geraet.AusstattungBearbeiten))
                If (Geraet.MesswerteBearbeitenSpecified) Then sqlShort.AddFeldWithValue("MesswerteBearbeiten", UtilBool.NZ(Geraet.MesswerteBearbeiten))
                If (Geraet.TerminAendernSpecified) Then sqlShort.AddFeldWithValue("TerminAendern", UtilBool.NZ(Geraet.TerminAendern))
                If (Geraet.PreiseZeigenSpecified) Then sqlShort.AddFeldWithValue("PreiseAnzeigen", UtilBool.NZ(Geraet.PreiseZeigen))
                If (Geraet.RechnungsAdresseZeigenSpecified) Then sqlShort.AddFeldWithValue("RechnungsAdresseAnzeigen", UtilBool.NZ(Geraet.RechnungsAdresseZeigen))
                If (Geraet.AdressenAbrufen) Then sqlShort.AddFeldWithValue("AdressenAbrufen", UtilBool.NZ(Geraet.AdressenAbrufen))
                If (Geraet.ArtikelNummerDrucken) Then sqlShort.AddFeldWithValue("ArtikelNummerDrucken", UtilBool.NZ(Geraet.ArtikelNummerDrucken))
                sqlShort.AddFeldWithValue("Zeitraster", UtilInt.NZ(Geraet.Zeitraster))
                sqlShort.AddFeldWithValue("StatusTimerMinuten", UtilInt.NZ(Geraet.StatusTimerMinuten))
                sqlShort.AddFeldWithValue("Hintergrund", UtilString.NZ(Geraet.Skin))
                sqlShort.AddFeldWithValue("GeraeteArt", UtilString.NZ(Geraet.GeraeteArt))

                'Zugangsdaten...
                If (Not UtilInt.NumLeer(VorgabenVerwalten.globalVorgaben().ABA_GeräteNummer)) Then
                    If (UtilInt.NZ(VorgabenVerwalten.globalVorgaben().ABA_GeräteNummer, 0) = UtilInt.NZ(Geraet.GeraeteID, 0)) Then
                        IDS_PersonenDaten_Schreiben(UtilString.NZ(Geraet.GCBenutzer), UtilString.NZ(Geraet.GCPasswort))
                    End If
                End If
                sqlShort.AddFeldWithValue("IDS_Benutzer", UtilString.NZ(Geraet.GCBenutzer))
                sqlShort.AddFeldWithValue("IDS_Passwort", UtilString.NZ(Geraet.GCPasswort))

                ' Execute runs the insert or update built above. It comes last because fields
                ' added after it would not be part of the statement.
                sqlShort.Execute()
            End Sub

            ''' <summary>
            ''' Replaces the whole MobileGeräte table with the received list: all rows are deleted
            ''' first, then each entry is inserted or updated. If the header or its device list is
            ''' Nothing, nothing is deleted and an information message is shown.
            ''' </summary>
            Private Sub GeräteKonfigurationSchreiben(ByVal xmlConfigKopf As EvrovanPadXML.iPadConfig)
                Try
                    If (Not xmlConfigKopf Is Nothing AndAlso Not xmlConfigKopf.Geraet Is Nothing) Then
                        RegieAuftrag.SqlConnector.RunSql("DELETE FROM MobileGeräte")
                        For z As Integer = 0 To xmlConfigKopf.Geraet.Count - 1
                            ' After the delete, a row with this Nummer exists only if an earlier
                            ' entry in the same list had the same GeraeteID. In that case an
                            ' update is built, and its filter uses the global ABA_GeräteNummer.
                            If (UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("Nummer", "MobileGeräte", "Nummer=" & UtilInt.NZ(xmlConfigKopf.Geraet(z).GeraeteID)))) Then
                                Dim sqlShort As New SqlShortInsert("MobileGeräte")
                                GeräteDatenFelderSetzen(sqlShort, xmlConfigKopf.Geraet(z))
                            Else
                                Dim sqlShort As New SqlShortUpdate("MobileGeräte", "Nummer=" & UtilInt.NZ(VorgabenVerwalten.globalVorgaben().ABA_GeräteNummer))
                                GeräteDatenFelderSetzen(sqlShort, xmlConfigKopf.Geraet(z))
                            End If
                        Next
                    Else
                        EvrovanMsgBox.Show("GeräteKonfigurationSchreiben: Es wurden keine Gerätedaten gefunden", EvrovanMsgBoxStyle.PictureInformation)
                    End If
                Catch ex As Exception
                    ' Any exception is reduced to a message showing the number of received
                    ' devices. The exception text is not shown, and KonfigurationEmpfangen still
                    ' goes on to report True.
                    MsgBox("GeräteKonfigurationSchreiben: AnzGeräte: " & xmlConfigKopf.Geraet.Count.ToString)
                End Try
            End Sub

            ''' <summary>
            ''' Returns False when the receipt fails, when no file name comes back, when
            ''' iPadConfig.xml is missing afterwards, or when an exception is raised. A file that
            ''' loads as Nothing is skipped and the result stays True.
            ''' </summary>
            Public Function KonfigurationEmpfangen() As Boolean
                Dim blnReturn As Boolean

                blnReturn = True
                Try
                    Dim strÜbertragungsVerzeichnis As String

                    strÜbertragungsVerzeichnis = AllgemeineFunktionen.GetÜbertragungsVerzeichnis(AllgemeineFunktionen.VerzeichnisSicht.VomClient)
                    ' The client-side transfer directory is created if it is missing, because it
                    ' is passed as EmpfangsVerzeichnis for the incoming file.
                    If (Not FileIO.FileSystem.DirectoryExists(strÜbertragungsVerzeichnis)) Then FileIO.FileSystem.CreateDirectory(strÜbertragungsVerzeichnis)

                    m_clsStammdaten.strStammZipDateiName = ""

                    With m_clsStammdaten
                        .Bezeichnung = "iPadConfig"
                        .EmpfangsVerzeichnis = strÜbertragungsVerzeichnis
                        .strStammZipDateiName = "iPadConfig.xml"
                        ' Old zip and XML files are removed before receiving, so the existence
                        ' check after the transfer cannot be satisfied by a file from an earlier
                        ' run.
                        If (FileIO.FileSystem.FileExists(strÜbertragungsVerzeichnis & "iPadConfig.zip")) Then FileIO.FileSystem.DeleteFile(strÜbertragungsVerzeichnis & "iPadConfig.zip")
                        If (FileIO.FileSystem.FileExists(strÜbertragungsVerzeichnis & "iPadConfig.xml")) Then FileIO.FileSystem.DeleteFile(strÜbertragungsVerzeichnis & "iPadConfig.xml")
                        If (FileIO.FileSystem.FileExists(strÜbertragungsVerzeichnis & "iPadConfig.xml")) Then FileIO.FileSystem.DeleteFile(strÜbertragungsVerzeichnis & "iPadConfig.xml")
                        ' EmpfangeStammDaten must succeed and leave a non-empty file name in
                        ' strStammZipDateiName; otherwise the method ends with False. For PackTyp
                        ' Zip, the received file is unpacked before the XML is looked for.
                        If (.EmpfangeStammDaten() AndAlso Not UtilString.IsStringLeer(.strStammZipDateiName)) Then
                            If (.PackTyp = NotebookAbgleich.PackTyp.Zip OrElse .PackTyp = NotebookAbgleich.PackTyp.Zip) Then
                                UtilDienst.DateiEntpacken(strÜbertragungsVerzeichnis & .strStammZipDateiName, "")
                            End If
                        Else
                            blnReturn = False
                            Exit Try
                        End If
                    End With

                    If (Not FileIO.FileSystem.FileExists(strÜbertragungsVerzeichnis & "iPadConfig.xml")) Then
                        blnReturn = False
                        Exit Try
                    End If

                    Dim xmlConfigKopf As New EvrovanPadXML.iPadConfig
                    ' LoadFromFile replaces the freshly created instance. Header values are
                    ' written to the settings before the device rows are rebuilt.
                    xmlConfigKopf = EvrovanPadXML.iPadConfig.LoadFromFile(strÜbertragungsVerzeichnis & "iPadConfig.xml")
                    If (Not xmlConfigKopf Is Nothing) Then
                        GrundKonfigurationSchreiben(xmlConfigKopf)
                        GeräteKonfigurationSchreiben(xmlConfigKopf)
                    End If

                    blnReturn = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    blnReturn = False
                End Try

                Return blnReturn
            End Function
            ''' <summary>
            ''' Binds the helper to the Stammdaten object whose transfer fields and send/receive
            ''' calls both directions use, and starts m_Geräte_Nummer at -1.
            ''' </summary>
            Public Sub New(ByVal clsStammdaten As EvrovanWarenKorb.Stammdaten)
                m_clsStammdaten = clsStammdaten
                m_Geräte_Nummer = -1
            End Sub
        End Class


        Partial Public Class NotebookArtikel
            Public Property StammdatenTyp As Integer
            Public Property Bezeichnung As String
            Public Property Dateiname As String

            ''' <summary>
            ''' These instance fields belong to NotebookArtikel only. The same-named members that
            ''' the iPadKonfiguration constructor assigns are separate, because nested classes do
            ''' not share instance fields.
            ''' </summary>
            Private m_Geräte_Nummer As Integer

            Private m_clsStammdaten As Stammdaten
            Private m_rc As Long
            Private m_FehlerTxt As String

            Private m_strArtikelZipDateiName As String
        End Class
    End Class
End Class
