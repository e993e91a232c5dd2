' Holds the data objects behind an order. AusstattungUndMesswerte moves equipment and measurement
' XML between an order record and the basket providers, and computes flue-gas loss and efficiency
' for one grid row. Monteure resolves a technician's number, name and hourly rates from the
' address table. Daten turns a technician's hours into a labour position on a Vorgang and flags
' the matching hours as billed. The getters return Nothing unless Aktiv was passed as True. Only
' the three-argument constructor reads the order's XML.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Adressen.Allgemein

Public Class AusstattungUndMesswerte

#Region " Eigenschaften "

    Public Property AussatattungsNummer As Integer = 0

    ''' <summary>
    ''' Set only by the constructors; while False, both Get…Warenkorb methods return Nothing.
    ''' </summary>
    Private Aktiv As Boolean = False
    ''' <summary>
    ''' A non-empty value makes the getters return the XML read in Lesen. When it is empty, the
    ''' getters query the basket providers by AussatattungsNummer instead.
    ''' </summary>
    Private Property Auftrags_GUID As String = ""
    Private Property KopfNummer As String = ""

    Public Property Messwerte As String
    Public Property Ausstattung As String

#End Region

    ''' <summary>
    ''' Returns the equipment XML for this instance. Without an order GUID, it loads the basket
    ''' entry and sets the Gesperrt flag on that equipment number as a side effect.
    ''' </summary>
    Public Function GetAusstattungWarenkorb() As String

        If Aktiv = False Then
            Return Nothing
        End If

        Dim strReturn As String

        If Not UtilString.IsStringLeer(Auftrags_GUID) Then
            strReturn = Ausstattung
        Else
            strReturn = KDMakroWarenkorbProvider.GetAusstattungWarenkorb(Me.AussatattungsNummer)
            ' Runs only on the provider branch, so reading a loaded order's XML leaves the
            ' equipment record untouched.
            KDAnlageProvider.AnlageSetGesperrt(Me.AussatattungsNummer, True)
        End If

        Return strReturn

    End Function

#Region " SetWarenkorb "

    ''' <summary>
    ''' Saves Ausstattung through the basket provider only when it is not empty. Errors are shown in
    ''' a message box, not rethrown.
    ''' </summary>
    Public Sub SetAusstattungWarenkorb()

        Try

            If UtilString.IsStringLeer(Ausstattung) = False Then
                KDMakroWarenkorbProvider.SaveAusstattung(Ausstattung)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Same pattern as SetAusstattungWarenkorb, applied to Messwerte and the measurement basket
    ''' provider.
    ''' </summary>
    Public Sub SetMesswerteWarenkorb()

        Try
            If UtilString.IsStringLeer(Messwerte) = False Then
                KDMWWarenkorbProvider.SaveMesswerte(Messwerte)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Mirrors GetAusstattungWarenkorb for measurements: with a GUID it returns Messwerte,
    ''' otherwise it fetches from the basket and sets the Gesperrt flag on the measurement record.
    ''' </summary>
    Public Function GetMesswerteWarenkorb() As String

        If Aktiv = False Then
            Return Nothing
        End If

        Dim strReturn As String = ""

        If Not UtilString.IsStringLeer(Auftrags_GUID) Then
            strReturn = Messwerte
        Else
            strReturn = KDMWWarenkorbProvider.GetMesswerteWarenkorb(Me.AussatattungsNummer)
            KDMesswerteProvider.MesswerteSetGesperrt(AussatattungsNummer, True)
        End If

        Return strReturn

    End Function


#Region " Messwerte "

    ''' <summary>
    ''' Loads the order's notebook record by GUID and KopfNummer and copies both XML fields into the
    ''' public properties. It is called only from the three-argument constructor, so both fields
    ''' must be set first.
    ''' </summary>
    Private Sub Lesen()

        Dim clsNB As New KT_ABA_Notebook(Auftrags_GUID, KopfNummer)
        clsNB.Lesen()

        Me.Messwerte = UtilString.NZ(clsNB.MesswerteXML)
        Me.Ausstattung = UtilString.NZ(clsNB.AusstattungXML)

    End Sub

    ''' <summary>
    ''' Ermittelt die Werte für die Spalten Abgas- und Wirkungsgrad aufgrund der Messwerte
    ''' </summary>
    Public Sub MesswerteBerechnen(ByVal RowIndex As Integer, ByRef grdMesswerte As Controls.EvrovanDataGridView, ByVal A1 As Double, ByVal A2 As Double, ByVal B As Double)

        'Ermittlung der Spalteninhalte aufgrund der Gerätedaten und Messwerte
        If grdMesswerte.RowCount <= 0 Then
            ' An empty grid leaves no row to read, so nothing is written.
            Exit Sub
        End If

        'Parameter für die Berechnung holen
        Dim dblAbgastemperatur As Double = UtilDouble.NZ(grdMesswerte.Item("clmAbgastemperatur", RowIndex).Value)
        Dim dblRaumtemperatur As Double = UtilDouble.NZ(grdMesswerte.Item("clmRaumtemperatur", RowIndex).Value)
        Dim intBrennstoff As Integer = UtilInt.NZ(grdMesswerte.Item("clmBrennstoff", RowIndex).Value)
        ' All three inputs must be positive. For example, Brennstoff 0 with valid temperatures
        ' jumps to RowExit, which clears both result cells.
        If dblAbgastemperatur <= 0 OrElse _
           dblRaumtemperatur <= 0 OrElse intBrennstoff <= 0 Then
            'Wenn nicht alle Parameter belegt sind, dann auch keine Berechnung ausführen
            GoTo RowExit
        End If

        ' CO2 and O2 are narrowed to Single before the calculation and may be 0; only temperatures
        ' and fuel gate the calculation.
        Dim sngKohlendioxyd As Single = UtilDouble.NZ(grdMesswerte.Item("clmKohlendioxyd", RowIndex).Value)
        Dim sngSauerstoff As Single = UtilDouble.NZ(grdMesswerte.Item("clmSauerstoff", RowIndex).Value)

        'Berechnung ausführen
        Dim BerechnungMesswerteParameter As New KDMesswerteProvider.BerechnungMesswerteParameter With { _
                                            .Abgastemperatur = dblAbgastemperatur, _
                                            .Raumtemperatur = dblRaumtemperatur, _
                                            .Brennstoff = intBrennstoff, _
                                            .Kohlendioxyd = sngKohlendioxyd, _
                                            .Sauerstoff = sngSauerstoff, _
                                            .Brennstoff_A1 = A1, _
                                            .Brennstoff_A2 = A2, _
                                            .Brennstoff_B = B}
        ' The fuel coefficients A1, A2 and B come from the caller, so the grid row supplies only
        ' the measured values.
        Dim BerechnungMesswerteResult As KDMesswerteProvider.BerechnungMesswerteResult =
            KDMesswerteProvider.MesswerteBerechnen(BerechnungMesswerteParameter)

        'Ergebnisse zuweisen
        If BerechnungMesswerteResult.Abgasverlust = 0 AndAlso _
           BerechnungMesswerteResult.Wirkungsgrad = 0 Then
            ' Treats a result of 0 for both outputs as no result and clears the cells rather than
            ' showing zeros.
            grdMesswerte.Item("clmAbgasverlust", RowIndex).Value = DBNull.Value
            grdMesswerte.Item("clmWirkungsgrad", RowIndex).Value = DBNull.Value
        Else
            ' Each value is passed through SetNachkomma with 2, so a loss of 7.456 is stored as
            ' its two-decimal form.
            grdMesswerte.Item("clmAbgasverlust", RowIndex).Value = UtilDouble.SetNachkomma(UtilDouble.NZ(BerechnungMesswerteResult.Abgasverlust, 0), 2)
            grdMesswerte.Item("clmWirkungsgrad", RowIndex).Value = UtilDouble.SetNachkomma(UtilDouble.NZ(BerechnungMesswerteResult.Wirkungsgrad, 0), 2)
        End If

        Exit Sub

' Reached only by the GoTo when an input is missing; the normal path leaves through Exit Sub
' above.
RowExit:
        grdMesswerte.Item("clmAbgasverlust", RowIndex).Value = DBNull.Value
        grdMesswerte.Item("clmWirkungsgrad", RowIndex).Value = DBNull.Value

    End Sub

#End Region


#Region " Konstruktoren "

    Public Sub New()
    End Sub

    Public Sub New(ByVal Aktiv As Boolean)
        Me.Aktiv = Aktiv
    End Sub

    ''' <summary>
    ''' Stores the keys before calling Lesen, because Lesen reads Auftrags_GUID and KopfNummer.
    ''' </summary>
    Public Sub New(ByVal Aktiv As Boolean, ByVal KopfNummer As String, ByVal Auftrags_GUID As String)

        Me.Aktiv = Aktiv
        Me.KopfNummer = KopfNummer
        Me.Auftrags_GUID = Auftrags_GUID
        Lesen()

    End Sub

