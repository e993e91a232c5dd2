' Runs a print dialog for time-recording lists with six list kinds. For the chosen kind,
' SetSubform swaps in a matching selection subform, refills the cbArt combo box and shows or hides
' the date, option and checkbox controls. The preview and print buttons both call Drucken. It
' checks the access right, validates dates and selections, and derives a date range and month
' label. It then passes these, with dictionaries built from the selected grid rows, to a
' ZFDruckProvider method chosen by list kind and cbArt index. Load restores the last choices from
' the registry, and closing the form saves them again.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Imports Quatero.Basis.FormsCore
Imports Quatero.Zeiterfassung.ZeitErfConnect
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Adressen.Allgemein

Public Class ZeitErfListDruck


#Region "Preoperties"

    ''' <summary>
    ''' Mirrors cbTageseingr.Checked and is written only by its CheckedChanged handler; Drucken
    ''' reads the checkbox itself, not this property.
    ''' </summary>
    Private Property Tageseingrenzung As Boolean
    ''' <summary>
    ''' Selection subform for Stundenliste, Monatsabschlussliste and Auslöseliste; Drucken and
    ''' SetMitarbeiterToDictionary read its selected rows.
    ''' </summary>
    Private Property DGRV As ZeitErfListDruckDGRV
    ''' <summary>
    ''' Selection subform for Projektliste; Drucken takes the project and the sort order from it.
    ''' </summary>
    Private Property ProjList As ZeitErfListDruckProjList
    ''' <summary>
    ''' Subform for Kostenstellenliste and Lohnartliste with two grids, DGRV_Mitarbeiter and
    ''' DGRV_KST_LA, which are read by SetKSTLAMitarbeiterToDictionary and SetKSTLAToDictionary.
    ''' </summary>
    Private Property DGRV_KST_LA As ZeitErfListDruck_KST_LA_DGRV
    ''' <summary>
    ''' Holds the last table loaded by SetSubform for the selection grid; the Load handler declares
    ''' its own local dt, which hides this one.
    ''' </summary>
    Private Property dt As DataTable

#End Region

#Region "Event Steuerung Controls"

    ''' <summary>
    ''' The values must match the item order of cbListenausw. SetSubform receives
    ''' cbListenausw.SelectedIndex directly, and Drucken compares SelectedIndex with these values,
    ''' so reordering either one changes which list gets built and printed.
    ''' </summary>
    Private Enum Listenauswahl
        Stundenliste = 0
        Kostenstellenliste = 1
        Lohnartliste = 2
        Projektliste = 3
        Monatsabschlussliste = 4
        Auslöseliste = 5
    End Enum

    ''' <summary>
    ''' Switches between a free range (two text boxes with a separator) and the month picker;
    ''' Drucken decides by the same checkbox which input it validates and which it turns into the
    ''' date range.
    ''' </summary>
    Private Sub cbTageseingr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTageseingr.CheckedChanged
        Tageseingrenzung = cbTageseingr.Checked

        If cbTageseingr.Checked Then 'Zeitraum
            lblMJ_Zeitr.Text = "Zeitraum"
            lbBeispiel.Text = "z.B. 02.02.2016 - 03.03.2016"
            txtEingrBis.Visible = True
            txtEingrVon.Visible = True
            lblTrennstrich.Visible = True
            deMonatJahr.Visible = False
        Else 'Monat/Jahr
            lblMJ_Zeitr.Text = "Monat/Jahr"
            lbBeispiel.Text = "z.B. 02.2016"
            txtEingrBis.Visible = False
            txtEingrVon.Visible = False
            lblTrennstrich.Visible = False
            deMonatJahr.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' SetSubform runs for Stundenliste first. Assigning cbListenausw.SelectedIndex afterwards
    ''' raises SelectedIndexChanged when the index changes, which rebuilds the subform for the
    ''' stored kind and resets cbArt to 0. That is why the stored cbArt and option indices are
    ''' applied only after that assignment.
    ''' </summary>
    Private Sub ZeitErfListDruck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetSubform(Listenauswahl.Stundenliste)

        ' Only addresses with a ZeitErf_MonteureAktiv row where Aktiviert is 1 and Gruppe is 4 are
        ' returned, because the WHERE clause filters on the joined table.
        Dim dt As DataTable = SqlConnector.GetData("SELECT Nummer, SuchName	As Name FROM Adressen AS adr Left JOIN ZeitErf_MonteureAktiv as ZFMoAkt on adr.Nummer = ZFMoAkt.AdrNummer WHERE ZFMoAkt.Aktiviert = 1 AND adr.Gruppe = 4")
        ' Fills the combo box with two columns, Nummer and Name, at widths 50 and 100.
        cbMitarbeiter.MehrspaltigeComboBoxSetzen(dt, 2, New String() {"Nummer", "Name"}, "50;100")
        deMonatJahr.DateTime = Date.Now

        ' Each value falls back to 0 or False when no setting has been saved yet; these are the
        ' same keys the FormClosing handler writes.
        Dim listenausw As Integer = RegistryInt.GetSetting(RegistrySection.Zeiterfassung, "ListDruckListenausw", 0)
        Dim art As Integer = RegistryInt.GetSetting(RegistrySection.Zeiterfassung, "ListDruckArt", 0)
        Dim artMonAbsch As Integer = RegistryInt.GetSetting(RegistrySection.Zeiterfassung, "ListDruckArtMonAbsch", 0)
        Dim tageseing As Boolean = RegistryBool.GetSetting(RegistrySection.Zeiterfassung, "ListDruckTagesEingr", False)
        cbListenausw.SelectedIndex = listenausw
        ' Only the controls that the stored kind shows are restored. Kostenstellenliste leaves
        ' cbArt at the 0 set by SetSubform, Lohnartliste hides cbArt, and Projektliste and
        ' Monatsabschlussliste hide the range checkbox, so tageseing is not applied to them.
        Select Case listenausw
            Case 0 'Stundenliste
                cbArt.SelectedIndex = art
                cbTageseingr.Checked = tageseing
            Case 1 'Kostenstellenliste
                cbTageseingr.Checked = tageseing
            Case 2 'Lohnartliste
                cbTageseingr.Checked = tageseing
            Case 3 'Projektliste
                cbArt.SelectedIndex = art
            Case 4 'Monatsabschlussliste
                cbArt.SelectedIndex = art
                cbArtMonAbsch.SelectedIndex = artMonAbsch
            Case 5 'Auslöseliste
                cbArt.SelectedIndex = art
        End Select
    End Sub

    ''' <summary>
    ''' Each branch first sets all three subform properties to Nothing and then sets only the one
    ''' for its kind. After a successful switch, the Nothing checks in Drucken therefore find only
    ''' the active subform. Each branch also fills cbArt, so the meaning of its index 0 and 1
    ''' depends on the current kind.
    ''' </summary>
    Private Sub SetSubform(ByVal Liste As Listenauswahl)

        Select Case Liste

            Case Listenauswahl.Stundenliste

                ' If the query or the subform setup throws, the message is shown and the controls
                ' stay as the previous kind left them.
                Try
                    dt = SqlConnector.GetData("SELECT Nummer, SuchName	As Name FROM Adressen AS adr Left JOIN ZeitErf_MonteureAktiv as ZFMoAkt on adr.Nummer = ZFMoAkt.AdrNummer WHERE ZFMoAkt.Aktiviert = 1 AND adr.Gruppe = 4")


                    ProjList = Nothing
                    DGRV = Nothing
                    DGRV_KST_LA = Nothing

                    ' The grid gets its rows from the address query just loaded into dt;
                    ' SetMitarbeiterToDictionary later reads the chosen rows' auNummer and auName
                    ' cells.
                    DGRV = New ZeitErfListDruckDGRV("Mitarbeiter")
                    SFHAuswahl.SubForm = DGRV
                    DGRV.SetDatagridview(dt)


                    lblMitarbeiter.Visible = False
                    cbMitarbeiter.Visible = False

                    chkStdFuerJedenMa.Visible = True
                    chkStdFuerJedenMa.Text = "Monatsabschlussliste (Detail) für jeden Mitarbeiter ausdrucken"
                    lblArtMonAbsch.Visible = False
                    cbArtMonAbsch.Visible = False

                    ' Stundenliste reads index 0 as Kurz and index 1 as Lang in Drucken.
                    cbArt.Items.Clear()
                    cbArt.Items.Add("Kurz")
                    cbArt.Items.Add("Lang")
                    cbArt.SelectedIndex = 0

                    cbArt.Visible = True
                    lblArt.Visible = True

                    ' Drucken uses cbTageseingr.Visible as the switch for date validation and date
                    ' derivation, so this kind gets either a range or a month.
                    cbTageseingr.Visible = True
                    lblMJ_Zeitr.Visible = True
                    deMonatJahr.Visible = True

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            Case Listenauswahl.Kostenstellenliste

                Try
                    ' The two UNION rows add the pseudo entries ZA and bez next to the real cost
                    ' centres. Because UNION removes duplicates, each appears once even though it
                    ' is selected per table row. If Kostenstellen is empty, the pseudo entries do
                    ' not appear either. Sorting is by the text in Nummer.
                    dt = SqlConnector.GetData("SELECT [KostenStelle] AS [Nummer], [Bezeichnung] AS [Name] FROM [Kostenstellen] " & _
                                              "UNION SELECT 'ZA', 'Zeitausgleich' FROM [Kostenstellen] " & _
                                              "UNION SELECT 'bez', 'bezahlte Überstunden' FROM [Kostenstellen] " & _
                                              "ORDER BY [Nummer]")
                    ' The second grid of the combined subform lists the employees, using the same
                    ' filter as the Stundenliste grid.
                    Dim dtMonteu As DataTable = SqlConnector.GetData("SELECT Nummer, SuchName	As Name FROM Adressen AS adr Left JOIN ZeitErf_MonteureAktiv as ZFMoAkt on adr.Nummer = ZFMoAkt.AdrNummer WHERE ZFMoAkt.Aktiviert = 1 AND adr.Gruppe = 4")

                    ProjList = Nothing
                    DGRV = Nothing
                    DGRV_KST_LA = Nothing

                    ' The string passed in labels this grid instance; both Kostenstellen and
                    ' Lohnarten use the same subform class.
                    DGRV_KST_LA = New ZeitErfListDruck_KST_LA_DGRV(dt, dtMonteu, "Kostenstellen")
                    SFHAuswahl.SubForm = DGRV_KST_LA

                    lblMitarbeiter.Visible = False
                    cbMitarbeiter.Visible = False

                    chkStdFuerJedenMa.Visible = False
                    chkStdFuerJedenMa.Text = ""

                    lblArtMonAbsch.Visible = False
                    cbArtMonAbsch.Visible = False

                    cbArt.Items.Clear()
                    ' In Drucken, index 1 (Kostenstelle) calls Drucken_KostenstellenlisteKST, and
                    ' every other index calls Drucken_Kostenstellenliste.
                    cbArt.Items.Add("Monteur")
                    cbArt.Items.Add("Kostenstelle")
                    cbArt.SelectedIndex = 0

                    cbArt.Visible = True
                    lblArt.Visible = True

                    cbTageseingr.Visible = True
                    lblMJ_Zeitr.Visible = True
                    deMonatJahr.Visible = True

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            Case Listenauswahl.Lohnartliste

                Try
                    ' Lohnartnummer is converted to nvarchar so that it can be unioned with the
                    ' text entries ZA and bez, and so that SetKSTLAToDictionary can use it as a
                    ' String key.
                    dt = SqlConnector.GetData("SELECT CONVERT(nvarchar,[Lohnartnummer]) AS [Nummer], [Bezeichnung] AS [Name] FROM [ZF_Lohnarten] " & _
                                              "UNION SELECT 'ZA', 'Zeitausgleich' FROM [ZF_Lohnarten] " & _
                                              "UNION SELECT 'bez', 'bezahlte Überstunden' FROM [ZF_Lohnarten] " & _
                                              "ORDER BY [Nummer]")

                    Dim dtMonteu As DataTable = SqlConnector.GetData("SELECT Nummer, SuchName	As Name FROM Adressen AS adr Left JOIN ZeitErf_MonteureAktiv as ZFMoAkt on adr.Nummer = ZFMoAkt.AdrNummer WHERE ZFMoAkt.Aktiviert = 1 AND adr.Gruppe = 4")

                    ProjList = Nothing
                    DGRV = Nothing
                    DGRV_KST_LA = Nothing

                    DGRV_KST_LA = New ZeitErfListDruck_KST_LA_DGRV(dt, dtMonteu, "Lohnarten")
                    SFHAuswahl.SubForm = DGRV_KST_LA

                    lblMitarbeiter.Visible = False
                    cbMitarbeiter.Visible = False

                    chkStdFuerJedenMa.Visible = False
                    chkStdFuerJedenMa.Text = ""

                    lblArtMonAbsch.Visible = False
                    cbArtMonAbsch.Visible = False

                    ' Lohnartliste has only one print variant, so cbArt is hidden and Drucken
                    ' ignores its index for this kind.
                    cbArt.Visible = False
                    lblArt.Visible = False

                    cbTageseingr.Visible = True
                    lblMJ_Zeitr.Visible = True
                    deMonatJahr.Visible = True

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            ' Projektliste needs no preloaded table; the project subform collects its own input.
            Case Listenauswahl.Projektliste
                Try
                    ProjList = Nothing
                    DGRV = Nothing
                    DGRV_KST_LA = Nothing

                    ProjList = New ZeitErfListDruckProjList
                    SFHAuswahl.SubForm = ProjList

                    ' Unchecking raises CheckedChanged, which hides the range boxes but shows
                    ' deMonatJahr, so the picker has to be hidden after this line. With the
                    ' checkbox hidden, Drucken skips both validation and date derivation.
                    cbTageseingr.Checked = False
                    cbTageseingr.Visible = False

                    lblMJ_Zeitr.Visible = False
                    deMonatJahr.Visible = False
                    lbBeispiel.Visible = False

                    lblMitarbeiter.Visible = False
                    cbMitarbeiter.Visible = False
                    cbArtMonAbsch.Visible = False
                    lblArtMonAbsch.Visible = False

                    cbArt.Visible = True
                    lblArt.Visible = True
                    chkStdFuerJedenMa.Visible = False

                    cbArt.Items.Clear()
                    cbArt.Items.Add("Kurz")
                    cbArt.Items.Add("Lang")
                    cbArt.SelectedIndex = 0

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try


            ' The month is always taken from deMonatJahr here; Drucken computes the range for this
            ' kind in its own case because the range checkbox is hidden.
            Case Listenauswahl.Monatsabschlussliste
                Try
                    dt = SqlConnector.GetData("SELECT Nummer, SuchName	As Name FROM Adressen AS adr Left JOIN ZeitErf_MonteureAktiv as ZFMoAkt on adr.Nummer = ZFMoAkt.AdrNummer WHERE ZFMoAkt.Aktiviert = 1 AND adr.Gruppe = 4")

                    ProjList = Nothing
                    DGRV = Nothing
                    DGRV_KST_LA = Nothing

                    DGRV = New ZeitErfListDruckDGRV("Mitarbeiter")
                    SFHAuswahl.SubForm = DGRV
                    DGRV.SetDatagridview(dt)

                    ' Same order as in Projektliste: uncheck first, because the handler shows
                    ' deMonatJahr, and the later lines set its visibility again.
                    cbTageseingr.Checked = False
                    cbTageseingr.Visible = False

                    lblMitarbeiter.Visible = False
                    cbMitarbeiter.Visible = False

                    chkStdFuerJedenMa.Visible = True
                    ' Drucken passes this checkbox to both Monatsabschluss print methods.
                    chkStdFuerJedenMa.Text = "Stundenliste für jeden Mitarbeiter ausdrucken"

                    lblArtMonAbsch.Visible = True
                    cbArtMonAbsch.Visible = True

                    ' Drucken passes the index of cbArtMonAbsch (0 Kurz, 1 Lang) unchanged as the
                    ' last argument.
                    cbArtMonAbsch.Items.Clear()
                    cbArtMonAbsch.Items.Add("Kurz")
                    cbArtMonAbsch.Items.Add("Lang")

                    cbArt.Items.Clear()
                    cbArt.Items.Add("Detail")
                    cbArt.Items.Add("Liste")
                    cbArt.SelectedIndex = 0

                    cbArtMonAbsch.SelectedIndex = 0
                    cbArt.Visible = True
                    lblArt.Visible = True
                    lblMJ_Zeitr.Visible = True
                    deMonatJahr.Visible = True

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            ' Same grid setup as Stundenliste, but cbArt offers Detail and Liste, and the range
            ' checkbox stays available.
            Case Listenauswahl.Auslöseliste
                Try
                    dt = SqlConnector.GetData("SELECT Nummer, SuchName	As Name FROM Adressen AS adr Left JOIN ZeitErf_MonteureAktiv as ZFMoAkt on adr.Nummer = ZFMoAkt.AdrNummer WHERE ZFMoAkt.Aktiviert = 1 AND adr.Gruppe = 4")

                    ProjList = Nothing
                    DGRV = Nothing
                    DGRV_KST_LA = Nothing

                    DGRV = New ZeitErfListDruckDGRV("Mitarbeiter")
                    SFHAuswahl.SubForm = DGRV
                    DGRV.SetDatagridview(dt)

                    lblMitarbeiter.Visible = False
                    cbMitarbeiter.Visible = False

                    chkStdFuerJedenMa.Visible = False
                    chkStdFuerJedenMa.Text = ""

                    lblArtMonAbsch.Visible = False
                    cbArtMonAbsch.Visible = False

                    cbArt.Items.Clear()
                    cbArt.Items.Add("Detail")
                    cbArt.Items.Add("Liste")
                    cbArt.SelectedIndex = 0

                    cbArt.Visible = True
                    lblArt.Visible = True

                    cbTageseingr.Visible = True
                    lblMJ_Zeitr.Visible = True
                    deMonatJahr.Visible = True

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try


        End Select
    End Sub
    ''' <summary>
    ''' The Integer index is converted to Listenauswahl on the call; an index of -1 matches no case
    ''' and leaves the form unchanged.
    ''' </summary>
    Private Sub cbListenausw_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbListenausw.SelectedIndexChanged

        SetSubform(cbListenausw.SelectedIndex)

    End Sub

    ''' <summary>
    ''' True makes Drucken request a preview instead of direct printing.
    ''' </summary>
    Private Sub btnVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorschau.Click
        Drucken(True)
    End Sub

    ''' <summary>
    ''' Validation failures show a message, focus the offending input and return without printing.
    ''' Exceptions thrown later during printing are caught here, and the Finally block always
    ''' restores the cursor.
    ''' </summary>
    Private Sub Drucken(ByVal blnVorschau As Boolean)

        ' Returns at once when the user lacks the ArbeitszeitenAusdrucke access right, before the
        ' cursor changes.
        If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.ArbeitszeitenAusdrucke, True) = False Then Exit Sub

        Try
            Cursor.Current = Cursors.WaitCursor

            Dim ZFDP As ZFDruckProvider = New ZFDruckProvider()

            Dim datVon As Date
            Dim datBis As Date
            Dim datMonJahr As String = ""

            ' Projektliste skips all date and selection checks, because its inputs come from the
            ' project subform and are checked in its own case below.
            If Not cbListenausw.SelectedIndex = Listenauswahl.Projektliste Then

                ' Von is checked before Bis, and each must be non-empty and accepted by IsDate.
                ' Then the order is checked: for example, Von 03.03.2016 and Bis 02.02.2016 make
                ' CDate(Von) > CDate(Bis) true, so the message appears and focus returns to Von.
                ' Equal dates pass.
                If cbTageseingr.Visible And cbTageseingr.Checked Then 'Zeitraum - Von
                    If txtEingrVon.Text.Equals("") Then
                        EvrovanMsgBox.Show("Es wurde kein Von-Datum angegeben", EvrovanMsgBoxStyle.PictureInformation, "Kein Datum")
                        txtEingrVon.Focus()
                        txtEingrVon.SelectAll()
                        Exit Sub
                    End If
                    If IsDate(txtEingrVon.Text) = False Then
                        EvrovanMsgBox.Show("Bei dem eingegebenem Format handelt es sich um kein gültiges Datumsformat.", EvrovanMsgBoxStyle.PictureInformation, "Falsches Format")
                        txtEingrVon.Focus()
                        txtEingrVon.SelectAll()
                        Exit Sub
                    End If

                    'Zeitraum - Bis
                    If txtEingrBis.Text.Equals("") Then
                        EvrovanMsgBox.Show("Es wurde kein Bis-Datum angegeben", EvrovanMsgBoxStyle.PictureInformation, "Kein Datum")
                        txtEingrBis.Focus()
                        txtEingrBis.SelectAll()
                        Exit Sub
                    End If
                    If IsDate(txtEingrBis.Text) = False Then
                        EvrovanMsgBox.Show("Bei dem eingegebenem Format handelt es sich um kein gültiges Datumsformat.", EvrovanMsgBoxStyle.PictureInformation, "Falsches Format")
                        txtEingrBis.Focus()
                        txtEingrBis.SelectAll()
                        Exit Sub
                    End If

                    'Zeitraum - Vergleich der Datn
                    If CDate(txtEingrVon.Text) > CDate(txtEingrBis.Text) Then
                        EvrovanMsgBox.Show("Das Von-Datum liegt hinter dem Bis-Datum.", EvrovanMsgBoxStyle.PictureInformation, "Von-Datum später als Bis-Datum")
                        txtEingrVon.Focus()
                        txtEingrVon.SelectAll()
                        Exit Sub
                    End If

                ElseIf cbTageseingr.Visible And Not cbTageseingr.Checked Then 'Monat/Jahr

                    If deMonatJahr.Text.Equals("") Then
                        EvrovanMsgBox.Show("Es wurde kein Monat ausgewählt.", EvrovanMsgBoxStyle.PictureInformation, "Kein Monat")
                        deMonatJahr.Focus()
                        deMonatJahr.SelectAll()
                        Exit Sub
                    End If
                End If

                ' Both flags start as empty and are cleared when the relevant grid has selected
                ' rows. If the subform is Nothing, for example after a failed SetSubform, the flag
                ' stays True and the user gets the message.
                Dim blnCheckMitarbeiterLeer As Boolean = True
                Dim blnCheckKostenstelleLohnartLeer As Boolean = True
                ' Indices 1 and 2 are Kostenstellenliste and Lohnartliste, which have two grids.
                ' Every other kind has only the employee grid, so the cost-centre/wage-type flag
                ' is cleared at once.
                If cbListenausw.SelectedIndex = 1 Or cbListenausw.SelectedIndex = 2 Then
                    If Not IsNothing(DGRV_KST_LA) Then
                        If DGRV_KST_LA.DGRV_Mitarbeiter.GetCount > 0 Then blnCheckMitarbeiterLeer = False
                        If DGRV_KST_LA.DGRV_KST_LA.GetCount > 0 Then blnCheckKostenstelleLohnartLeer = False
                    End If
                Else
                    blnCheckKostenstelleLohnartLeer = False
                    If Not IsNothing(DGRV) Then
                        If DGRV.GetCount > 0 Then blnCheckMitarbeiterLeer = False
                    End If
                End If


                ' The employee check runs first, so with both grids empty the user is pointed to
                ' the employee grid before the cost-centre or wage-type grid.
                If blnCheckMitarbeiterLeer Then
                    EvrovanMsgBox.Show("Es wurde kein Mitarbeiter ausgewählt.", EvrovanMsgBoxStyle.PictureInformation, "Kein Mitarbeiter")

                    If cbListenausw.SelectedIndex = 1 Or cbListenausw.SelectedIndex = 2 Then
                        If Not IsNothing(DGRV_KST_LA) Then
                            DGRV_KST_LA.DGRV_Mitarbeiter.FocusAuswahlGrid()
                        End If
                    Else
                        If Not IsNothing(DGRV) Then
                            DGRV.FocusAuswahlGrid()
                        End If
                    End If
                    Exit Sub
                End If

                ' This can only be True for indices 1 and 2; the message names the item type that
                ' matches the list kind.
                If blnCheckKostenstelleLohnartLeer Then
                    If cbListenausw.SelectedIndex = 1 Then
                        EvrovanMsgBox.Show("Es wurde keine Kostenstelle ausgewählt.", EvrovanMsgBoxStyle.PictureInformation, "Kein Kostenstelle")
                    ElseIf cbListenausw.SelectedIndex = 2 Then
                        EvrovanMsgBox.Show("Es wurde keine Lohnart ausgewählt.", EvrovanMsgBoxStyle.PictureInformation, "Kein Lohnart")
                    End If
                    If Not IsNothing(DGRV_KST_LA) Then
                        DGRV_KST_LA.DGRV_KST_LA.FocusAuswahlGrid()
                    End If
                    Exit Sub
                End If

            Else

            End If

            ' In range mode, datMonJahr stays empty. In month mode, it is built from the picker:
            ' February 2016 gives Month 2 formatted with D2 as 02, plus the year, which is
            ' 02/2016. If the checkbox is hidden, neither branch runs and datVon and datBis keep
            ' the default Date value.
            If cbTageseingr.Visible And cbTageseingr.Checked Then
                datVon = UtilDate.NZ(txtEingrVon.Text)
                datBis = UtilDate.NZ(txtEingrBis.Text)
            ElseIf cbTageseingr.Visible And Not cbTageseingr.Checked Then 'Monat/Jahr
                datMonJahr = deMonatJahr.DateTime.Month.ToString("D2") & "/" & deMonatJahr.DateTime.Year
                datVon = EvrovanCalendar.getFirstDateOfMonthByDate(deMonatJahr.DateTime)
                datBis = EvrovanCalendar.getLastDateOfMonthByDate(deMonatJahr.DateTime)
            End If

            ' Passing SetMitarbeiterToDictionary or the SetKSTLA functions as arguments calls
            ' them, so the dictionaries are built from the grid selection at the moment of
            ' printing.
            Select Case cbListenausw.SelectedIndex
                Case Listenauswahl.Stundenliste
                    If Not IsNothing(datVon) AndAlso Not IsNothing(datBis) AndAlso Not IsNothing(DGRV) Then
                        ' Index 0 of cbArt prints the short variant and index 1 the long one; any
                        ' other index prints nothing.
                        If UtilInt.NZ(cbArt.SelectedIndex) = 0 Then 'Kurz
                            ZFDP.Drucken_StundenListeKurz(UtilBool.NZ(blnVorschau), UtilDate.NZ(datVon), UtilDate.NZ(datBis), SetMitarbeiterToDictionary, UtilString.NZ(datMonJahr))
                        ElseIf UtilInt.NZ(cbArt.SelectedIndex) = 1 Then 'Lang
                            ZFDP.Drucken_StundenListeLang(UtilBool.NZ(blnVorschau), UtilDate.NZ(datVon), UtilDate.NZ(datBis), SetMitarbeiterToDictionary, UtilString.NZ(datMonJahr))
                        End If
                    End If

                Case Listenauswahl.Kostenstellenliste
                    If Not IsNothing(datVon) AndAlso Not IsNothing(datBis) AndAlso Not IsNothing(DGRV_KST_LA) Then
                        If cbArt.SelectedIndex = 1 Then
                            ZFDP.Drucken_KostenstellenlisteKST(blnVorschau, datVon, datBis, SetKSTLAToDictionary, SetKSTLAMitarbeiterToDictionary, datMonJahr)
                        Else
                            ZFDP.Drucken_Kostenstellenliste(blnVorschau, datVon, datBis, SetKSTLAToDictionary, SetKSTLAMitarbeiterToDictionary, datMonJahr)
                        End If
                    End If

                Case Listenauswahl.Lohnartliste
                    If Not IsNothing(datVon) AndAlso Not IsNothing(datBis) AndAlso Not IsNothing(DGRV_KST_LA) Then
                        ZFDP.Drucken_Lohnartliste(blnVorschau, datVon, datBis, SetKSTLAToDictionary, SetKSTLAMitarbeiterToDictionary, datMonJahr)
                    End If

                ' Nothing is printed, and no message shown, unless the subform returns a non-empty
                ' project and a sort value of 0 or more; intSort starts at -1 for that reason.
                Case Listenauswahl.Projektliste
                    If Not IsNothing(ProjList) Then

                        Dim strProjekt As String = ""
                        Dim intSort As Integer = -1

                        strProjekt = ProjList.GetProjekt
                        intSort = ProjList.GetSortierung

                        If Not strProjekt Is Nothing AndAlso Not strProjekt.Equals("") And intSort > -1 Then
                            If cbArt.SelectedIndex = 0 Then 'Kurz
                                ZFDP.Drucken_ProjektListeKurz(blnVorschau, strProjekt, intSort)
                            ElseIf cbArt.SelectedIndex = 1 Then 'Lang
                                ZFDP.Drucken_ProjektListeLang(blnVorschau, strProjekt, intSort)
                            End If
                        End If

                    End If

                ' Month label and range are derived here because the earlier block skipped this
                ' kind; for 02/2016 the label is 02/2016, and the range comes from the calendar
                ' helper's first and last date of that month.
                Case Listenauswahl.Monatsabschlussliste
                    datMonJahr = deMonatJahr.DateTime.Month.ToString("D2") & "/" & deMonatJahr.DateTime.Year
                    datVon = EvrovanCalendar.getFirstDateOfMonthByDate(deMonatJahr.DateTime)
                    datBis = EvrovanCalendar.getLastDateOfMonthByDate(deMonatJahr.DateTime)
                    If Not IsNothing(datVon) AndAlso Not IsNothing(datBis) AndAlso Not IsNothing(DGRV) Then
                        If cbArt.SelectedIndex = 0 Then 'Detail
                            ' The checkbox chooses whether to print an extra list per employee,
                            ' and the cbArtMonAbsch index is passed on as the variant.
                            ZFDP.Drucken_MonatsabschlussDetail(blnVorschau, datVon, datBis, SetMitarbeiterToDictionary, datMonJahr, chkStdFuerJedenMa.Checked, cbArtMonAbsch.SelectedIndex)
                        ElseIf cbArt.SelectedIndex = 1 Then 'Liste
                            ZFDP.Drucken_MonatsabschlussListe(blnVorschau, datVon, datBis, SetMitarbeiterToDictionary, datMonJahr, chkStdFuerJedenMa.Checked, cbArtMonAbsch.SelectedIndex)
                        End If
                    End If


                ' Uses the range or month values derived above; cbArt index 0 prints Detail and
                ' index 1 prints Liste.
                Case Listenauswahl.Auslöseliste
                    If Not IsNothing(datVon) AndAlso Not IsNothing(datBis) AndAlso Not IsNothing(DGRV) Then
                        If cbArt.SelectedIndex = 0 Then 'Detail
                            ZFDP.Drucken_AusloeselisteDetail(blnVorschau, datVon, datBis, SetMitarbeiterToDictionary, datMonJahr)
                        ElseIf cbArt.SelectedIndex = 1 Then 'Liste
                            ZFDP.Drucken_AusloeselisteListe(blnVorschau, datVon, datBis, SetMitarbeiterToDictionary, datMonJahr)
                        End If
                    End If

            End Select

        Catch ex As Exception
        Finally
            ' Resets the cursor whether printing finished, failed or returned early inside the Try
            ' block.
            Cursor.Current = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Maps each selected row of the employee grid from auNummer, read as a number, to auName.
    ''' Dictionary.Add throws on a duplicate number, and DGRV must not be Nothing, which Drucken
    ''' checks before calling.
    ''' </summary>
    Private Function SetMitarbeiterToDictionary() As Dictionary(Of Long, String)

        Dim listDic As New Dictionary(Of Long, String)

        For Each row As DataGridViewRow In DGRV.GetDGRVAuswahlRows

            listDic.Add(UtilInt.NZ(row.Cells("auNummer").Value), UtilString.NZ(row.Cells("auName").Value))

        Next

        Return listDic

    End Function

    ''' <summary>
    ''' Keys stay text, so the pseudo entries ZA and bez fit next to the numeric cost-centre or
    ''' wage-type numbers.
    ''' </summary>
    Private Function SetKSTLAToDictionary() As Dictionary(Of String, String)

        Dim listDic As New Dictionary(Of String, String)

        For Each row As DataGridViewRow In DGRV_KST_LA.DGRV_KST_LA.GetDGRVAuswahlRows

            listDic.Add(UtilString.NZ(row.Cells("auNummer").Value), UtilString.NZ(row.Cells("auName").Value))

        Next

        Return listDic

    End Function

    ''' <summary>
    ''' Same as SetMitarbeiterToDictionary, but reads the employee grid of the combined
    ''' Kostenstellen/Lohnart subform.
    ''' </summary>
    Private Function SetKSTLAMitarbeiterToDictionary() As Dictionary(Of Long, String)

        Dim listDic As New Dictionary(Of Long, String)

        For Each row As DataGridViewRow In DGRV_KST_LA.DGRV_Mitarbeiter.GetDGRVAuswahlRows

            listDic.Add(UtilInt.NZ(row.Cells("auNummer").Value), UtilString.NZ(row.Cells("auName").Value))

        Next

        Return listDic

    End Function

    'Scroll-Event für Tageseingrenzung

    Private Sub txtEingrVon_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtEingrVon.MouseWheel

        ' A positive wheel delta moves the date forward one day, and any other delta moves it back
        ' one day. The Date result is written to Text through implicit conversion in the current
        ' culture's format.
        If e.Delta > 0 Then
            txtEingrVon.Text = UtilDate.NZ(txtEingrVon.Text).AddDays(1)
        Else
            txtEingrVon.Text = UtilDate.NZ(txtEingrVon.Text).AddDays(-1)
        End If

    End Sub

    Private Sub txtEingrBis_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtEingrBis.MouseWheel

        ' Same stepping for the Bis box, so scrolling can move either end of the range on its own.
        If e.Delta > 0 Then
            txtEingrBis.Text = UtilDate.NZ(txtEingrBis.Text).AddDays(1)
        Else
            txtEingrBis.Text = UtilDate.NZ(txtEingrBis.Text).AddDays(-1)
        End If

    End Sub

