' Lets a user fill in missing return dates and quantities on a supplier's already delivered
' orders, and asks for confirmation before a department is chosen. The click handler reads a
' program setting and turns it into a SQL filter on the publisher-delivery flag. After the user
' confirms, it runs two updates in one transaction. The first fills the order detail rows, and the
' second copies the latest resulting date into the supplier's purchase records for each article.
Imports Quatero.Basis.Forms
Imports Belletra.Basis.Forms.Base
Imports Quatero.Basis.Datenbank

Partial Public Class AdrDetailsLieferant
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAdrDetailForm

#Region "Remissionsdaten nachträglich setzen"
    ''' <summary>
    ''' Setzen von Remissionsdaten in bereits gelieferten Bestellungen, die nach der Korrektur einer Aktualisierung remittierbar sind.
    ''' Kommt hoffentlich nur selten zum Einsatz.
    ''' </summary>
    Private Sub cmdRemidatenNachtraeglichSetzen_Click(sender As System.Object, e As System.EventArgs) Handles cmdRemidatenNachtraeglichSetzen.Click

        ' Einstellung der Remissionsdatenübernahme in die Vorgaben auslesen
        Dim remiOption As Integer = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("BestRemDatenÜbernahme", 0)

        Dim remiTxt As String = ""
        Dim sqlWhere As String = ""
        ' Each setting value maps to a WHERE fragment that both updates reuse. Values 0 and
        ' unknown values give a filter of (1=0), which matches no rows; an unknown value also
        ' leaves remiTxt empty.
        Select Case remiOption
            Case 1
                remiTxt = "Remissionsbedingung wird nur übernommen, wenn kein Verlagsauslieferungskennzeichen gesetzt."
                sqlWhere = " ISNULL(albd.Verlagsauslieferung, '') <> 'J' "
            Case 2
                remiTxt = "Remissionsbedingeng wird nur übernommen, wenn Verlagsauslieferungskennzeichen gesetzt ist."
                sqlWhere = " ISNULL(albd.Verlagsauslieferung, '') = 'J' "
            Case 3
                remiTxt = "Remissionsbedingengen des Lieferanten werden immer übernommen."
                sqlWhere = " (1=1) "
            Case 0
                remiTxt = "In den Programmeinstellungen ist festgelegt, dass die Remissionsbedingengen des Lieferanten nie übernommen werden."
                sqlWhere = " (1=0) "
            Case Else
                sqlWhere = " (1=0) "
        End Select

        ' Setting 0 never runs an update. It only offers to open the program options page where
        ' the setting is kept.
        If remiOption = 0 Then
            Dim txt As String = "Die Einstellung 'Remissionsdaten des Lieferanten übernehmen' besagt, dass diese Daten nie übernommen werden. Einstellungen ändern?"
            Dim txt2 As String = "Einstellungen öffnen"
            Dim txt3 As String = "Nichts ändern"
            Dim result5 As Quatero.Basis.Forms.EvrovanMsgBoxResult = Quatero.Basis.Forms.EvrovanMsgBox.Show(txt, EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.PictureExclamation, txt2, txt3, "Einstellung prüfen")
            If result5 = EvrovanMsgBoxResult.EvrovanYes Then
                Quatero.Basis.Vorgaben.ProgramOptionsAufruf.OpenProgramOptions("Artikel", "Bestellungen", "Einstellungen Wareneingang", Nothing, True)
            End If
        Else

            Dim txt As String = String.Format("{0} Remissionsdaten von bereits gelieferten Bestellungen festlegen?", remiTxt)

            Dim result4 As Quatero.Basis.Forms.EvrovanMsgBoxResult = Quatero.Basis.Forms.EvrovanMsgBox.Show(txt, EvrovanMsgBoxStyle.ButtonYesNo, "RR-Daten setzen", "nicht setzen", "RR-Daten setzen")

            If result4 = EvrovanMsgBoxResult.EvrovanYes Then
                Dim success As Boolean = False

                Dim remiTage As Integer
                ' If the return-days textbox does not parse as an integer, the transaction is
                ' skipped and success stays False, so the user sees the error message.
                Dim remiTageGueltig As Boolean = Integer.TryParse(txt_Remissionstage.Text, remiTage)

                Dim setRemiSql As String = "UPDATE albd "
                ' Example: MengeZugewiesen 10 and Partie 2 give Remittierbar 8. With 30 days and
                ' no LieferDatum, RemittierbarBis becomes RechnungDatum plus 30 days.
                setRemiSql += String.Format("SET albd.Remittierbar = (albd.MengeZugewiesen - albd.Partie), albd.RemittierbarBis = DateAdd(day, {0}, ISNULL(alb.LieferDatum, alb.RechnungDatum)) ", remiTage)
                setRemiSql += "FROM  Artikel_Lieferantbestellungen_Details  albd JOIN Artikel_LieferantBestellungen alb On albd.VorgangNr = alb.VorgangNr "
                setRemiSql += String.Format("WHERE alb.LieferantNr = {0} And alb.[Status] In('LT','LL', 'LR','XX') ", m_Adresse.Nummer)
                ' Rows need at least one date, since the return deadline is calculated from
                ' LieferDatum or, failing that, RechnungDatum.
                setRemiSql += "AND ( alb.LieferDatum IS NOT NULL OR alb.RechnungDatum IS NOT NULL ) "
                setRemiSql += "AND (albd.MengeZugewiesen - albd.Partie) > 0 "
                ' Only rows without a positive quantity and without a deadline after 1.1.2000 are
                ' touched, so values that are already set are kept.
                setRemiSql += "AND ISNULL(albd.Remittierbar, 0) < 1 AND ( RemittierbarBis IS NULL OR RemittierbarBis < '1.1.2000' )"
                setRemiSql += String.Format("AND {0} ", sqlWhere)

                ' For each article of this supplier, sets RR_Datum to the latest RemittierbarBis
                ' over all detail rows that pass the same filter, not only the rows just updated.
                Dim setEKRemi As String = "UPDATE ae SET RR_Datum = MaxRRDatum"
                setEKRemi += vbTab & "FROM [Artikel Einkauf] ae "
                setEKRemi += "JOIN ( Select MAX(RemittierbarBis) MaxRRDatum, ArtikelIdent, LieferantNr "
                setEKRemi += "FROM Artikel_LieferantBestellungen ab "
                setEKRemi += String.Format("JOIN (SELECT * FROM Artikel_LieferantBestellungen_Details albd WHERE {0} AND RemittierbarBis IS NOT NULL AND ISNULL(Remittierbar, 0) > 0) ad ", sqlWhere)

                setEKRemi += "On ab.VorgangNr = ad.VorgangNr "
                setEKRemi += "GROUP BY ArtikelIdent, LieferantNr) abe "
                setEKRemi += "ON ae.Artikelident = abe.ArtikelIdent And abe.LieferantNr = ae.LieferantNr "
                setEKRemi += String.Format("WHERE ae.LieferantNr = {0}", m_Adresse.Nummer)

                ' The order matters: the purchase-record update runs second so that it sees the
                ' deadlines the first statement wrote. Running both in one transaction lets the
                ' failure message state that nothing changed.
                Dim sqlStrings() As String = {setRemiSql, setEKRemi}

                If remiTageGueltig Then
                    success = SQLConnect.RunSQLTransaction(sqlStrings, True, True, 30)
                End If

                If success Then
                    Quatero.Basis.Forms.EvrovanMsgBox.Show("Die Remissionsdaten wurden aktualisiert.", EvrovanMsgBoxStyle.ButtonOKOnly, "Remissionsdaten aktualisiert")
                Else

                    Quatero.Basis.Forms.EvrovanMsgBox.Show("Fehler bei der Aktualisierung der Remissionsdaten. Es wurden keine Änderungen vorgenommen.", EvrovanMsgBoxStyle.PictureExclamation, "Remissionsdaten nicht aktualisiert")
                End If

            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user changes the selection, so setting the
    ''' value back to 0 in code does not raise this warning again.
    ''' </summary>
    Private Sub cmbAbteilung_Changed() Handles cmbAbteilung.SelectionChangeCommitted
        ' Any department value above 0 needs confirmation. Answering No resets the value to 0.
        If cmbAbteilung.SelectedValue > 0 Then
            If Quatero.Basis.Forms.EvrovanMsgBox.Show("ACHTUNG-Diese Option löst eine Wannentrennung bei Ihrem Barsortiment aus. Bitte nur nach vorheriger Rücksprache mit dem BS aktivieren", EvrovanMsgBoxStyle.ButtonYesNo, "Wannentrennung aktiviern", "Abbrechen") = EvrovanMsgBoxResult.EvrovanNo Then
                cmbAbteilung.SelectedValue = 0
            End If
        End If
    End Sub

End Class
