' Loads the import profiles and their fixed positions into editable tables bound to the settings
' tab, reads a chosen file into m_FileZeilen, and rebuilds the preview from both whenever a
' setting changes. AktuellesProfil takes a fresh snapshot of the boxes on each call, so the
' preview, the import list and the import all split the file with the settings as they stand,
' saved or not. The import list stores for each line its row index in DateiTabelle.
' AdressenImportieren splits the file again and finds each line by that index, so the list must be
' built with the same profile settings as the import. m_SqlRe and m_SqlReProfilStellen are
' replaced by new tables on every reload.
Imports System.IO
Imports System.Text
Imports Quatero.Basis.Datentypen

''' <summary>
''' The address import: a text file is split into columns by the chosen profile (separator and
''' quote character, or fixed positions), shown, and each picked line becomes a customer address
''' of the profile's subgroup through the profile's field definitions with [FeldN] placeholders.
''' The import list marks each line by AdrImportTempStatus: its number is taken, free, or free but
''' given twice in the file.
''' </summary>
Partial Public Class AdrImport

    ''' <summary>The definition box that a placeholder button writes into (the last one entered).</summary>
    Private m_LetztesFeld As TextBox
    Private m_Dateiname As String

#Region "Profile"
    Private Sub AdrImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' "Tab" is a word in the list; ZeileTeilen turns it into the tab character.
        cmbTrennzeichen.Items.AddRange({";", ",", "Tab", "|"})
        ' The empty item means no quote character: ZeileTeilen then skips all quote handling.
        cmbUmschlusszeichen.Items.AddRange({"""", "'", ""})
        ' The UNION puts a row with Nummer 0 first, the choice for no subgroup; it matches the
        ' NullValue 0 of the binding below.
        cmbUntergruppe.DataSource = AdrConnect.SqlConnector.GetData("SELECT 0 As Nummer, '' As Gruppe UNION ALL SELECT Nummer, Gruppe FROM AdrGruppe WHERE Aktiv=1")
        cmbUntergruppe.DisplayMember = "Gruppe"
        cmbUntergruppe.ValueMember = "Nummer"
        ' The lists are filled first, so the bindings made in ProfileLaden find their items.
        ProfileLaden()
    End Sub

    ''' <summary>Profiles (table AdrImportProfile) with their fields bound to the boxes of the settings tab.</summary>
    Private Sub ProfileLaden()
        ' Each call reads a new editable table and drops the old one, so changes not yet saved are
        ' lost.
        m_SqlRe = AdrConnect.SqlConnector.GetDataEdit("SELECT * FROM AdrImportProfile ORDER BY Profilname")
        bs.DataSource = m_SqlRe.DataTable
        cmbProfile.DataSource = bs
        cmbProfile.DisplayMember = "Profilname"
        ' Bindings are made only on the first load; on later loads the same bindings follow bs to
        ' its new table.
        If txtProfilname.DataBindings.Count = 0 Then
            txtProfilname.DataBindings.Add("Text", bs, "Profilname", True)
            cmbTrennzeichen.DataBindings.Add("Text", bs, "Trennzeichen", True)
            cmbUmschlusszeichen.DataBindings.Add("Text", bs, "Umschlusszeichen", True)
            ' NullValue False shows a null column as unchecked instead of failing to convert it.
            chkErsteZeileAnders.DataBindings.Add("Checked", bs, "ErsteZeileTitel", True).NullValue = False
            chkSpaltenstellenFest.DataBindings.Add("Checked", bs, "SpaltenVonBisStelle", True).NullValue = False
            cmbUntergruppe.DataBindings.Add("SelectedValue", bs, "Feld_Untergruppe", True).NullValue = 0
            For Each Feld In FeldBoxen()
                ' Each box is bound to the column Feld_<key>Definition, e.g. txtFeldPLZ to
                ' Feld_PLZDefinition, so every key must match a column.
                Feld.Value.DataBindings.Add("Text", bs, "Feld_" & Feld.Key & "Definition", True)
            Next
        End If
        ' The fixed positions follow the profile that is now current.
        ProfilStellenLaden()
    End Sub

    ''' <summary>The definition boxes by the field name of the profile (Nummer, Suchname, ...).</summary>
    Private Function FeldBoxen() As Dictionary(Of String, TextBox)
        ' Each key is the middle of a column name, the name of a profile property and the end of a
        ' placeholder button's name (btnPlatzhalterOrt gives Ort), so a new field needs a box, a
        ' button, a column and a property under one key.
        Return New Dictionary(Of String, TextBox) From {
            {"Nummer", txtFeldNummer}, {"Suchname", txtFeldSuchname}, {"Anrede", txtFeldAnrede}, {"Name1", txtFeldName1}, {"Name2", txtFeldName2},
            {"Name3", txtFeldName3}, {"Straße", txtFeldStraße}, {"Land", txtFeldLand}, {"PLZ", txtFeldPLZ}, {"Ort", txtFeldOrt}, {"Telefon", txtFeldTelefon},
            {"Fax", txtFeldFax}, {"Mobil", txtFeldMobil}, {"EMail", txtFeldEMail}, {"Website", txtFeldWebsite},
            {"InterneBemerkung", txtFeldInterneBemerkung}, {"ExterneBemerkung", txtFeldExterneBemerkung}}
    End Function

    Private Function ProfilID() As Integer
        Dim Zeile = TryCast(bs.Current, DataRowView)
        ' Gives 0 when no row is current or its ID is null; positions are then read for ProfilID
        ' 0.
        Return If(Zeile Is Nothing OrElse IsDBNull(Zeile("ID")), 0, CInt(Zeile("ID")))
    End Function

    ''' <summary>The fixed column positions of the chosen profile (table AdrImportProfilStellen).</summary>
    Private Sub ProfilStellenLaden()
        Dim cmd = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT * FROM AdrImportProfilStellen WHERE ProfilID=@ProfilID ORDER BY FeldNummer"
        cmd.Parameters.AddWithValue("@ProfilID", ProfilID())
        m_SqlReProfilStellen = AdrConnect.SqlConnector.GetDataEdit(cmd)
        ' New positions default to the current profile's ID.
        m_SqlReProfilStellen.DataTable.Columns("ProfilID").DefaultValue = ProfilID()
        bsProfilStellen.DataSource = m_SqlReProfilStellen.DataTable
        grdProfilStellen.DataSource = bsProfilStellen
        ' The grid shows only for fixed positions.
        grdProfilStellen.Visible = chkSpaltenstellenFest.Checked
    End Sub

    ''' <summary>The profile as AdrImportProfil, from the boxes as they stand.</summary>
    Private Function AktuellesProfil() As AdrImportProfil
        ' Built from the controls, not the data row, so edits not yet written to the row already
        ' count.
        Dim Profil As New AdrImportProfil(ProfilID()) With {.Trennzeichen = cmbTrennzeichen.Text, .Umschlusszeichen = cmbUmschlusszeichen.Text,
            .ErsteZeileTitel = chkErsteZeileAnders.Checked, .SpalteVonBisStelle = chkSpaltenstellenFest.Checked,
            .Feld_Untergruppe = UtilInt.NZ(cmbUntergruppe.SelectedValue)}
        For Each Feld In FeldBoxen()
            ' Sets the property Feld_<key>Definition by late binding; a key without such a
            ' property on AdrImportProfil fails at run time.
            CallByName(Profil, "Feld_" & Feld.Key & "Definition", CallType.Set, Feld.Value.Text)
        Next
        If m_SqlReProfilStellen IsNot Nothing Then
            For Each r As DataRow In m_SqlReProfilStellen.DataTable.Rows
                ' Deleted rows not yet saved are left out; reading their fields would throw.
                If r.RowState <> DataRowState.Deleted Then Profil.AdrImportProfilStellen.Add(New AdrImportProfil.AdrImportProfilStelle With {
                    .FeldNummer = UtilInt.NZ(r("FeldNummer")), .VonStelle = UtilInt.NZ(r("VonStelle")), .BisStelle = UtilInt.NZ(r("BisStelle"))})
            Next
        End If
        Return Profil
    End Function

    Private Sub cmbProfile_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbProfile.SelectionChangeCommitted
        ' The positions of the newly chosen profile are loaded first, because AktuellesProfil
        ' reads them for the preview.
        ProfilStellenLaden()
        VorschauZeigen()
    End Sub

    Private Sub btnNeu_Click(sender As Object, e As EventArgs) Handles btnNeu.Click
        ' AddNew makes the new row current, so the bound boxes show it; the defaults give a
        ' semicolon split with double quotes.
        Dim Neu = CType(bs.AddNew(), DataRowView)
        Neu("Profilname") = "Neues Profil"
        Neu("Trennzeichen") = ";"
        Neu("Umschlusszeichen") = """"
        txtProfilname.Focus()
    End Sub

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        ' Validate pushes the focused box's value into its binding, and EndEdit then commits the
        ' row before it is saved.
        Validate()
        bs.EndEdit()
        ' A failed profile save stops here, before any positions are written.
        If Not m_SqlRe.SaveChanges() Then Return
        ' ProfileLaden reads the table anew and starts at the first profile; the position is put
        ' back by index afterwards.
        Dim Position As Integer = bs.Position
        bsProfilStellen.EndEdit()
        ' Positions are written only when the current profile has an ID greater than 0.
        If ProfilID() > 0 Then m_SqlReProfilStellen.SaveChanges()
        ProfileLaden()
        bs.Position = Position
        ' ProfileLaden loaded the positions of the first profile; they are loaded again for the
        ' profile at the restored position.
        ProfilStellenLaden()
    End Sub

    Private Sub btnLöschen_Click(sender As Object, e As EventArgs) Handles btnLöschen.Click
        If bs.Current Is Nothing Then Return
        If MsgBox("Profil '" & txtProfilname.Text & "' löschen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Import") <> MsgBoxResult.Yes Then Return
        Dim cmd = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "DELETE FROM AdrImportProfilStellen WHERE ProfilID=@ProfilID"
        cmd.Parameters.AddWithValue("@ProfilID", ProfilID())
        ' The positions are deleted in the database at once; the profile row itself goes only with
        ' SaveChanges below.
        cmd.ExecuteNonQuery()
        bs.RemoveCurrent()
        m_SqlRe.SaveChanges()
        ' The positions shown follow the profile that is current after the removal.
        ProfilStellenLaden()
    End Sub

    Private Sub BindingNavigatorAddItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorAddItem.Click
        bsProfilStellen.AddNew()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        If bsProfilStellen.Current IsNot Nothing Then bsProfilStellen.RemoveCurrent()
    End Sub

    ''' <summary>A new position gets the next field number.</summary>
    Private Sub grdProfilStellen_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdProfilStellen.CellBeginEdit
        ' Set before every cell edit, so a row added in the grid gets the table's row count plus
        ' one: with three positions the new one gets 4; deleted rows still in the table count too.
        m_SqlReProfilStellen.DataTable.Columns("FeldNummer").DefaultValue = m_SqlReProfilStellen.DataTable.Rows.Count + 1
    End Sub

    Private Sub grdProfilStellen_Leave(sender As Object, e As EventArgs) Handles grdProfilStellen.Leave
        ' Commits the edited position so AktuellesProfil, which reads the table's rows, sees it in
        ' the preview.
        bsProfilStellen.EndEdit()
        VorschauZeigen()
    End Sub

    Private Sub btnSpalteneinstellAnzeigen_Click(sender As Object, e As EventArgs) Handles btnSpalteneinstellAnzeigen.Click
        ' Only shows or hides the grid; the profile setting is not changed.
        grdProfilStellen.Visible = Not grdProfilStellen.Visible
    End Sub

    ''' <summary>Fixed positions replace separator and quote character.</summary>
    Private Sub chkSpaltenstellenFest_CheckedChanged(sender As Object, e As EventArgs) Handles chkSpaltenstellenFest.CheckedChanged
        cmbTrennzeichen.Enabled = Not chkSpaltenstellenFest.Checked
        cmbUmschlusszeichen.Enabled = Not chkSpaltenstellenFest.Checked
        grdProfilStellen.Visible = chkSpaltenstellenFest.Checked
        ' The preview is rebuilt with the other splitting mode.
        VorschauZeigen()
    End Sub

    ''' <summary>
    ''' Each change of these settings rebuilds only the preview; the import list is rebuilt when its
    ''' tab is selected or Aktualisieren is clicked.
    ''' </summary>
    Private Sub VorschauNeu(sender As Object, e As EventArgs) Handles chkErsteZeileAnders.CheckedChanged, cmbTrennzeichen.SelectionChangeCommitted, cmbUmschlusszeichen.SelectionChangeCommitted,
                                                                       cmbTrennzeichen.TextWurdeGeaendert, cmbUmschlusszeichen.TextWurdeGeaendert
        VorschauZeigen()
    End Sub

    ''' <summary>The profile name is written to the list as soon as it is typed.</summary>
    Private Sub txtProfilname_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles txtProfilname.TextWurdeGeaendert
        ' EndEdit commits the row at every change, so the profile combo, bound to the same list,
        ' shows the new name at once.
        bs.EndEdit()
    End Sub

    ''' <summary>Remembers the definition box entered last, for the placeholder buttons.</summary>
    Private Sub FeldEnter(sender As Object, e As EventArgs) Handles txtFeldNummer.Enter, txtFeldSuchname.Enter, txtFeldAnrede.Enter, txtFeldName1.Enter, txtFeldName2.Enter,
            txtFeldName3.Enter, txtFeldStraße.Enter, txtFeldLand.Enter, txtFeldPLZ.Enter, txtFeldOrt.Enter, txtFeldTelefon.Enter, txtFeldFax.Enter, txtFeldMobil.Enter,
            txtFeldEMail.Enter, txtFeldWebsite.Enter, txtFeldInterneBemerkung.Enter, txtFeldExterneBemerkung.Enter, txtProfilname.Enter, cmbTrennzeichen.Enter,
            cmbUmschlusszeichen.Enter, chkErsteZeileAnders.Enter, chkSpaltenstellenFest.Enter
        ' TryCast gives Nothing when a combo or check box is entered, so only text boxes are
        ' remembered.
        m_LetztesFeld = TryCast(sender, TextBox)
    End Sub

    ''' <summary>
    ''' Adds the placeholder of the preview column chosen (e.g. [Feld3]) to the field's definition;
    ''' without a chosen column the next free number is used.
    ''' </summary>
    Private Sub PlatzhalterClick(sender As Object, e As EventArgs) Handles btnPlatzhalterNummer.Click, btnPlatzhalterSuchname.Click, btnPlatzhalterAnrede.Click,
            btnPlatzhalterName1.Click, btnPlatzhalterName2.Click, btnPlatzhalterName3.Click, btnPlatzhalterStraße.Click, btnPlatzhalterLand.Click, btnPlatzhalterPLZ.Click,
            btnPlatzhalterOrt.Click, btnPlatzhalterTelefon.Click, btnPlatzhalterFax.Click, btnPlatzhalterMobil.Click, btnPlatzhalterEMail.Click, btnPlatzhalterWebsite.Click,
            btnPlatzhalterInterneBemerkung.Click, btnPlatzhalterExterneBemerkung.Click
        ' The box is found by the part of the button's name after btnPlatzhalter, e.g.
        ' btnPlatzhalterOrt gives txtFeldOrt; a name without a key in FeldBoxen throws.
        Dim Box As TextBox = FeldBoxen()(CType(sender, Control).Name.Substring("btnPlatzhalter".Length))
        ' ColumnIndex counts from 0 and placeholders from 1: the third preview column gives
        ' [Feld3]; without a current cell the index counts as 0, giving [Feld1].
        Dim Spalte As Integer = If(grdVorschau.CurrentCell Is Nothing, 0, grdVorschau.CurrentCell.ColumnIndex) + 1
        Box.Text &= "[Feld" & Spalte & "]"
        ' Text set by code is written to the profile row at once by WriteValue, not only when the
        ' box is validated.
        For Each b As Binding In Box.DataBindings
            b.WriteValue()
        Next
        m_LetztesFeld = Box
    End Sub
#End Region

#Region "Datei und Vorschau"
    Private Sub btnNeueDatei_Click(sender As Object, e As EventArgs) Handles btnNeueDatei.Click, btnDateiVorschau.Click, lblGrdVorschauLeer.Click
        Using dlg As New OpenFileDialog With {.Filter = "Textdateien (*.txt;*.csv)|*.txt;*.csv|Alle Dateien (*.*)|*.*"}
            If dlg.ShowDialog() <> DialogResult.OK Then Return
            ' A file chosen here replaces the one read before.
            DateiLesen(dlg.FileName)
        End Using
    End Sub

    ''' <summary>Reads the file (UTF-8, or the Windows code page when it is not valid UTF-8) and shows it.</summary>
    Public Sub DateiLesen(ByVal Dateiname As String)
        m_Dateiname = Dateiname
        ' Read as bytes so that the text can be decoded twice if needed.
        Dim Inhalt As Byte() = File.ReadAllBytes(Dateiname)
        Dim Text As String
        Try
            ' With throwOnInvalidBytes True, bytes that are not valid UTF-8 raise
            ' DecoderFallbackException and select the fallback; GetString keeps a leading byte
            ' order mark, so it is trimmed.
            Text = New UTF8Encoding(False, True).GetString(Inhalt).TrimStart(ChrW(&HFEFF))
        Catch ex As DecoderFallbackException
            ' Files that fail as UTF-8 are decoded as Windows-1252.
            Text = Encoding.GetEncoding(1252).GetString(Inhalt)
        End Try
        ' Any line-end style splits, with vbCrLf listed first so a CR LF pair is one break; blank
        ' lines and lines of spaces are dropped, so DateiTabelle rows count only non-blank lines.
        m_FileZeilen = Text.Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.None).Where(Function(z) z.Trim <> "").ToArray
        lblDateiPfadVorschau.Text = Dateiname
        lblDatei.Text = Path.GetFileName(Dateiname)
        VorschauZeigen()
        ' Both the preview and the import list are rebuilt for the new file.
        ImportListeZeigen()
    End Sub

    ''' <summary>One line split into its columns: by fixed positions, or by separator outside quotes.</summary>
    Public Function ZeileTeilen(ByVal Zeile As String, ByVal Profil As AdrImportProfil) As List(Of String)
        Dim Spalten As New List(Of String)
        If Profil.SpalteVonBisStelle Then
            For Each Stelle In Profil.AdrImportProfilStellen.OrderBy(Function(s) s.FeldNummer)
                ' A column whose end lies past the line's end gives empty text, e.g. BisStelle 40
                ' on a 35-character line; fixed columns are not capped at MAX_ANZAHL_FELDER.
                Spalten.Add(If(Stelle.BisStelle <= Zeile.Length, Profil.GetValueVonBisStelle(Zeile, Stelle.VonStelle, Stelle.BisStelle).Trim, ""))
            Next
            Return Spalten
        End If
        ' "Tab" stands for the tab character; an empty separator falls back to a semicolon.
        Dim Trenner As String = If(Profil.Trennzeichen = "Tab", vbTab, If(String.IsNullOrEmpty(Profil.Trennzeichen), ";", Profil.Trennzeichen))
        Dim Quote As String = UtilString.NZ(Profil.Umschlusszeichen)
        Dim Feld As New StringBuilder, InQuote As Boolean = False
        Dim i As Integer = 0
        While i < Zeile.Length
            Dim c As String = Zeile(i)
            If Quote <> "" AndAlso c = Quote Then
                ' Inside quotes a doubled quote is one literal quote: "a""b" gives a"b, and the
                ' second quote is skipped.
                If InQuote AndAlso i + 1 < Zeile.Length AndAlso Zeile(i + 1) = Quote Then
                    Feld.Append(Quote) : i += 1
                Else
                    ' Any other quote opens or closes quoting and is not kept, even in the middle
                    ' of a field.
                    InQuote = Not InQuote
                End If
            ElseIf Not InQuote AndAlso String.CompareOrdinal(Zeile, i, Trenner, 0, Trenner.Length) = 0 Then
                Spalten.Add(Feld.ToString) : Feld.Clear() : i += Trenner.Length - 1
            Else
                Feld.Append(c)
            End If
            i += 1
        End While
        ' The field after the last separator is always added, so a line ending in a separator
        ' gives an empty last column.
        Spalten.Add(Feld.ToString)
        ' Columns past MAX_ANZAHL_FELDER are cut off.
        Return Spalten.Take(MAX_ANZAHL_FELDER).ToList
    End Function

    ''' <summary>The lines of the file as a table with the columns Feld1, Feld2, ...; the title line is left out.</summary>
    Public Function DateiTabelle(ByVal Profil As AdrImportProfil, Optional ByVal MaxZeilen As Integer = Integer.MaxValue) As DataTable
        Dim dt As New DataTable
        If m_FileZeilen Is Nothing Then Return dt
        ' The title line is skipped once, as the first non-blank line; MaxZeilen counts the lines
        ' after it.
        For Each Zeile In m_FileZeilen.Skip(If(Profil.ErsteZeileTitel, 1, 0)).Take(MaxZeilen)
            Dim Spalten = ZeileTeilen(Zeile, Profil)
            ' Columns grow to the widest line seen: lines of 3 then 5 fields give Feld1 to Feld5,
            ' and the first row stays null in Feld4 and Feld5.
            While dt.Columns.Count < Spalten.Count
                dt.Columns.Add("Feld" & (dt.Columns.Count + 1))
            End While
            ' Cast to Object so that the list fills the row's value array.
            dt.Rows.Add(Spalten.Cast(Of Object).ToArray)
        Next
        Return dt
    End Function

    Private Sub VorschauZeigen()
        If m_FileZeilen Is Nothing Then Return
        ' The preview shows at most the first 100 lines.
        grdVorschau.DataSource = DateiTabelle(AktuellesProfil(), 100)
        ' The empty label shows only when no rows result; clicking it opens the file dialog.
        lblGrdVorschauLeer.Visible = grdVorschau.Rows.Count = 0
    End Sub
#End Region

#Region "Import"
    ''' <summary>
    ''' The addresses the file gives, each with a check box and its TempStatus; picked are those
    ''' whose number is still free and given once.
    ''' </summary>
    Private Sub ImportListeZeigen()
        Dim Profil = AktuellesProfil()
        Dim Liste As New DataTable
        Liste.Columns.Add("Auswahl", GetType(Boolean))
        For Each Feld In {"Nummer", "SuchName", "Name1", "Strasse", "PLZ", "Ort"}
            Liste.Columns.Add(Feld)
        Next
        Liste.Columns.Add("Zeile", GetType(Integer))
        Liste.Columns.Add("TempStatus", GetType(Integer))
        Dim Daten = DateiTabelle(Profil)
        ' Each data row becomes an Adresse through the profile's placeholders; its index i is
        ' stored as Zeile below.
        Dim Adressen = Enumerable.Range(0, Daten.Rows.Count).Select(Function(i) Profil.PlatzhalterErsetzen(Daten.Rows(i))).ToList
        For i = 0 To Adressen.Count - 1
            Dim Adr As Adresse = Adressen(i)
            Dim Status As AdrImportTempStatus = AdrImportTempStatus.AdresseFrei
            ' Number 0 counts as not given and stays free; a taken number is marked taken even if
            ' the file also gives it twice.
            If Adr.Nummer <> 0 AndAlso Adresse.Exists(Adr.Nummer, AdrGruppe.Kunde) Then
                Status = AdrImportTempStatus.AdresseVorhanden
            ElseIf Adr.Nummer <> 0 AndAlso Adressen.Where(Function(a) a.Nummer = Adr.Nummer).Count() > 1 Then
                Status = AdrImportTempStatus.AdresseFreiAberDoppelt
            End If
            ' Only lines marked free start picked.
            Liste.Rows.Add(Status = AdrImportTempStatus.AdresseFrei, Adr.Nummer, Adr.SuchName, Adr.Name1, Adr.Strasse, Adr.PLZ, Adr.Ort, i, CInt(Status))
        Next
        bsImport.DataSource = Liste
        grdImport.DataSource = bsImport
        ' The grid made its columns from the table when DataSource was set; the helper columns are
        ' hidden.
        If grdImport.Columns.Contains("TempStatus") Then grdImport.Columns("TempStatus").Visible = False
        If grdImport.Columns.Contains("Zeile") Then grdImport.Columns("Zeile").Visible = False
    End Sub

    ''' <summary>Lines whose number is taken are shown red, numbers given twice yellow.</summary>
    Private Sub grdImport_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdImport.CellPainting
        ' The header row has index -1 and is skipped.
        If e.RowIndex < 0 OrElse Not grdImport.Columns.Contains("TempStatus") Then Return
        ' Only the back colour is changed; the cell still paints in the usual way.
        Select Case UtilInt.NZ(grdImport.Rows(e.RowIndex).Cells("TempStatus").Value)
            Case AdrImportTempStatus.AdresseVorhanden : e.CellStyle.BackColor = Color.MistyRose
            Case AdrImportTempStatus.AdresseFreiAberDoppelt : e.CellStyle.BackColor = Color.LightYellow
        End Select
    End Sub

    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged, btnAktualisieren.Click
        ' Rebuilt whenever the import tab is selected, and by Aktualisieren only while it is
        ' shown; picks made by hand are lost.
        If TabControl.SelectedTab Is TabImport Then ImportListeZeigen()
    End Sub

    ''' <summary>
    ''' Creates a customer address for every picked line: under the file's number when it is free,
    ''' else under the next free number. Returns the number of addresses made.
    ''' </summary>
    Public Function AdressenImportieren() As Integer
        Dim Profil = AktuellesProfil()
        ' The file is split again with the current profile; the list's Zeile indexes rows of this
        ' table.
        Dim Daten = DateiTabelle(Profil)
        Dim Liste = TryCast(bsImport.DataSource, DataTable)
        ' Without a built list nothing is imported.
        If Liste Is Nothing Then Return 0
        Dim Anzahl As Integer = 0
        For Each r As DataRow In Liste.Rows
            If Not UtilBool.NZ(r("Auswahl")) Then Continue For
            Dim Adr As Adresse = Profil.PlatzhalterErsetzen(Daten.Rows(CInt(r("Zeile"))))
            ' The wanted number is kept here, because after AnlegenLeerSatz Adr.Nummer is read as
            ' the number of the record just made.
            Dim Gewuenscht As Integer = Adr.Nummer
            ' The empty record takes the default country, post code and place; the file's values win.
            Dim Datei As Adresse = Profil.PlatzhalterErsetzen(Daten.Rows(CInt(r("Zeile"))))
            Adr.UnterGruppe = Profil.Feld_Untergruppe
            ' A line whose record can't be created is skipped and stays picked.
            If Not Adr.AnlegenLeerSatz() Then Continue For
            If Datei.Land <> "" Then Adr.Land = Datei.Land
            If Datei.PLZ <> "" Then Adr.PLZ = Datei.PLZ
            If Datei.Ort <> "" Then Adr.Ort = Datei.Ort
            ' The number is checked again now, since an earlier line of this run may have taken
            ' it; when it is taken the record keeps the number it was made with.
            If Gewuenscht > 0 AndAlso Not Adresse.Exists(Gewuenscht, AdrGruppe.Kunde) Then
                Dim cmd = AdrConnect.SqlConnector.CreateSqlCommand
                ' Renumbers the new record among customers; Adr.Nummer is then set to match, so
                ' Speichern and the update below find the row.
                cmd.CommandText = "UPDATE Adressen SET Nummer=@Neu WHERE Nummer=@Alt AND Gruppe=@Gruppe"
                cmd.Parameters.AddWithValue("@Neu", Gewuenscht)
                cmd.Parameters.AddWithValue("@Alt", Adr.Nummer)
                cmd.Parameters.AddWithValue("@Gruppe", CInt(AdrGruppe.Kunde))
                cmd.ExecuteNonQuery()
                Adr.Nummer = Gewuenscht
            End If
            ' Set again just before saving, so the profile's subgroup is the one saved.
            Adr.UnterGruppe = Profil.Feld_Untergruppe
            ' Only successful saves are counted; the update below runs either way.
            If Adr.Speichern() Then Anzahl += 1
            ' Speichern keeps the stored web site and remarks; the file's are written here.
            Dim Bem = AdrConnect.SqlConnector.CreateSqlCommand
            Bem.CommandText = "UPDATE Adressen SET Website=@Website, Bemerkung=@Bemerkung, SonderBemerkung=@SonderBemerkung WHERE Nummer=@Nummer AND Gruppe=@Gruppe"
            ' InterneBemerkung goes to Bemerkung, ExterneBemerkung to SonderBemerkung.
            Bem.Parameters.AddWithValue("@Website", Adr.Website)
            Bem.Parameters.AddWithValue("@Bemerkung", Adr.InterneBemerkung)
            Bem.Parameters.AddWithValue("@SonderBemerkung", Adr.ExterneBemerkung)
            Bem.Parameters.AddWithValue("@Nummer", Adr.Nummer)
            Bem.Parameters.AddWithValue("@Gruppe", CInt(AdrGruppe.Kunde))
            Bem.ExecuteNonQuery()
            ' The line is unpicked once it has been handled.
            r("Auswahl") = False
        Next
        Return Anzahl
    End Function

    Private Sub btnAdressenImportieren_Click(sender As Object, e As EventArgs) Handles btnAdressenImportieren.Click
        ' The Finally restores the cursor even when the import throws.
        Cursor = Cursors.WaitCursor
        Try
            MsgBox(AdressenImportieren() & " Adressen importiert.", MsgBoxStyle.Information, "Import")
        Finally
            Cursor = Cursors.Default
        End Try
        ' Rebuilt afterwards, so the numbers just imported now show as taken.
        ImportListeZeigen()
    End Sub

    ''' <summary>A right click offers to pick or drop all lines.</summary>
    Private Sub grdImport_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdImport.CellMouseDown
        If e.Button <> MouseButtons.Right Then Return
        ' A new menu is made for each right click.
        Dim Menue As New ContextMenuStrip
        Menue.Items.Add("Alle auswählen", Nothing, Sub() AlleSetzen(True))
        Menue.Items.Add("Alle abwählen", Nothing, AddressOf popUp_AlleAbwählen_Click)
        Menue.Show(grdImport, grdImport.PointToClient(Cursor.Position))
    End Sub

    Private Sub AlleSetzen(ByVal Wert As Boolean)
        Quatero.Controls.UtilControls.SetDatenAuswahl(grdImport, Wert)
    End Sub
#End Region

End Class
