' Asks the user, before an operation is deleted or its customer assignment is changed, which
' related records to remove: receivables, cost-monitoring bookings and customer statistics.
' SetInfoText must run before the form is shown. It queries the database for what exists, enables
' only the matching check boxes, loads their saved defaults and stores the call parameters in the
' member fields. cmdLöschen_Click then saves the chosen defaults under the same keys, deletes what
' is both checked and allowed by the caller, and sets Result. The Activated handler can close the
' form straight away when the caller asked for that and nothing was found.
#Region "using..."

Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen

#End Region

Public Class frmDebitorLoeschenFrage

#Region "member variables..."
    ''' <summary>
    ''' Prefix for the saved check box defaults; SetInfoText reads and cmdLöschen_Click writes the
    ''' keys "_InDebi", "_InDebi1", "_InKÜ" and "_InKdStatistik" built from it, so both places must
    ''' compose them identically.
    ''' </summary>
    Private strSaveVorgabenKey As String
    Private strAuftragNr As String
    Private strRechGutschriftNr As String
    Private intVorgangsTyp As Integer
    Private intQuelle As Integer
    ''' <summary>
    ''' Together with blnDetailsVorhanden this decides whether the Activated handler closes the form
    ''' without asking.
    ''' </summary>
    Private blnSchliessenWennKeineDetailbuchungen As Boolean
    Private blnKdStatistikAutomatischLöschen As Boolean
    Private blnKostenüberwachungAutomatischLöschen As Boolean
    Private blnDebitorAutomatischLöschen As Boolean
    ''' <summary>
    ''' Set to True by SetInfoText as soon as any of the three check boxes is enabled, meaning at
    ''' least one related record exists.
    ''' </summary>
    Private blnDetailsVorhanden As Boolean = False
    ''' <summary>
    ''' Passed ByRef into DebitorVorhanden, which can only raise it to True; it then drives the
    ''' warning label and the extra confirmation in cmdLöschen_Click.
    ''' </summary>
    Private blnZahlungsBuchungenVorhanden As Boolean = False
    ''' <summary>
    ''' Number of found receivables flagged FibuGebucht, filled ByRef by DebitorVorhanden.
    ''' </summary>
    Private intAnzRecFibuGebucht As Integer
#End Region

#Region "Result Property..."
    ''' <summary>
    ''' EvrovanYes after a confirmed deletion, after an automatic close, or when deletion is
    ''' declined in address-change mode. EvrovanNo when deletion is declined in delete mode, and
    ''' EvrovanCancel from cmdCancel.
    ''' </summary>
    Public Property Result As EvrovanMsgBoxResult

#End Region

#Region "private frmDebiLoeschenFrage"
    ''' <summary>
    ''' Liefert True bzw. False, ob die neuen Finanzmodule anwendbar sind oder nicht
    ''' </summary>
    Private Shared Function NeueFinanzmoduleAktiviert() As Boolean
        ' Reads the preference with default 10 and compares it to 12; an unset preference
        ' therefore gives 10 and the result False.
        Dim NeueFinanzmodule As Boolean = (VorgabeInt.GetVorgabewert("EvrovanModul_Debitoren", 10) >= 12)
        Return NeueFinanzmodule
    End Function
#End Region

