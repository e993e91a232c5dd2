' Handles the events of the article screen. The Bearbeiten button toggles between editing and
' saving, and a cancel reads the stored article again. Any typed change in the listed fields turns
' a shown article into one being edited. The list price, EK and multiplier are derived from each
' other, with m_BeimPreiseAktualisieren keeping one handler's update from restarting another.
' Sub-articles, references and quantities are written to the database at once on add, remove, drop
' or edit, and their grids are reloaded afterwards. They are keyed by the texts of HKZ and
' BestellNr and do not wait for the article's own save. The grids of the tabs are filled only when
' a tab is chosen.
Imports System.Data.SqlClient
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datentypen

''' <summary>
''' The handlers of the article screen: editing, the price fields, sub-articles and references.
''' </summary>
Partial Public Class ArtikelMain

#Region "Bearbeiten"

    ''' <summary>A shown article is freed for editing; one being edited or entered is saved.</summary>
    Private Sub Bearbeiten_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Bearbeiten.Click
        ' One button serves both roles; MaskenModusSetzen renames it to Speichern when editing
        ' begins.
        If m_BearbeitungsStatus = ArtikelStatus.Ansehen Then
            _BearbeitenGeklickt = True
            MaskenModusSetzen(ArtikelStatus.Bearbeiten)
        Else
            Speichern()
        End If
    End Sub

    ''' <summary>Drops the changes: the stored article is shown again (a new one is dropped).</summary>
    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAbbrechen.Click
        _BearbeitenGeklickt = False
        BS_Artikel.CancelEdit()
        ' A new article has no stored number, so 0 is asked for; reading again from the database
        ' drops every unsaved change and, through SatzLesen, returns the screen to Ansehen.
        Dim Nummer As Integer = If(m_BearbeitungsStatus = ArtikelStatus.Anlegen, 0, UtilInt.NZ(SqlRe.DataTable.Rows(0)("Nummer"), 0))
        ArtikelAnzeigen(Nummer)
    End Sub

    ''' <summary>After the short texts, an empty matchcode is taken from the first text.</summary>
    Private Sub Text3_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Text3.Leave
        ' The matchcode is filled only in edit or new mode and only when empty; Left cuts Text1 to
        ' the field's length, so with MaxLength 20 a 35-character text gives its first 20
        ' characters.
        If m_BearbeitungsStatus <> ArtikelStatus.Ansehen AndAlso UtilString.IsStringLeer(MatchCode.Text) Then
            MatchCode.Text = Microsoft.VisualBasic.Left(UtilString.NZ(Text1.Text, ""), MatchCode.MaxLength)
        End If
    End Sub

    ''' <summary>A field changed by input puts a shown article into editing.</summary>
    Private Sub Feld_Geaendert(ByVal sender As Object, ByVal e As EventArgs) Handles BestellNr.TextDurchEingabeGeaendert,
            Netto.TextDurchEingabeGeaendert, ListenVk.TextDurchEingabeGeaendert, ZuschlagVK.TextDurchEingabeGeaendert,
            ZuschlagVkKleinteile.TextDurchEingabeGeaendert, AuftragZuschlagsMultiFest.TextDurchEingabeGeaendert,
            RegieZuschlagsMultiFest.TextDurchEingabeGeaendert, Para35Anteil_Euro.TextDurchEingabeGeaendert, Para35Anteil.TextWurdeGeaendert,
            Werks.TextDurchEingabeGeaendert, RevNummer_Info.TextDurchEingabeGeaendert, Langtext_Eigen.TextWurdeGeaendert,
            RabattGr.SelectionChangeCommitted, ZuschlGr.SelectionChangeCommitted
        ' Only a shown, loaded article is switched; a new one stays in Anlegen, which keeps the
        ' duplicate check of Speichern in force.
        If m_BearbeitungsStatus = ArtikelStatus.Ansehen AndAlso ArtikelGeladen() Then MaskenModusSetzen(ArtikelStatus.Bearbeiten)
    End Sub

    Private Sub HKZ_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles HKZ.SelectionChangeCommitted
        ' The dealer change is recorded before the shared handler switches the screen into
        ' editing.
        m_HändlerGewechselt = True
        Feld_Geaendert(sender, e)
    End Sub

#End Region

#Region "Preise"

    ''' <summary>List price (Brutto) or multiplier changed: EK = Brutto * EKMulti.</summary>
    Private Sub Brutto_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As EventArgs) Handles Brutto.TextDurchEingabeGeaendert, EKMulti.TextDurchEingabeGeaendert
        ' Called before the guard, so even a change made during a price update puts the article
        ' into editing.
        Feld_Geaendert(sender, e)
        If m_BeimPreiseAktualisieren Then Exit Sub
        m_BeimPreiseAktualisieren = True
        ' For example, Brutto 120 and EKMulti 0.65 give EK 78; an empty multiplier counts as 1, so
        ' EK then equals Brutto.
        EK.EvrovanText = CStr(Math.Round(UtilDouble.NZ(Brutto.Text, 0) * UtilDouble.NZ(EKMulti.Text, 1), 3))
        m_BeimPreiseAktualisieren = False
    End Sub

    ''' <summary>EK changed: the multiplier follows (EKMulti = EK / Brutto, as in the sub-article calculation).</summary>
    Private Sub EK_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As EventArgs) Handles EK.TextDurchEingabeGeaendert
        Feld_Geaendert(sender, e)
        Dim ListenPreis As Double = UtilDouble.NZ(Brutto.Text, 0)
        ' With no list price, the multiplier cannot be derived (division by zero), so it is left
        ' as it is.
        If m_BeimPreiseAktualisieren OrElse ListenPreis = 0 Then Exit Sub
        m_BeimPreiseAktualisieren = True
        ' For example, EK 78 and Brutto 120 give 0.65, rounded to four places like the value set
        ' from the sub-article calculation.
        EKMulti.EvrovanText = CStr(Math.Round(UtilDouble.NZ(EK.Text, 0) / ListenPreis, 4))
        m_BeimPreiseAktualisieren = False
    End Sub

    ''' <summary>The main article's EK and list price from its sub-articles.</summary>
    Private Sub HauptArtikelKalkulieren_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HauptArtikelKalkulieren.Click
        Dim KalkEK, KalkVK, KalkMulti As Decimal
        KalkMulti = 1
        Dim Kalk As New Preise With {.Hkz = UtilString.NZ(HKZ.Text, ""), .BestellNr = UtilString.NZ(BestellNr.Text, "")}
        Kalk.UnterArtikelKalkulieren(KalkEK, KalkVK, KalkMulti)
        ' The three fields are set with the flag raised, so the price handlers do not derive them
        ' again from each other; Feld_Geaendert comes last to put the article into editing.
        m_BeimPreiseAktualisieren = True
        Brutto.EvrovanText = CStr(KalkVK)
        EK.EvrovanText = CStr(KalkEK)
        EKMulti.EvrovanText = CStr(Math.Round(KalkMulti, 4))
        m_BeimPreiseAktualisieren = False
        Feld_Geaendert(sender, e)
    End Sub

    ''' <summary>A right click on a group field opens the screen where those groups are kept.</summary>
    Private Sub Gruppe_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles RabattGr.MouseDown, EKMulti.MouseDown,
            ZuschlGr.MouseDown, Rab_ZuschlagGruppeAuftrag.MouseDown, Rab_ZuschlagGruppeKleinteile.MouseDown
        If e.Button <> MouseButtons.Right Then Exit Sub
        ' RabattGr and EKMulti open the discount groups; the three surcharge fields open the
        ' surcharge groups. A new non-modal window opens on every right click.
        Dim Art = If(sender Is RabattGr OrElse sender Is EKMulti, Artikel_RabWarPreisZusch.BearbeitungsArt.Rabattgruppen, Artikel_RabWarPreisZusch.BearbeitungsArt.Zuschlagsgruppen)
        Dim frm As New Artikel_RabWarPreisZusch(Art)
        frm.Show()
    End Sub

    Private Sub grdPreisGruppen_RowValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdPreisGruppen.RowValidated
        ' Each price-group row is written as soon as it is validated, separately from the
        ' article's save.
        If sqlRe_PreisGruppen IsNot Nothing Then sqlRe_PreisGruppen.SaveChanges()
    End Sub

#End Region

#Region "Unterartikel und Referenzen"

    ''' <summary>Adds the article HKZ/BestellNr as the last sub-article, quantity 1.</summary>
    Private Sub UnterArtikelDazu(ByVal UnterHKZ As String, ByVal UnterBestellNr As String)
        ' An empty order number, for example from a search dialog closed without a choice, adds
        ' nothing; an empty dealer is not checked here.
        If UtilString.IsStringLeer(UnterBestellNr) Then Exit Sub
        ' The new LfdNr is the highest of this main article plus 1: existing 1, 2 and 4 give 5,
        ' and ISNULL makes the first sub-article 1.
        Dim cmd As New SqlCommand("INSERT INTO Artikel_UnterArtikel (HauptHKZ, HauptBestellNr, LfdNr, UnterHKZ, UnterBestellNr, Menge) " &
                                  "SELECT @HKZ, @BestellNr, ISNULL(MAX(LfdNr), 0) + 1, @UHKZ, @UBestellNr, 1 FROM Artikel_UnterArtikel WHERE HauptHKZ = @HKZ AND HauptBestellNr = @BestellNr",
                                  Artikel_SqlConnector.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@HKZ", UtilString.NZ(HKZ.Text, ""))
        cmd.Parameters.AddWithValue("@BestellNr", UtilString.NZ(BestellNr.Text, ""))
        cmd.Parameters.AddWithValue("@UHKZ", UnterHKZ)
        cmd.Parameters.AddWithValue("@UBestellNr", UnterBestellNr)
        cmd.ExecuteNonQuery()
        UnterArtikelAnzeigen()
    End Sub

    Private Sub UnterArtikelAnzeigen()
        Dim Ctrls As New Quatero.Artikel.Suchen.Artikel_FormularControls.ArtikelControls With {.HKZ = UtilString.NZ(HKZ.Text, ""), .BestellNummer = UtilString.NZ(BestellNr.Text, "")}
        Ctrls.grdUnterArtikelSetzen(grdUnterArtikel)
    End Sub

    ''' <summary>Gives the article its reference number, so that it shows among the references.</summary>
    Private Sub ReferenzDazu(ByVal RefHKZ As String, ByVal RefBestellNr As String)
        ' The shown article needs a reference number of its own; the chosen article is then given
        ' the same RevNummer, which is what links the two in the reference list.
        If UtilString.IsStringLeer(RefBestellNr) OrElse UtilString.IsStringLeer(RevNummer.Text) Then Exit Sub
        ReferenzSetzen(RefHKZ, RefBestellNr, RevNummer.Text)
    End Sub

    ''' <summary>
    ''' RefNr is an Object so that RefMinus can pass DBNull and clear the reference.
    ''' </summary>
    Private Sub ReferenzSetzen(ByVal RefHKZ As String, ByVal RefBestellNr As String, ByVal RefNr As Object)
        Dim cmd As New SqlCommand("UPDATE Artikel SET RevNummer = @Ref WHERE HKZ = @HKZ AND BestellNr = @BestellNr", Artikel_SqlConnector.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@Ref", RefNr)
        cmd.Parameters.AddWithValue("@HKZ", RefHKZ)
        cmd.Parameters.AddWithValue("@BestellNr", RefBestellNr)
        cmd.ExecuteNonQuery()
        ReferenzenAnzeigen()
    End Sub

    Private Sub ReferenzenAnzeigen()
        Dim Ctrls As New Quatero.Artikel.Suchen.Artikel_FormularControls.ArtikelControls With {.HKZ = UtilString.NZ(HKZ.Text, ""), .ReferenzNummer = UtilString.NZ(RevNummer.Text, "")}
        Ctrls.grdReferenzenSetzen(grdReferenzen)
    End Sub

    Private Sub UnterPlus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UnterPlus.Click
        Dim UHKZ As String = "", UBestellNr As String = ""
        ' If the dialog leaves the order number empty, UnterArtikelDazu returns without writing.
        Call New Artikel_FormularControls().Suchen_Dialog_GetArtikelKey(UHKZ, UBestellNr)
        UnterArtikelDazu(UHKZ, UBestellNr)
    End Sub

    Private Sub UnterMinus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UnterMinus.Click
        If grdUnterArtikel.CurrentRow Is Nothing Then Exit Sub
        ' Deletes by the row's LfdNr and leaves a gap in the numbering; later additions still take
        ' the highest value plus 1.
        Dim cmd As New SqlCommand("DELETE FROM Artikel_UnterArtikel WHERE HauptHKZ = @HKZ AND HauptBestellNr = @BestellNr AND LfdNr = @LfdNr", Artikel_SqlConnector.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@HKZ", UtilString.NZ(HKZ.Text, ""))
        cmd.Parameters.AddWithValue("@BestellNr", UtilString.NZ(BestellNr.Text, ""))
        cmd.Parameters.AddWithValue("@LfdNr", UtilInt.NZ(grdUnterArtikel.CurrentRow.Cells("LfdNr").Value, 0))
        cmd.ExecuteNonQuery()
        UnterArtikelAnzeigen()
    End Sub

    ''' <summary>A changed quantity of a sub-article is stored.</summary>
    Private Sub grdUnterArtikel_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdUnterArtikel.CellValidated
        ' Only the Menge column is stored; an empty quantity is written as 1.
        If e.RowIndex < 0 OrElse grdUnterArtikel.Columns(e.ColumnIndex).Name <> "Menge" Then Exit Sub
        Dim Zeile = grdUnterArtikel.Rows(e.RowIndex)
        Dim cmd As New SqlCommand("UPDATE Artikel_UnterArtikel SET Menge = @Menge WHERE HauptHKZ = @HKZ AND HauptBestellNr = @BestellNr AND LfdNr = @LfdNr", Artikel_SqlConnector.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@Menge", UtilDouble.NZ(Zeile.Cells("Menge").Value, 1))
        cmd.Parameters.AddWithValue("@HKZ", UtilString.NZ(HKZ.Text, ""))
        cmd.Parameters.AddWithValue("@BestellNr", UtilString.NZ(BestellNr.Text, ""))
        cmd.Parameters.AddWithValue("@LfdNr", UtilInt.NZ(Zeile.Cells("LfdNr").Value, 0))
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub RefPlus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RefPlus.Click
        Dim RHKZ As String = "", RBestellNr As String = ""
        Call New Artikel_FormularControls().Suchen_Dialog_GetArtikelKey(RHKZ, RBestellNr)
        ReferenzDazu(RHKZ, RBestellNr)
    End Sub

    Private Sub RefMinus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RefMinus.Click
        If grdReferenzen.CurrentRow Is Nothing Then Exit Sub
        ' Clears the chosen article's RevNummer, which drops it from this article's references.
        ReferenzSetzen(UtilString.NZ(grdReferenzen.CurrentRow.Cells("HKZ").Value, ""), UtilString.NZ(grdReferenzen.CurrentRow.Cells("BestellNr").Value, ""), DBNull.Value)
    End Sub

    Private Sub RevNummer_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As EventArgs) Handles RevNummer.TextDurchEingabeGeaendert
        Feld_Geaendert(sender, e)
        ' The reference list follows the typed number before it is saved, because
        ' ReferenzenAnzeigen reads RevNummer.Text.
        ReferenzenAnzeigen()
    End Sub

    ''' <summary>An article dragged from the finder's list ("HKZ" Tab "BestellNr") may be dropped.</summary>
    Private Sub grd_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles grdUnterArtikel.DragEnter, grdReferenzen.DragEnter
        ' Any text is accepted here; the drop checks whether it splits into a dealer and an order
        ' number.
        e.Effect = If(e.Data.GetDataPresent(DataFormats.Text), DragDropEffects.Copy, DragDropEffects.None)
    End Sub

    Private Sub grd_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles grdUnterArtikel.DragDrop, grdReferenzen.DragDrop
        ' A text with no tab gives one part and is ignored; parts after the second are not used.
        Dim Schlüssel() As String = UtilString.NZ(e.Data.GetData(DataFormats.Text), "").Split(ControlChars.Tab)
        If Schlüssel.Length < 2 Then Exit Sub
        ' The grid the article was dropped on decides whether it becomes a sub-article or a
        ' reference.
        If sender Is grdUnterArtikel Then UnterArtikelDazu(Schlüssel(0), Schlüssel(1)) Else ReferenzDazu(Schlüssel(0), Schlüssel(1))
    End Sub

    ''' <summary>A right click on a sub-article or reference offers to open it in the finder.</summary>
    Private Sub grdArtikel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grdUnterArtikel.MouseDown, grdReferenzen.MouseDown
        Dim grd = CType(sender, DataGridView)
        ' HitTest gives -1 below the last row or on a header, which ends the handler.
        Dim Zeile As Integer = grd.HitTest(e.X, e.Y).RowIndex
        If e.Button <> MouseButtons.Right OrElse Zeile < 0 Then Exit Sub
        ' The sub-article grid keeps the article key in the columns UnterHKZ and UnterBestellNr;
        ' the reference grid uses HKZ and BestellNr.
        Dim Spalte As String = If(sender Is grdUnterArtikel, "Unter", "")
        Dim ArtHKZ As String = UtilString.NZ(grd.Rows(Zeile).Cells(Spalte & "HKZ").Value, "")
        Dim ArtBestellNr As String = UtilString.NZ(grd.Rows(Zeile).Cells(Spalte & "BestellNr").Value, "")
        Dim PopUp As New PopUp(Me)
        PopUp.AddItem("Artikel anzeigen", "suchen", Sub() Artikel_Finder.Create(ArtHKZ, ArtBestellNr).Show())
        PopUp.Show()
    End Sub

    Private Sub grdBestellungen_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grdBestellungen.MouseDown
        Dim Zeile As Integer = grdBestellungen.HitTest(e.X, e.Y).RowIndex
        If e.Button <> MouseButtons.Right OrElse Zeile < 0 Then Exit Sub
        ' The row under the cursor is selected so that the menu's target is visible; its Nummer
        ' cell is passed as the order process number.
        grdBestellungen.Rows(Zeile).Selected = True
        Dim PopUp As New PopUp(Me)
        PopUp.AddItem("Bestellvorgang anzeigen", "suchen", Sub() SharedFunctions.BestellVorgangAnzeigen(UtilString.NZ(grdBestellungen.Rows(Zeile).Cells("Nummer").Value, "")))
        PopUp.Show()
    End Sub

    ''' <summary>The grids of a tab are filled when it is chosen.</summary>
    Private Sub Tabs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tabs.Click
        If Tabs.SelectedTab Is tabUnterartikel Then
            UnterArtikelAnzeigen()
        ElseIf Tabs.SelectedTab Is tabReferenzen Then
            ReferenzenAnzeigen()
        ElseIf Tabs.SelectedTab Is tabMerkmale Then
            grdMerkmaleSetzen()
        ElseIf Tabs.SelectedTab Is tabRohstoffe OrElse Tabs.SelectedTab Is tabKupfer Then
            grdRohstoffeSetzen()
        End If
    End Sub

    ''' <summary>Sets the font of the selected part of the own long text.</summary>
    Private Sub btnTextFormatieren_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTextFormatieren.Click
        ' The dialog starts from the font of the current selection and changes only that
        ' selection, only on OK.
        Using dlg As New FontDialog With {.Font = Langtext_Eigen.SelectionFont}
            If dlg.ShowDialog(Me) = DialogResult.OK Then Langtext_Eigen.SelectionFont = dlg.Font
        End Using
    End Sub

    ''' <summary>Shows the Datanorm price fields (list and net price) for editing.</summary>
    Private Sub btnDatanormPreisEinblenden_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDatanormPreisEinblenden.Click
        ' Also called by ArtikelNeu, so a new article shows these fields ready for typing.
        For Each Feld As Control In {Brutto, lblBrutto, Netto, lblNetto}
            Feld.Visible = True
        Next
        Brutto.ReadOnly = False
        Netto.ReadOnly = False
        Brutto.Focus()
    End Sub

    Private Sub lblKupferVorhanden_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblKupferVorhanden.Click
        ' Setting SelectedTab from code does not raise the tab control's Click event, so the grid
        ' is filled here directly.
        Tabs.SelectedTab = tabRohstoffe
        grdRohstoffeSetzen()
    End Sub

#End Region

End Class
