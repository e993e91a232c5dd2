' Extends the base appointment class with what the planner needs for one appointment: display text
' and tooltips, drawing state (rectangle, colours, layer, adjustment flags), and the SQL writes
' that create, edit, move or expand it into a series. Saving runs from TerminAnlegen or
' TerminBearbeiten into TerminSpeichern for one row, or into TerminSerieSpeichern, which computes
' each occurrence and calls TerminSpeichern for it. Each save also writes resource allocations,
' reminders, customer links and, when VorgangNr is set, the linked order rows through
' RegieauftragAnpassen. Backup fields keep the stored start, end, resource and event ID so later
' updates can find the rows to change. Most methods reuse one SqlCommand on the shared connection
' and clear its parameters between statements.
Imports Quatero
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Forms.EvrovanMsgBox
Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen.Allgemein

Public Class tpTermin
    Inherits Allgemein.tpTermin
#Region " Properties"
    ''' <summary>
    ''' Shared display switches: they live on the class, so one assignment changes the behaviour of
    ''' every tpTermin instance at once. GetText reads the line-break flag and the text option, and
    ''' GetToolTipText reads IndividToolTipTextAktiv; the remaining flags are only stored and
    ''' exposed here.
    ''' </summary>
    Private Shared s_TerminBeschreibungMitZeilenUmbruch As Boolean
    Private Shared s_TerminAnzeigeTextAuswahl As TerminAnzeigeTextOption
    Private Shared s_MonteureFarbigAnzeigen As Boolean
    Private Shared s_OutlookVerknüpfungAnzeigen As Boolean
    Private Shared s_GoogleVerknüpfungAnzeigen As Boolean
    Private Shared s_IndividToolTipTextAktiv As Boolean
    Private Shared s_GoogleMapsApiAktiv As Boolean

    Public Shared Property TerminBeschreibungMitZeilenUmbruch As Boolean
        Get
            Return s_TerminBeschreibungMitZeilenUmbruch
        End Get
        Set(ByVal value As Boolean)
            s_TerminBeschreibungMitZeilenUmbruch = value
        End Set
    End Property

    Public Shared Property TerminAnzeigeTextAuswahl As TerminAnzeigeTextOption
        Get
            Return s_TerminAnzeigeTextAuswahl
        End Get
        Set(ByVal value As TerminAnzeigeTextOption)
            s_TerminAnzeigeTextAuswahl = value
        End Set
    End Property

    Public Shared Property MonteureFarbigAnzeigen As Boolean
        Get
            Return s_MonteureFarbigAnzeigen
        End Get
        Set(ByVal value As Boolean)
            s_MonteureFarbigAnzeigen = value
        End Set
    End Property

    Public Shared Property OutlookVerknüpfungAnzeigen As Boolean
        Get
            Return s_OutlookVerknüpfungAnzeigen
        End Get
        Set(ByVal value As Boolean)
            s_OutlookVerknüpfungAnzeigen = value
        End Set
    End Property

    Public Shared Property GoogleVerknüpfungAnzeigen As Boolean
        Get
            Return s_GoogleVerknüpfungAnzeigen
        End Get
        Set(ByVal value As Boolean)
            s_GoogleVerknüpfungAnzeigen = value
        End Set
    End Property

    Public Shared Property IndividToolTipTextAktiv As Boolean
        Get
            Return s_IndividToolTipTextAktiv
        End Get
        Set(ByVal value As Boolean)
            s_IndividToolTipTextAktiv = value
        End Set
    End Property

    Public Shared Property GoogleMapsApiAktiv As Boolean
        Get
            Return s_GoogleMapsApiAktiv
        End Get
        Set(ByVal value As Boolean)
            s_GoogleMapsApiAktiv = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the default duration setting as text (default 1) and turns a point into a comma before
    ''' UtilDouble.NZ converts it with fallback 1, so a stored "1.5" is converted as "1,5".
    ''' </summary>
    Public Shared ReadOnly Property VorgabeTerminDauer() As Double
        Get
            Return UtilDouble.NZ(Vorgaben.VorgabeStr.GetVorgabewert("Termindauer", 1).Replace(".", ","), 1)
        End Get
    End Property

    Public Shared ReadOnly Property VorgabeTerminart() As Integer
        Get
            ' A setting of 0 or less falls back to the smallest ProjektID in pm_Projekte through
            ' DMin. The string result is converted implicitly to Integer on return, so the setting
            ' must hold a numeric text for CDbl to succeed.
            Dim TerminArt As String = Vorgabe.GetVorgabewert("Terminart", 0)
            If CDbl(TerminArt) <= 0 Then TerminArt = tpConnect.SqlConnector.DMin("ProjektID", "pm_Projekte", "")
            Return TerminArt
        End Get
    End Property

    Public Shared ReadOnly Property VorgabeTerminartFälligkeiten() As Integer
        Get
            ' Same fallback as VorgabeTerminart, but for the due-date appointment type setting:
            ' any value of 0 or less is replaced by the smallest ProjektID in pm_Projekte.
            Dim TerminArt As String = Vorgabe.GetVorgabewert("TerminartFälligkeiten", 0)
            If CDbl(TerminArt) <= 0 Then TerminArt = tpConnect.SqlConnector.DMin("ProjektID", "pm_Projekte", "")
            Return TerminArt
        End Get
    End Property
#End Region

