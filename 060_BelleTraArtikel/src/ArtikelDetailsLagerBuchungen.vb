' Shows the stock-booking history of one article in a read-only grid and lets the user book a
' quantity change, set the stock to zero, or add a new booking reason. The main form calls
' ShowArtikel, which stores the article in m_Artikel and calls grdLBuchSetzen to rebind the grid
' from Artikel_BestandBuchungen. Each booking passes the article, quantity, remark and employee
' text to Buchung.LagerBuchenV2. After a successful booking the grid is reloaded, and the main
' form's header is refreshed through ReloadKopf. The constructor must run first, because it fills
' the employee and reason combo boxes that the booking handlers read.
Imports System.Windows.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis
Imports BelleTra.Artikel.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

Public Class ArtikelDetailsLagerBuchungen
    Inherits EvrovanForm
    Implements IArtikelDetailForm

    ''' <summary>
    ''' Current article; set by the constructor and replaced by ShowArtikel whenever a non-null
    ''' article is passed.
    ''' </summary>
    Private m_Artikel As Artikel
    Private m_MainForm As ArtikelMain
    ''' <summary>
    ''' Result of the last grid query; its DataTable is what bsLagerBuchungen is bound to.
    ''' </summary>
    Private m_SqlRe As SqlConnectResult

#Region "Properties (public)"

    ''' <summary>
    ''' Auto-property with its own storage, separate from m_Artikel, which is the field the form's
    ''' code reads.
    ''' </summary>
    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel

    Public Property SqlRe As SqlConnectResult Implements IArtikelDetailForm.SqlRe

#End Region


    Private Sub LoadcmbLieferant()
        ' Fills the employee combo from address group 4, leaving out deactivated entries; the
        ' displayed SuchName is later sent with each booking.
        cmbMitarbeiter.DataSource = SQLConnect.GetData("SELECT Nummer, SuchName From Adressen WHERE Gruppe=4 and Kunde_Deaktiv = 0 ORDER BY Adressen.SuchName", False)
        cmbMitarbeiter.DisplayMember = "SuchName"
        cmbMitarbeiter.ValueMember = "Nummer"
        cmbMitarbeiter.SelectedValue = 0
    End Sub
 
    Private Sub LoadcmbBuchungsgruende()
        Try

            Dim dt As DataTable = SQLConnect.GetData("SELECT Buchungsgrund FROM Artikel_Buchungsbemerkungen ORDER BY Buchungsgrund", False)
            cmbKorekturgrund.Items.Clear()

            If Not dt Is Nothing Then
                For Each dr As DataRow In dt.Rows
                    cmbKorekturgrund.Items.Add(dr("Buchungsgrund").ToString())
                Next
            End If

            ' The first entry becomes the default; cmd_Buchen treats index 0 as "no reason". If
            ' the table is empty, this line throws and the catch shows the error.
            cmbKorekturgrund.SelectedIndex = 0


        Catch ex As Exception
            EvrovanMsgBox.Show("Fehler beim Laden der Buchungsgründe: " & ex.Message, EvrovanMsgBoxStyle.ButtonOKOnly)
        End Try

    End Sub
    Private Sub btnBuchungsgrundHinzufügen_Click(sender As Object, e As EventArgs) Handles btnBuchungsgrundHinzufügen.Click


        ' InputBox returns an empty string on cancel, so cancelling ends here.
        Dim newGrund As String = InputBox("Neuen Buchungsgrund eingeben: ")
        If newGrund = "" Then Exit Sub
        ' Input longer than 50 characters is dropped without a message.
        If newGrund.Length > 50 Then Exit Sub

        Try
            ' Single quotes are doubled so that a reason like O'Neil stays inside the SQL string
            ' literal.
            Dim sql As String = "INSERT INTO Artikel_Buchungsbemerkungen (Buchungsgrund) VALUES ('" & newGrund.Replace("'", "''") & "')"
            Dim check = SQLConnect.RunSql(sql, True, False, 30)

            If check = False Then
                EvrovanMsgBox.Show("Eintrag konnte nicht angelegt werden. Wahrscheinlich schon vorhanden?", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If

            ' Neu laden & auswählen
            LoadcmbBuchungsgruende()
            ' The list is reloaded and the combo text is set even when the insert failed, for
            ' example because the reason already exists.
            cmbKorekturgrund.Text = newGrund
            clsPushNotification.showPushInfo("Buchungsgrund hinzugefügt", 2)

        Catch ex As Exception
            EvrovanMsgBox.Show("Fehler beim Hinzufügen: " & ex.Message, EvrovanMsgBoxStyle.ButtonOKOnly)
        End Try

    End Sub


    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)


        InitializeComponent()

        EvrovanFormAutoBackColorEnabled = False
        EvrovanFormControlsEnabledSetzen = True

        ' The grid, btnNext and btnPrev are exempt from the base form's enabling and disabling of
        ' controls, so browsing stays possible.
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(grdLagerBuchungen)

        EvrovanFormMouseDownEnabled = True
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown

        BackColor = Color.Transparent

        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)
        LoadcmbLieferant()
        m_Artikel = nArtikel
        m_MainForm = nMainForm

        LoadcmbBuchungsgruende()
    End Sub

    Private Sub grdLBuchSetzen()
        ' Nothing is loaded while the main form's article binding has no data source.
        If Not m_MainForm.bsArt.DataSource Is Nothing Then
            Dim sql As String = "SELECT Datum, BestandAlt, BestandNeu, Menge, Bemerkung, Mitarbeiter " _
                              & "FROM Artikel_BestandBuchungen " _
                              & "WHERE ArtikelIdent=" & m_Artikel.ArtikelIdent & " " _
                              & "ORDER BY Datum DESC"
            m_SqlRe = ArtikelConnect.SqlConnector.GetDataEdit(sql)

            If Not m_SqlRe Is Nothing Then
                grdLagerBuchungen.AutoGenerateColumns = False
                ' Both the grid and the binding source are unbound before the new table is
                ' attached, so the grid does not keep the previous article's rows.
                grdLagerBuchungen.DataSource = Nothing
                bsLagerBuchungen.DataSource = Nothing
                bsLagerBuchungen.DataSource = m_SqlRe.DataTable
                bNavLagerBuchungen.BindingSource = bsLagerBuchungen
                grdLagerBuchungen.DataSource = bsLagerBuchungen

                If m_SqlRe.DataTable IsNot Nothing AndAlso m_SqlRe.DataTable.Rows.Count > 0 Then
                    ' Rows are ordered newest first, so this selects the latest booking.
                    grdLagerBuchungen.Rows(0).Selected = True
                End If


                grdLagerBuchungen.ReadOnly = True

                grdLagerBuchungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
                grdLagerBuchungen.EvrovanDGVRegistryKey = "ArtikelDetailsLagerBuchungen"

                ' Restores the saved column settings stored under the registry key set just above.
                grdLagerBuchungen.LoadOptions()

                ' Focus goes to the quantity box so a new booking can be typed right away.
                txt_BuchungsMenge.Select()


            End If
        End If


    End Sub

#Region "Event Procedures"

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
                m_MainForm.ArtikelBaum.CreatePopUpMenue(Me, False)
            End If

        End If

    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectPrevNote()
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectNextNote()
        End If
    End Sub

#End Region


#Region "IArtikelDetailForm implementation"

    Private Overloads Sub ShowArtikel()
        ShowArtikel(Nothing)
    End Sub

    Public Overloads Sub ShowArtikel(ByVal nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel

        ' Only when the same article is shown again while the main form is in edit or create mode
        ' are pending changes handed over first; here that call does nothing.
        If Not m_Artikel Is Nothing _
          AndAlso Not nArtikel Is Nothing _
          AndAlso (m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten _
                OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) _
          AndAlso nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then

            SetDataChangesToMain()

        End If

        ' A null argument, as passed by the parameterless overload, keeps the current article and
        ' only reloads the grid.
        If Not nArtikel Is Nothing Then
            m_Artikel = nArtikel
        End If

        grdLBuchSetzen()

    End Sub

    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain

    End Sub

    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel

    End Sub

#End Region



    Private Function MitarbeiterCheck() As Boolean
        Dim check As Boolean = True

        ' The employee is required only when the global setting demands an employee code;
        ' otherwise an empty combo passes.
        If GlobalVar.Artikel_WarEingang_NurMitMAKürzel Then
            If UtilString.IsStringLeer(cmbMitarbeiter.Text) Then
                EvrovanMsgBox.Show("Mitarbeiter wurde nicht angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
                check = False
            End If
        End If
        Return check
    End Function
 

    Private Sub cmd_Buchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Buchen.Click
        If Not MitarbeiterCheck() Then Exit Sub
        ' The main form's function buttons are switched off before booking and switched off again
        ' at the end.
        m_MainForm.FunktionenClick(False)
        Dim vOK As Boolean = False

        'bemerkung mit grund ergänzen
        Dim zusatzBemerkung As String = txt_Bemerkung.Text
        ' A chosen reason is put in front of the remark, for example reason "Inventur" and remark
        ' "Bruch" give "Inventur: Bruch". Index 0 adds no prefix.
        If cmbKorekturgrund.SelectedIndex > 0 Then
            zusatzBemerkung = cmbKorekturgrund.Text & ": " & zusatzBemerkung
        End If

        ' An empty combined remark falls back to "Lagerkorrektur"; a reason with an empty remark,
        ' such as "Inventur: ", is not blank and is kept.
        If Trim(zusatzBemerkung) = "" Then zusatzBemerkung = "Lagerkorrektur"

        ' The quantity must be numeric and an article must be loaded; CInt then turns the text
        ' into the whole-number quantity.
        If IsNumeric(txt_BuchungsMenge.Text) = True And Not m_Artikel Is Nothing Then
            If m_Artikel.ArtikelIdent > 0 Then
                If CInt(txt_BuchungsMenge.Text) > 0 Then
                    vOK = Buchung.LagerBuchenV2(m_Artikel.ArtikelIdent, CInt(txt_BuchungsMenge.Text), Nothing, Nothing, False, False, Nothing, Nothing, True, zusatzBemerkung, Nothing, NZ(cmbMitarbeiter.Text), "")

                Else
                    vOK = Buchung.LagerBuchenV2(m_Artikel.ArtikelIdent, CInt(txt_BuchungsMenge.Text), Nothing, Nothing, False, False, Nothing, Nothing, True, zusatzBemerkung, Nothing, NZ(cmbMitarbeiter.Text), "")
                End If
                If vOK = True Then

                    txt_Bemerkung.Text = ""
                    txt_BuchungsMenge.Text = ""
                    grdLBuchSetzen()
                    ' For packaging-unit articles that book onto the main article, the message
                    ' warns that the stock went to the single-piece article.
                    If m_Artikel.VE_Handling_Aktiv AndAlso m_Artikel.VeAufHauptArtikelBuchen Then
                        clsPushNotification.showPushInfo("Bestand wurde eingetragen. Achtung: VE Artikel! Bestand wurde auf Einzelstück-Artikel gebucht", 10)
                    Else
                        clsPushNotification.showPushInfo("Bestand wurde eingetragen", 10)
                    End If
                End If

            End If
        End If


        ' The header is reloaded even when nothing was booked or the input was rejected.
        m_MainForm.ReloadKopf(m_Artikel)
        m_MainForm.FunktionenClick(False)
    End Sub

    Private Sub cmd_Bestand_auf_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Bestand_auf_0.Click
        If Not MitarbeiterCheck() Then Exit Sub

        Dim vOK As Boolean = False
        If Not m_Artikel Is Nothing AndAlso m_Artikel.ArtikelIdent > 0 Then
            If EvrovanMsgBox.Show("Soll der Bestand dieses Artikels auf 0 gesetzt werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Bestand auf 0 setzen", "Aktion abbrechen", "Bestand auf 0") = EvrovanMsgBoxResult.EvrovanYes Then
                ' The article is reloaded so the stock read next is current and not the cached
                ' value.
                m_Artikel.Reload()
                ' A stock of exactly 0 books nothing and shows no message.
                If m_Artikel.Bestand <> 0 Then
                    If m_Artikel.Bestand > 0 Then
                        ' The quantity argument is 0 and the current stock is passed as the third
                        ' argument, together with the fixed remark "Bestand auf 0".
                        vOK = Buchung.LagerBuchenV2(m_Artikel.ArtikelIdent, 0, m_Artikel.Bestand, Nothing, False, False, Nothing, Nothing, True, "Bestand auf 0", Nothing, NZ(cmbMitarbeiter.Text), "")
                    Else
                        vOK = Buchung.LagerBuchenV2(m_Artikel.ArtikelIdent, 0, m_Artikel.Bestand, Nothing, False, False, Nothing, Nothing, True, "Bestand auf 0", Nothing, NZ(cmbMitarbeiter.Text), "")
                    End If
                    If vOK = True Then
                        txt_Bemerkung.Text = ""
                        txt_BuchungsMenge.Text = ""
                        grdLBuchSetzen()
                        clsPushNotification.showPushInfo("Bestand wurde auf 0 gesetzt", 3)
                    End If
                End If
            End If
        End If

        m_MainForm.ReloadKopf(m_Artikel)
    End Sub

    Private Sub txt_BuchungsMenge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_BuchungsMenge.KeyPress

        Dim keyAsc As Integer = Asc(e.KeyChar)

        ' Lets through only digits (48–57), backspace (8) and minus (45); any other key is
        ' swallowed. Space (32) is also let through unchanged.
        If Not (keyAsc <> 45 AndAlso (keyAsc < 48 OrElse keyAsc > 57) AndAlso keyAsc <> 8) OrElse keyAsc = 32 Then
            'Minus nur einmal und immer vorne
            If txt_BuchungsMenge.Text.Contains("-") And Asc(e.KeyChar) = 45 Then
                e.Handled = True
            ElseIf Asc(e.KeyChar) = 45 Then
                e.Handled = True
                ' A minus is always placed at the front whatever the caret position, for example
                ' typing "-" in "12" gives "-12", and the caret then moves to the end.
                txt_BuchungsMenge.Text = "-" & txt_BuchungsMenge.Text
                txt_BuchungsMenge.SelectionStart = txt_BuchungsMenge.Text.Length
            End If
        Else
            e.Handled = True
        End If

    End Sub

End Class