#Region "private Funktionen"
    ''' <summary>
    ''' Counts AdressenStatistik rows of address group 1 for the given operation and source that
    ''' belong to any of the given address numbers. VorgangsTyp 0 matches every type, and an empty
    ''' RechGutschriftNr matches every invoice number.
    ''' </summary>
    Private Function KundenstatistikVorhanden(ByVal VorgangsTyp As Integer, ByVal Quelle As Integer, ByVal AuftragNr As String, ByVal RechGutschriftNr As String, _
                                              ByVal AdrNummern() As Integer) As Integer
        Dim outSet As DataSet
        Dim strWhere As String = ""
        For Each AdrNummer As Integer In AdrNummern
            If AdrNummer > 0 Then
                ' Builds an OR list. For example, {123, 0, 456} gives "AdrNummer=123 OR
                ' AdrNummer=456 OR ", and Strings.Left cuts the trailing four characters " OR "
                ' before the list goes into the query.
                strWhere &= "AdrNummer=" & AdrNummer & " OR "
            End If
        Next
        ' When no address number is positive, 0 is returned without querying, so an empty "()"
        ' condition never reaches SQL.
        If strWhere <> "" Then
            outSet = SqlConnect.OpenDataset("SELECT * FROM AdressenStatistik WHERE (VorgangsTyp=" & VorgangsTyp & " OR 0=" & VorgangsTyp & ") AND VorgangsNr='" & Replace(AuftragNr, "'", "''") & "' AND Quelle=" & Quelle & " AND (RechnungsNr='" & Replace(RechGutschriftNr, "'", "''") & "' OR ''='" & Replace(RechGutschriftNr, "'", "''") & "') AND AdrGruppe=1 AND (" & Strings.Left(strWhere, strWhere.Length - 4) & ")")
            Return outSet.Tables(0).Rows.Count
        Else
            Return 0
        End If
    End Function

    Private Function DebitorVorhanden(Quelle As Integer, AuftragNr As String, RechGutschriftNr As String, ByRef DavonInFibuGebucht As Integer, ByRef ZahlungsBuchungenVorhanden As Boolean) As Integer
        ' RechnungVon is Quelle minus one, so Regie (1) looks for 0 and Projekt (2) for 1; an
        ' empty RechGutschriftNr makes the RechNr condition match every receivable of the
        ' operation.
        Dim outSet As DataSet = SqlConnect.OpenDataset("SELECT RechNr, FibuGebucht FROM DebiVerwView WHERE VorgNr='" & Replace(AuftragNr, "'", "''") & "' AND RechnungVon=" & Quelle - 1 & " AND (RechNr='" & Replace(RechGutschriftNr, "'", "''") & "' OR ''='" & Replace(RechGutschriftNr, "'", "''") & "')")
        If outSet.Tables(0).Rows.Count > 0 Then
            Dim intAnzahl As Integer = 0
            Dim intAnzFibuGebucht As Integer = 0
            For Each row As DataRow In outSet.Tables(0).Rows
                Dim ObjDebitor As DebitorBase
                ' An exception while loading a receivable or reading its sums ends work on that
                ' row but not the loop; a row whose DebitorBase constructor throws is not counted.
                Try
                    ObjDebitor = New DebitorBase(CStr(row("RechNr")))
                    intAnzahl += 1
                    If CBool(row("FiBuGebucht")) Then intAnzFibuGebucht += 1
                    ' Once the flag is True, the sums of later rows are no longer queried; the
                    ' flag is never reset here, so the caller's incoming value is kept.
                    If Not ZahlungsBuchungenVorhanden Then
                        ' Payments count as present if any of deductions, dunning fees or paid
                        ' amount is nonzero.
                        ZahlungsBuchungenVorhanden = Not (ObjDebitor.GetSummeAbzüge = 0 AndAlso ObjDebitor.GetSummeMangebühren() = 0 AndAlso ObjDebitor.GetSummeZahlbetrag() = 0)
                    End If
                    If Not ZahlungsBuchungenVorhanden Then
                        ZahlungsBuchungenVorhanden = Not (ObjDebitor.GetSummeZahlbetragGutschriftVerbucht() = 0)
                    End If
                Catch ex As Exception

                End Try
            Next
            ' DavonInFibuGebucht is only assigned when rows were found; with no rows the ByRef
            ' argument is left untouched.
            DavonInFibuGebucht = intAnzFibuGebucht
            Return intAnzahl
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Counts cost-monitoring entries, with Art "R" for Quelle 1 and "P" for any other value.
    ''' </summary>
    Private Function KostenüberwachungVorhanden(Quelle As Integer, AuftragNr As String, RechGutschriftNr As String) As Integer
        Dim outSet As DataSet
        ' With no invoice number but an order number, the whole order's cost centres are checked.
        ' Otherwise the per-invoice split table is searched, where an empty invoice number again
        ' matches all.
        If RechGutschriftNr = "" AndAlso AuftragNr <> "" Then
            'Regieauftrag löschen:
            outSet = SqlConnect.OpenDataset("SELECT * FROM Projekt_Kostenstellen WHERE ProjektNr='" & Replace(AuftragNr, "'", "''") & "' AND Art='" & IIf(Quelle = 1, "R", "P") & "'")
        Else
            'Debitor löschen:
            outSet = SqlConnect.OpenDataset("SELECT * FROM Auftrag_Debitoren_SplittNachkalk WHERE (RechNr='" & Replace(RechGutschriftNr, "'", "''") & "' OR ''='" & Replace(RechGutschriftNr, "'", "''") & "') AND ProjektNr='" & Replace(AuftragNr, "'", "''") & "' AND Art='" & IIf(Quelle = 1, "R", "P") & "'")
        End If
        Return outSet.Tables(0).Rows.Count
    End Function

