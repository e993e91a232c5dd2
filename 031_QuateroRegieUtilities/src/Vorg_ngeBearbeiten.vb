' Batch-edits or deletes rows of KleinteilKopf chosen by a filter on kind (Art), number range,
' date range, status and Monteur. FilterBastlen turns the current control values into a WHERE
' body, and the preview tab, the update, the row count and the delete all use it. Init fills the
' lists on Load, and a change of Art refills both number lists. Update and delete each ask twice,
' the second time showing the DCount of matching rows, and log the filter through ProgLog
' afterwards. The radio buttons and cbxAufStatus unlock the "set" checkboxes that decide which
' columns the update writes.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank

Public Class VorgängeBearbeiten
    ''' <summary>
    ''' Holds the result of the latest preview query; its DataTable feeds bsVorschau, and it is
    ''' replaced each time the preview tab is selected.
    ''' </summary>
    Private SqlRe As SqlConnectResult

    Private Sub drpArtSetzen(cbo As EvrovanComboBox)
        ' Entries alternate a numeric code and its label; SelectedValue yields the code, -1
        ' belongs to "Bitte wählen", and 0, 2 and 5 are the codes FilterBastlen maps to a
        ' printed-date column.
        cbo.SetWerteliste("-1;Bitte wählen;0;Angebot;2;Lieferschein;5;Arbeitsauftrag;6;Wartungsauftrag")
    End Sub
    Private Sub drpStatustSetzen(cbo As EvrovanComboBox)
        ' UNION ALL puts an '<undefiniert>' row into the list; the filter and status handlers read
        ' that text as "no selection".
        cbo.SetDataSourceFast(Daten.SqlConnector.GetData("SELECT '<undefiniert>' As Bezeichnung UNION ALL SELECT KT_ABA_Status.Bezeichnung FROM KT_ABA_Status;"))
    End Sub
    Private Sub drpVorgängeSetzen(cbo As EvrovanComboBox)
        ' Lists only numbers of the selected Art; with no Art selected NZ yields -1, so the query
        ' filters on Art=-1.
        cbo.SetDataSourceFast(Daten.SqlConnector.GetData("SELECT '<undefiniert>' As Nummer Union All SELECT Nummer FROM KleinteilKopf WHERE Art=" & UtilInt.NZ(cbxArt.SelectedValue, -1)))

    End Sub
    ''' <summary>
    ''' Refreshes both ends of the number range so they offer numbers of the newly chosen kind.
    ''' </summary>
    Private Sub cbxArt_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbxArt.SelectedValueChanged
        drpVorgängeSetzen(cbxVonVorgang)
        drpVorgängeSetzen(cbxBisVorgang)
    End Sub
    ''' <summary>
    ''' When "all dates" is checked, the date controls are disabled and FilterBastlen adds no date
    ''' condition.
    ''' </summary>
    Private Sub chk_AlleDatum_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AlleDatum.CheckedChanged
        Zeitraum.Enabled = Not chk_AlleDatum.Checked
        VonDatum.Enabled = Not chk_AlleDatum.Checked
        BisDatum.Enabled = Not chk_AlleDatum.Checked

    End Sub
    Private Function PlausiOK() As Boolean
        Dim OK As Boolean = True
        If cbxArt.Text = "Bitte wählen" Then
            OK = False
        Else
        End If
        Return OK
    End Function
    ''' <summary>
    ''' Builds the WHERE body without the keyword, always starting with Art and appending AND
    ''' clauses. Example: Art 2, from-number L100, all dates checked, status and Monteur
    ''' '&lt;undefiniert&gt;' gives " Art=2 AND Nummer&gt;='L100'". Each caller rebuilds it from the
    ''' live controls, and the result is also shown in lblFilter.
    ''' </summary>
    Private Function FilterBastlen() As String
        Dim RetV As String
        Dim Art As Integer = UtilInt.NZ(cbxArt.SelectedValue, -1)
        Dim Feld As String
        RetV = " Art=" & Art
        If cbxVonVorgang.Text <> "<undefiniert>" And Not UtilString.IsStringLeer(cbxVonVorgang.Text) Then
            ' Single quotes are doubled so a number containing ' stays one string literal.
            RetV = RetV & " AND Nummer>='" & Replace(cbxVonVorgang.Text, "'", "''") & "'"
        End If
        If cbxBisVorgang.Text <> "<undefiniert>" And Not UtilString.IsStringLeer(cbxBisVorgang.Text) Then
            RetV = RetV & " AND Nummer<='" & Replace(cbxBisVorgang.Text, "'", "''") & "'"
        End If

        If Not chk_AlleDatum.Checked Then
            If rdErfassung.Checked Then
                ' CDate raises InvalidCastException if the date control's text cannot be
                ' converted.
                RetV = RetV & " AND ErfassungsDatum>='" & UtilDate.DateToSQLFormat(CDate(VonDatum.Text)) & "'"
                RetV = RetV & " AND ErfassungsDatum<='" & UtilDate.DateToSQLFormat(CDate(BisDatum.Text)) & "'"
            Else
                ' Art 0, 2 and 5 use their own print-date column; any other code, including 6 and
                ' -1, falls back to RechnungsDatum.
                Select Case Art
                    Case 0 : Feld = "AG_GedrucktAm"
                    Case 2 : Feld = "LS_GedrucktAm"
                    Case 5 : Feld = "ArbeitsAuftragGedrucktAm"
                    Case Else : Feld = "RechnungsDatum"
                End Select
                RetV = RetV & " AND " & Feld & ">='" & UtilDate.DateToSQLFormat(CDate(VonDatum.Text)) & "'"
                RetV = RetV & " AND " & Feld & "<='" & UtilDate.DateToSQLFormat(CDate(BisDatum.Text)) & "'"
            End If
        End If
        ' The '<undefiniert>' entry adds no status condition; the Monteur check below works the
        ' same way.
        If cbxStatus.Text <> "<undefiniert>" Then
            RetV = RetV & " AND ABA_Status='" & Replace(cbxStatus.Text, "'", "''") & "'"
        End If
        If cbxMitarbeiter.Text <> "<undefiniert>" Then
            RetV = RetV & " AND Monteur='" & Replace(cbxMitarbeiter.Text, "'", "''") & "'"
        End If
        lblFilter.Text = "Filter: " & RetV
        Return RetV
    End Function
    Private Sub WerteEintragen()


    End Sub

    ''' <summary>
    ''' Disables the four "set" checkboxes, so a column can only be written after its radio group or
    ''' a real status has been chosen.
    ''' </summary>
    Private Sub Init()
        drpStatustSetzen(cbxStatus)
        drpStatustSetzen(cbxAufStatus)
        drpArtSetzen(cbxArt)

        Dim CtlBesetz As New ControlsBesetzen()
        CtlBesetz.CmbxMonteurBesetzen(cbxMitarbeiter, True)
        rdErfassung.Checked = True
        Zeitraum.Text = "heute"

        chk_OK_Abgeschlossen.Enabled = False
        chk_OK_BüroFrei.Enabled = False
        chk_OK_MontFrei.Enabled = False

        chk_OK_Status.Enabled = False

    End Sub
    Public Sub New()

        ' DieserAufrufist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    Private Sub VorgängeBearbeiten_Load(sender As Object, e As EventArgs) Handles Me.Load
        Init()
    End Sub

    ''' <summary>
    ''' Queries only when the preview tab becomes active, and again on each visit, so the grid
    ''' reflects the filter at that moment.
    ''' </summary>
    Private Sub TabBearbeiten_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabBearbeiten.SelectedIndexChanged
        If TabBearbeiten.SelectedTab.Name = TabVorschau.Name Then
            Dim SelStm As String
            SelStm = "SELECT [Nummer],[Bezeichnung],[RechnungNummer],[LieferscheinNummer],[AngebotsNummer],[Gruppe],[KundenNummer],[Anrede],[Name1],[Name2],[Name3],[Strasse],[PLZ],[Ort],[ErfassungsDatum],[RechnungsDatum],[BuchungsDatum],[SachbearbeiterNummer],[LS_Gedruckt],[AG_Gedruckt],[RG_Gedruckt],[Gebucht],[Konto],[GegenKonto]" _
             & " ,[Rabatt],[Skonto],[Beschreibung],[KalkulationsArt],[KalkulationNettoPreis],[KalkulationsMulti],[Art],[SkontoZiel],[ZahlungZiel],[VorgangsNummer]" _
             & ",[Abgeschlossen],[Kopieren],[Bezahlt],[GutschriftsNummer],[B_KundenNummer],[B_Gruppe],[B_Anrede],[B_Name1],[B_Name2],[B_Name3],[B_Strasse],[B_PLZ],[B_Ort]" _
             & ",[MWST],[Sachbearbeiter],[ArbeitsAuftragsNummer],[ArbeitsauftragBemerkung],[Monteur],[AusstattungsNummer],[WartungsAuftragsNummer],[Hauswährung]" _
             & ",[Druckwährung],[Suchname],[PreisGruppe],[MwstDruck],[Gewerk],[Telefon],[B_Telefon],[SonderBemerkung],[VorherAnrufen],[Erteilt_Am],[Erteilt_Durch]" _
             & ",[Erteilt_Wie],[ABA_Status],[Kostenstelle_1],[Kostenstelle_2],[Termin],[Zeit],[Rechnungskopien],[BankEinzug],[Bankname],[BLZ],[BankKonto],[KontoInhaber]" _
             & ",[ID],[FälligkeitsID],[InterneInfo],[LagerBuchen],[B_Suchname],[WieBezahlt],[ArbeitAnfang],[ArbeitEnde],[VomMonteurFreigegeben]" _
             & ",[ZurVerrechnungFreigegeben],[ArbeitsAuftragGedrucktAm],[ArbeitsAuftragGedruckt],[AktuelleTerminNr],[DurchgeführteArbeiten]"
            SqlRe = Daten.SqlConnector.GetDataEdit(SelStm & " FROM KleinteilKopf WHERE " & FilterBastlen())
            bsVorschau.DataSource = SqlRe.DataTable
            bNavVorschau.BindingSource = bsVorschau
            grdVorschau.DataSource = bsVorschau.DataSource
            ' Read-only, because the grid is for checking the selection and changes go through the
            ' batch buttons.
            grdVorschau.ReadOnly = True

        End If
    End Sub

    Private Sub btnWerteEintragen_Click(sender As Object, e As EventArgs) Handles btnWerteEintragen.Click
        ' Starts with the no-op Nummer=Nummer so each optional column can be appended with a
        ' leading comma and the statement stays valid when none is chosen. Example: only
        ' Abgeschlossen ticked with value 1 gives "UPDATE KleinteilKopf SET Nummer=Nummer
        ' ,Abgeschlossen=1 WHERE  Art=...".
        Dim Upd As String = "UPDATE KleinteilKopf SET Nummer=Nummer "
        ' A column is written only if its checkbox is ticked and Val of the group's value is 0 or
        ' more; Val returns 0 for non-numeric text.
        If chk_OK_Abgeschlossen.Checked And Val(grpAbgeschlossen.GetSelectedValue) >= 0 Then
            Upd = Upd & ",Abgeschlossen=" & Val(grpAbgeschlossen.GetSelectedValue)
        End If
        If chk_OK_BüroFrei.Checked And Val(grpVomBüro.GetSelectedValue) >= 0 Then
            Upd = Upd & ",ZurVerrechnungFreigegeben=" & Val(grpVomBüro.GetSelectedValue)
        End If
        If chk_OK_MontFrei.Checked And Val(grpVomMonteur.GetSelectedValue) >= 0 Then
            Upd = Upd & ",VomMonteurFreigegeben=" & Val(grpVomMonteur.GetSelectedValue)
        End If
        If chk_OK_Status.Checked Then
            ' Doubled quotes keep the status text one literal.
            Upd = Upd & ",ABA_Status='" & Replace(UtilString.NZ(cbxAufStatus.Text), "'", "''") & "'"
        End If
        Upd = Upd & " WHERE " & FilterBastlen()
        If EvrovanMsgBox.Show("Achtung - Sie beabsichtigen die Felder, die Sie unter 'setzen in DB' angehakt haben, in der Regietabelle zu verändern" _
            , EvrovanMsgBoxStyle.ButtonYesNoCustum + EvrovanMsgBoxStyle.PictureInformation, "Felder updaten", "Abbrechen", "Datenbank im Stapel ändern") = EvrovanMsgBoxResult.EvrovanYes Then

            ' The count uses a freshly built filter, so it matches the UPDATE only while the
            ' controls stay unchanged between the two dialogs.
            Dim AnzahlDS As Integer = Daten.SqlConnector.DCount("Nummer", "KleinteilKopf", FilterBastlen())

            If EvrovanMsgBox.Show("Es werden " & AnzahlDS.ToString & " Datensätze verändert!!!" _
                , EvrovanMsgBoxStyle.ButtonYesNoCustum + EvrovanMsgBoxStyle.PictureInformation, "JA - Felder updaten", "Abbrechen", "Datenbank im Stapel ändern") = EvrovanMsgBoxResult.EvrovanYes Then
                Dim SqlCmd As New SqlClient.SqlCommand
                SqlCmd.Connection = Daten.SqlConnector.GetSqlCon
                ' Timeout of 300 seconds for a statement that may touch many rows.
                SqlCmd.CommandTimeout = 300
                SqlCmd.CommandText = Upd
                SqlCmd.CommandType = CommandType.Text
                SqlCmd.ExecuteNonQuery()
                MsgBox("Änderungen durchgeführt")
                ' Logged after execution with the filter text, not the SET part.
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "Änderungen: " & UtilString.NZ(FilterBastlen()), ProgLog.Wichtigkeit.kritisch)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes record by record through Daten.AuftragLöschen instead of a single DELETE, so that
    ''' method's per-order handling runs for each matching number.
    ''' </summary>
    Private Sub btnLöschen_Click(sender As Object, e As EventArgs) Handles btnLöschen.Click
        If EvrovanMsgBox.Show("Achtung - Sie beabsichtigen Regieaufträge zu löschen. Dieser Vorgang kann nicht rückgängig gemacht werden" _
            , EvrovanMsgBoxStyle.ButtonYesNoCustum + EvrovanMsgBoxStyle.PictureInformation, "Vorgänge unwiederruflich löschen", "Abbrechen", "Stapellöschen") = EvrovanMsgBoxResult.EvrovanYes Then


            Dim AnzahlDS As Integer = Daten.SqlConnector.DCount("Nummer", "KleinteilKopf", FilterBastlen())

            If EvrovanMsgBox.Show("Es werden " & AnzahlDS.ToString & " unwiederruflich gelöscht !!!" _
                , EvrovanMsgBoxStyle.ButtonYesNoCustum + EvrovanMsgBoxStyle.PictureInformation, "JA - Vorgänge löschen", "Abbrechen", "Datenbank im Stapel ändern") = EvrovanMsgBoxResult.EvrovanYes Then

                Dim LöschListe As DataTable

                ' The numbers are read once into a DataTable before the loop starts deleting.
                LöschListe = Daten.SqlConnector.GetData("Select Nummer from KleinteilKopf WHERE " & FilterBastlen())

                For Each rw As DataRow In LöschListe.Rows
                    Dim cD As New Daten
                    cD.VorgangsNummer = CStr(rw("Nummer"))
                    cD.AuftragLöschen()
                Next
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "Löschen: " & UtilString.NZ(FilterBastlen()), ProgLog.Wichtigkeit.kritisch)
                MsgBox("Löschung wurde durchgeführt")
                ' Refills the range lists so deleted numbers no longer appear.
                drpVorgängeSetzen(cbxVonVorgang)
                drpVorgängeSetzen(cbxBisVorgang)
            End If
        End If

    End Sub

    Private Sub cbxVonVorgang_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbxVonVorgang.SelectionChangeCommitted, cbxBisVorgang.SelectionChangeCommitted
        ' Choosing a number bound switches to all dates, so the date range no longer narrows the
        ' selection.
        chk_AlleDatum.Checked = True

    End Sub

    Private Sub EvrovanRadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles EvrovanRadioButton1.CheckedChanged, EvrovanRadioButton2.CheckedChanged
        ' Either radio button of the group enables and ticks the matching checkbox; nothing here
        ' disables it again.
        chk_OK_MontFrei.Enabled = True
        chk_OK_MontFrei.Checked = True
    End Sub

    Private Sub EvrovanRadioButton4_CursorChanged(sender As Object, e As EventArgs) Handles EvrovanRadioButton4.CheckedChanged, EvrovanRadioButton3.CheckedChanged
        chk_OK_BüroFrei.Enabled = True
        chk_OK_BüroFrei.Checked = True


    End Sub

    Private Sub EvrovanRadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles EvrovanRadioButton6.CheckedChanged, EvrovanRadioButton5.CheckedChanged
        chk_OK_Abgeschlossen.Enabled = True
        chk_OK_Abgeschlossen.Checked = True


    End Sub

    ''' <summary>
    ''' Keeps chk_OK_Status in step with the choice; selecting '&lt;undefiniert&gt;' unticks it so
    ''' the update does not write that text as a status.
    ''' </summary>
    Private Sub cbxAufStatus_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbxAufStatus.SelectedValueChanged
        If cbxAufStatus.Text <> "<undefiniert>" Then
            chk_OK_Status.Enabled = True
            chk_OK_Status.Checked = True
        Else
            chk_OK_Status.Enabled = False
            chk_OK_Status.Checked = False
        End If

    End Sub
End Class
