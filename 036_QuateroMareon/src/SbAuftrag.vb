' Turns one incoming e-mail job, identified by its e-mail ID, into local results. SavePDFFile has
' the server store the job's PDF and returns the path this machine uses to reach it.
' RegieauftragErstellen fetches the job's cart XML and creates an order, its appointment and its
' positions from it. SetEmailStatus marks the job on the server and then in the local list. Every
' server call goes through the shared SbConnect instance held in m_SbCon. The cart is cached in
' m_AuftragDetails, which GetZusatzText and GetZusatzText1 read, so both return empty text until
' RegieauftragErstellen has run or AuftragDetails has been set.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.WebService.TelbeNia

Public Class SbAuftrag
    Public Property eMailID As String
    ''' <summary>
    ''' Obtained from SbConnect.Create, so every SbAuftrag shares one connection object and the
    ''' settings it read when it was created.
    ''' </summary>
    Private m_SbCon As SbConnect
    ''' <summary>
    ''' Nothing until RegieauftragErstellen or the AuftragDetails setter fills it.
    ''' </summary>
    Dim m_AuftragDetails As WarenkorbXML.Warenkorb

    Public Sub New(ByVal nEMailID As String)
        eMailID = nEMailID
        m_SbCon = SbConnect.Create()
    End Sub
    ''' <summary>
    ''' Returns the full client-side path of the PDF, or Nothing when the target folder cannot be
    ''' created, the server call fails or opening the file fails. With ÖffnenNachLaden False the
    ''' path is returned without any message.
    ''' </summary>
    Public Function SavePDFFile(ByVal ÖffnenNachLaden As Boolean) As String
        Dim Dateiname As String = ""
        Dim PDFZielPfad As String
        PDFZielPfad = VorgabeStr.GetVorgabewert("Sb_PDFZielPfad", SbVorgaben.GetPDFZielpfadDefaultValue)
        ' Guarantees a trailing backslash so the file name can be appended directly, e.g. D:\Pdf
        ' becomes D:\Pdf\.
        If (Right(PDFZielPfad, 1) <> "\") Then
            PDFZielPfad &= "\"
        End If

        ' A folder that cannot be created shows a warning, opens the settings tree so the path can
        ' be corrected, and ends the method with Nothing.
        If Not IO.Directory.Exists(PDFZielPfad) Then
            Try
                IO.Directory.CreateDirectory(PDFZielPfad)
            Catch ex As Exception
                MsgBox("Der Serverpfad " + PDFZielPfad + " ist nicht korrekt." + vbCrLf + "Überprüfen Sie Ihre Serverpfad Einstellungen." + vbCrLf + vbCrLf + "Details:" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
                VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Regie, "Stundenbericht", False, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
                Return Nothing
            End Try
        End If
        ' The target folder is passed to the stored procedure, which reports the stored file's
        ' name back through the ByRef Dateiname.
        If m_SbCon.GetPDFFile(eMailID, PDFZielPfad, Dateiname) Then
            Dim PDFClientPfad As String
            ' The client path falls back to the same default as the target path, so without
            ' settings both name one folder; only the client path goes into the returned and
            ' opened path, so it has to reach the file from this machine.
            PDFClientPfad = VorgabeStr.GetVorgabewert("Sb_PDFClientPfad", SbVorgaben.GetPDFZielpfadDefaultValue)
            If (Right(PDFClientPfad, 1) <> "\") Then
                PDFClientPfad &= "\"
            End If

            Dim GanzerPfad As String = PDFClientPfad & Dateiname
            'Pruefen ob Datei oeffnen
            If ÖffnenNachLaden Then
                ' Opening needs both the caller's flag and the Sb_PDFÖffnen setting, which
                ' defaults to True; with the setting off the user only gets a success message
                ' naming the target path.
                If (VorgabeBool.GetVorgabewert("Sb_PDFÖffnen", True)) Then
                    Try
                        ' Process.Start opens the file with the program associated with its
                        ' extension; on failure the message says the file was stored anyway, the
                        ' settings are offered again and Nothing is returned.
                        Process.Start(GanzerPfad)
                    Catch ex As Exception
                        MsgBox("Datei konnte nicht geöffnet werden wurde aber erfolgreich am SQLServer heruntergeladen. " + PDFClientPfad + Dateiname + vbCrLf + "Überprüfen Sie Ihre ClientPfad Einstellungen." + vbCrLf +
                               vbCrLf + "Details:" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
                        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Regie, "Stundenbericht", False, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
                        Return Nothing
                    End Try
                Else
                    MsgBox("Die Datei wurde erfolgreich unter " + PDFZielPfad + Dateiname + " am SQLServer abgelegt.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Erfolgsmeldung")

                End If
            End If
            Return GanzerPfad
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Creates an order from this e-mail's cart and returns the new order number; returns Nothing,
    ''' creating nothing, when the cart cannot be loaded or no existing customer can be resolved.
    ''' PDFDateiPfad is stored on the order unchanged.
    ''' </summary>
    Public Function RegieauftragErstellen(ByVal PDFDateiPfad As String) As String
        ' Reloads the cart on every call, replacing any value set through AuftragDetails.
        m_AuftragDetails = m_SbCon.GetAuftragDetails(eMailID)
        If Not (m_AuftragDetails Is Nothing) Then
            'Prüfen ob Kunde verknüpft (wenn ja diesen nehmen)
            'Wenn nein Vorschlagsadresse erstellen und Vorschlag anzeigen
            Dim Kd As Adresse
            Dim LA As Adresse = Nothing
            ' The linked customer is used only when its number is non-empty and exists in the
            ' customer group.
            If (Not (m_AuftragDetails.Kunde Is Nothing)) AndAlso (Not UtilString.IsStringLeer(m_AuftragDetails.Kunde.AdressNr)) AndAlso Adresse.Exists(m_AuftragDetails.Kunde.AdressNr, AdrGruppe.Kunde) Then
                'Adresse gefunden - alles ok
                Kd = New Adresse(m_AuftragDetails.Kunde.AdressNr, AdrGruppe.Kunde)
                Kd.Nachlesen()
            Else
                'Erstmal Hinweistext und Sachbearbeiter soll Kunden aufnehmen
                'Liefer-/Rechnungsadresse
                Kd = SbAdresseVorschau.GetAdresse(m_AuftragDetails.Kunde)
                If Not Kd Is Nothing AndAlso Adresse.Exists(Kd.Nummer, AdrGruppe.Kunde) Then
                Else
                    Return Nothing
                End If
            End If
            ' A delivery address is optional: a known number loads LA, while an unknown one is
            ' blanked so the cart fields are copied below without that number.
            If (Not (m_AuftragDetails.LieferAdresse Is Nothing)) AndAlso (Not UtilString.IsStringLeer(m_AuftragDetails.LieferAdresse.AdressNr)) Then
                If Adresse.Exists(m_AuftragDetails.LieferAdresse.AdressNr, AdrGruppe.Kunde) Then
                    'Adresse gefunden - alles ok
                    LA = New Adresse(m_AuftragDetails.LieferAdresse.AdressNr, AdrGruppe.Kunde)
                    LA.Nachlesen()
                Else
                    m_AuftragDetails.LieferAdresse.AdressNr = ""
                End If
            End If

            Dim RegieAuftrag As SbRegieAuftrag = New SbRegieAuftrag
            Dim NeueNummer As String = ""
            ' Terms, accounts and the main address all come from Kd, the resolved customer; only
            ' the text fields come from the cart.
            RegieAuftrag.Rabatt = Kd.Rabatt
            RegieAuftrag.Skonto = Kd.Skonto
            RegieAuftrag.SkontoZiel = Kd.Skontofrist
            RegieAuftrag.ZahlungZiel = Kd.Zahlungsfrist
            RegieAuftrag.Beschreibung = GetZusatzText1()
            ' E.g. confirmation number 4711 gives "Arbeitsauftrag: 4711".
            RegieAuftrag.SonderBemerkung = "Arbeitsauftrag: " & UtilString.NZ(m_AuftragDetails.Auftragsbestaetigungsnummer)
            RegieAuftrag.ArbeitsauftragBemerkung = GetZusatzText()
            RegieAuftrag.Erteilt_Am = Date.Today()
            RegieAuftrag.InterneInfo = ""
            RegieAuftrag.GegenKonto = Kd.GetMwstGegenKonto()
            RegieAuftrag.StundenberichtPDF = PDFDateiPfad
            RegieAuftrag.KundenNummer = Kd.Nummer
            RegieAuftrag.Anrede = Kd.Anrede
            RegieAuftrag.Name1 = Kd.Name1
            RegieAuftrag.Name2 = Kd.Name2
            RegieAuftrag.Strasse = Kd.Strasse
            RegieAuftrag.Land = Kd.Land
            RegieAuftrag.PLZ = Kd.PLZ
            RegieAuftrag.Ort = Kd.Ort
            RegieAuftrag.Telefon = Kd.Telefon
            RegieAuftrag.Suchname = Kd.SuchName
            RegieAuftrag.Konto = Kd.FiBuKontonummer
            ' The B_ fields prefer the loaded address LA, otherwise the cart's delivery address is
            ' copied as is; with neither they are left unset.
            If Not LA Is Nothing Then
                RegieAuftrag.B_KundenNummer = LA.Nummer
                RegieAuftrag.B_Name1 = LA.Name1
                RegieAuftrag.B_Name2 = LA.Name2
                RegieAuftrag.B_Strasse = LA.Strasse
                RegieAuftrag.B_Land = LA.Land
                RegieAuftrag.B_PLZ = LA.PLZ
                RegieAuftrag.B_Ort = LA.Ort
                RegieAuftrag.B_Telefon = LA.Telefon
            ElseIf Not m_AuftragDetails.LieferAdresse Is Nothing Then
                RegieAuftrag.B_KundenNummer = UtilInt.NZ(m_AuftragDetails.LieferAdresse.AdressNr)
                RegieAuftrag.B_Name1 = m_AuftragDetails.LieferAdresse.Name1
                RegieAuftrag.B_Name2 = m_AuftragDetails.LieferAdresse.Name2
                RegieAuftrag.B_Strasse = m_AuftragDetails.LieferAdresse.Strasse
                RegieAuftrag.B_Land = UtilString.NZLeft(m_AuftragDetails.LieferAdresse.Land, 1)
                RegieAuftrag.B_PLZ = m_AuftragDetails.LieferAdresse.PLZ
                RegieAuftrag.B_Ort = m_AuftragDetails.LieferAdresse.Ort
                RegieAuftrag.B_Telefon = m_AuftragDetails.LieferAdresse.Telefonnummer
            End If
            ' Anlegen returns the new order number; an empty result skips creating the
            ' appointment.
            NeueNummer = RegieAuftrag.Anlegen()
            If (Not (UtilString.IsStringLeer(NeueNummer))) Then
                Dim RegieAuftragTermin As RegieAuftragTermin = New RegieAuftragTermin()
                RegieAuftragTermin.Nummer = NeueNummer
                ' The single appointment always gets sequence number 01 and carries the same
                ' remark as the order.
                RegieAuftragTermin.LfdNr = "01"
                RegieAuftragTermin.ArbeitsauftragBemerkung = GetZusatzText()
                RegieAuftragTermin.Anlegen()
            End If
            ' Positions are added whenever the cart has at least one, whether or not a number was
            ' returned above.
            If Not m_AuftragDetails.Position Is Nothing AndAlso m_AuftragDetails.Position.Count > 0 Then
                RegieAuftrag.PositionenAnlegen(m_AuftragDetails)
            End If
            Return NeueNummer
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns the cart's ZusatzText with each line feed widened to CR LF, so "A" &amp; vbLf &amp;
    ''' "B" comes back as "A" &amp; vbCrLf &amp; "B"; without a cart or text the result is empty.
    ''' </summary>
    Public Function GetZusatzText() As String
        If Not (AuftragDetails Is Nothing) AndAlso Not (AuftragDetails.ZusatzText Is Nothing) Then
            Return AuftragDetails.ZusatzText.Replace("" & vbLf, vbCrLf)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Same conversion for ZusatzText1, which becomes the order description.
    ''' </summary>
    Public Function GetZusatzText1() As String
        If Not (AuftragDetails Is Nothing) AndAlso Not (AuftragDetails.ZusatzText1 Is Nothing) Then
            Return AuftragDetails.ZusatzText1.Replace("" & vbLf, vbCrLf)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' The local list row is updated only after the server accepted the new status; a failed server
    ''' call leaves it untouched and returns False.
    ''' </summary>
    Public Function SetEmailStatus(ByVal neuerStatus As SbAuftragStatus) As Boolean
        Dim Success As Boolean

        Success = m_SbCon.SetEmailStatus(eMailID, neuerStatus)
        If Success Then
            ' The row is matched by this computer's ID and the e-mail ID, with single quotes
            ' doubled for the SQL literal and Nothing treated as empty; CStr writes the enum's
            ' numeric value.
            MareonConnect.SqlConnector.RunSql("UPDATE StundenberichtListe SET [Status]=" & CStr(neuerStatus) & "  WHERE RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId() & "' AND " &
                                          " eMailID='" & If(eMailID, "").Replace("'", "''") & "'")
            Success = True
        End If

        Return Success
    End Function
    ''' <summary>
    ''' Lets a caller supply or read the cart directly; RegieauftragErstellen overwrites whatever
    ''' was set here.
    ''' </summary>
    Public Property AuftragDetails As WarenkorbXML.Warenkorb
        Set(ByVal value As WarenkorbXML.Warenkorb)
            m_AuftragDetails = value
        End Set
        Get
            Return m_AuftragDetails
        End Get
    End Property
End Class