#End Region

#Region "Background Worker Druck"

    ''' <summary>
    ''' Expects e.Argument to be an Object array laid out as 0 for Kurz/Lang, 1 for preview, 2 and 3
    ''' for Von/Bis, and 5 for the month label; slot 4 is not read. Any exception becomes a generic
    ''' error box.
    ''' </summary>
    Private Sub BWStundenListe_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWStundenListe.DoWork
        Try

            Dim ZFDP As ZFDruckProvider = New ZFDruckProvider()
            Dim objParameterListArray As Object() = CType(e.Argument, Object())

            If UtilInt.NZ(objParameterListArray(0)) = 0 Then 'Kurz
                ZFDP.Drucken_StundenListeKurz(UtilBool.NZ(objParameterListArray(1)), UtilDate.NZ(objParameterListArray(2)), UtilDate.NZ(objParameterListArray(3)), Me.SetMitarbeiterToDictionary, UtilString.NZ(objParameterListArray(5)))
            ElseIf UtilInt.NZ(objParameterListArray(0)) = 1 Then 'Lang
                ZFDP.Drucken_StundenListeLang(UtilBool.NZ(objParameterListArray(1)), UtilDate.NZ(objParameterListArray(2)), UtilDate.NZ(objParameterListArray(3)), Me.SetMitarbeiterToDictionary, UtilString.NZ(objParameterListArray(5)))
            End If

        Catch ex As Exception
            MessageBox.Show("Fehler beim Starten des Druckvorgangs!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BWStundenListe_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWLohnartliste.RunWorkerCompleted

    End Sub

    Private Sub BWKostenstellenliste_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWKostenstellenliste.DoWork

    End Sub

    Private Sub BWKostenstellenliste_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWKostenstellenliste.RunWorkerCompleted

    End Sub

    Private Sub BWLohnartliste_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWLohnartliste.DoWork

    End Sub

    Private Sub BWLohnartliste_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWLohnartliste.RunWorkerCompleted

    End Sub

    Private Sub BWProjektliste_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWProjektliste.DoWork

    End Sub

    Private Sub BWProjektliste_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWProjektliste.RunWorkerCompleted

    End Sub

    Private Sub BWMonatsabschluss_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWMonatsabschluss.DoWork

    End Sub

    Private Sub BWMonatsabschluss_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWMonatsabschluss.RunWorkerCompleted

    End Sub

    Private Sub BWAusloeseliste_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWAusloeseliste.DoWork

    End Sub

    Private Sub BWAusloeseliste_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWAusloeseliste.RunWorkerCompleted

    End Sub

#End Region

    ''' <summary>
    ''' Writes the four values the Load handler reads, under the same keys, so the next opening
    ''' restores the list kind, print variant, month-closing variant and range mode.
    ''' </summary>
    Private Sub ZeitErfListDruck_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        RegistryInt.SaveSetting(RegistrySection.Zeiterfassung, "ListDruckListenausw", cbListenausw.SelectedIndex, 0)
        RegistryInt.SaveSetting(RegistrySection.Zeiterfassung, "ListDruckArt", cbArt.SelectedIndex, 0)
        RegistryInt.SaveSetting(RegistrySection.Zeiterfassung, "ListDruckArtMonAbsch", cbArtMonAbsch.SelectedIndex, 0)
        RegistryBool.SaveSetting(RegistrySection.Zeiterfassung, "ListDruckTagesEingr", cbTageseingr.Checked, False)

    End Sub

    ''' <summary>
    ''' Handles a right click with Shift held, on either the settings group box or the form itself;
    ''' the popup offers one entry that creates the form types.
    ''' </summary>
    Private Sub ZeitErfListDruck_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sgbListenzusstell.MouseDown, MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right And My.Computer.Keyboard.ShiftKeyDown Then
            Dim popup As New Quatero.Basis.Forms.PopUp(sender)
            popup.AddItem("Formulare anlegen", AddressOf FormulareAnlegen)
            popup.Show()
        End If
    End Sub

    ''' <summary>
    ''' A success box appears only when CreateZeiterfassungsFormulartypen returns True; False shows
    ''' nothing, and an exception shows its message.
    ''' </summary>
    Private Sub FormulareAnlegen()
        Try
            Dim res As Boolean = ZFDruckProvider.CreateZeiterfassungsFormulartypen()
            If res Then
                System.Windows.Forms.MessageBox.Show("Formulare wurden erfolgreich angelegt", "Formulare", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Fehler beim anlegen der Formulare", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' False makes Drucken print directly instead of showing a preview.
    ''' </summary>
    Private Sub btnDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        Drucken(False)
    End Sub

End Class
