' Handles the context menus of the invoice overview, turning each menu choice into one action on
' the invoice or booking shown. Most handlers take the invoice and supplier number from the form's
' fields or from the selected row of grdBuchungen. They pass them to Kreditor, KreditorBuchung,
' KrediConnect or the document search. Handlers that change bookings (credit note reversal,
' splitting) then reload through ShowKreditor with m_SelRechNr and m_SelLiefNr so the grids show
' the new state. Handlers that need a selected booking do nothing when no row is selected.
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Docbox.Allgemein
Imports Quatero.Dokumente.Daten
Imports Quatero.Adressen.Allgemein
Imports Quatero.Kreditoren.Allgemein

' The menu handlers of Krediuebersicht's context menus, and its booking subform.
Partial Public Class Krediuebersicht
    Inherits EvrovanForm

    Protected Sub popUp_Funktion_Click(ByVal sender As Object, ByVal e As EventArgs)
        FunktionenClick()
    End Sub

    Protected Sub popUp_Funktion2_Click(ByVal sender As Object, ByVal e As EventArgs)
        Funktionen2Click()
    End Sub

    Protected Sub popUp_BuchungLoeschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BuchungenLöschen()
    End Sub

    Protected Sub popUp_AdresseAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Kreditor.OpenAdresse(UtilInt.NZ(txtLiefNr.Text))
    End Sub

    Protected Sub popUp_Positionen_Click(ByVal sender As Object, ByVal e As EventArgs)
        PositionenSubFormLaden()
        SetKostenBuchenButtonAnzahl()
    End Sub

    Protected Sub popUp_Lieferscheine_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Empties the detail area before it receives the delivery-note subform for the invoice and
        ' supplier in the fields.
        FormHolderDetails.SubForm = Nothing
        FormHolderDetails.SubForm = New KrediVerwLieferscheine(txtRechNr.Text, UtilInt.NZ(txtLiefNr.Text))
        SetKostenBuchenButtonAnzahl()
    End Sub

    Protected Sub popUp_Kostenbuchen_Click(ByVal sender As Object, ByVal e As EventArgs)
        KostenBuchen()
    End Sub

    Protected Sub popUp_KrediVerwNeuÖffnen_Click(ByVal sender As Object, ByVal e As EventArgs)
        KrediConnect.KreditorenNeuÖffnen(Nothing, Nothing)
    End Sub

    Protected Sub popUp_Einstellungen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using frm As New KrediVerwVorgabeUebersicht
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>Shows the credit note that the selected booking of this invoice settled.</summary>
    Protected Sub popUp_GutschriftAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If grdBuchungen.SelectedRows.Count > 0 Then
            Dim Zeile As DataGridViewRow = grdBuchungen.SelectedRows(0)
            ' The booking's own invoice number and amount identify the settled credit note; if
            ' none is found, nothing opens.
            Dim Gs As Kreditor = KreditorBuchung.GetVerbuchteGutschrift(Zeile.Cells("RechNr").Value, UtilInt.NZ(txtLiefNr.Text), Zeile.Cells("Betrag").Value)
            If Gs IsNot Nothing Then KrediVerw.Create.ShowKreditor(Gs.RechNr, CStr(Gs.LiefNr))
        End If
    End Sub

    ''' <summary>Shows the invoice that the selected booking of this credit note was set against.</summary>
    Protected Sub popUp_RechnungAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If grdBuchungen.SelectedRows.Count > 0 Then
            Dim Zeile As DataGridViewRow = grdBuchungen.SelectedRows(0)
            Dim Rech As Kreditor = KreditorBuchung.GetVerbuchteRechnung(Zeile.Cells("RechNr").Value, UtilInt.NZ(txtLiefNr.Text), Zeile.Cells("Betrag").Value)
            If Rech IsNot Nothing Then KrediVerw.Create.ShowKreditor(Rech.RechNr, CStr(Rech.LiefNr))
        End If
    End Sub

    ''' <summary>On the invoice: reverses the credit note booked against it.</summary>
    Protected Sub popUp_GutschriftZuRechnung_Ausbuchen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If grdBuchungen.SelectedRows.Count = 0 OrElse Not GutschriftAusbuchenBestätigt() Then Return
        Dim RechNr As String = grdBuchungen.SelectedRows(0).Cells("RechNr").Value
        ' The amount is used without its sign, both to find the credit note and to reverse it.
        Dim Betrag As Double = Math.Abs(grdBuchungen.SelectedRows(0).Cells("Betrag").Value)
        Dim LiefNr As Integer = UtilInt.NZ(txtLiefNr.Text)
        ' Kreditoren_GutschriftAusbuchen takes the invoice number first and the credit note number
        ' second. Here the selected row supplies the invoice side and the lookup supplies the
        ' credit note.
        KrediConnect.Kreditoren_GutschriftAusbuchen(RechNr, KreditorBuchung.GetVerbuchteGutschrift(RechNr, LiefNr, Betrag).RechNr, LiefNr, Betrag)
        ShowKreditor(m_SelRechNr, m_SelLiefNr)
    End Sub

    ''' <summary>On the credit note: reverses its booking against an invoice.</summary>
    Protected Sub popUp_GutschriftVerrechnungBeiGutschrift_Ausbuchen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If grdBuchungen.SelectedRows.Count = 0 OrElse Not GutschriftAusbuchenBestätigt() Then Return
        Dim GsNr As String = grdBuchungen.SelectedRows(0).Cells("RechNr").Value
        Dim Betrag As Double = Math.Abs(grdBuchungen.SelectedRows(0).Cells("Betrag").Value)
        Dim LiefNr As Integer = UtilInt.NZ(txtLiefNr.Text)
        ' This mirrors the handler above: the lookup supplies the invoice and the selected row the
        ' credit note, so the arguments keep the same order.
        KrediConnect.Kreditoren_GutschriftAusbuchen(KreditorBuchung.GetVerbuchteRechnung(GsNr, LiefNr, Betrag).RechNr, GsNr, LiefNr, Betrag)
        ShowKreditor(m_SelRechNr, m_SelLiefNr)
    End Sub

    Private Function GutschriftAusbuchenBestätigt() As Boolean
        ' Only the Yes answer returns True; any other result makes the caller stop.
        Return EvrovanMsgBox.Show("Ausgewählte Gutschrift", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.PictureExclamation,
                                  "Ausbuchen", "Nicht ausbuchen", "KrediÜbersicht", "GutschriftAusbuchen") = EvrovanMsgBoxResult.EvrovanYes
    End Function

    Protected Sub popUp_Splitten_Click(ByVal sender As Object, ByVal e As EventArgs)
        If grdBuchungen.SelectedRows.Count = 0 Then Return
        Dim Buchung As New KreditorBuchung(CLng(grdBuchungen.SelectedRows(0).Cells("ID").Value))
        Buchung.Nachlesen()
        ' The cost centre from the form's combo box replaces the booking's own before the split
        ' dialog sees it. The VAT rate comes from the form's VAT combo box.
        Buchung.KST = UtilString.NZ(cmbKST.Text)
        Using Splitt As New KrediVerwSplittRechnung(Buchung, UtilDouble.NZ(cmbUstSatz.Text))
            ' The invoice is reloaded only when the dialog closes with OK.
            If Splitt.ShowDialog() = DialogResult.OK Then ShowKreditor(m_SelRechNr, m_SelLiefNr)
        End Using
    End Sub

    Protected Sub popUp_RechnungsDokumentAufrufen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Adr As Adresse = GetCurrentAdresse()
        ' Nothing happens without a current address or a selected invoice number, and likewise
        ' below when no document path is stored.
        If Adr Is Nothing OrElse UtilString.IsStringLeer(m_SelRechNr) Then Return
        Dim Pfad As String = Adr.GetKreditorRechnungsDokument(m_SelRechNr)
        If Pfad Is Nothing Then Return
        Try
            ' The stored path is resolved by Tools.GetPfad_FromDollarDaten before it is opened.
            ' The error message shows the stored path, not the resolved one.
            Process.Start(Tools.GetPfad_FromDollarDaten(Pfad))
        Catch ex As Exception
            MsgBox("Datei: " & Pfad & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Problem beim aufrufen einer Datei")
        End Try
    End Sub

    Protected Sub popUp_DocboxSuchen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Typ As StrukturBase.KreditorDokumentenTyp = StrukturBase.KreditorDokumentenTyp.Eingangsrechnung
        ' The search looks for an incoming invoice unless the invoice in the fields is a credit
        ' note.
        If New Kreditor(UtilString.NZ(txtRechNr.Text), UtilInt.NZ(txtLiefNr.Text)).IsGutschrift() Then Typ = StrukturBase.KreditorDokumentenTyp.Gutschrift
        DocboxAufrufProvider.ShowSuche(0, Typ, UtilString.NZ(txtRechNr.Text), "", "", UtilString.NZ(txtBelegNr.Text), UtilInt.NZ(txtLiefNr.Text), 0)
    End Sub

    ' Scanning to and searching in ELO run as Access procedures.
    Protected Sub popUp_EloScannen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' In test mode only a message appears; otherwise the host application runs its procedure
        ' with the invoice and supplier number.
        If App.IsTest Then MsgBox("Geht nur über Access!!!") Else App.AccessApplication.Run("KrediVerw_ELOScannen", UtilString.NZ(txtRechNr.Text), UtilInt.NZ(txtLiefNr.Text))
    End Sub

    Protected Sub popUp_EloSuchen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If App.IsTest Then MsgBox("Geht nur über Access!!!") Else App.AccessApplication.Run("KrediVerw_ELOSuche", UtilString.NZ(txtRechNr.Text), UtilInt.NZ(txtLiefNr.Text))
    End Sub

    Private ReadOnly Property SubFormBuchen() As KrediVerwBuchung
        Get
            ' TryCast returns Nothing when the booking holder is empty or holds another form, so
            ' callers must check for Nothing.
            Return TryCast(FormHolderBuchen.SubForm, KrediVerwBuchung)
        End Get
    End Property

End Class