#Region " Variablen"

    ''' <summary>
    ''' When False, TerminSerieSpeichern skips its closing count message, so series can be created
    ''' without user interaction.
    ''' </summary>
    Public Property MeldungenAusgeben As Boolean = True
    ''' <summary>
    ''' Stored start and end as last set by SetAnfangEnde; GetRealAnfang and GetRealEnde return
    ''' these while Angepasst is set, and TerminKopieren copies them instead of the possibly
    ''' adjusted m_Anfang and m_Ende.
    ''' </summary>
    Private m_AnfangBackup As Date
    Private m_EndeBackup As Date
    ''' <summary>
    ''' Resource the appointment had before a move; TerminVerschieben uses it to find and re-point
    ''' or delete the old allocation rows.
    ''' </summary>
    Private m_RessourceIdBackup As Integer
    Private m_AbANummer As String
    Private m_WatNummer As String
    Private m_OutlookVerknüpft As Boolean
    Private m_GoogleVerknüpft As Boolean
    Private m_ErinnerungVorhanden As Boolean
    ''' <summary>
    ''' Current and previous event ID; TerminBearbeitenGoogle rewrites the allocation row only when
    ''' both are filled, matching the row by the previous ID or by the resource.
    ''' </summary>
    Private m_EventID As String
    Private m_EventIDBackup As String
    ''' <summary>
    ''' Set only by TerminSerieSpeichern on the instance that starts the series, and only when
    ''' VorgangNr is filled.
    ''' </summary>
    Private m_SerienMasterLfdNr As Integer

    ''' <summary>
    ''' Drawing state read and written by the planner through the properties further down; of these,
    ''' only m_Angepasst is read by this class's own logic.
    ''' </summary>
    Private m_Rec As Drawing.Rectangle
    Private m_RecBackup As Drawing.Rectangle
    Private m_RecColor As Drawing.Color = Drawing.Color.SkyBlue                 '' Ursprungsfarbe beim erstmaligen Anzeigen der Termins
    Private m_RecBorderColor As Drawing.Color = Drawing.Color.SkyBlue           '' Umrandung der Farbe
    Private m_Color As Drawing.Color = Drawing.Color.SkyBlue
    Private m_Font As Drawing.Font = New Drawing.Font("Arial", 7, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point)
    Private m_FontColor As Drawing.Brush = Drawing.Brushes.Black
    Private m_RowId As Integer
    Private m_Ebene As Integer = 0
    Private m_EbenenInRow As Integer = 0
    Private m_Angepasst As Boolean = False
    Private m_AngepasstLeft As Boolean = False
    Private m_AngepasstRight As Boolean = False
    Private m_Scale As Boolean = True
    Private m_FehlerText As String
    Private m_AnzahlTageImMonat As Integer
    ''' <summary>
    ''' Number of days RefreshTageZuTermin expands from m_Anfang; at 0 the day list stays empty.
    ''' </summary>
    Private m_AnzahlTageImMonatInclSaSo As Integer
    ''' <summary>
    ''' Nothing marks the day list as not yet built; the Tage property builds it on first read.
    ''' </summary>
    Private m_Tage As List(Of Date) = Nothing
    Private m_Visible As Boolean = True
    Private m_TerminartBeschreibung As String = ""
    ''' <summary>
    ''' Cache for the custom tooltip: GetToolTipText fills it once from the template and returns the
    ''' cached text afterwards.
    ''' </summary>
    Private m_IndividToolTipText As String = ""

#End Region

#Region " Funktions"

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Sets only the two keys of the appointment row; the parameterless base constructor still runs
    ''' implicitly before these assignments.
    ''' </summary>
    Public Sub New(ByVal ProjektId As Integer, ByVal LfdNr As Integer)
        m_ProjektId = ProjektId
        m_LfdNr = LfdNr
    End Sub

    ''' <summary>
    ''' Builds the multi-line cell text according to the shared TerminAnzeigeTextAuswahl. Example
    ''' with option Kunde, KdNr 4711, KdName "Muster", KdOrt "12345 Stadt", description "Heizung
    ''' prüfen": "4711", "Muster", "12345 Stadt" and "Heizung prüfen" on four lines. String
    ''' comparison with "" also treats Nothing as empty, so unset numbers fall through to the next
    ''' case.
    ''' </summary>
    Public Function GetText() As String
        Dim temp As String = ""
        Select Case s_TerminAnzeigeTextAuswahl
            Case TerminAnzeigeTextOption.Kunde
                If m_KdNr <> 0 Then
                    temp = m_KdNr & vbNewLine & m_KdName
                ElseIf m_VorgangNr <> "" Then
                    temp = m_KdName
                ElseIf m_ProjektNr <> "" Then
                    temp = m_KdName
                End If
                ' A place of one character or less is left out; the newline is added only when
                ' earlier text exists, so the place never starts with an empty line.
                If Not String.IsNullOrEmpty(m_KdOrt) AndAlso m_KdOrt.Length > 1 Then
                    If Not String.IsNullOrEmpty(temp) Then temp &= vbNewLine
                    temp &= m_KdOrt
                End If
            Case TerminAnzeigeTextOption.VorgangNr
                ' The order number comes first; without it the customer number is used, and with
                ' only a project number just the customer name is shown.
                If m_VorgangNr <> "" Then
                    temp = m_VorgangNr & vbNewLine & m_KdName
                ElseIf m_KdNr <> 0 Then
                    temp = m_KdNr & vbNewLine & m_KdName
                ElseIf m_ProjektNr <> "" Then
                    temp = m_KdName
                End If
            Case TerminAnzeigeTextOption.AbANummer
                ' Order reference, then maintenance number, then customer number are tried in that
                ' order, each followed by the customer name.
                If m_AbANummer <> "" Then
                    temp = m_AbANummer & vbNewLine & m_KdName
                ElseIf m_WatNummer <> "" Then
                    temp = m_WatNummer & vbNewLine & m_KdName
                ElseIf m_KdNr <> 0 Then
                    temp = m_KdNr & vbNewLine & m_KdName
                End If
            Case TerminAnzeigeTextOption.Beschreibung
                ' Without the line-break flag, embedded line breaks in the description become
                ' spaces so the text stays on one line.
                If TerminBeschreibungMitZeilenUmbruch Then
                    temp = m_Beschreibung
                Else
                    temp = m_Beschreibung.Replace(vbNewLine, " ")
                End If
            Case TerminAnzeigeTextOption.BeschreibungUndTerminart
                ' The appointment type text always heads this variant, even when the description
                ' is empty.
                temp = m_TerminartBeschreibung & vbNewLine
                If TerminBeschreibungMitZeilenUmbruch Then
                    temp &= m_Beschreibung
                Else
                    temp &= m_Beschreibung.Replace(vbNewLine, " ")
                End If
        End Select

        ' For the customer, order and reference options the description is appended as well,
        ' behind a newline only when something is already in temp.
        If s_TerminAnzeigeTextAuswahl <> TerminAnzeigeTextOption.Beschreibung AndAlso _
                    s_TerminAnzeigeTextAuswahl <> TerminAnzeigeTextOption.BeschreibungUndTerminart Then
            If TerminBeschreibungMitZeilenUmbruch Then
                temp &= IIf(temp = "", "", vbNewLine) & m_Beschreibung
            Else
                temp &= IIf(temp = "", "", vbNewLine) & m_Beschreibung.Replace(vbNewLine, " ")
            End If
        End If
        ' If no option produced any text, the appointment type description is shown instead so the
        ' cell is never blank when that is set.
        If temp = "" Then
            Return m_TerminartBeschreibung
        Else
            Return temp
        End If
    End Function

    ''' <summary>
    ''' Single-line variant: customer number and name when a customer is set, otherwise only the
    ''' description.
    ''' </summary>
    Public Function GetTextOneLine() As String
        If m_KdNr <> 0 Then
            Return m_KdNr & " " & m_KdName
        Else
            Return m_Beschreibung
        End If
    End Function

    ''' <summary>
    ''' Sets current and backup values together, so after loading GetRealAnfang and GetRealEnde
    ''' agree with Anfang and Ende until the drawing code changes one side.
    ''' </summary>
    Public Sub SetAnfangEnde(ByVal anfang As Date, ByVal ende As Date)
        m_Anfang = anfang
        m_AnfangBackup = anfang
        m_Ende = ende
        m_EndeBackup = ende
    End Sub

    ''' <summary>
    ''' While Angepasst is set, m_Anfang holds a display-adjusted value and the stored start is in
    ''' the backup; callers that write to the database use this instead of Anfang.
    ''' </summary>
    Public Function GetRealAnfang() As Date
        If m_Angepasst Then
            Return m_AnfangBackup
        Else
            Return m_Anfang
        End If
    End Function

    Public Function GetRealEnde() As Date
        If m_Angepasst Then
            Return m_EndeBackup
        Else
            Return m_Ende
        End If
    End Function

    Public Function GetToolTipText() As String
        Dim TT As String
        Dim tempArr() As String
        Dim i, n As Integer

        ' With custom tooltips active, the template text is built once through
        ' tpVorgabeToolTipText and cached; later calls return the cached text even if the
        ' appointment data changes.
        If IndividToolTipTextAktiv Then
            If UtilString.IsStringLeer(m_IndividToolTipText) Then m_IndividToolTipText = tpVorgabeToolTipText.GetVorgabeToolTipText(Me)
            Return m_IndividToolTipText
        End If

        ' Times come from GetRealAnfang and GetRealEnde, so a bar clipped for display still shows
        ' its real range.
        TT = "Von: " & GetRealAnfang.ToShortDateString & " " & GetRealAnfang.ToShortTimeString & vbNewLine
        TT &= "Bis: " & GetRealEnde.ToShortDateString & " " & GetRealEnde.ToShortTimeString & vbNewLine
        ' The customer block appears when an order number or a project number is set, or when a
        ' customer number is nonzero.
        If Not (UtilString.IsStringLeer(m_VorgangNr) AndAlso UtilString.IsStringLeer(m_ProjektNr)) OrElse (m_KdNr <> 0) Then
            TT &= "KdNr: " & m_KdNr & vbNewLine
            TT &= "KdName: " & m_KdName & vbNewLine
            TT &= "PLZ/Ort: " & m_KdOrt & vbNewLine
            TT &= "Strasse: " & m_KdStrasse & vbNewLine
            TT &= "Tel.: " & m_KdTel & vbNewLine
        End If
        If Not UtilString.IsStringLeer(m_Beschreibung) Then
            ' Descriptions over 30 characters are wrapped by words. The first five words follow
            ' the label; after that the counter n starts at 0 and a newline is inserted when n
            ' reaches 5, so the first continuation line gets six words (indices 5 to 10) and later
            ' lines five words each. With five or fewer words the description is written
            ' unwrapped.
            If Len(m_Beschreibung) > 30 Then
                Try
                    tempArr = m_Beschreibung.Split(Chr(32))
                    If UBound(tempArr) >= 5 Then
                        TT &= "Beschreibung: " & tempArr(0) & " " & tempArr(1) & " " & tempArr(2) & " " & tempArr(3) & " " & tempArr(4) & vbNewLine
                        For i = 5 To UBound(tempArr)
                            TT &= tempArr(i) & " "
                            If n = 5 Then
                                n = 0
                                TT &= vbNewLine
                            End If
                            n = n + 1
                        Next i
                        TT &= vbNewLine
                    Else
                        TT &= "Beschreibung: " & m_Beschreibung & vbNewLine
                    End If
                Catch ex As Exception
                    Debug.Print("#tpTermin:GetToolTipText#" & ex.Message)
                    TT &= "Beschreibung: " & m_Beschreibung & vbNewLine
                End Try
            Else
                TT &= "Beschreibung: " & m_Beschreibung & vbNewLine
            End If
        End If

        If Not UtilString.IsStringLeer(m_VorgangNr) Then
            TT &= "VorgangNr: " & m_VorgangNr & vbNewLine
            If Not UtilString.IsStringLeer(m_AbANummer) Then TT &= "ABANummer: " & m_AbANummer & vbNewLine
            If Not UtilString.IsStringLeer(m_WatNummer) Then TT &= "WartNummer: " & m_WatNummer & vbNewLine
        End If
        If Not UtilString.IsStringLeer(m_ProjektNr) Then TT &= "ProjektNr: " & m_ProjektNr & vbNewLine
        If Not UtilString.IsStringLeer(m_Sachbearbeiter) Then TT &= "Sachbearbeiter:" & m_Sachbearbeiter

        ' ## zur kontrolle der projektid /lfdnr bei shift
        If IxmeTo.UtilDienst.IsShiftPressed Then
            ' With Shift held, the two row keys are appended to the tooltip to identify the
            ' appointment.
            TT &= "ProjektId: " & m_ProjektId & vbNewLine
            TT &= "LfdNr: " & m_LfdNr
        End If

        Return TT

    End Function

    ''' <summary>Ermittelt die neue LfdNr.</summary>
    Public Function NeueLfdNr() As Integer
        ' Takes the highest LfdNr across the whole task table plus one, so numbers are unique over
        ' all projects, and an empty table yields 1. The value is also stored in m_LfdNr. On an
        ' empty result or an error (after the message) the function falls through and returns 0.
        Try
            Dim NewLfdNr As DataTable = tpConnect.SqlConnector.GetData("SELECT isnull(MAX(LfdNr), 0) + 1 As NeueLfdNr FROM pm_ProjektTeilaufgaben")
            If NewLfdNr.Rows.Count > 0 Then
                m_LfdNr = CInt(NewLfdNr.Rows(0).Item("NeueLfdNr"))
                Return m_LfdNr
            End If
        Catch ex As Exception
            MsgBox("#tpTermin.NeueLfdNr# " & vbNewLine & Err.Description, MsgBoxStyle.Critical, "!!! Achtung !!!")
        End Try
    End Function

    ''' <summary>Speichert den Termin incl. der Serie gg. ab.</summary>
    Public Function TerminAnlegen(ByVal Serientermin As tpSerientermin, ByVal Objekte() As tpObjekt, ByVal Erinnerung As tpErinnerung) As Boolean

        ' Opens a command on the shared connection and passes it to the single or the series save.
        ' There is no error handling here, so database errors reach the caller; when the method
        ' returns, it returns True.
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = tpConnect.SqlConnector.GetSqlCon
        cmd.CommandType = CommandType.Text

        If Serientermin Is Nothing Then
            ' ## Einzeltermin anlegen
            TerminSpeichern(Me, Objekte, Erinnerung, cmd)
        Else
            ' ## Seriententermin anlegen
            TerminSerieSpeichern(Serientermin, Objekte, Erinnerung, cmd)
        End If

        Return True

    End Function

    Public Function TerminBearbeitenGoogle(ByVal Erinnerung As tpErinnerung) As Boolean

        ' Saves edits coming from the Google side: if the appointment belonged to a series and no
        ' other appointment of that series remains, the series record is deleted first. The row is
        ' then updated with SerienID 0, detaching it from any series, before allocations, reminder
        ' and linked order rows are brought in line.
        Try

            '' Falls ein Serientermin aufgelöst wird und es existiert seit der Vorbereitung des Termin zum bearbeiten 
            '' kein andre Serien-Termin, so muss die Serie gelöst werden.
            If Not SerienId <= 0 AndAlso Not ExistsOtherTermineToSerie() Then
                Dim t As New tpSerientermin(SerienId)
                t.SerieLöschen()
            End If

            Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
            cmd.CommandText = "UPDATE pm_ProjektTeilaufgaben SET Beschreibung=@Beschreibung, Anfang=@Anfang, Ende=@Ende, " & _
                              " Einheiten=@Dauer, SerienID=@SerienID WHERE ProjektId=@ProjektId AND LfdNr=@LfdNr "

            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
            cmd.Parameters.AddWithValue("@Beschreibung", UtilString.NZ(Beschreibung))
            cmd.Parameters.AddWithValue("@Anfang", Anfang)
            cmd.Parameters.AddWithValue("@Ende", Ende)
            cmd.Parameters.AddWithValue("@Dauer", Dauer)
            cmd.Parameters.AddWithValue("@SerienID", 0)

            cmd.ExecuteNonQuery()

            ' Replaces resource and event ID on the allocation row only when both event IDs and
            ' positive keys exist; the row is found by the previous event ID or by the current
            ' resource.
            If Not UtilString.IsStringLeer(EventID) AndAlso Not UtilString.IsStringLeer(EventIDBackup) AndAlso RessourceId > 0 AndAlso LfdNr > 0 Then
                cmd.CommandText = "UPDATE pm_RessourcenBelegung SET RessourceID=@RessourceID, EventID=@EventID WHERE TeilaufgabeNr=@LfdNr AND (EventID=@EventIDBackup OR RessourceId=@RessourceId)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@RessourceID", RessourceId)
                cmd.Parameters.AddWithValue("@EventID", UtilString.NZ(EventID))
                cmd.Parameters.AddWithValue("@EventIDBackup", UtilString.NZ(EventIDBackup))
                cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
                cmd.ExecuteNonQuery()
            End If

            ' Marks every other resource's allocation for this appointment as changed, so their
            ' linked entries are picked up as modified.
            cmd.CommandText = "UPDATE pm_RessourcenBelegung SET Geändert=GETDATE() WHERE ProjektID=@ProjektId " & _
                             "AND TeilaufgabeNr=@LfdNr AND RessourceID<>@RessourceID"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@RessourceID", RessourceId)
            cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
            cmd.ExecuteNonQuery()

            ' ## Erinnerung speichern
            If Erinnerung Is Nothing Then
                ' No reminder passed means any stored one is deleted; otherwise the stored one is
                ' updated in place or a new one is inserted, keyed by the reminder's own ProjektId
                ' and LfdNr.
                If ExistsErinnerung() Then
                    cmd.CommandText = "DELETE FROM pm_TeilaufgabenMeldungen WHERE ProjektId=@ProjektId AND Lfdnr=@LfdNr"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
                    cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
                    cmd.ExecuteNonQuery()
                End If
            Else
                If ExistsErinnerung() Then
                    cmd.CommandText = "UPDATE pm_TeilaufgabenMeldungen SET " & _
                    "Zeitabstand=@Zeitabstand, Meldung=@Meldung " & _
                    "WHERE ProjektID=@ProjektId AND LfdNr=@LfdNr"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ProjektId", Erinnerung.ProjektId)
                    cmd.Parameters.AddWithValue("@LfdNr", Erinnerung.LfdNr)
                    cmd.Parameters.AddWithValue("@Zeitabstand", Erinnerung.Zeitabstand)
                    cmd.Parameters.AddWithValue("@Meldung", Erinnerung.Meldung)
                    cmd.ExecuteNonQuery()
                Else
                    cmd.CommandText = "INSERT INTO pm_TeilaufgabenMeldungen " & _
                    "(ProjektId, LfdNr, Bezugspunkt, Zeitabstand, Meldung, MeldungZeigen, UserId) " & _
                    " VALUES(@ProjektId, @LfdNr, 1, @Zeitabstand, @Meldung, 1, @UserId)"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ProjektId", Erinnerung.ProjektId)
                    cmd.Parameters.AddWithValue("@LfdNr", Erinnerung.LfdNr)
                    cmd.Parameters.AddWithValue("@Zeitabstand", Erinnerung.Zeitabstand)
                    cmd.Parameters.AddWithValue("@Meldung", Erinnerung.Meldung)
                    cmd.Parameters.AddWithValue("@UserId", Erinnerung.UserId)
                    cmd.ExecuteNonQuery()
                End If
            End If

            ' ## Falls es sich um einen Regie Termin handelt, sind die passenden Adressen auch aktualisiert werden.
            RegieauftragAnpassenGoogle(Me)

        Catch ex As Exception
            ' Errors are rethrown to the caller; no message is shown here.
            Throw ex
        End Try

        Return True

    End Function

    '''<summary>Löscht den Termin in der Datenbank und speichert ihn danach neu mit den neuen Daten.</summary>
    Public Function TerminBearbeiten(ByVal TerminAlt As tpTermin, ByVal Serientermin As tpSerientermin, ByVal Objekte() As tpObjekt, ByVal Erinnerung As tpErinnerung) As Boolean

        Dim cmd As New SqlClient.SqlCommand
        Try
            ' Edits by removing dependent rows and saving again. Without a series, allocations,
            ' customer link and reminders are deleted under the old ProjektId, then
            ' TerminSpeichern updates the main row from the old to the new ProjektId. LfdNr is
            ' taken from this instance in every statement, so it must match the old appointment.
            cmd.Connection = tpConnect.SqlConnector.GetSqlCon
            cmd.CommandType = CommandType.Text

            If Serientermin Is Nothing Then

                ''Daten werden in Tabelle pm_Termin_Loeschen_View als gelöscht eingetragen.
                GKalenderLöschTerminProvider.AnlegenLöschEintrag_AlleBelegungenGKalVerknüpft(LfdNr, TerminAlt.ProjektId)

                ' ## LÖSCHEN
                cmd.CommandText = "DELETE FROM pm_RessourcenBelegung WHERE ProjektId=@AlteProjektId AND TeilaufgabeNr=@LfdNr"
                ' The two parameters added here serve all three DELETE statements, which is why
                ' the parameters are not cleared between them.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@AlteProjektId", TerminAlt.ProjektId)
                cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
                cmd.ExecuteNonQuery()

                cmd.CommandText = "DELETE FROM pm_TeilaufgabenKundenVerknüpfung WHERE VorgangNr=@AlteProjektId AND ProjektLfdNr=@LfdNr"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "DELETE FROM pm_TeilaufgabenMeldungen WHERE ProjektId=@AlteProjektId AND Lfdnr=@LfdNr"
                cmd.ExecuteNonQuery()
                ' When the appointment moves to another ProjektId, comments and order links follow
                ' it; @ProjektId is added to the existing parameters, so both updates use the old
                ' and new IDs together.
                If ProjektId <> TerminAlt.ProjektId Then
                    cmd.CommandText = "UPDATE pm_TerminKommentar SET ProjektId=@ProjektId WHERE ProjektId=@AlteProjektId AND Lfdnr=@LfdNr"
                    cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE pm_Termin_Regie_Verknüpfung SET ProjektId=@ProjektId WHERE ProjektId=@AlteProjektId AND Lfdnr=@LfdNr"
                    cmd.ExecuteNonQuery()
                End If
                ' ## SPEICHERN
                TerminSpeichern(Me, Objekte, Erinnerung, cmd, TerminAlt)

            Else
                ' ## Belegung löschen; Falls Seriententermin lösen dann auch andere Belegung löschen
                If TerminAlt.SerienId > 0 Then
                    ' If the old appointment belonged to a series, the stored procedure removes
                    ' that series; otherwise only the single appointment is deleted.
                    ' TerminSerieSpeichern switches the command back to text afterwards.
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandText = "TP_SerienterminLoeschen"
                    cmd.Parameters.AddWithValue("@SerienId", TerminAlt.SerienId)
                    cmd.Parameters.AddWithValue("@Hauptsatz", 1)
                    cmd.ExecuteNonQuery()
                Else
                    ' ## Termin löschen
                    If Not TerminLoeschen(TerminAlt, False) Then
                        ' A failed delete stops the edit before any new series rows are written.
                        Return False
                    End If
                End If

                ' ## SPEICHERN
                TerminSerieSpeichern(Serientermin, Objekte, Erinnerung, cmd)
            End If

            Return True

        Catch ex As Exception
            ' Any error is reported in a message box and turns into False.
            MsgBox("#tpTermin.TerminBearbeiten# " & vbNewLine & Err.Description, MsgBoxStyle.Critical, "!!! Achtung !!!")
            Return False
        End Try

    End Function

    ''' <summary>Speichert ein Termin-Objekt in der Datenbank.</summary>
    Private Sub TerminSpeichern(ByVal t As tpTermin, ByVal Objekte() As tpObjekt, ByVal Erinnerung As tpErinnerung, ByRef cmd As SqlClient.SqlCommand)
        ' Overload for new appointments: passing Nothing as the old appointment selects the INSERT
        ' path.
        TerminSpeichern(t, Objekte, Erinnerung, cmd, Nothing)
    End Sub

    ''' <summary>Speichert ein Termin-Objekt in der Datenbank.</summary>
    Private Sub TerminSpeichern(ByVal t As tpTermin, ByVal Objekte() As tpObjekt, ByVal Erinnerung As tpErinnerung, ByRef cmd As SqlClient.SqlCommand, ByVal tAlt As tpTermin)

        ' Writes one appointment with all its dependent rows: main row (update when tAlt is given,
        ' insert otherwise), linked order data, resource allocations, reminder and customer link.
        ' Objekte must be an array; Nothing entries in it are skipped.
        Dim GruppenMitglieder As List(Of tpObjekt) = Nothing '' Die Ressourcen Ids aller Gruppen-Mitglieder.
        cmd.CommandType = CommandType.Text

        ' ## Termin speichern
        If Not tAlt Is Nothing Then
            ' Rows are matched by the old ProjektId and the unchanged LfdNr, which lets an edit
            ' move the appointment to another ProjektId; SerienId is reset to 0, taking the row
            ' out of any series.
            cmd.CommandText = "UPDATE pm_ProjektTeilaufgaben SET " & _
            "ProjektId=@ProjektId, Beschreibung=@Beschreibung, Anfang=@Anfang, Ende=@Ende, " & _
            " Einheiten=@Dauer, ProjektNr=@ProjektNr, Sachbearbeiter=@Sachbearbeiter, Zuständiger=@Zuständiger, SerienId=0 " & _
             " WHERE ProjektId=@AlteProjektId And LfdNr=@LfdNr"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@AlteProjektId", tAlt.ProjektId)
            cmd.Parameters.AddWithValue("@ProjektId", t.ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", t.LfdNr)
            cmd.Parameters.AddWithValue("@Beschreibung", UtilString.NZ(t.Beschreibung))
            cmd.Parameters.AddWithValue("@Anfang", t.Anfang)
            cmd.Parameters.AddWithValue("@Ende", t.Ende)
            cmd.Parameters.AddWithValue("@Dauer", t.Dauer)
            cmd.Parameters.AddWithValue("@ProjektNr", UtilString.NZ(t.ProjektNr))
            cmd.Parameters.AddWithValue("@Sachbearbeiter", UtilString.NZ(t.Sachbearbeiter))
            cmd.Parameters.AddWithValue("@Zuständiger", UtilString.NZ(t.Zuständiger))
            cmd.ExecuteNonQuery()
        Else
            ' The insert keeps t.SerienId, which is how TerminSerieSpeichern ties each occurrence
            ' to its series record.
            cmd.CommandText = "INSERT INTO pm_ProjektTeilaufgaben " & _
            "(ProjektId, LfdNr, Beschreibung, Anfang, Ende, Einheiten, ProjektNr, Sachbearbeiter, Zuständiger, SerienId) " & _
             " VALUES(@ProjektId, @LfdNr, @Beschreibung, @Anfang, @Ende, @Dauer, @ProjektNr, @Sachbearbeiter, @Zuständiger, @SerienId)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ProjektId", t.ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", t.LfdNr)
            cmd.Parameters.AddWithValue("@Beschreibung", UtilString.NZ(t.Beschreibung))
            cmd.Parameters.AddWithValue("@Anfang", t.Anfang)
            cmd.Parameters.AddWithValue("@Ende", t.Ende)
            cmd.Parameters.AddWithValue("@Dauer", t.Dauer)
            cmd.Parameters.AddWithValue("@ProjektNr", UtilString.NZ(t.ProjektNr))
            cmd.Parameters.AddWithValue("@Sachbearbeiter", UtilString.NZ(t.Sachbearbeiter))
            cmd.Parameters.AddWithValue("@Zuständiger", UtilString.NZ(t.Zuständiger))
            cmd.Parameters.AddWithValue("@SerienId", t.SerienId)
            cmd.ExecuteNonQuery()
        End If


        ' ## Falls es sich um einen Regie Termin handelt, muss auch die Regie angepasst werden.
        RegieauftragAnpassen(t, Objekte)

        ' ## Belegung gg. abspeichern
        cmd.CommandText = "INSERT INTO pm_RessourcenBelegung " & _
        "(RessourceId, ProjektId, TeilaufgabeNr, RessDADID, EventID) " & _
        " VALUES(@RessourceId, @ProjektId, @LfdNr, @RessDadId, @EventID)"

        ' ## Falls es sich bei dem Terminauftraggeber um eine Gruppe handelt den Gruppeneintrag (ID=4) speichern 
        If tpObjekt.GetTypId(t.RessourceId) = Allgemein.tpObjekttypId.Gruppe Then
            GruppenMitglieder = tpObjekt.GetGruppe(t.RessourceId)
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@RessourceId", t.RessourceId)
            cmd.Parameters.AddWithValue("@ProjektId", t.ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", t.LfdNr)
            cmd.Parameters.AddWithValue("@RessDadId", -1)
            cmd.Parameters.AddWithValue("@EventID", UtilString.NZ(t.EventID))
            cmd.ExecuteNonQuery()
        End If

        ' One allocation row per selected object. RessDadId is the group's RessourceId when the
        ' object is a member of that group, otherwise -1. Example: group 10 with members 11 and
        ' 12, objects 11 and 15 gives the rows (10, -1), (11, 10) and (15, -1).
        For Each item As tpObjekt In Objekte
            If item Is Nothing Then Continue For
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@RessourceId", item.RessourceId)
            cmd.Parameters.AddWithValue("@ProjektId", t.ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", t.LfdNr)
            cmd.Parameters.AddWithValue("@EventID", UtilString.NZ(t.EventID))

            ' ## Falls es sich um einen Monteurnamen handelt prüfen ob der Termin zur Gruppe oder zu Einzelperson gehört
            If GruppenMitglieder Is Nothing Then
                cmd.Parameters.AddWithValue("@RessDadId", -1)
            Else
                Dim DadId As Integer = -1
                For Each GruppenMitglied As tpObjekt In GruppenMitglieder
                    If GruppenMitglied.RessourceId = item.RessourceId Then
                        DadId = t.RessourceId
                        Exit For
                    End If
                Next
                cmd.Parameters.AddWithValue("@RessDadId", DadId)
            End If
            cmd.ExecuteNonQuery()
        Next

        ' ## Erinnerung speichern
        If Not Erinnerung Is Nothing Then
            ' The reminder is inserted under its own ProjektId and LfdNr, not under t's, so
            ' callers must set those keys first, as TerminSerieSpeichern does for each occurrence.
            cmd.CommandText = "INSERT INTO pm_TeilaufgabenMeldungen " & _
            "(ProjektId, LfdNr, Bezugspunkt, Zeitabstand, Meldung, MeldungZeigen, UserId) " & _
            " VALUES(@ProjektId, @LfdNr, 1, @Zeitabstand, @Meldung, 1, @UserId)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ProjektId", Erinnerung.ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", Erinnerung.LfdNr)
            cmd.Parameters.AddWithValue("@Zeitabstand", Erinnerung.Zeitabstand)
            cmd.Parameters.AddWithValue("@Meldung", Erinnerung.Meldung)
            cmd.Parameters.AddWithValue("@UserId", Erinnerung.UserId)
            cmd.ExecuteNonQuery()
        End If

        ' The customer link is written only for a nonzero customer number; TerminBearbeiten
        ' deletes the old link beforehand, so edits do not create duplicates.
        If t.KdNr <> 0 Then
            cmd.CommandText = "INSERT INTO pm_TeilaufgabenKundenVerknüpfung " & _
            "(VorgangNr, ProjektLfdNr, KundenNr) " & _
            " VALUES(@ProjektId, @LfdNr, @KdNr)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ProjektId", t.ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", t.LfdNr)
            cmd.Parameters.AddWithValue("@KdNr", t.KdNr)
            cmd.ExecuteNonQuery()
        End If

    End Sub

	 'Nur Google-Felder überschreiben
	 Private Sub RegieauftragAnpassenGoogle(ByVal t As tpTermin)

		  ' Updates only date, time, remark and duration of the linked order appointment and order
		  ' header, leaving the fitter fields alone. VorgangNr holds the order number followed by
		  ' a two-character appointment number: "12345601" gives Nummer "123456" and appointment
		  ' "01".
		  If t Is Nothing OrElse UtilString.IsStringLeer(t.VorgangNr) Then Return

		  Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
				cmd.CommandText = "UPDATE KT_ABA_Termin SET " & _
				"Termin=@Termin, Zeit=@Zeit," & _
				" ArbeitsauftragBemerkung=@Beschreibung, Termin_Dauer=@Termin_Dauer " & _
				" WHERE Nummer=@ABA_Nummer And LfdNr=@ABATermin_LfdNr"

				cmd.Parameters.AddWithValue("@Termin", t.Anfang.ToShortDateString)
				cmd.Parameters.AddWithValue("@Zeit", t.Anfang.ToShortTimeString)
				cmd.Parameters.AddWithValue("@Beschreibung", t.Beschreibung)
				cmd.Parameters.AddWithValue("@Termin_Dauer", t.Dauer)
				cmd.Parameters.AddWithValue("@ABA_Nummer", UtilString.Left(t.VorgangNr, t.VorgangNr.Length - 2))
				cmd.Parameters.AddWithValue("@ABATermin_LfdNr", UtilString.Right(t.VorgangNr, 2))
				cmd.ExecuteNonQuery()

				' The header row is matched through its AktuelleTerminNr, so only the order's
				' current appointment number receives these values; Termin_Art is set to the
				' ProjektId.
				cmd.CommandText = "UPDATE KleinteilKopf Set " & _
					 "Termin=@Termin, Zeit=@Zeit, " & _
					 " ArbeitsauftragBemerkung=@Beschreibung, Termin_Dauer=@Termin_Dauer, " & _
					 "Termin_Art=@Termin_Art " & _
					 " WHERE Nummer=@ABA_Nummer And AktuelleTerminNr=@ABATermin_LfdNr"
				cmd.Parameters.Clear()
				cmd.Parameters.AddWithValue("@Termin", t.Anfang.ToShortDateString)
				cmd.Parameters.AddWithValue("@Zeit", t.Anfang.ToShortTimeString)
				cmd.Parameters.AddWithValue("@Beschreibung", t.Beschreibung)
				cmd.Parameters.AddWithValue("@Termin_Dauer", t.Dauer)
				cmd.Parameters.AddWithValue("@Termin_Art", t.ProjektId)
				cmd.Parameters.AddWithValue("@ABA_Nummer", UtilString.Left(t.VorgangNr, t.VorgangNr.Length - 2))
				cmd.Parameters.AddWithValue("@ABATermin_LfdNr", UtilString.Right(t.VorgangNr, 2))
				cmd.ExecuteNonQuery()

	 End Sub

	 ''' <summary>
	 ''' Copies the appointment into the linked order tables when VorgangNr is set: the order
	 ''' appointment, the order header if this is its current appointment, and the project number on
	 ''' every header row of that order. Date and time are written as culture-formatted short
	 ''' strings.
	 ''' </summary>
	 Public Sub RegieauftragAnpassen(ByVal t As tpTermin, ByVal Objekte() As tpObjekt)

		  If Not UtilString.IsStringLeer(t.VorgangNr) Then
				Dim cmd As New SqlClient.SqlCommand
				cmd.Connection = tpConnect.SqlConnector.GetSqlCon
				cmd.CommandType = CommandType.Text

				Dim HauptObjekt As tpObjekt = t.GetObjekt
				cmd.CommandText = "UPDATE KT_ABA_Termin SET " & _
				"Monteur=@Monteur, Termin=@Termin, Zeit=@Zeit, " & _
				" ArbeitsauftragBemerkung=@Beschreibung, AngestelltenNr=@AngestelltenNr, Termin_Dauer=@Termin_Dauer, Termin_Art=@Termin_Art " & _
				" WHERE Nummer=@ABA_Nummer And LfdNr=@ABATermin_LfdNr"
				cmd.Parameters.Clear()
				' The fitter text is built once from the main resource and the objects and written
				' to both tables; AngestelltenNr comes from the first object with a positive
				' number.
				Dim Monteur As String = GetABATerminMonteuerBezeichnung(HauptObjekt, Objekte)
				cmd.Parameters.AddWithValue("@Monteur", Monteur)
				cmd.Parameters.AddWithValue("@Termin", t.Anfang.ToShortDateString)
				cmd.Parameters.AddWithValue("@Zeit", t.Anfang.ToShortTimeString)
				cmd.Parameters.AddWithValue("@Beschreibung", t.Beschreibung)
				cmd.Parameters.AddWithValue("@AngestelltenNr", GetAngestelltenNr(HauptObjekt, Objekte))
				cmd.Parameters.AddWithValue("@ABA_Nummer", UtilString.Left(t.VorgangNr, t.VorgangNr.Length - 2))
				cmd.Parameters.AddWithValue("@ABATermin_LfdNr", UtilString.Right(t.VorgangNr, 2))
				cmd.Parameters.AddWithValue("@Termin_Dauer", t.Dauer)
				cmd.Parameters.AddWithValue("@Termin_Art", t.ProjektId)
				cmd.ExecuteNonQuery()

				cmd.CommandText = "UPDATE KleinteilKopf Set " & _
					 "Monteur=@Monteur, Termin=@Termin, Zeit=@Zeit, " & _
                " ArbeitsauftragBemerkung=@Beschreibung, Termin_Dauer=@Termin_Dauer, " & _
                "Termin_Art=@Termin_Art " & _
					 " WHERE Nummer=@ABA_Nummer And AktuelleTerminNr=@ABATermin_LfdNr"
				cmd.Parameters.Clear()
                ' The header takes at most 30 characters of the fitter text.
                cmd.Parameters.AddWithValue("@Monteur", UtilString.Left(Monteur, 30))
				cmd.Parameters.AddWithValue("@Termin", t.Anfang.ToShortDateString)
				cmd.Parameters.AddWithValue("@Zeit", t.Anfang.ToShortTimeString)
				cmd.Parameters.AddWithValue("@Beschreibung", t.Beschreibung)
				cmd.Parameters.AddWithValue("@Termin_Dauer", t.Dauer)
				cmd.Parameters.AddWithValue("@Termin_Art", t.ProjektId)
				cmd.Parameters.AddWithValue("@ABA_Nummer", UtilString.Left(t.VorgangNr, t.VorgangNr.Length - 2))
				cmd.Parameters.AddWithValue("@ABATermin_LfdNr", UtilString.Right(t.VorgangNr, 2))
				cmd.ExecuteNonQuery()

				' The project number goes to the header by order number alone, without the
				' appointment number.
				cmd.CommandText = "UPDATE KleinteilKopf Set " & _
										"ProjektNummer=@ProjektNr " & _
										"WHERE Nummer=@VorgangNr"
				cmd.Parameters.Clear()
				cmd.Parameters.AddWithValue("@ProjektNr", UtilString.NZ(t.ProjektNr))
				cmd.Parameters.AddWithValue("@VorgangNr", UtilString.Left(t.VorgangNr, t.VorgangNr.Length - 2))
				cmd.ExecuteNonQuery()
			End If
	 End Sub

	 ''' <summary>Speichert die Termin-Serie ab.</summary>
	 Private Sub TerminSerieSpeichern(ByVal Serientermin As tpSerientermin, ByVal Objekte() As tpObjekt, ByVal Erinnerung As tpErinnerung, ByRef cmd As SqlClient.SqlCommand)

        ' ## Datensatz anlegen und NeueSerienId ermitteln zum Verweis im Projekt- Eintrag
        cmd.CommandType = CommandType.Text
        ' Inserts the series record and reads back its new ID within one batch: OUTPUT collects
        ' the inserted ID in a table variable and the final SELECT returns it to ExecuteScalar.
        cmd.CommandText = "DECLARE @tmpTblNeueSerienID TABLE (SerienID INT PRIMARY KEY);  " & _
                          "BEGIN TRAN; " & _
                          "INSERT INTO pm_Serientermine (vonUhrzeit, bisUhrzeit, Dauer, Beginnt, Endet, Serientyp, Tage, " & _
                          " Montag, Dienstag, Mittwoch, Donnerstag, Freitag, Samstag, Sonntag, MonatTag, JahrTag, JahrMonat, " & _
                          "TerminendeAnzahl, EndetArt, SerientagTyp, JedeAlleWochen, EndeÜberDauer) " & _
                          " output INSERTED.ID INTO @tmpTblNeueSerienID VALUES(@VonZeit, @BisZeit, @Dauer, @Beginn, @Ende, @Serientyp, @Tage, @Montag, @Dienstag, @Mittwoch, " & _
                          " @Donnerstag, @Freitag, @Samstag, @Sonntag, @MonatTag, @JahrTag, @JahrMonat, @EndeAnzahl, @EndeArt, @SerientagTyp, @JedeAlleWochen, @EndeÜberDauer); " & _
                          " SELECT SerienID FROM @tmpTblNeueSerienID; " & _
                          " COMMIT;"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@VonZeit", Serientermin.VonZeit.ToShortTimeString)
        cmd.Parameters.AddWithValue("@BisZeit", Serientermin.BisZeit.ToShortTimeString)
        cmd.Parameters.AddWithValue("@Dauer", Serientermin.Dauer)
        cmd.Parameters.AddWithValue("@Beginn", Serientermin.Beginn.ToShortDateString)
        cmd.Parameters.AddWithValue("@Ende", Serientermin.Ende.ToShortDateString)
        cmd.Parameters.AddWithValue("@Serientyp", Serientermin.Serientyp)
        cmd.Parameters.AddWithValue("@Tage", Serientermin.Tage)
        cmd.Parameters.AddWithValue("@Montag", Serientermin.Montag)
        cmd.Parameters.AddWithValue("@Dienstag", Serientermin.Dienstag)
        cmd.Parameters.AddWithValue("@Mittwoch", Serientermin.Mittwoch)
        cmd.Parameters.AddWithValue("@Donnerstag", Serientermin.Donnerstag)
        cmd.Parameters.AddWithValue("@Freitag", Serientermin.Freitag)
        cmd.Parameters.AddWithValue("@Samstag", Serientermin.Samstag)
        cmd.Parameters.AddWithValue("@Sonntag", Serientermin.Sonntag)
        cmd.Parameters.AddWithValue("@MonatTag", Serientermin.MonatTag)
        cmd.Parameters.AddWithValue("@JahrTag", Serientermin.JahrTag)
        cmd.Parameters.AddWithValue("@JahrMonat", Serientermin.JahrMonat)
        cmd.Parameters.AddWithValue("@EndeAnzahl", Serientermin.EndeAnzahl)
        cmd.Parameters.AddWithValue("@EndeArt", Serientermin.EndeArt)
        cmd.Parameters.AddWithValue("@SerientagTyp", Serientermin.SerientagTyp)
        cmd.Parameters.AddWithValue("@JedeAlleWochen", Serientermin.JedeAlleWochen)
        cmd.Parameters.AddWithValue("@EndeÜberDauer", Serientermin.EndeÜberDauer)
        ' A missing or unconvertible result becomes -1, which triggers the fallback below.
        Dim SerienId As Integer = UtilInt.NZ(cmd.ExecuteScalar, -1)

        'Ist die SerienID=-1, dann wurde die SerienID bereits frher neu vergeben
        'In diesem Fall muss der folgende alternative Weg beschritten werden um die Serien-Id zu ermitteln
        If SerienId <= 0 Then
            ' Fallback when the batch returned no usable ID: the ID is taken from
            ' Serientermin.NeueID instead.
            SerienId = Serientermin.NeueID()
        End If

        ' ## Falls Ende nicht gesetzt, so unendlich erzeugen
        If Serientermin.Ende.Hour = 0 AndAlso Serientermin.Ende.Minute = 0 AndAlso Serientermin.Ende.Second = 0 Then
            ' An end date at exactly midnight is stretched to 23:59:59 of the same day, so the
            ' EndetAm check still accepts occurrences on that day: end 31.03. 00:00 becomes 31.03.
            ' 23:59:59, and an occurrence at 31.03. 08:00 is still saved.
            Serientermin.Ende = New Date(Serientermin.Ende.Year, Serientermin.Ende.Month, Serientermin.Ende.Day, 23, 59, 59)
        End If

        ' ## Zuweisung Schleife
        Dim ok As Boolean = True
        Dim xOK As Boolean = True
        Dim n As Integer
        ' Holds the candidate at each occurrence index; indices 0 to 400 are available to n.
        Dim t() As tpTermin = New tpTermin(400) {}
        Dim t2 As New tpTermin

        ' ## Ausgangstermin zum Kopieren
        t2.RessourceId = RessourceId
        t2.ProjektId = ProjektId
        ' Each occurrence gets a fresh LfdNr from MAX + 1 just before it is saved. A rejected
        ' candidate is never inserted, so the next candidate receives the same number again.
        t2.LfdNr = t2.NeueLfdNr()
        t2.SerienId = SerienId
        ' First candidate: the series' start date combined with its from-time; the end is either
        ' start plus Dauer hours (e.g. 08:00 plus 1.5 gives 09:30) or the same date with the
        ' to-time.
        t2.Anfang = New Date(Serientermin.Beginn.Year, Serientermin.Beginn.Month, Serientermin.Beginn.Day, Serientermin.VonZeit.Hour, Serientermin.VonZeit.Minute, 0)
        If Serientermin.EndeÜberDauer Then
            t2.Ende = t2.Anfang.AddHours(Serientermin.Dauer)
        Else
            t2.Ende = New Date(Serientermin.Beginn.Year, Serientermin.Beginn.Month, Serientermin.Beginn.Day, Serientermin.BisZeit.Hour, Serientermin.BisZeit.Minute, 0)
        End If

        t2.KdNr = KdNr
        t2.Beschreibung = Me.Beschreibung
        t2.ProjektNr = ProjektNr
        t2.Sachbearbeiter = Sachbearbeiter
        t2.VorgangNr = VorgangNr
        ' Only this first candidate copies VorgangNr; later copies do not, so only the first
        ' occurrence updates the linked order rows and is recorded as series master.
        If Not UtilString.IsStringLeer(VorgangNr) Then
            m_SerienMasterLfdNr = t2.LfdNr
        End If

        ' Reference day for weekly series; it moves to each accepted day, and the interval check
        ' compares calendar weeks against it.
        Dim aktTag As Date = t2.Anfang
        While ok
            ' ## Erst prüfen ob Termin zulässig ist
            xOK = True

            ' ## Falls der aktuelle Tag ein Tag ist, an dem der Termin stattfinden soll
            Select Case Serientermin.Serientyp
                Case tpSerienterminTyp.Tag
                    ' For the every-workday type, Saturdays, Sundays and holidays are rejected;
                    ' the candidate still advances by one day.
                    If Serientermin.SerientagTyp = tpSerienterminTagTyp.JedenArbeitstag AndAlso (Feiertag.IsFeiertag(t2.Anfang) Or t2.Anfang.DayOfWeek = DayOfWeek.Saturday Or t2.Anfang.DayOfWeek = DayOfWeek.Sunday) Then
                        xOK = False
                    End If
                Case tpSerienterminTyp.Woche
                    ' A day is accepted if it is one of the chosen weekdays and lies in the same
                    ' calendar week as aktTag or in the week JedeAlleWochen weeks later. Example
                    ' every 2 weeks on Mon and Thu starting Mon week 10: Mon and Thu of week 10
                    ' pass, week 11 fails because aktTag plus 14 days lands in week 12, then Mon
                    ' and Thu of week 12 pass.
                    xOK = False
                    For Each wochentag As DayOfWeek In Serientermin.GetWochentage()
                        If t2.Anfang.DayOfWeek = wochentag AndAlso _
                                (Not (t2.Anfang.Year <> aktTag.Year OrElse UtilDate.GetCalendarweek(t2.Anfang) <> UtilDate.GetCalendarweek(aktTag)) OrElse _
                                (t2.Anfang.Year = aktTag.AddDays(Serientermin.JedeAlleWochen * 7).Year AndAlso UtilDate.GetCalendarweek(t2.Anfang) = UtilDate.GetCalendarweek(aktTag.AddDays(Serientermin.JedeAlleWochen * 7)))) Then
                            aktTag = t2.Anfang 'hochsetzen --> nur einen Termin an einem Tag defaulten --> Beschreibung utils
                            xOK = True
                            Exit For
                        End If
                    Next
                Case tpSerienterminTyp.Monat
                    ' A day of month of 0 or less is corrected to 1 in the passed series object
                    ' before start and end are moved to that day through UtilDate.GetDayInMonth.
                    If Serientermin.MonatTag <= 0 Then Serientermin.MonatTag = 1
                    t2.Anfang = UtilDate.GetDayInMonth(t2.Anfang, Serientermin.MonatTag)
                    t2.Ende = UtilDate.GetDayInMonth(t2.Ende, Serientermin.MonatTag)
                Case tpSerienterminTyp.Jahr
                    ' Same correction for yearly series; start and end are placed on JahrTag in
                    ' JahrMonat through UtilDate.GetDayInYear.
                    If Serientermin.JahrTag <= 0 Then Serientermin.JahrTag = 1
                    t2.Anfang = UtilDate.GetDayInYear(t2.Anfang, Serientermin.JahrTag, Serientermin.JahrMonat)
                    t2.Ende = UtilDate.GetDayInYear(t2.Ende, Serientermin.JahrTag, Serientermin.JahrMonat)
            End Select

            ' ## Termin speichern
            If Not Erinnerung Is Nothing Then
                ' The reminder object is re-keyed to the current candidate, so each saved
                ' occurrence gets its own reminder row.
                Erinnerung.ProjektId = t2.ProjektId
                Erinnerung.LfdNr = t2.LfdNr
            End If

            ' Stops when the last required occurrence is accepted. Example EndeAnzahl 3:
            ' occurrences at n = 0, 1 and 2 are saved and the loop ends at n = 2. Rejected
            ' candidates also land in t(n) but do not raise n, so the next accepted one overwrites
            ' the slot.
            If Serientermin.EndeArt = tpSerienterminEndeArt.EndetNach Then

                If n = Serientermin.EndeAnzahl - 1 And xOK Then
                    ' ## Der Wievielte Termin ?
                    ok = False
                End If
                t(n) = t2
                If xOK Then TerminSpeichern(t2, Objekte, Erinnerung, cmd)

            ElseIf Serientermin.EndeArt = tpSerienterminEndeArt.EndetAm Then
                ' The first candidate beyond the end date stops the loop; n is lowered so that n +
                ' 1 in the closing message equals the number of saved occurrences.
                If t2.Anfang > Serientermin.Ende Then
                    ok = False
                    n = n - 1
                Else
                    t(n) = t2
                    If xOK Then TerminSpeichern(t2, Objekte, Erinnerung, cmd)
                End If
            Else ' = tpSerienterminEndeArt.EndetNie Then
                ' For any other end type the loop ends on its first pass without calling
                ' TerminSpeichern.
                ok = False
            End If

            If ok Then
                '' -------------------------------------------------------------------------------------------------------
                '' Werte kopieren und weiter gehen im Etwa monatlichen Takt ...
                t2 = New tpTermin
                ' The next candidate starts from the one just stored in t(n), whether it was
                ' accepted or not, with fresh keys and copied data.
                t2.RessourceId = RessourceId
                t2.ProjektId = ProjektId
                t2.LfdNr = t2.NeueLfdNr()
                t2.SerienId = SerienId
                t2.Anfang = t(n).Anfang
                t2.Ende = t(n).Ende
                t2.KdNr = KdNr
                t2.Beschreibung = Me.Beschreibung
                t2.ProjektNr = ProjektNr
                t2.Sachbearbeiter = Sachbearbeiter

                ' Step size per series type: every X days adds Tage days, every workday and weekly
                ' add one day (weekly filtering happens above), monthly one month and yearly one
                ' year.
                Select Case Serientermin.Serientyp
                    Case tpSerienterminTyp.Tag
                        If Serientermin.SerientagTyp = tpSerienterminTagTyp.AlleXTage Then
                            t2.Anfang = t2.Anfang.AddDays(Serientermin.Tage)
                            t2.Ende = t2.Ende.AddDays(Serientermin.Tage)
                        ElseIf Serientermin.SerientagTyp = tpSerienterminTagTyp.JedenArbeitstag Then
                            t2.Anfang = t2.Anfang.AddDays(1)
                            t2.Ende = t2.Ende.AddDays(1)
                        End If
                    Case tpSerienterminTyp.Woche
                        t2.Anfang = t2.Anfang.AddDays(1)
                        t2.Ende = t2.Ende.AddDays(1)
                    Case tpSerienterminTyp.Monat
                        t2.Anfang = t2.Anfang.AddMonths(1)
                        t2.Ende = t2.Ende.AddMonths(1)
                    Case tpSerienterminTyp.Jahr
                        t2.Anfang = t2.Anfang.AddYears(1)
                        t2.Ende = t2.Ende.AddYears(1)
                End Select

                '' -------------------------------------------------------------------------------------------------------
                '' Abschluss
                If xOK Then n += 1 ' Eine weitergehen oder gleich bleiben.
            End If
        End While

        ' Reports n + 1 occurrences; for EndetNach and EndetAm this equals the number of saved
        ' rows.
        If MeldungenAusgeben Then MsgBox("Es wurde(n) " & n + 1 & " Termin(e) erfolgreich angelegt!", MsgBoxStyle.Information, "Information")
    End Sub

    ''' <summary>Siehe OutlookTerminText.</summary>
    Private Class OutlookTerminText
        ''' <summary>
        ''' Holds the three texts GetOutlookTexte produces from the templates and TerminNachOutlook
        ''' passes to the calendar item.
        ''' </summary>
        Public Property Betreff As String
        Public Property Ort As String
        Public Property TerminText As String
    End Class

    Public Sub TerminRegieVerknüpfungAnlegen()
        Dim cmd As New SqlClient.SqlCommand
        Try
            cmd.Connection = tpConnect.SqlConnector.GetSqlCon

            If Not UtilString.IsStringLeer(VorgangNr) Then

                cmd.CommandText = "DELETE FROM pm_Termin_Regie_Verknüpfung WHERE VorgangNr_Regie=@Vorgang"
                cmd.Parameters.AddWithValue("@Vorgang", VorgangNr)
                cmd.ExecuteNonQuery()

                cmd.CommandText = "INSERT INTO pm_Termin_Regie_Verknüpfung " & _
                "(ProjektId, Lfdnr, VorgangNr_Regie) " & _
                " VALUES(@ProjektId, @LfdNr, @Vorgang)"
                cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
                cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
                cmd.ExecuteNonQuery()

            End If

        Catch ex As Exception
            ' Errors are only shown; the caller does not learn whether the link was written.
            MsgBox("#tpTermin.TerminRegieVerknüpfungAnlegen# " & vbNewLine & Err.Description, MsgBoxStyle.Critical, "!!! Achtung !!!")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the fitter text: group name first, then each non-project object name, joined by ", "
    ''' with the trailing separator cut off. Example: group "Team A" with objects "M1", a project
    ''' object and "M2" gives "Team A, M1, M2". With no object array the main resource name alone is
    ''' used; an empty result for a project resource becomes its project number. The result is cut
    ''' to 30 characters.
    ''' </summary>
    Private Function GetABATerminMonteuerBezeichnung(ByVal HauptObjekt As tpObjekt, ByVal Objekte() As tpObjekt)
        Dim Monteur As String = ""

        If HauptObjekt.TypId = Allgemein.tpObjekttypId.Gruppe Then
            Monteur &= HauptObjekt.Bezeichnung
            If Not Objekte Is Nothing Then Monteur &= ", "
        End If

        If Not Objekte Is Nothing Then
            For Each item As tpObjekt In Objekte
                If item Is Nothing Then Continue For
                If item.TypId <> Allgemein.tpObjekttypId.Projekt Then
                    Monteur = Monteur & item.Bezeichnung & ", "
                End If
            Next
            If Not Monteur Is Nothing AndAlso Monteur.Length > 2 Then
                Monteur = Monteur.Substring(0, Monteur.Length - 2)
            End If
        Else
            Monteur = HauptObjekt.Bezeichnung
        End If
        If UtilString.IsStringLeer(Monteur) AndAlso HauptObjekt.TypId = Allgemein.tpObjekttypId.Projekt Then
            Monteur = HauptObjekt.ProjektNr
        End If

        Return UtilString.Left(Monteur, 30)
    End Function

    ''' <summary>
    ''' Returns the main resource's employee number if positive, otherwise the first positive one
    ''' among the objects, otherwise -1.
    ''' </summary>
    Private Function GetAngestelltenNr(ByVal HauptObjekt As tpObjekt, ByVal Objekte() As tpObjekt) As Integer
        If Not HauptObjekt Is Nothing AndAlso HauptObjekt.AngestelltenNr > 0 Then
            Return HauptObjekt.AngestelltenNr
        Else
            If Not Objekte Is Nothing Then
                For Each item As tpObjekt In Objekte
                    If item Is Nothing Then Continue For
                    If item.AngestelltenNr > 0 Then Return item.AngestelltenNr
                Next
            End If
        End If
        Return -1
    End Function

    ''' <summary>Legt die neue Terminart sowie den Verknüfungstermin in projektteilaufgaben gg.</summary>
    Public Sub RegieABATerminAnlegen(ByVal VorgangsNrOhneLfdNr As String, ByVal Objekte() As tpObjekt)

        ' Creates a new appointment for an order: reserves the next appointment number, inserts a
        ' key-only row, builds VorgangNr from order number plus that number, lets
        ' RegieauftragAnpassen fill the row, writes the link and finally makes the new number the
        ' header's current appointment. The INSERT must come first because RegieauftragAnpassen
        ' only updates existing rows.
        Dim cmd As New SqlClient.SqlCommand

        Try
            cmd.Connection = tpConnect.SqlConnector.GetSqlCon

            Dim NeueLfdNr As String = NeueABATerminLfdNr(VorgangsNrOhneLfdNr)

            cmd.CommandText = " INSERT INTO [dbo].[KT_ABA_Termin] " & _
            " ([Nummer],[LfdNr]) " & _
            " VALUES   (@Nummer, @LfdNr) "
            cmd.Parameters.AddWithValue("@Nummer", VorgangsNrOhneLfdNr)
            cmd.Parameters.AddWithValue("@LfdNr", NeueLfdNr)
            cmd.ExecuteNonQuery()

            VorgangNr = VorgangsNrOhneLfdNr & NeueLfdNr
            ' ## KundenauftragsTerminDaten pflegen
            RegieauftragAnpassen(Me, Objekte)

            ' ## Verknüpfungstabelle pflegen
            TerminRegieVerknüpfungAnlegen()

            cmd.CommandText = "UPDATE KleinteilKopf SET " & _
                "AktuelleTerminNr=@AktuelleTerminNr " & _
                "WHERE Nummer=@Nummer"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Nummer", VorgangsNrOhneLfdNr)
            cmd.Parameters.AddWithValue("@AktuelleTerminNr", NeueLfdNr)
            cmd.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox("#tpTermin.RegieABATerminAnlegen# " & vbNewLine & Err.Description, MsgBoxStyle.Critical, "!!! Achtung !!!")
        End Try
    End Sub

    ''' <summary>Ermittelt die neue LfdNr für einen Kundendienstauftrag.</summary>
    Private Function NeueABATerminLfdNr(ByVal VorgangsNrOhneLfdNr As String) As String
        ' Takes the highest existing appointment number of the order, sorting the text column
        ' descending, uses "00" when none exists, and increments it with UtilString.IncString.
        ' After an error and its message the function returns Nothing.
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim Result As String

        Try
            cmd.Connection = tpConnect.SqlConnector.GetSqlCon
            cmd.CommandText = "SELECT TOP 1 LfdNr FROM KT_ABA_Termin " & _
            "WHERE Nummer=@Nummer ORDER BY LfdNr DESC"
            cmd.Parameters.AddWithValue("@Nummer", VorgangsNrOhneLfdNr)

            Result = UtilString.NZ(cmd.ExecuteScalar, "00")
            If UtilString.IsStringLeer(Result) Then Result = "00"
            Return UtilString.IncString(Result)
        Catch ex As Exception
            MsgBox("#tpTermin.NeueABATerminLfdNr# " & vbNewLine & Err.Description, MsgBoxStyle.Critical, "!!! Achtung !!!")
        End Try
    End Function


    ''' <summary>Siehe Funktionsname.</summary>
    Public Sub TerminVerschieben()
        ' Writes a drag-and-drop move: new times, a changed stamp on all allocations, re-pointing
        ' of allocations when the resource changed, the linked order rows and optionally the
        ' Outlook item. For a series member the user must confirm first.
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim Ok As EvrovanMsgBoxResult

        Try
            cmd.Connection = tpConnect.SqlConnector.GetSqlCon

            ' ## Falls es sich um einen Serientermin handelt den ersten Termin ändern ?
            If Not SerienId = 0 Then
                ' Only the first button continues; the second button and closing the dialog both
                ' leave without saving.
                Ok = Show("Der Termin ist ein Serientermin!", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, _
                           "Nur diesen Termin verschieben", "Abbrechen", "TerminKalenderTermin", "SerieVerschieben")
                If Ok = EvrovanMsgBoxResult.EvrovanNo Then
                    Exit Sub
                ElseIf Ok = EvrovanMsgBoxResult.EvrovanCancel Then
                    Exit Sub
                End If
            End If

            cmd.CommandText = "UPDATE pm_ProjektTeilaufgaben Set " & _
             "Anfang=@Anfang, Ende=@Ende " & _
              "WHERE ProjektID=@ProjektId And LfdNr=@LfdNr"
            ' The real times are stored, so a bar clipped for display is saved with its full
            ' range.
            cmd.Parameters.AddWithValue("@Anfang", GetRealAnfang)
            cmd.Parameters.AddWithValue("@Ende", GetRealEnde)
            cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
            cmd.ExecuteNonQuery()

            cmd.CommandText = "UPDATE pm_RessourcenBelegung Set " & _
                           "Geändert=GETDATE() " & _
                            "WHERE ProjektID=@ProjektId And TeilaufgabeNr=@LfdNr"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
            cmd.ExecuteNonQuery()

            'Wenn der Termin verschoben ist, wird bei Google Kalender die Zeile markiert
            If tpObjekt.GetTypId(RessourceIdBackup) = Allgemein.tpObjekttypId.Gruppe Then
                ' When the appointment came from a group: a deletion entry is recorded for the old
                ' group's allocation, the old members' rows (RessDADID = old group) are deleted,
                ' and the members of the new resource are inserted with the new resource as
                ' parent. The old group's own row stays and is re-pointed by the next block.
                GKalenderLöschTerminProvider.AnlegenLöschEintrag_BelegungGKalVerknüpft(LfdNr, ProjektId, RessourceIdBackup, True)

                cmd.CommandText = "DELETE FROM pm_RessourcenBelegung WHERE ProjektId=@ProjektId And TeilaufgabeNr=@LfdNr And RessDADID=@RessDadId"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
                cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
                cmd.Parameters.AddWithValue("@RessDadId", RessourceIdBackup)
                cmd.ExecuteNonQuery()

                ' ## Alle Gruppenmitglieder eintragen
                Dim GruppenMitglieder As List(Of tpObjekt) = tpObjekt.GetGruppe(RessourceId)
                ' GetGruppe is asked for the members of the new resource; member rows are written
                ' without an event ID.
                For Each item As tpObjekt In GruppenMitglieder
                    If item Is Nothing Then Continue For
                    cmd.CommandText = "INSERT INTO pm_RessourcenBelegung " & _
                                      "(RessourceId, ProjektId, TeilaufgabeNr, RessDADID) " & _
                                      " VALUES(@RessourceId, @ProjektId, @LfdNr, @RessDadId)"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
                    cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
                    cmd.Parameters.AddWithValue("@RessourceId", item.RessourceId)
                    cmd.Parameters.AddWithValue("@RessDadId", RessourceId)
                    cmd.ExecuteNonQuery()
                Next
            End If

            ' If the new resource has no allocation row yet, the old resource's row is re-pointed
            ' to it with a fresh changed stamp and the event ID cleared, after a deletion entry
            ' for the old link is recorded.
            If Not IsMonteurTerminZugeordnet() Then
                GKalenderLöschTerminProvider.AnlegenLöschEintrag_BelegungGKalVerknüpft(LfdNr, ProjektId, RessourceIdBackup, False)

                cmd.CommandText = "UPDATE pm_RessourcenBelegung Set " & _
                      "RessourceID=@RessourceId, Geändert=GETDATE(), EventID=NULL " & _
                      "WHERE ProjektID=@ProjektId And TeilaufgabeNr=@LfdNr And RessourceId=@OldRessourcId"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
                cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
                cmd.Parameters.AddWithValue("@RessourceId", RessourceId)
                cmd.Parameters.AddWithValue("@OldRessourcId", RessourceIdBackup)
                cmd.ExecuteNonQuery()
            End If

            ' ## Falls es sich um einen Regie Termin handelt, sind die passenden Adressen ebenso zu verschieben. (nur bei neuer Terminanlage)
            If Not UtilString.IsStringLeer(VorgangNr) Then RegieauftragAnpassen(Me, Nothing)

            ' ## Falls Alttermin auch in Outlook verknüpft ist, diesen auch anpassen ?
            If InOutlookVorhanden() Then
                ' Only when an Outlook link exists; TerminNachOutlook(False) then replaces the
                ' Outlook item without asking again.
                If Show("Der Termin existiert auch In einem Outlookkalender!", EvrovanMsgBoxStyle.ButtonYesNo, "Anpassen", "Nicht anpassen", "TerminDragDrop", "OutlookVerschieb", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                    TerminNachOutlook(False)
                End If
            End If
        Catch ex As Exception
            MsgBox("#tpTermin:TerminVerschieben# " & vbNewLine & _
                   "Beim speichern des Termins ist ein Fehler aufgetreten." & vbNewLine & _
                   Err.Description, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Counts allocation rows of the current resource for this appointment. An error is logged and
    ''' returns False, which in TerminVerschieben leads to the re-pointing branch.
    ''' </summary>
    Private Function IsMonteurTerminZugeordnet() As Boolean
        Try
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = tpConnect.SqlConnector.GetSqlCon
            cmd.CommandText = "SELECT count(*) FROM pm_RessourcenBelegung WHERE RessourceID=@RessourcId AND ProjektID=@ProjektId AND TeilaufgabeNr=@LfdNr"
            cmd.Parameters.AddWithValue("@RessourcId", RessourceId)
            cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
            Dim Anzahl As Integer = cmd.ExecuteScalar
            If Anzahl > 0 Then Return True Else Return False
        Catch ex As Exception
            Debug.Print("#tpTermin.IsMonteurTerminZugeordnet# " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Existiert ein Datensatz in pm_TeilaufgabenMeldungen.</summary>
    Public Function ExistsErinnerung() As Boolean
        ' Keys of 0 or less mean the appointment is not stored yet, so False is returned without a
        ' query.
        If ProjektId > 0 AndAlso LfdNr > 0 Then
            Return tpConnect.SqlConnector.DCount("ID", "pm_TeilaufgabenMeldungen", "ProjektId=" & ProjektId & " AND LfdNr=" & LfdNr) > 0
        Else
            Return False ' Keine Erinnerung anlegbar
        End If
    End Function

    '''<summary>Kopiert wichtige Daten vom Termin in einen neuen Termin.</summary>
    Public Function TerminKopieren() As tpTermin
        ' Copies the keys, the stored (backup) times and the main data into a new instance; the
        ' copy has the same ProjektId and LfdNr, so saving it through TerminSpeichern without new
        ' keys addresses the same row.
        Dim NeuerTermin As New tpTermin

        NeuerTermin.ProjektId = ProjektId
        NeuerTermin.LfdNr = LfdNr
        NeuerTermin.Beschreibung = Beschreibung
        NeuerTermin.KdNr = KdNr
        NeuerTermin.Anfang = AnfangBackup
        NeuerTermin.Ende = EndeBackup
        NeuerTermin.RessourceId = RessourceId
        NeuerTermin.ProjektNr = ProjektNr
        NeuerTermin.VorgangNr = VorgangNr
        NeuerTermin.SerienId = SerienId
        NeuerTermin.Sachbearbeiter = Sachbearbeiter

        Return NeuerTermin
    End Function

    Public Function GetSerienDetails() As tpSerientermin
        Try
            ' Maps the series record into a tpSerientermin. Nothing comes back when SerienId has
            ' no record or after an error message.
            Dim table As DataTable = tpConnect.SqlConnector.GetData("SELECT * FROM pm_Serientermine WHERE ID=" & SerienId)
            If table.Rows.Count > 0 Then
                Dim s As New tpSerientermin
                s.VonZeit = CDate(table.Rows(0).Item("vonUhrzeit"))
                s.BisZeit = CDate(table.Rows(0).Item("bisUhrzeit"))
                s.Dauer = CDbl(table.Rows(0).Item("Dauer"))
                s.Beginn = CDate(table.Rows(0).Item("Beginnt"))
                s.Ende = CDate(table.Rows(0).Item("Endet"))
                s.Serientyp = CInt(table.Rows(0).Item("Serientyp"))
                s.Tage = CInt(table.Rows(0).Item("Tage"))
                s.Montag = CBool(table.Rows(0).Item("Montag"))
                s.Dienstag = CBool(table.Rows(0).Item("Dienstag"))
                s.Mittwoch = CBool(table.Rows(0).Item("Mittwoch"))
                s.Donnerstag = CBool(table.Rows(0).Item("Donnerstag"))
                s.Freitag = CBool(table.Rows(0).Item("Freitag"))
                s.Samstag = CBool(table.Rows(0).Item("Samstag"))
                s.Sonntag = CBool(table.Rows(0).Item("Sonntag"))
                s.MonatTag = CInt(table.Rows(0).Item("MonatTag"))
                s.JahrTag = CInt(table.Rows(0).Item("JahrTag"))
                s.JahrMonat = CInt(table.Rows(0).Item("JahrMonat"))
                s.EndeAnzahl = CInt(table.Rows(0).Item("TerminendeAnzahl"))
                s.EndeArt = CType(table.Rows(0).Item("EndetArt"), tpSerienterminEndeArt)
                ' Columns that may be NULL get defaults: day type every X days, week interval and
                ' end-by-duration through the NZ helpers.
                s.SerientagTyp = UtilInt.NZ(table.Rows(0).Item("SerientagTyp"), tpSerienterminTagTyp.AlleXTage)
                s.JedeAlleWochen = UtilInt.NZ(table.Rows(0).Item("JedeAlleWochen"))
                s.EndeÜberDauer = UtilBool.NZ(table.Rows(0).Item("EndeÜberDauer"))
                Return s
            Else
                '' ...Nichts gefunden
                Return Nothing
            End If
        Catch ex As Exception
            MsgBox("#tpTermin:GetSerienDetails# " & vbNewLine & "Beim abrufen der Seriendetails ist ein Fehler aufgetreten." & vbNewLine & Err.Description, MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    '''<summary>Gibt die erste Vorgangsnummer eines Serientermins zurück.</summary>
    Public Function GetSerienVorgangsNr() As String
        ' Returns the order number of the lowest-LfdNr series member that has an order link, cut
        ' to 15 characters; for SerienId 0 it returns Nothing without a query.
        If Not SerienId = 0 Then
            Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
            cmd.CommandText = " SELECT TOP 1 tr.VorgangNr_Regie " & _
            " FROM pm_ProjektTeilaufgaben As t " & _
            " LEFT JOIN pm_Termin_Regie_Verknüpfung As tr ON tr.ProjektID=t.ProjektID AND tr.LfdNr=t.LfdNr " & _
            " WHERE t.SerienID=@SerienID AND tr.VorgangNr_Regie IS NOT NULL " & _
            " ORDER BY t.LfdNr "
            cmd.Parameters.AddWithValue("@SerienID", SerienId)
            Return UtilString.NZLeft(cmd.ExecuteScalar, 15)
        Else
            Return Nothing
        End If
    End Function

    Public Function GetErinnerung() As tpErinnerung
        ' Copies the base reminder into the derived tpErinnerung type so it can be passed to the
        ' save methods; no stored reminder gives Nothing.
        Dim ErinnerungBase As Allgemein.tpErinnerungBase = MyBase.GetErinnerungBase
        If Not ErinnerungBase Is Nothing Then
            Dim e As New tpErinnerung
            e.ID = ErinnerungBase.ID
            e.LfdNr = ErinnerungBase.LfdNr
            e.ProjektId = ErinnerungBase.ProjektId
            e.Meldung = ErinnerungBase.Meldung
            e.Zeitabstand = ErinnerungBase.Zeitabstand
            e.UserId = ErinnerungBase.UserId
            Return e
        Else
            Return Nothing
        End If
    End Function

    Public Function GetZeitstempel() As Byte()
        ' Reads the Zeitstempel column of this appointment's row as a byte array through
        ' DLookUpResultObject.
        Return CType(tpConnect.SqlConnector.DLookUpResultObject("Zeitstempel", "pm_ProjektTeilaufgaben", "ProjektId=" & m_ProjektId & " AND LfdNr=" & m_LfdNr), Byte())
    End Function

    ''' <summary>
    ''' Prüft ob in den Objekte terminüberschneidungen auftreten.
    ''' </summary>
    Public Function CheckFrei(ByVal Objekte() As tpObjekt, Optional ByVal ShowResults As Boolean = False, Optional ByVal IgnoreSelf As Boolean = False) As Boolean
        ' Fills a session temp table with the selected resource IDs and calls TP_CheckFrei for
        ' this appointment's range on the same connection, where the temp table is visible. Any
        ' returned row means an overlap: the result is False and, on request, the rows are shown
        ' in a form.
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = tpConnect.SqlConnector.GetSqlCon
        cmd.CommandText = "CREATE TABLE #TEMP_RessAuswahl  (" & _
              "[RessourceId] [int] NOT NULL" & _
            ")"
        cmd.ExecuteNonQuery()

        ' ## In Temp-Tabelle eintragen
        For Each obj As tpObjekt In Objekte
            If obj Is Nothing Then Continue For
            cmd.CommandText = "INSERT INTO #TEMP_RessAuswahl (RessourceId) " & _
                    "VALUES(" & obj.RessourceId & ")"
            cmd.ExecuteNonQuery()
        Next

        Dim ProjektId As Integer = -1
        Dim LfdNr As Integer = -1

        ' Without IgnoreSelf both ignore keys stay -1; with it this appointment's keys are passed
        ' so its own stored entry is not counted as an overlap.
        If IgnoreSelf Then
            ProjektId = Me.ProjektId
            LfdNr = Me.LfdNr
        End If

        ' ## Abfragen
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "TP_CheckFrei"
        cmd.Parameters.AddWithValue("@VonDatum", m_Anfang)
        cmd.Parameters.AddWithValue("@BisDatum", m_Ende)
        cmd.Parameters.AddWithValue("@IgnoreProjektID", ProjektId)
        cmd.Parameters.AddWithValue("@IgnoreLfdNr", LfdNr)
        Dim Result As DataTable = tpConnect.SqlConnector.GetData(cmd)
        ' ## Falls Ergebnisse vorhanden sagen.
        If Result.Rows.Count > 0 Then
            If ShowResults Then
                Dim F As New FormData(Result, True, "Terminüberschneidungen:")
            End If
            Return False
        Else
            Return True
        End If
    End Function

	 ''' <summary>Gibt die Ressource des Termins zurück.</summary>
	 Public Function GetObjekt() As tpObjekt
		  ' Loads the resource object for m_RessourceId through tpObjekt.GetObjekt.
		  Return tpObjekt.GetObjekt(m_RessourceId)
	 End Function

    ''' <summary>Gibt zurück ob der Termin nur an einem Tag stattfindet.</summary>
    Public Function Eintägig() As Boolean
        ' True for the same calendar day, or when the end is the following day at hh:mm 00:00.
        ' Example: 10.05. 22:00 to 11.05. 00:00 is one day (date difference -1, end at midnight),
        ' 10.05. 22:00 to 11.05. 00:30 is not.
        If m_Anfang.Day = m_Ende.Day AndAlso m_Anfang.Month = m_Ende.Month AndAlso m_Anfang.Year = m_Ende.Year Then Return True
        If (DateDiff(DateInterval.Day, _
                     DateSerial(m_Ende.Year, m_Ende.Month, m_Ende.Day), _
                     DateSerial(m_Anfang.Year, m_Anfang.Month, m_Anfang.Day)) = -1 And m_Ende.Hour = 0 And m_Ende.Minute = 0) Then Return True Else Return False
    End Function

    ''' <summary>Fügt dem Termin die Tage welche er umfasst gg. ein.</summary>
    Public Sub RefreshTageZuTermin()
        ' Rebuilds the day list as m_AnzahlTageImMonatInclSaSo consecutive dates from m_Anfang,
        ' time of day included; a count of 0 gives an empty list.
        Dim temp As New List(Of Date)
        For i As Integer = 0 To m_AnzahlTageImMonatInclSaSo - 1
            temp.Add(m_Anfang.AddDays(i))
        Next
        m_Tage = temp

    End Sub
    Public Function KarteAnzeigen() As Boolean

        ' Needs a place or a street; otherwise a notice is shown and no map is opened.
        Dim Ort As String = UtilString.NZ(m_KdOrt)
        Dim Strasse As String = UtilString.NZ(m_KdStrasse)
        If UtilString.IsStringLeer(Ort) AndAlso UtilString.IsStringLeer(Strasse) Then
            MsgBox("Keine Adresse hinterlegt!", MsgBoxStyle.Exclamation, "Hinweis")
            Exit Function
        End If

        Dim temp As New Adresse
        ' The postcode is taken from the place text with UtilString.Num1 and removed from it,
        ' leaving the town name for the Adresse object.
        temp.PLZ = UtilString.Num1(Ort)
        temp.Ort = Ort.Replace(temp.PLZ, "")
        temp.Strasse = Strasse
        temp.KarteAnzeigen()

    End Function

    Public Function SMS_Senden() As Boolean

        ' Opens the SMS form for the fitter's mobile number with a template-filled text; it stops
        ' with a notice when the resource or the mobile number is missing.
        Dim Monteur As tpObjekt = GetObjekt()
        If Monteur Is Nothing Then
            MsgBox("Monteur nicht gefunden!", MsgBoxStyle.Exclamation, "Hinweis")
            Exit Function
        End If

        Dim oAdresse As New Adresse(Monteur.AngestelltenNr, 4)
        oAdresse.Nachlesen()
        If UtilString.IsStringLeer(oAdresse.Handy) Then
            MsgBox("Mobilnummer ist für den Monteur " & oAdresse.Name1 & " nicht festgelegt!", MsgBoxStyle.Exclamation, "Hinweis")
            Exit Function
        End If

        AdrTelefonSMS.OpenTelefonSMSForm(oAdresse.Handy, GetSMSText)

    End Function

    Private Function GetSMSText() As String
        ' Loads the appointment with its order link and customer address, then fills the SMS
        ' template's placeholders with those columns, dates formatted as day.month.year
        ' hours:minutes.
        Dim dtTerminDaten As DataTable = tpConnect.SqlConnector.GetData( _
               "SELECT tm.Beschreibung, tm.Anfang As Beginn, tm.Ende, tm.ProjektNr, tm.Sachbearbeiter, tr.VorgangNr_Regie As RegieVorgNr, " & _
               " ta.KundenNr, ta.SuchName As KdSuchName, ta.Anrede As KdAnrede, ta.Name1 As KdName1, ta.Name2 As KdName2, " & _
               " ta.Strasse As KdStrasse, ta.PLZ As KdPLZ, ta.Ort As KdOrt, ta.Telefon As KdTelefon, ta.Handy As KdHandy,  " & _
               " ta.Fax As KdFax, ta.Briefanrede As KdBriefanrede, ta.zuHänden As KdzuHänden, ta.eMail As KdeMail, ta.Fahrtzone As KdFahrtzone  " & _
               " FROM pm_ProjektTeilaufgaben As tm  " & _
               " LEFT OUTER JOIN pm_Termin_Regie_Verknüpfung As tr ON tr.ProjektID=tm.ProjektID AND tr.LfdNr=tm.LfdNr   " & _
               " LEFT OUTER JOIN TpAdressenView As ta ON ta.ProjektID=tm.ProjektID AND ta.LfdNr=tm.LfdNr   " & _
               " WHERE tm.ProjektID=" & ProjektId & " AND tm.LfdNr=" & LfdNr)

        Dim ph As New Platzhalter(dtTerminDaten)
        ph.DatumFormat = "dd.MM.yyyy HH:mm"

        Return ph.PlatzhalterErsetzen(tpVorgabeSMSText.GetVorgabeSMSText)

    End Function

    Public Function GetAngestelltenNr() As Integer
        ' Employee number of the current resource from pm_Objekte, converted by UtilInt.NZ when no
        ' value is found.
        Return UtilInt.NZ(tpConnect.SqlConnector.DLookUp("AngestelltenNr", "pm_Objekte", "RessourceID=" & RessourceId))
    End Function

#Region "Outlook"
    Private Function GetOutlookTexte() As OutlookTerminText
        ' Fills subject, location and body from configurable placeholder templates using the
        ' export data of this appointment and resource; subject and location have built-in default
        ' templates.
        Dim dtTerminExport As DataTable = tpConnect.GetTerminDataForExport(ProjektId, LfdNr, RessourceId)

        Dim ph As New Platzhalter(dtTerminExport)
        ph.DatumFormat = "dd.MM.yyyy HH:mm"


        Dim oOutlookTerminText As New OutlookTerminText
        oOutlookTerminText.Betreff = ph.PlatzhalterErsetzen(Vorgabe.GetVorgabewert("tpOutlookText_Betreff", "[KdSuchName] [KundenNr] [Beschreibung]"))
        oOutlookTerminText.Ort = ph.PlatzhalterErsetzen(Vorgabe.GetVorgabewert("tpOutlookText_Ort", "[KdOrt]"))
        oOutlookTerminText.TerminText = ph.PlatzhalterErsetzen(tpVorgabeOutlookText.GetVorgabeOutlookText)

        Return oOutlookTerminText
    End Function

    ''' <summary>Speichert den Termin in Outlook.</summary>
    Public Function TerminNachOutlook(ByVal ÜberschreibenMeldungAusgeben As Boolean) As Boolean

        ' Creates or replaces the Outlook item for this appointment and stores its ID on the row.
        ' Returns False when Outlook is not usable, no calendar is chosen, or the user declines to
        ' overwrite.
        Dim oOutlook As New Basis.OutlookCon
        If Not oOutlook.CheckOutlook Then Return False

        Dim VorgabGanztägigStunden As Double = VorgabeGanztägigStunden ' "Ab welcher Stunden soll ein Termin als ganztag angelegt werden (z.B.: 10 --> Damit ist der angelegte Termin ab 10 Stunden länge ein Ganztagsereignis) ?"

        '' Client-Eigenes Outlook verknüpfen
        Dim nOutlookkalender As OutlookCon.IOutlookConKalender
        ' The target calendar comes either from the appointment type or from the address of the
        ' resource's employee, depending on the setting.
        If VorgabeBool.GetVorgabewert("KT_OutlookÜberTerminart", False) Then
            Dim temp As New Allgemein.tpTerminart(ProjektId)
            nOutlookkalender = temp.GetTerminartOutlookKalender
        Else
            Dim temp As New Adresse(GetAngestelltenNr(), 4)
            nOutlookkalender = temp.GetAdressenOutlookKalender()
        End If

        ' Without a stored folder or store ID, or when the folder is the plain "Kalender", the
        ' user picks a calendar; the choice is written into the calendar object returned above.
        If UtilString.IsStringLeer(nOutlookkalender.OutlookKalenderOrdner) OrElse UtilString.IsStringLeer(nOutlookkalender.OutlookKalenderOrdner_StoreID) OrElse nOutlookkalender.OutlookKalenderOrdner = "Kalender" Then
            Dim Kalender As OutlookCon.OutlookConKalender = oOutlook.OutlookKalenderWählen()
            If Kalender Is Nothing Then
                Return False
            Else
                nOutlookkalender.OutlookKalenderOrdner = Kalender.OutlookKalenderOrdner
                nOutlookkalender.OutlookKalenderOrdner_StoreID = Kalender.OutlookKalenderOrdner_StoreID
            End If
        End If
        '' --------------------------------------------------------------------------------------------------------------

        Dim objFolder As Object = oOutlook.GetOutlookFolder(nOutlookkalender)
        ' Without a stored Outlook ID an existing item is searched by start time and subject;
        ' otherwise by the stored ID.
        Dim OLTextAuswahl As OutlookTerminText = GetOutlookTexte()
        Dim existsOutlookTermin As Boolean = False

        Dim TerminId As String = GetOutlookID()
        If UtilString.IsStringLeer(TerminId) Then
            ' ## Prüfen ob vielleicht der Termin schon neu angelegt wurde (alte Terminart) BZW. ohne VKBV angelegt wurde
            If oOutlook.CheckOutlookTerminExists(Anfang, OLTextAuswahl.Betreff, objFolder, TerminId) Then existsOutlookTermin = True
        Else
            If oOutlook.CheckOutlookTerminExists(TerminId, objFolder) Then existsOutlookTermin = True
        End If

        ' An existing item is deleted before the new one is created, after confirmation when
        ' requested; declining leaves everything unchanged.
        If existsOutlookTermin Then
            If ÜberschreibenMeldungAusgeben Then
                If Show("Termin bereits in Outlook vorhanden!", EvrovanMsgBoxStyle.ButtonYesNo, "Überschreiben", "Abbrechen", "OutlookTermin", "Überschr.", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                    oOutlook.OutlookTerminLöschen(TerminId)
                Else
                    Return False
                End If
            Else
                oOutlook.OutlookTerminLöschen(TerminId)
            End If
        End If

        ' ## Termindauer ermitteln für OL-Termin
        Dim TermindauerInMinuten As Long = DateDiff(DateInterval.Minute, Anfang, Ende)
        Dim OLTermin As New OutlookCon.OutlookConTermin
        OLTermin.Start = Anfang
        OLTermin.Duration = TermindauerInMinuten
        OLTermin.ReminderSet = False
        ' Appointments at least as long as the all-day threshold become all-day items. Example
        ' with a threshold of 10: 08:00 to 18:30 is 630 minutes, 10.5 hours, so all-day.
        If ((TermindauerInMinuten / 60) >= VorgabGanztägigStunden) Then
            OLTermin.AllDayEvent = True
        Else
            OLTermin.AllDayEvent = False
        End If
        OLTermin.Subject = OLTextAuswahl.Betreff
        OLTermin.Body = OLTextAuswahl.TerminText
        OLTermin.Location = OLTextAuswahl.Ort
        OLTermin.Categories = "QuateRo"
        ' The new item's ID replaces TerminId and is saved, so the next export finds and replaces
        ' this item.
        TerminId = oOutlook.OutlookTerminAnlegen(OLTermin, nOutlookkalender)

        ' ## Verknüpfung abspeichern
        SaveOutlookID(TerminId)
        Return True
    End Function

    ''' <summary>Speichert die OutlookID eines Termins in der Datenbank.</summary>
    Public Function SaveOutlookID(ByVal nOutlookID As String) As Boolean
        ' Negative keys return False; otherwise the ID is written to the appointment row and the
        ' link flag set.
        If ProjektId < 0 OrElse LfdNr < 0 Then Return False
        Dim tab As New Datenbank.SqlShortUpdate("pm_ProjektTeilaufgaben", "ProjektID=" & ProjektId & " AND LfdNr=" & LfdNr)
        tab.AddFeldWithValue("OutlookID", nOutlookID)
        tab.Execute()
        OutlookVerknüpft = True
        Return True
    End Function

    ''' <summary>Löscht die Verknüpfung des Termins zu Outlook. Achtung löscht keinen Termin in Outlook !!!</summary>
    Public Function LöscheOutlookVerknüpfung() As Boolean
        ' Writes an empty ID through SaveOutlookID and clears the flag.
        Dim ret As Boolean = SaveOutlookID("")
        OutlookVerknüpft = False
        Return ret
    End Function
#End Region

#Region "Google"
    ''' <summary>Speichert die EventID eines Termins bei Google in der Datenbank.</summary>
    Public Function SaveEventID(nEventID As String, ByVal GeändertGoogle As Date) As Boolean
        ' Missing keys or an empty ID count as nothing to do and return True. Otherwise the ID is
        ' kept on the instance and stored with the change time on this resource's allocation row.
        If LfdNr <= 0 OrElse ProjektId <= 0 OrElse RessourceId <= 0 Then Return True
        If UtilString.IsStringLeer(nEventID) Then Return True
        EventID = nEventID
        Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "UPDATE pm_RessourcenBelegung SET " & _
                            "EventID=@EventID, GeändertGoogle=@GeändertGoogle " & _
                             " WHERE TeilaufgabeNr=@LfdNr AND ProjektID=@ProjektId AND RessourceID=@RessourceId"

        cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
        cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
        cmd.Parameters.AddWithValue("@RessourceId", RessourceId)
        cmd.Parameters.AddWithValue("@EventID", EventID)
        cmd.Parameters.AddWithValue("@GeändertGoogle", Datentypen.UtilDate.NZ(GeändertGoogle, Date.Now))
        cmd.ExecuteNonQuery()

        GoogleVerknüpft = True
        Return True
    End Function

    Public Sub SetGeändertGleichGeändertGoogle()
        ' Copies the changed stamp into the Google stamp on this resource's allocation row, making
        ' both equal; missing keys skip the update.
        If LfdNr <= 0 OrElse ProjektId <= 0 OrElse RessourceId <= 0 Then Exit Sub
        Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "UPDATE pm_RessourcenBelegung SET " & _
                            "GeändertGoogle=Geändert " & _
                             " WHERE TeilaufgabeNr=@LfdNr AND ProjektID=@ProjektId AND RessourceID=@RessourceId"

        cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
        cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
        cmd.Parameters.AddWithValue("@RessourceId", RessourceId)
        cmd.ExecuteNonQuery()

    End Sub

    ''' <summary>Ermittelt die EventID eines Termins bei Google.</summary>
    Public Function GetEventID() As String
        ' Reads the event ID of this resource's allocation row; missing keys give Nothing, a
        ' missing row the NZ fallback.
        If LfdNr <= 0 OrElse ProjektId <= 0 OrElse RessourceId <= 0 Then Return Nothing
        Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT EventID FROM pm_RessourcenBelegung" & _
                             " WHERE TeilaufgabeNr=@LfdNr AND ProjektID=@ProjektId AND RessourceID=@RessourceId"

        cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
        cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
        cmd.Parameters.AddWithValue("@RessourceId", RessourceId)
        Return UtilString.NZ(cmd.ExecuteScalar)

    End Function
#End Region

    ''' <summary>Liefert die Rechnungsadresse der Regie.</summary>
    Public Function GetRechnungsAdresse() As Adresse
        ' Builds an invoice address from the view's invoice columns for this appointment; an
        ' unsaved appointment or no matching row gives Nothing.
        If LfdNr <= 0 OrElse ProjektId <= 0 Then Return Nothing '' Termin noch nicht gegeben.

        ' ## Rechnungsadresse aus Vorgang abrufen...
        Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT [Rech_KdNr],[Rech_KdSuchname],[Rech_KdName1],[Rech_KdName2],[Rech_KdName3], " & _
                            "[Rech_KdStrasse],[Rech_KdPLZ],[Rech_KdOrt],[Rech_KdTelefon],[Rech_KdMobil] " & _
                            " FROM [TpTerminView] WHERE [Termin_LfdNr]=@LfdNr AND [Termin_ProjektId]=@ProjektId"

        cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
        cmd.Parameters.AddWithValue("@ProjektId", ProjektId)

        Dim tab As DataTable = tpConnect.SqlConnector.GetData(cmd)

        If Not tab Is Nothing AndAlso tab.Rows.Count > 0 Then
            ' ## Adressobjekt bilden 
            Dim oAdresse As New Adresse
            ' Every column goes through an NZ helper, so NULL values in the view do not stop the
            ' address from being built.
            oAdresse.Gruppe = 1 '' Kunde 

            ' ## Felder abfüllen
            oAdresse.Nummer = UtilInt.NZ(tab.Rows(0).Item("Rech_KdNr"))
            oAdresse.SuchName = UtilString.NZ(tab.Rows(0).Item("Rech_KdSuchname"))
            oAdresse.Name1 = UtilString.NZ(tab.Rows(0).Item("Rech_KdName1"))
            oAdresse.Name2 = UtilString.NZ(tab.Rows(0).Item("Rech_KdName2"))
            oAdresse.Name3 = UtilString.NZ(tab.Rows(0).Item("Rech_KdName3"))
            oAdresse.Strasse = UtilString.NZ(tab.Rows(0).Item("Rech_KdStrasse"))
            oAdresse.PLZ = UtilString.NZ(tab.Rows(0).Item("Rech_KdPLZ"))
            oAdresse.Ort = UtilString.NZ(tab.Rows(0).Item("Rech_KdOrt"))
            oAdresse.Telefon = UtilString.NZ(tab.Rows(0).Item("Rech_KdTelefon"))
            oAdresse.Handy = UtilString.NZ(tab.Rows(0).Item("Rech_KdMobil"))
            Return oAdresse
        End If

        Return Nothing

    End Function

#End Region

#Region " Eigenschaften ..."

    Public Property RessourceIdBackup() As Integer
        Get
            Return m_RessourceIdBackup
        End Get
        Set(ByVal Value As Integer)
            m_RessourceIdBackup = Value
        End Set
    End Property

    Public Property Rectangle() As Drawing.Rectangle
        Get
            Return m_Rec
        End Get
        Set(ByVal value As Drawing.Rectangle)
            m_Rec = value
        End Set
    End Property


    Public Property RectangleBackup() As Drawing.Rectangle
        Get
            Return m_RecBackup
        End Get
        Set(ByVal value As Drawing.Rectangle)
            m_RecBackup = value
        End Set
    End Property

    Public Property RectangleColor() As Drawing.Color
        Get
            Return m_RecColor
        End Get
        Set(ByVal value As Drawing.Color)
            m_RecColor = value
        End Set
    End Property

    Public Property Color() As Drawing.Color
        Get
            Return m_Color
        End Get
        Set(ByVal value As Drawing.Color)
            m_Color = value
        End Set
    End Property

    Public Property RectangleBorderColor() As Drawing.Color
        Get
            Return m_RecBorderColor
        End Get
        Set(ByVal value As Drawing.Color)
            m_RecBorderColor = value
        End Set
    End Property


    Public Property Font() As Drawing.Font
        Get
            Return m_Font
        End Get
        Set(ByVal value As Drawing.Font)
            m_Font = value
        End Set
    End Property

    Public Property FontColor() As Drawing.Brush
        Get
            Return m_FontColor
        End Get
        Set(ByVal value As Drawing.Brush)
            m_FontColor = value
        End Set
    End Property


    Public Property RowId() As Integer
        Get
            Return m_RowId
        End Get
        Set(ByVal Value As Integer)
            m_RowId = Value
        End Set
    End Property


    Public Property Ebene() As Integer
        Get
            Return m_Ebene
        End Get
        Set(ByVal Value As Integer)

            m_Ebene = Value
        End Set
    End Property

    Public Property EbenenInRow() As Integer
        Get
            Return m_EbenenInRow
        End Get
        Set(ByVal Value As Integer)
            m_EbenenInRow = Value
        End Set
    End Property

    ''' <summary>
    ''' Switches GetRealAnfang and GetRealEnde to the backup times.
    ''' </summary>
    Public Property Angepasst() As Boolean
        Get
            Return m_Angepasst
        End Get
        Set(ByVal Value As Boolean)
            m_Angepasst = Value
        End Set
    End Property

    Public Property AngepasstLeft() As Boolean
        Get
            Return m_AngepasstLeft
        End Get
        Set(ByVal Value As Boolean)
            m_AngepasstLeft = Value
        End Set
    End Property

    Public Property AngepasstRight() As Boolean
        Get
            Return m_AngepasstRight
        End Get
        Set(ByVal Value As Boolean)
            m_AngepasstRight = Value
        End Set
    End Property


    Public Property Scale() As Boolean
        Get
            Return m_Scale
        End Get
        Set(ByVal Value As Boolean)
            m_Scale = Value
        End Set
    End Property


    Public Property AnfangBackup() As Date
        Get
            Return m_AnfangBackup
        End Get
        Set(ByVal Value As Date)
            m_AnfangBackup = Value
        End Set
    End Property

    Public Property EndeBackup() As Date
        Get
            Return m_EndeBackup
        End Get
        Set(ByVal Value As Date)
            m_EndeBackup = Value
        End Set
    End Property

    Public Property FehlerText() As String
        Get
            Return m_FehlerText
        End Get
        Set(ByVal Value As String)
            m_FehlerText = Value
        End Set
    End Property

    Public Property AnzahlTageImMonat() As Integer
        Get
            Return m_AnzahlTageImMonat
        End Get
        Set(ByVal Value As Integer)
            m_AnzahlTageImMonat = Value
        End Set
    End Property

    Public Property AnzahlTageImMonatInclSaSo() As Integer
        Get
            Return m_AnzahlTageImMonatInclSaSo
        End Get
        Set(ByVal Value As Integer)
            m_AnzahlTageImMonatInclSaSo = Value
        End Set
    End Property

    ''' <summary>
    ''' Built lazily; after the day count or start changes, RefreshTageZuTermin must be called,
    ''' because a list already built is not recreated here.
    ''' </summary>
    Public ReadOnly Property Tage() As List(Of Date)
        Get
            If m_Tage Is Nothing Then RefreshTageZuTermin()
            Return m_Tage
        End Get
    End Property


    Public Property Visible As Boolean
        Get
            Return m_Visible
        End Get
        Set(ByVal Value As Boolean)
            m_Visible = Value
        End Set
    End Property

    Public Property TerminartBeschreibung As String
        Get
            Return m_TerminartBeschreibung
        End Get
        Set(ByVal value As String)
            m_TerminartBeschreibung = value
        End Set
    End Property

    Public Property AbANummer As String
        Get
            Return m_AbANummer
        End Get
        Set(ByVal value As String)
            m_AbANummer = value
        End Set
    End Property

    Public Property WatNummer As String
        Get
            Return m_WatNummer
        End Get
        Set(ByVal value As String)
            m_WatNummer = value
        End Set
    End Property

    Public Property OutlookVerknüpft As Boolean
        Get
            Return m_OutlookVerknüpft
        End Get
        Set(ByVal value As Boolean)
            m_OutlookVerknüpft = value
        End Set
    End Property

    Public Property GoogleVerknüpft As Boolean
        Get
            Return m_GoogleVerknüpft
        End Get
        Set(ByVal value As Boolean)
            m_GoogleVerknüpft = value
        End Set
    End Property

    Public Property ErinnerungVorhanden As Boolean
        Get
            Return m_ErinnerungVorhanden
        End Get
        Set(ByVal value As Boolean)
            m_ErinnerungVorhanden = value
        End Set
    End Property

    Public Property EventID As String
        Get
            Return m_EventID
        End Get
        Set(ByVal value As String)
            m_EventID = value
        End Set
    End Property

    Public Property EventIDBackup As String
        Get
            Return m_EventIDBackup
        End Get
        Set(ByVal value As String)
            m_EventIDBackup = value
        End Set
    End Property

    Public ReadOnly Property IsMobilGesperrt() As Boolean
        Get
            ' Only order appointments can be locked: the order number is looked up in PDA_Link as
            ' a marked entry of type 'R', with single quotes doubled inside the key text.
            If Not UtilString.IsStringLeer(VorgangNr) Then
                Dim F As String = UtilString.NZ(tpConnect.SqlConnector.DLookUp("PDA_NUMMER", "PDA_Link", "DatenAufPDA=1 And Art='R' AND strKey='" & Replace(GetVorgangsNr_Nummer(), "'", "''") & "'"))
                Return (Not UtilString.IsStringLeer(F))
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsOutlookVerknüpfungVorhanden() As Boolean
        Get
            ' Queries the stored Outlook ID on each read instead of using the OutlookVerknüpft
            ' flag.
            Return Not UtilString.IsStringLeer(GetOutlookID)
        End Get
    End Property

    ''' <summary>
    ''' Gibt ab das Element desen LfdNr die Lfd.Nr des Seriental-Master-Elementes aufzeigt, sofern der Termin Teil einer Termin-Serie ist.
    ''' </summary>
    Public ReadOnly Property SerienMasterLfdNr() As Integer
        Get
            ' Stays 0 unless this instance created a series for an order appointment through
            ' TerminSerieSpeichern.
            Return m_SerienMasterLfdNr
        End Get
    End Property

    Public Property PersonalArbeitsmittel As String

#End Region

End Class
