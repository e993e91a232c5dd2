' Context-menu handlers for a debtor overview form act either on the first selected row of
' grdBuchungen or on the invoice number in m_SelRechNr and the form's text boxes. Handlers that
' change data confirm first and then refresh the view through ShowDetails or ShowDebitor. The ELO
' handlers pass the work to macros in the hosting Access application, and the document handlers
' open a Docbox search or a file. The shared SuchFilter property keeps one filter in s_Filter for
' every instance of the form.
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Dokumente.Daten
Imports Quatero.Docbox.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Controls

Partial Public Class Debiuebersicht
    Inherits EvrovanForm

    ''' <summary>
    ''' Writes off a credit note against the selected booking once the user confirms, using only the
    ''' first selected row.
    ''' </summary>
    Protected Sub popUp_GutschriftVerrechnungBeiGutschrift_Ausbuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.grdBuchungen.SelectedRows.Count > 0 Then

            If EvrovanMsgBox.Show("Ausgewählte Gutschrift", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.PictureExclamation Or EvrovanMsgBoxStyle.DefaultButtonYes, _
                               "Ausbuchen", "Nicht ausbuchen", "DebiÜbersicht", "GutschriftAusbuchen") = EvrovanMsgBoxResult.EvrovanYes Then

                Dim rechNrZahlung As String = CType(Me.grdBuchungen.SelectedRows(0).Cells("RechNr").Value, String)
                ' The sign is dropped, so the lookup and the write-off see the magnitude: a row
                ' with Betrag -50 yields 50.
                Dim absoluterBetrag As Double = Math.Abs(Me.grdBuchungen.SelectedRows(0).Cells("Betrag").Value)

                ' The credit note's number is taken from the booked invoice that matches the
                ' payment's invoice number and amount.
                Dim rechNrGutschrift As String = DebitorBuchung.GetVerbuchteRechnung(rechNrZahlung, absoluterBetrag).RechNr

                DebiConnect.Debitoren_GutschriftAusbuchen(rechNrGutschrift, rechNrZahlung, absoluterBetrag)

                ' Reloads the current invoice so the grid shows the write-off.
                ShowDetails(Me.txtRechNr.Text, False)

            End If

        End If

    End Sub
    Protected Sub popUp_StatistikAnsicht_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Über dieses Flag wird festgelegt, wie die selektierte Buchung angezeigt wird
        m_StatistikAnsicht = UtilBool.Change(m_StatistikAnsicht)

        ' Rebuilds the booking list so the toggled view takes effect at once.
        Call SetBuchungen()

    End Sub
    Protected Sub popUp_EloScannen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Test runs show a message instead of calling into the Access host.
        If App.IsTest Then
            MsgBox("Geht nur über Access!!!")
        Else

            ' Hands the invoice and customer numbers to the Access macro that does the scanning.
            App.AccessApplication.Run("DebiVerw_ELOScannen", UtilString.NZ(Me.txtRechNr.Text), UtilInt.NZ(Me.txtKdNr.Text))

        End If

    End Sub
    Protected Sub popUp_EloSuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If App.IsTest Then
            MsgBox("Geht nur über Access!!!")
        Else

            App.AccessApplication.Run("DebiVerw_ELOSuche", UtilString.NZ(Me.txtRechNr.Text), UtilInt.NZ(Me.txtKdNr.Text))

        End If

    End Sub
    Protected Sub popUp_DocboxSuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim deb As New Debitor(UtilString.NZ(Me.txtRechNr.Text))
        Dim docboxTyp As StrukturBase.DebitorDokumentenTyp

        ' The Docbox search category follows the credit-note status of the invoice.
        If deb.IsGutschrift() Then
            docboxTyp = StrukturBase.DebitorDokumentenTyp.Gutschrift
        Else
            docboxTyp = StrukturBase.DebitorDokumentenTyp.Rechnung
        End If

        deb.Nachlesen()

        Dim vonrechnung As String
        Dim auftrag As String

        ' With RechnungVon = 0 the process number in txtVorgNr is searched as the order; otherwise
        ' it is searched as the originating invoice and the order stays empty.
        If deb.RechnungVon = 0 Then
            vonrechnung = ""
            auftrag = UtilString.NZ(Me.txtVorgNr.Text)
        Else
            vonrechnung = UtilString.NZ(Me.txtVorgNr.Text)
            auftrag = ""
        End If

        DocboxAufrufProvider.ShowSuche(0, docboxTyp, UtilString.NZ(Me.txtRechNr.Text), vonrechnung, auftrag, "", UtilInt.NZ(Me.txtKdNr.Text), 0)

    End Sub
    Protected Sub popUp_Splitten_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' --- Selektierte Buchung
        If Me.grdBuchungen.SelectedRows.Count > 0 Then

            If Me.grdBuchungen.SelectedRows(0) IsNot Nothing Then

                ' Reloads the booking by its ID and then overrides its KST with the combo-box
                ' value, so the split dialog works on the edited cost centre.
                Dim dbu As New DebitorBuchung(CType(Me.grdBuchungen.SelectedRows(0).Cells.Item("ID").Value, Long))
                dbu.Nachlesen()

                ' --- Geändertes KST/MWST besorgen
                dbu.KST = UtilString.NZ(Me.cmbKST.Text)
                ' The VAT rate is not stored on the booking but passed to the dialog separately.
                Dim mwst As Double = UtilDouble.NZ(Me.cmbMwStSatz.Text)

                Dim spl As New DebiVerwSplittRechnung(dbu, mwst)
                Dim ret As DialogResult = spl.ShowDialog()

                ' Only a confirmed split reloads the debtor, so a cancelled dialog leaves the view
                ' as it is.
                If ret = DialogResult.OK Then
                    Call ShowDebitor(DebiuebersichtStatus.Ansehen, "")
                End If

            End If

        End If

    End Sub
    Protected Sub popUp_MahnungDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Call MahnungDrucken()

    End Sub
    Protected Sub popUp_MahnstufeErhöhen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If EvrovanMsgBox.Show("Ausgewählten Debitor Mahnstufe?", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.PictureExclamation Or EvrovanMsgBoxStyle.DefaultButtonYes, _
            "Erhöhen", "Nicht erhöhen", "DebiÜbersicht", "Mahnstufe", "Bestätigung Mahnstufe") = EvrovanMsgBoxResult.EvrovanYes Then

            ' A False result is reported as the level already being at its highest, which the
            ' message gives as level 3.
            If Debitor.MahnstufeErhöhen(m_SelRechNr) Then
                Call ShowDebitor(DebiuebersichtStatus.Ansehen, "")
            Else
                MsgBox("Mahnstufe konnte nicht erhöht werden." & vbNewLine & _
                       "Mahnstufe 3 ist die höchste Mahnstufe.", MsgBoxStyle.Exclamation, "Hinweis")
            End If

        End If

    End Sub
    Protected Sub popUp_RechnungsDokumentAufrufen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Without a selected invoice number there is nothing to open.
        If m_SelRechNr IsNot Nothing AndAlso Not UtilString.IsStringLeer(m_SelRechNr) Then

            Dim adr As Adresse = GetCurrentAdresse()
            If adr Is Nothing Then Exit Sub

            ' The flag is True when txtRechBetrag converts to a negative number.
            Dim path As String = adr.GetRechnungsDokument(m_SelRechNr, UtilInt.NZ(Me.txtRechBetrag.Text) < 0)
            If path IsNot Nothing Then

                Try
                    ' Any failure, whether in resolving the path or in starting the file, is
                    ' caught and shown together with the path.
                    path = Tools.GetPfad_FromDollarDaten(path)
                    Process.Start(path)
                Catch ex As Exception
                    MsgBox("Datei: " & UtilString.NZ(path) & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Problem beim aufrufen einer Datei")
                End Try

            End If

        End If

    End Sub
    ''' <summary>
    ''' The cast fails if the holder contains a subform of another type.
    ''' </summary>
    Private ReadOnly Property SubFormBuchen() As DebiVerwBuchung
        Get
            Return CType(Me.FormHolderBuchen.SubForm, DebiVerwBuchung)
        End Get
    End Property
    Public Shared Property SuchFilter() As Quatero.Debitoren.Allgemein.DebiGetOPFilter
        Get
            Return s_Filter
        End Get
        Set(ByVal value As Quatero.Debitoren.Allgemein.DebiGetOPFilter)
            s_Filter = value
        End Set
    End Property

    ''' <summary>
    ''' Mode values passed to ShowDebitor; the handlers here only use Ansehen to refresh.
    ''' </summary>
    Public Enum DebiuebersichtStatus As Integer
        Ansehen = 0
        Bearbeiten = 1
        Anlegen = 2
        Zahlungseingang = 3
    End Enum

End Class