#End Region

#Region "public Functions"
    ''' <summary>
    ''' wird gerufen als Kontrollabfrage um von Fall zu Fall festzustellen ob ein Löschauftrag ausgeführt werden soll oder nicht.
    ''' Die Ja/Nein Abfrage wird also vor Aufruf der Löschaktion gestellt. 
    ''' </summary>
    ''' <param name="VorgabenKey">Hier wird der Key für die Vorgabe eingegeben (zur individuellen Anpassung Defaultmäßig an/aus)</param>
    ''' <param name="Art">Vorgangsart; muss == 0 sein wenn Meldungstext angegeben wurde.</param>
    ''' <param name="Quelle">Regie 1, Projekt 2</param>
    ''' <param name="RechGutschriftNr">Kann leer sein, ggf. zur Unterscheidung des zu löschenden Eintrags.</param>
    ''' <param name="AuftragNr">MUSS Angegeben werden (vgl weiter oben)</param>
    ''' <param name="Meldungstext">"" oder Meldungstext, dann MUSS Art==0 sein (vgl weiter oben).</param>
    Public Sub SetInfoText(VorgabenKey As String, Art As Integer, Quelle As Integer, RechGutschriftNr As String, AuftragNr As String,
                           Optional DebitorAutomatischLöschen As Boolean = True, Optional KdStatistikAutomatischLöschen As Boolean = True,
                           Optional KostenüberwachungAutomatischLöschen As Boolean = True, Optional SchliessenWennKeineDetailbuchungen As Boolean = False,
                           Optional Meldungstext As String = "", Optional FürAdrÄnderung As Boolean = False)
        Dim outSet As DataSet
        Dim info As String = ""
        ' In address-change mode the form keeps all three buttons and hides the cost-monitoring
        ' box. In delete mode cmdLöschen and cmdAbbruch move one slot right over the hidden
        ' cmdCancel. cmdAbbruch_Click later uses cmdCancel.Visible to tell the modes apart.
        If FürAdrÄnderung Then
            Me.Text = "Änderung Kundenzuordnung"
            Me.InKostenueberwachungLoeschen.Visible = False
        Else
            Me.cmdLöschen.Left = Me.cmdAbbruch.Left
            Me.cmdAbbruch.Left = Me.cmdCancel.Left
            Me.cmdCancel.Visible = False
            Me.Text = "Vorgang löschen"
        End If
        ' The parameters are kept in fields because cmdLöschen_Click runs later and needs them
        ' again.
        blnSchliessenWennKeineDetailbuchungen = SchliessenWennKeineDetailbuchungen
        blnDetailsVorhanden = False
        intQuelle = Quelle
        strRechGutschriftNr = RechGutschriftNr
        strSaveVorgabenKey = VorgabenKey
        strAuftragNr = AuftragNr
        blnKdStatistikAutomatischLöschen = KdStatistikAutomatischLöschen
        blnKostenüberwachungAutomatischLöschen = KostenüberwachungAutomatischLöschen
        blnDebitorAutomatischLöschen = DebitorAutomatischLöschen
        intVorgangsTyp = Art
        ' Maps the operation type to a document name for the prompt. Type 0 with a custom
        ' Meldungstext leaves info empty, because that text replaces the prompt.
        Select Case Art
            Case 50
                info = "Lieferschein"
            Case 60
                info = "Abschlagsrechnung"
            Case 80
                info = "Gutschrift"
            Case 70
                info = "Schlußrechnung"
            Case 100
                info = "Regierechnung"
            Case 120
                info = "Wartungsrechnung"
            Case 0
                If Meldungstext = "" Then
                    If Quelle = 1 Then
                        info = "Alle Buchungen des Regieauftrags "
                    Else
                        info = "Alle Buchungen des Projektauftrags "
                    End If
                End If
            Case Else
                info = "unbekannte Vorgangsart"
        End Select
        'prüfen ob Debitor noch in irgendeinem Rechnungslauf vorhanden ist:
        Dim DebiRecVorhanden As Integer = DebitorVorhanden(Quelle, AuftragNr, RechGutschriftNr, intAnzRecFibuGebucht, blnZahlungsBuchungenVorhanden)

        'nachsehen ob Debis schon in Fibu gebucht wurden: 
        InDebiLoeschen.Enabled = DebiRecVorhanden > 0
        ' With only payments the label warns about payments, and with only a Fibu transfer it
        ' warns about the transfer. When both apply neither branch runs and the label keeps its
        ' existing text.
        If intAnzRecFibuGebucht > 0 OrElse blnZahlungsBuchungenVorhanden Then
            FibuGebuchtLabel.Visible = True
            If intAnzRecFibuGebucht = 0 Then
                FibuGebuchtLabel.Text = "Achtung: Es wurden bereits Zahlungen gebucht!"
            ElseIf Not blnZahlungsBuchungenVorhanden Then
                FibuGebuchtLabel.Text = "Achtung: Vorgang bereits in Fibu übertragen"
            End If
        End If

        'Wenn die Vorgabe nicht gesetzt ist (Änderung im Progstamm) behält der Löschvorgang der Vorgabe den Default der Konstruktion (true).
        If InDebiLoeschen.Enabled Then
            blnDetailsVorhanden = True
            ' The key gets the suffix "1" while the warning label is visible, so the default for
            ' already-booked receivables is stored separately. A key "K" becomes "K_InDebi1"
            ' instead of "K_InDebi", and cmdLöschen_Click saves to the same variant.
            InDebiLoeschen.Checked = VorgabeBool.GetVorgabewert(strSaveVorgabenKey & "_InDebi" & IIf(DirectCast(FibuGebuchtLabel, Control).Visible, "1", ""), True)
        End If

        'Kostenüberwachung, Öffnen ist dabei nicht zielführend:
        If InKostenueberwachungLoeschen.Visible Then
            ' The counter variable is reused for cost-monitoring entries and reset to 0 before the
            ' statistics check.
            DebiRecVorhanden = KostenüberwachungVorhanden(Quelle, AuftragNr, RechGutschriftNr)
            InKostenueberwachungLoeschen.Enabled = DebiRecVorhanden > 0
            If InKostenueberwachungLoeschen.Enabled Then
                blnDetailsVorhanden = True
                InKostenueberwachungLoeschen.Checked = VorgabeBool.GetVorgabewert(strSaveVorgabenKey & "_InKÜ", True)
            End If
        End If

        DebiRecVorhanden = 0
        If Quelle = 1 Then
            ' For Regie the customer and billing customer of the KleinteilKopf record are checked
            ' with type 0 and an empty invoice number, so any statistics of the whole order count
            ' regardless of Art.
            outSet = SqlConnect.OpenDataset("SELECT KundenNummer,B_KundenNummer FROM KleinteilKopf WHERE Nummer='" & Replace(AuftragNr, "'", "''") & "'")
            If outSet.Tables(0).Rows.Count > 0 Then
                With outSet.Tables(0).Rows(0)
                    DebiRecVorhanden = KundenstatistikVorhanden(0, 1, AuftragNr, "", New Integer() {UtilInt.NZ(.Item("KundenNummer"), 0), UtilInt.NZ(.Item("B_KundenNummer"), 0)})
                End With
            End If
            InKundenstatistikLoeschen.Enabled = DebiRecVorhanden > 0
        ElseIf Quelle = 2 Then
            ' For Projekt the four project addresses are checked, and both the operation type and
            ' the invoice number narrow the search.
            outSet = SqlConnect.OpenDataset("SELECT AdrKunde, AdrBaustelle,AdrAuftragAnschrift,AdrBetreiber FROM Projekte WHERE ProjektNr='" & Replace(AuftragNr, "'", "''") & "'")
            If outSet.Tables(0).Rows.Count > 0 Then
                With outSet.Tables(0).Rows(0)
                    DebiRecVorhanden = KundenstatistikVorhanden(intVorgangsTyp, 2, AuftragNr, RechGutschriftNr, New Integer() {UtilInt.NZ(.Item("AdrKunde"), 0), UtilInt.NZ(.Item("AdrBaustelle"), 0), UtilInt.NZ(.Item("AdrAuftragAnschrift"), 0), UtilInt.NZ(.Item("AdrBetreiber"), 0)})
                End With
            End If
            InKundenstatistikLoeschen.Enabled = DebiRecVorhanden > 0
        Else
            ' Any other source aborts here, before the statistics box and InfoText are set, though
            ' the receivable and cost-monitoring boxes are already prepared.
            MsgBox("Ungültige Herkunft für GutschriftLoeschen angegeben!")
            Exit Sub
        End If
        If InKundenstatistikLoeschen.Enabled Then
            blnDetailsVorhanden = True
            InKundenstatistikLoeschen.Checked = VorgabeBool.GetVorgabewert(strSaveVorgabenKey & "_InKdStatistik", True)
        End If
        If Meldungstext = "" Then
            If RechGutschriftNr <> "" Then
                ' The condition reduces to "any of the three boxes is enabled", in which case "und
                ' Buchungen ..." is appended to the prompt.
                InfoText.Text = "Die " & info & " '" & RechGutschriftNr & "' löschen " & IIf(Not (Not InKostenueberwachungLoeschen.Enabled AndAlso Not InKundenstatistikLoeschen.Enabled) OrElse InDebiLoeschen.Enabled, "und Buchungen ...", "")
            Else
                ' Without an invoice number the order number is shown. For example, Art 0, Quelle
                ' 2 and AuftragNr "A100" give the project-order text followed by 'A100'....
                InfoText.Text = info & " '" & AuftragNr & "'..."
            End If
        Else
            InfoText.Text = Meldungstext
        End If
    End Sub

    ''' <summary>
    ''' Shared so callers can remove cost-monitoring bookings without showing the form; it uses the
    ''' same "R"/"P" mapping as KostenüberwachungVorhanden.
    ''' </summary>
    Public Shared Sub KostenüberwachungLöschen(Quelle As Integer, AuftragNr As String, RechGutschriftNr As String)
        ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, "KÜ Löschen gewählt VorgangNr='" & AuftragNr & "', RechNr='" & RechGutschriftNr & "'", ProgLog.Wichtigkeit.unkritisch)
        ' An empty invoice number removes the whole order's bookings; otherwise only those of that
        ' invoice are removed.
        If RechGutschriftNr = "" Then
            KostenüberwachungAufrufStoredProcs.DeleteBuchungAusAuftrag(SqlConnect.GetSqlCon, IIf(Quelle = 1, "R", "P"), AuftragNr)
        Else
            KostenüberwachungAufrufStoredProcs.DeleteBuchungAusDebitoren(SqlConnect.GetSqlCon, IIf(Quelle = 1, "R", "P"), AuftragNr, RechGutschriftNr)
        End If

    End Sub

    ''' <summary>
    ''' Deletes statistics with the same operation, source, type and invoice filter as
    ''' KundenstatistikVorhanden, but without its address-group and address restriction, so rows of
    ''' every address of the operation go.
    ''' </summary>
    Public Shared Sub AdressenStatistikLöschen(Quelle As Integer, VorgangsTyp As Integer, AuftragNr As String, RechGutschriftNr As String)
        Dim sc As New SqlCommand
        ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, "AdrStatistik Löschen gewählt VorgangNr='" & AuftragNr & "', RechNr='" & RechGutschriftNr & "'", ProgLog.Wichtigkeit.unkritisch)
        sc.Connection = SqlConnect.GetSqlCon
        sc.CommandType = CommandType.Text
        sc.CommandText = "DELETE FROM Adressenstatistik WHERE Quelle=" & Quelle & " AND (VorgangsTyp=" & VorgangsTyp & " OR 0=" & VorgangsTyp & ") AND VorgangsNr=@AuftragNr AND (RechnungsNr=@RechNr OR ''=@RechNr)"
        ' Order and invoice numbers go in as parameters, and Nothing becomes an empty string,
        ' which for @RechNr matches every invoice number.
        sc.Parameters.AddWithValue("@AuftragNr", If(AuftragNr, ""))
        sc.Parameters.AddWithValue("@RechNr", If(RechGutschriftNr, ""))
        sc.ExecuteNonQuery()
    End Sub

#End Region

#Region "Click Events..."
    ''' <summary>
    ''' Saves defaults only for enabled boxes, using the same keys SetInfoText read. Result becomes
    ''' EvrovanYes before any deletion, so it stays Yes even when the user later declines the
    ''' receivable warning.
    ''' </summary>
    Private Sub cmdLöschen_Click(sender As Object, e As EventArgs) Handles cmdLöschen.Click
        If InDebiLoeschen.Enabled Then
            VorgabeBool.SaveVorgabewert(strSaveVorgabenKey & "_InDebi" & IIf(DirectCast(FibuGebuchtLabel, Control).Visible, "1", ""), InDebiLoeschen.Checked)
        End If
        If InKostenueberwachungLoeschen.Enabled Then
            VorgabeBool.SaveVorgabewert(strSaveVorgabenKey & "_InKÜ", InKostenueberwachungLoeschen.Checked)
        End If
        If InKundenstatistikLoeschen.Enabled Then
            VorgabeBool.SaveVorgabewert(strSaveVorgabenKey & "_InKdStatistik", InKundenstatistikLoeschen.Checked)
        End If
        Result = EvrovanMsgBoxResult.EvrovanYes

        ' Receivables are deleted only when the caller allows it and the box is checked; the log
        ' entry records whether the whole order or one invoice was chosen.
        If blnDebitorAutomatischLöschen AndAlso InDebiLoeschen.Checked Then
            Dim info As String
            If strRechGutschriftNr = "" Then
                ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, "alle Debitoren zu Vorgang ='" & strAuftragNr & "' löschen", ProgLog.Wichtigkeit.unkritisch)
            Else
                ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, "Debitor Löschen gewählt VorgangNr='" & strAuftragNr & "', RechNr='" & strRechGutschriftNr & "'", ProgLog.Wichtigkeit.unkritisch)
            End If

            'Beim Löschen eines Debitors aufpassen, wenn Debitor bereits gebucht wurde:
            Dim debiruf As Boolean = True
            ' The three cases mirror the warning label: payments only, Fibu transfer only, or
            ' both. Each asks again and logs the answer, and declining skips only the receivable
            ' deletion, not the steps that follow.
            If blnZahlungsBuchungenVorhanden OrElse intAnzRecFibuGebucht > 0 Then
                If intAnzRecFibuGebucht = 0 Then
                    info = "Löschen nach Hinweis auf vorhandene Zahlungseingänge "
                    If EvrovanMsgBox.Show("Achtung, es wurden bereits Zahlungseingänge gebucht! Debitor wirklich löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "Debitor löschen", "nicht löschen") <> EvrovanMsgBoxResult.EvrovanYes Then
                        debiruf = False
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, info & "abgebrochen", ProgLog.Wichtigkeit.unkritisch)
                    Else
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, info & "bestätigt", ProgLog.Wichtigkeit.unkritisch)
                    End If
                ElseIf Not blnZahlungsBuchungenVorhanden Then
                    info = "Löschen nach Hinweis das bereits in Fibu gebucht "
                    If EvrovanMsgBox.Show("Achtung, Debitor wurde bereits an die Fibu übertragen! Debitor wirklich löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "Debitor löschen", "nicht löschen") <> EvrovanMsgBoxResult.EvrovanYes Then
                        debiruf = False
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, info & "abgebrochen", ProgLog.Wichtigkeit.unkritisch)
                    Else
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, info & "bestätigt", ProgLog.Wichtigkeit.unkritisch)
                    End If
                Else
                    info = "Löschen nach Hinweis auf Zahlungseingänge und Fibu gebucht "
                    If EvrovanMsgBox.Show("Achtung, Debitor bereits in Fibu übertragen und Zahlungseingänge gebucht! Debitor wirklich löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "Debitor löschen", "nicht löschen") <> EvrovanMsgBoxResult.EvrovanYes Then
                        debiruf = False
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, info & "abgebrochen", ProgLog.Wichtigkeit.unkritisch)
                    Else
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, info & "bestätigt", ProgLog.Wichtigkeit.unkritisch)
                    End If
                End If
            End If

            If debiruf Then
                ' Runs the same selection as DebitorVorhanden again, so with an empty invoice
                ' number every receivable of the operation and source is deleted.
                Dim outSet As DataSet = SqlConnect.OpenDataset("SELECT RechNr FROM DebiVerwView WHERE VorgNr='" & Replace(strAuftragNr, "'", "''") & "' AND RechnungVon=" & intQuelle - 1 & " AND (RechNr='" & Replace(strRechGutschriftNr, "'", "''") & "' OR ''='" & Replace(strRechGutschriftNr, "'", "''") & "')")
                For Each row As DataRow In outSet.Tables(0).Rows
                    'Debitor löschen:
                    Debitoren.Allgemein.DebitorBase.Löschen(CStr(row.Item("RechNr")))
                Next
            End If
        End If
        If blnKostenüberwachungAutomatischLöschen Then
            ' Requiring Visible keeps cost-monitoring bookings untouched in address-change mode,
            ' even if the hidden box is checked.
            If InKostenueberwachungLoeschen.Visible AndAlso InKostenueberwachungLoeschen.Checked Then
                'Kostenüberwachung löschen:
                KostenüberwachungLöschen(intQuelle, strAuftragNr, strRechGutschriftNr)
            End If
        End If

        If blnKdStatistikAutomatischLöschen Then
            'Kundenstatistik löschen:
            If InKundenstatistikLoeschen.Checked Then
                AdressenStatistikLöschen(intQuelle, intVorgangsTyp, strAuftragNr, strRechGutschriftNr)
            End If
        End If

        ' Closing leaves Result for the caller to read.
        Me.Close()
    End Sub

    Private Sub cmdAbbruch_Click(sender As Object, e As EventArgs) Handles cmdAbbruch.Click
        ' A visible cmdCancel means address-change mode. There, declining the deletion still
        ' returns EvrovanYes so the caller can go on with the change, while in delete mode it
        ' returns EvrovanNo.
        If cmdCancel.Visible Then
            ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, "Adresswechsel: Löschen von Debi/Statistik/KÜ durch Benutzer abgebrochen (Vorgang='" & strAuftragNr & "')", ProgLog.Wichtigkeit.unkritisch)
            Result = EvrovanMsgBoxResult.EvrovanYes
        Else
            ProgLog.Anlegen(ProgLog.EvrovanModul.Debitorenverwaltung, "Komplettlöschung: Löschen von Debi/Statistik/KÜ durch Benutzer abgebrochen", ProgLog.Wichtigkeit.unkritisch)
            Result = EvrovanMsgBoxResult.EvrovanNo
        End If
        Me.Close()
    End Sub

    Private Sub frmDebitorLoeschenFrage_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation. With the caller's flag set and no related records found, the
        ' form closes with EvrovanYes before the user can answer.
        If blnSchliessenWennKeineDetailbuchungen AndAlso Not blnDetailsVorhanden Then
            Result = EvrovanMsgBoxResult.EvrovanYes
            Me.Close()
        End If
    End Sub

#End Region

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Only reachable in address-change mode, since SetInfoText hides this button for plain
        ' deletion.
        Result = EvrovanMsgBoxResult.EvrovanCancel
        Me.Close()
    End Sub
End Class