#End Region

End Class
''' <summary>
''' Wraps a technician's address number and resolves the name, number and hourly rates from the
''' Adressen table, using the Personal group.
''' </summary>
Public Class Monteure
#Region " Eigenschaften "

    Public Property MonteurNummer As Integer

    Public Property MonteurName As String

    Public Property VerrechnungsStatzProStunde As Double

    Public Property LohnKostenProStunde_Eigen As Double

#End Region

    'Methoden

    ''' <summary>
    ''' Ermittelt den Stundensatz des Monteurs
    ''' </summary>
    Public Sub MonteurLohnkostenErmitteln()

        ' Reads the full address record for MonteurNummer and copies both hourly rates.
        Dim objAdresse As New Adresse(Me.MonteurNummer, AdrGruppe.Personal)
        objAdresse.Nachlesen()

        Me.LohnKostenProStunde_Eigen = UtilDouble.NZ(objAdresse.LohnkostenProStunde, 0)
        Me.VerrechnungsStatzProStunde = UtilDouble.NZ(objAdresse.VerrechnungssatzProStunde, 0)

    End Sub

    Public Function GetMonteurNummerFromGerät(ByVal GeräteNummer As Integer) As Integer

        If UtilInt.NumLeer(GeräteNummer) Then
            Return 0
        End If

        ' Maps a mobile device number to its technician via MobileGeräte. It returns 0 for an
        ' empty device number.
        Return UtilInt.NZ(RegieAuftrag.SqlConnector.DLookUp("MonteurNummer", "MobileGeräte", "Nummer=" & GeräteNummer))

    End Function

    Public Function GetMonteurNummer() As Integer

        If UtilString.IsStringLeer(MonteurName) Then
            Return 0
        End If

        ' Looks up the technician by exact Name1 within the personnel group; single quotes in the
        ' name are doubled for the SQL literal.
        Return UtilInt.NZ(RegieAuftrag.SqlConnector.DLookUp("Nummer", "Adressen", "Name1='" & Replace(MonteurName, "'", "''") & "' AND Gruppe=" & AdrGruppe.Personal))

    End Function

    Public Function GetMonteurName() As String

        Dim strReturn As String = ""

        ' Returns "" when the number counts as empty, before any lookup.
        If UtilInt.NumLeer(Me.MonteurNummer) Then
            Return strReturn
        End If

        If Me.MonteurNummer < 0 Then
            ' Flips a negative number and writes it back to MonteurNummer, so the property changes
            ' as a side effect of reading the name.
            Me.MonteurNummer = Me.MonteurNummer * -1
        End If

        ' The name is cut to 30 characters.
        strReturn = UtilString.NZ(UtilString.Left(RegieAuftrag.SqlConnector.DLookUp("Name1", "Adressen", "Nummer=" & Me.MonteurNummer & " AND Gruppe=" & AdrGruppe.Personal), 30))

        Return strReturn

    End Function

#Region " Konstruktoren "

    Public Sub New()
        Me.MonteurNummer = 0
    End Sub

    Public Sub New(ByVal MonteurNr As Integer)
        Me.MonteurNummer = MonteurNr
    End Sub

#End Region

End Class
Partial Public Class Daten
    ''' <summary>
    ''' Shared across all Daten instances; the methods here use RegieAuftrag.SqlConnector for their
    ''' queries.
    ''' </summary>
    Public Shared Property SqlConnector As New SqlConnector
    Public clsRegieauftrag As RegieAuftrag
    Private m_VorgangsNummer As String
    Private m_LfdNr_Termin As String
    Private m_Monteur As Integer

#Region " Methoden "

    ''' <summary>
    ''' Two modes. With LohnPauschal 0, rates and hours come from the hours table for m_Monteur.
    ''' With both flat values set, the sale rate is LohnPauschal / StundenPauschal, e.g. 300 / 4 =
    ''' 75 per hour, and the cost rate is the technician's own labour cost. With only LohnPauschal
    ''' set, VkProStd stays 0 and no position is written.
    ''' </summary>
    Public Sub LohnPos_Aus_StundenTabelle_einfügen(Optional ByVal LohnPauschal As Double = 0, Optional ByVal StundenPauschal As Double = 0)

        Try

            Dim VkProStd As Double = 0
            Dim EkProStd As Double = 0
            Dim Stunden As Double = 0

            Dim objBerechnungen As New Berechnungen(Me.m_VorgangsNummer, Me.m_LfdNr_Termin)
            If LohnPauschal = 0 Then
                ' The three locals are passed in and then read by the check below; if they come
                ' back 0, no position is written.
                objBerechnungen.Lohn_Stunden_Aus_Tabelle(Me.m_Monteur, VkProStd, EkProStd, Stunden, True)
            Else
                If LohnPauschal <> 0 AndAlso StundenPauschal <> 0 Then

                    Stunden = StundenPauschal
                    Dim objMonteur As New Monteure(Me.m_Monteur)
                    objMonteur.MonteurLohnkostenErmitteln()
                    EkProStd = objMonteur.LohnKostenProStunde_Eigen

                    objMonteur.MonteurLohnkostenErmitteln()
                    VkProStd = LohnPauschal / Stunden

                    Dim objRegieDaten As New RegieDaten.Daten(Me.m_VorgangsNummer, Me.m_LfdNr_Termin)
                    ' In flat mode, all unbilled hours of this Vorgang and Termin are marked
                    ' billed, since the flat amount replaces them.
                    objRegieDaten.ABA_Stunden_AufVerrechnetSetzen()

                End If
            End If

            'Stunden als Lohnposition einfügen
            If UtilDouble.NumLeer(VkProStd) = False Then

                Dim objPos As New Positionsdaten(Me.m_VorgangsNummer)

                'Eigenschaften der Lohnposition definieren
                Dim dblVk2 As Double = 0
                Dim dblMultiZuschl As Double = 1
                Dim MultiZuschlag As Double = 1
                Dim strPosText As String = ""
                Dim intMulti As Integer = 1
                'Kopf-Eigenschaften
                objPos.AddArtikel("AP")
                ' Code LP together with article AP defines the line as a labour position.
                objPos.Kennziffer = "LP"
                'Positions-Eigenschaften
                strPosText = UtilString.NZ(VorgabenVerwalten.globalVorgaben().Stunden_Text, "Monteurstunden")
                If LohnPauschal <> 0 Then
                    strPosText = strPosText & " pauschal"
                End If
                ' Stunden_Vorgabe 2 appends the technician's SuchName, 3 appends Name1; any other
                ' value keeps the plain text. The result is then cut to 40 characters.
                If VorgabenVerwalten.globalVorgaben().Stunden_Vorgabe = 2 Then
                    strPosText = strPosText & " " & UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("SuchName", "Adressen", "Nummer=" & Me.m_Monteur & " AND Gruppe=" & AdrGruppe.Personal), 0)
                ElseIf VorgabenVerwalten.globalVorgaben().Stunden_Vorgabe = 3 Then
                    strPosText = strPosText & " " & UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("Name1", "Adressen", "Nummer=" & Me.m_Monteur & " AND Gruppe=" & AdrGruppe.Personal), 0)
                End If
                strPosText = UtilString.NZLeft(strPosText, 40)
                objPos.Text1 = (strPosText)
                objPos.Stueck = Stunden
                objPos.Ek = EkProStd
                objPos.Vk1 = VkProStd
                MultiZuschlag = UtilDouble.NZ(objBerechnungen.Get_ZuschlagMulti_Vorgang)
                ' Vk2 is the cost rate times the Vorgang's surcharge multiplier, e.g. 40 × 1.25 =
                ' 50.
                dblVk2 = UtilDouble.NZ(EkProStd * objBerechnungen.Get_ZuschlagMulti_Vorgang)
                objPos.Vk2 = dblVk2
                If UtilDouble.NumLeer(dblVk2) = False AndAlso UtilDouble.NumLeer(EkProStd) = False Then
                    ' Recovers that multiplier, 50 / 40 = 1.25; it stays 1 when either value is 0.
                    dblMultiZuschl = dblVk2 / EkProStd
                End If
                objPos.MultiZuschlag = dblMultiZuschl
                intMulti = 1
                If UtilDouble.NumLeer(VkProStd) = False And UtilDouble.NumLeer(EkProStd) = False Then
                    ' The quotient goes into an Integer, so it is rounded. For example, 75 / 40 =
                    ' 1.875 is stored as 2.
                    intMulti = VkProStd / EkProStd
                End If
                objPos.Multi = intMulti
                objPos.DatenSchreiben()

            End If

        Catch exAll As Exception
            EvrovanMsgBox.Show(exAll.ToString)
        End Try

    End Sub

    Public Sub ABA_Stunden_AufVerrechnetSetzen()

        ' Updates only rows still unbilled for this Vorgang and Termin; keys are quoted with
        ' doubled apostrophes.
        RegieAuftrag.SqlConnector.RunSql("UPDATE Kt_ABA_Online_Stunden SET Verrechnet=True " & _
              "WHERE KopfNummer='" & Replace(Me.m_VorgangsNummer, "'", "''") & "' AND LfdNr_Termin='" & Replace(Me.m_LfdNr_Termin, "'", "''") & "' AND Verrechnet=False")

    End Sub

    Public Function AuftragKopieren() As Boolean

        Try


            Return True

        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Creates the RegieAuftrag for m_VorgangsNummer, reads its header and keeps it in
    ''' clsRegieauftrag. On any exception it shows the error and returns False.
    ''' </summary>
    Public Function AuftragLesen() As Boolean
        Try
            Me.clsRegieauftrag = New RegieAuftrag(Me.m_VorgangsNummer)
            Me.clsRegieauftrag.KopfLesen()
            Return True
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
    End Function

#End Region

#Region " Konstruktoren "

    'bei Bedarf parametrisierten und nicht parametrisierten Konstruktor implementieren

    Public Sub New(ByVal VorgangsNummer As String, ByVal LfdNr_Termin As String)
        Me.m_VorgangsNummer = VorgangsNummer
        Me.m_LfdNr_Termin = LfdNr_Termin
    End Sub

    Public Sub New(ByVal VorgangsNummer As String, ByVal LfdNr_Termin As String, ByVal Monteur As Integer)
        Me.m_VorgangsNummer = VorgangsNummer
        Me.m_LfdNr_Termin = LfdNr_Termin
        Me.m_Monteur = Monteur
    End Sub

    ''' <summary>
    ''' Leaves m_LfdNr_Termin as Nothing and m_Monteur as 0, so this instance suits header reads
    ''' rather than writing labour positions.
    ''' </summary>
    Public Sub New(ByVal VorgangsNummer As String)
        Me.m_VorgangsNummer = VorgangsNummer
    End Sub

#End Region

End Class
