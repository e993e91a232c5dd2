' Loads a booking row from the parent form's grid into the entry fields, resets those fields for a
' new entry, and builds the right-click menu that switches between employee and crew booking and
' toggles field visibility. LoadBuchungenInTxt sets the field layout first, loads the just-in-time
' combos, fills the values, and then asks frmParent for the target list and info panel. neuAnlegen
' works the other way: it clears or keeps fields, resets intSatzID to -1, sets blnNeueEingabe and
' clears the grid selection. Both paths end with BuchenSperrenFreigeben, which enables the book
' button, and FormatText.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.CFG
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben.Funktionen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry

Partial Public Class ZeitErfBuchungenEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

    ' Referenz auf Parent

    Public Function LoadBuchungenInTxt(ByVal row As DataGridViewRow) As Boolean

        ' Returns True once every field is filled; any exception ends the load early and returns
        ' False.
        Try

            ' Stays True only while the row is being loaded, and the Finally block resets it even
            ' when loading fails.
            blnAZSchonGeholt = True

            Cursor.Current = Cursors.WaitCursor

            ' A row whose Art is "W" switches the parent into AusstattungBuchen mode, and any
            ' other value switches it off. The field layout is adjusted before any values are
            ' filled in. A Nothing Art value throws here, so the method returns False.
            If row.Cells("Art").Value.Equals("W") Then
                frmParent.AusstattungBuchen = True
            Else

                frmParent.AusstattungBuchen = False
            End If
            AusstattungFelderAnpassen(frmParent.AusstattungBuchen)

            Dim dt As New DataTable

            ' wg. just in time dies hier
            If cmbProj.EvrovanJITDataTable Is Nothing Then
                ' Each combo whose just-in-time table is still Nothing has its load raised first,
                ' so the table exists before selected values are assigned further down.
                cmbProj.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
            End If

            If cmbMitarbeiter.EvrovanJITDataTable Is Nothing Then
                cmbMitarbeiter.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
            End If

            If cmbKST.EvrovanJITDataTable Is Nothing Then
                cmbKST.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
            End If
            If cmbLA.EvrovanJITDataTable Is Nothing Then
                cmbLA.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
            End If
            If cmbAusloese.EvrovanJITDataTable Is Nothing Then
                cmbAusloese.Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
            End If

            ' A missing date falls back to now. Mitarbeiter() switches the form to employee
            ' booking, so a loaded row is always shown in employee mode.
            cdeDatum.Text = UtilString.NZ(row.Cells("Datum").Value, Date.Now)
            Mitarbeiter()

            ' -1 stands for "no record", which is the same value neuAnlegen uses for a new entry.
            intSatzID = UtilInt.NZ(row.Cells("SatzID").Value, -1)

            SetTyp(row)
            SetÜKat(row)

            ' The A flag chooses between two layouts: the Ausloese fields, or the time, pause,
            ' hours and multi fields.
            Dim intAusloese As Boolean = UtilBool.NZ(row.Cells("A").Value, False)

            cmbProj.EvrovanJITSelectedValue = UtilString.NZ(row.Cells("ProjektNr").Value, Nothing)
            cmbProj.EvrovanJITSelectedText = UtilString.NZ(row.Cells("ProjektNr").Value, Nothing)
            ' An empty project number is stored as "" rather than Nothing.
            strProjektNr = IIf(UtilString.IsStringLeer(row.Cells("ProjektNr").Value), "", row.Cells("ProjektNr").Value)

            cmbMitarbeiter.EvrovanJITSelectedValue = UtilInt.NZ(row.Cells("AdrNummer").Value, Nothing)
            cmbMitarbeiter.EvrovanJITSelectedText = UtilInt.NZ(row.Cells("AdrNummer").Value, Nothing)
            ' In this branch the time, pause, hours and multi fields keep whatever they held
            ' before. When AusloeseID is 0 or missing, cmbAusloese is not touched.
            If intAusloese = True Then
                AusloeseControls(intAusloese)

                If UtilInt.NZ(row.Cells("AusloeseID").Value) > 0 Then

                    Dim loAusloese As Integer
                    loAusloese = UtilInt.NZ(row.Cells("AusloeseID").Value, -1)
                    If loAusloese > 0 Then
                        cmbAusloese.EvrovanJITSelectedValue = UtilInt.NZ(loAusloese, Nothing)
                    Else
                        cmbAusloese.EvrovanJITSelectedValue = Nothing
                    End If

                End If

            Else
                AusloeseControls(intAusloese)
                ' When U or K is set, the type combo is locked and the Tag field replaces the ÜKat
                ' field. Otherwise the type can be chosen and ÜKat is shown.
                If row.Cells("U").Value Or row.Cells("K").Value Then
                    cmbTyp.Enabled = False
                    ChangeVisibleÜKatTag("tag")
                Else
                    cmbTyp.Enabled = True
                    ChangeVisibleÜKatTag("ükat")
                End If

                If UtilString.IsStringLeer(row.Cells("Zeit von").Value) = False Then
                    Dim dtVon As Date = IIf(UtilString.IsStringLeer(row.Cells("Zeit von").Value), Date.Now, row.Cells("Zeit von").Value)
                    ' Only the minutes get a leading zero, and the hour is not padded. For
                    ' example, 7:05 becomes "7:05" and 14:30 stays "14:30". FormatText then
                    ' applies the control's own format.
                    stbVon.Text = IIf(dtVon.Minute > 9, dtVon.Hour.ToString & ":" & dtVon.Minute.ToString, dtVon.Hour.ToString & ":0" & dtVon.Minute.ToString)
                    stbVon.FormatText()
                Else
                    stbVon.Text = ""
                End If

                If UtilString.IsStringLeer(row.Cells("Zeit bis").Value) = False Then
                    Dim dtBis As Date = IIf(UtilString.IsStringLeer(row.Cells("Zeit bis").Value), Date.Now.AddHours(-1), row.Cells("Zeit bis").Value)
                    stbBis.Text = IIf(dtBis.Minute > 9, dtBis.Hour.ToString & ":" & dtBis.Minute.ToString, dtBis.Hour.ToString & ":0" & dtBis.Minute.ToString)
                    stbBis.FormatText()
                Else
                    stbBis.Text = ""
                End If

                ' An empty pause is shown as 0, while empty hours and multi values are shown as
                ' "".
                stbPause.Text = IIf(UtilString.IsStringLeer(row.Cells("Pausen").Value), 0, row.Cells("Pausen").Value)

                txtStunden.Text = IIf(UtilString.IsStringLeer(row.Cells("Stunden").Value), "", row.Cells("Stunden").Value)

                txtMulti.Text = IIf(UtilString.IsStringLeer(row.Cells("Multi").Value), "", row.Cells("Multi").Value)
            End If
            ' Wage costs, wage type, cost centre and remark are filled in both layouts.
            txtLohn.Text = IIf(UtilString.IsStringLeer(row.Cells("Lohnkosten").Value), "", row.Cells("Lohnkosten").Value)

            cmbLA.EvrovanJITSelectedValue = UtilInt.NZ(row.Cells("Lohnart").Value, Nothing)
            cmbLA.EvrovanJITSelectedText = UtilInt.NZ(row.Cells("Lohnart").Value, Nothing)

            strArt = IIf(UtilString.IsStringLeer(row.Cells("Art").Value), "", row.Cells("Art").Value)

            cmbKST.EvrovanJITSelectedValue = UtilString.NZ(row.Cells("Kostenstelle").Value, Nothing)
            cmbKST.EvrovanJITSelectedText = UtilString.NZ(row.Cells("Kostenstelle").Value, Nothing)

            strKST = IIf(UtilString.IsStringLeer(row.Cells("Kostenstelle").Value), "", row.Cells("Kostenstelle").Value)

            txtBemerkung.Text = IIf(UtilString.IsStringLeer(row.Cells("Bemerkung").Value), "", row.Cells("Bemerkung").Value)

            ' Tag is assigned without an empty check.
            txtTag.Text = row.Cells("Tag").Value
            txtTag.FormatText()


            ' The target list is loaded only when an employee is selected and getDatum yields a
            ' valid date.
            If Not cmbMitarbeiter.EvrovanJITSelectedText = "" Then
                If IsDate(getDatum()) Then
                    frmParent.LoadSollist(UtilInt.NZ(cmbMitarbeiter.EvrovanJITSelectedText), MitarbeiterKolonne.Mitarbeiter, getDatum())
                End If

            End If

            ' The info panel is shown when at least one of the three registry options is on. Each
            ' flag is passed to ShowInfo.
            Dim blnProjektInfo = RegistryBool.GetSetting(RegistrySection.Zeiterfassung, "chkProjektInfo", False)
            Dim blnAktuelleZeiten = RegistryBool.GetSetting(RegistrySection.Zeiterfassung, "chkAktuelleZeiten", False)
            Dim blnMonatsabschluß = RegistryBool.GetSetting(RegistrySection.Zeiterfassung, "chkMonatsabschluß", False)
            If blnProjektInfo Or blnAktuelleZeiten Or blnMonatsabschluß Then
                frmParent.ShowInfo(UtilInt.NZ(row.Cells("AdrNummer").Value, 0), MitarbeiterKolonne.Mitarbeiter, UtilString.NZ(row.Cells("Mitarbeiter").Value, ""), UtilDate.NZ(row.Cells("Datum").Value, Date.Now), UtilString.NZ(row.Cells("Art").Value, ""), UtilString.NZ(row.Cells("ProjektNr").Value, ""), blnProjektInfo, blnAktuelleZeiten, blnMonatsabschluß)
            End If

            ' Marks the form as editing an existing record rather than a new entry.
            blnNeueEingabe = False
            BuchenSperrenFreigeben()

            FormatText()

            Return True

        Catch ex As Exception

            ' Unlike neuAnlegen, no message is shown here; the caller only sees False.
            Return False

        Finally

            Cursor.Current = Nothing

            blnAZSchonGeholt = False
        End Try

    End Function

    ''' <summary>
    ''' Resets the form as it does after a booking, which keeps the employee and project. It then
    ''' overrides the date and reloads the target list for that date.
    ''' </summary>
    Public Sub loadDateInText(ByVal datum As Date)

        neuAnlegen(True)
        cdeDatum.Text = datum
        cdeDatum.Focus()

        frmParent.LoadSollist(UtilInt.NZ(cmbMitarbeiter.EvrovanJITSelectedText), MitarbeiterKolonne.Mitarbeiter, getDatum)

    End Sub

    ''' <summary>
    ''' The menu is rebuilt on every right-click. Each registry setting is read at build time, so
    ''' the icon and the inverted value captured by each lambda reflect the state when the menu was
    ''' opened.
    ''' </summary>
    Private Sub PopUpBuchen()

        Dim MyPopup As New PopUp(Me)

        MyPopup.AddItem("Neue Eingabe", "Plus", AddressOf PopupNeuAnlegen)
        MyPopup.AddItem("Blockzeit buchen", "MonthlyView", AddressOf Blockzeit)

        ' Only the mode that is not currently active is offered.
        If BuchungMitarbeiter Then
            MyPopup.AddItem("Kolonnen buchen", "Gruppe", AddressOf Kolonnen)
        Else
            MyPopup.AddItem("Mitarbeiter buchen", "Benutzer", AddressOf Mitarbeiter)
        End If
        MyPopup.AddItemSeperator()
        Dim Root As New Basis.FormsCore.PopUpCoreMenuItem("Eingabefelder ein/ausblenden")

        ' The wage-cost entry appears only when the Vorgabe ZFLohnkostenSichtbar is True or unset.
        If UtilBool.NZ(Vorgabe.GetVorgabewert("ZFLohnkostenSichtbar"), True) Then
            Dim LohnKostSichtbar = RegistryBool.GetSetting(RegistrySection.ZeiterfassungEingabeFelder, "FeldAusbLohnkosten", False)
            ' A stored True shows "HaeckchenOff" and False shows "Haeckchen". Clicking the entry
            ' passes the inverted stored value to FeldAusblenden. The entries below follow the
            ' same pattern.
            Root.AddItem("Lohnkosten", IIf(LohnKostSichtbar, "HaeckchenOff", "Haeckchen"), New EventHandler(Sub() FeldAusblenden(ctlFeldname.Lohnkosten, ctlFeldthema.FeldAusbLohnkosten, Not LohnKostSichtbar)))
        End If

        Dim LohnArtSichtbar = RegistryBool.GetSetting(RegistrySection.ZeiterfassungEingabeFelder, "FeldAusbLA", False)
        Root.AddItem("Lohnart", IIf(LohnArtSichtbar, "HaeckchenOff", "Haeckchen"), New EventHandler(Sub() FeldAusblenden(ctlFeldname.Lohnart, ctlFeldthema.FeldAusbLA, Not LohnArtSichtbar)))

        Dim KostenstelleSichtbar = RegistryBool.GetSetting(RegistrySection.ZeiterfassungEingabeFelder, "FeldAusbKST", False)
        Root.AddItem("Kostenstelle", IIf(KostenstelleSichtbar, "HaeckchenOff", "Haeckchen"), New EventHandler(Sub() FeldAusblenden(ctlFeldname.Kostenstelle, ctlFeldthema.FeldAusbKST, Not KostenstelleSichtbar)))

        Dim MultiSichtbar = RegistryBool.GetSetting(RegistrySection.ZeiterfassungEingabeFelder, "FeldAusbMulti", False)
        Root.AddItem("Multi", IIf(MultiSichtbar, "HaeckchenOff", "Haeckchen"), New EventHandler(Sub() FeldAusblenden(ctlFeldname.Multi, ctlFeldthema.FeldAusbMulti, Not MultiSichtbar)))

        Dim TypenSichtbar = RegistryBool.GetSetting(RegistrySection.ZeiterfassungEingabeFelder, "FeldAusbTyp", False)
        Root.AddItem("Typen", IIf(TypenSichtbar, "HaeckchenOff", "Haeckchen"), New EventHandler(Sub() FeldAusblenden(ctlFeldname.Typen, ctlFeldthema.FeldAusbTyp, Not TypenSichtbar)))

        Dim BemerkungSichtbar = RegistryBool.GetSetting(RegistrySection.ZeiterfassungEingabeFelder, "FeldAusbBem", False)
        Root.AddItem("Bemerkung", IIf(BemerkungSichtbar, "HaeckchenOff", "Haeckchen"), New EventHandler(Sub() FeldAusblenden(ctlFeldname.Bemerkung, ctlFeldthema.FeldAusbBem, Not BemerkungSichtbar)))

        Dim ÜstKatSichtbar = RegistryBool.GetSetting(RegistrySection.ZeiterfassungEingabeFelder, "FeldAusbUeKat", False)
        Root.AddItem("ÜstKat", IIf(ÜstKatSichtbar, "HaeckchenOff", "Haeckchen"), New EventHandler(Sub() FeldAusblenden(ctlFeldname.ÜstKat, ctlFeldthema.FeldAusbUeKat, Not ÜstKatSichtbar)))

        MyPopup.AddItemMenue(Root)

        MyPopup.Show()

    End Sub

    Private Sub PopupNeuAnlegen()
        Me.neuAnlegen()
    End Sub

    ''' <summary>
    ''' Errors from the parent are dropped, and the Finally block always restores the cursor.
    ''' </summary>
    Private Sub Blockzeit()
        Try
            Cursor.Current = Cursors.AppStarting
            frmParent.Blockzeit()
        Catch ex As Exception

        Finally
            Cursor.Current = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Switches to crew booking. Mitarbeiter below is the counterpart and is also the menu's
    ''' callback.
    ''' </summary>
    Public Sub Kolonnen()
        Me.BuchungMitarbeiter = False
        LoadKolonnenCmb()
    End Sub

    Public Sub Mitarbeiter()
        Me.BuchungMitarbeiter = True
        LoadMitarbeiterCmb()
    End Sub


    Private Sub ZeitErfBuchungenEingabe_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown

        If e.Button = MouseButtons.Right Then
            PopUpBuchen()

        End If

    End Sub

    ''' <summary>
    ''' Write-only; the value is kept in m_ZeitErfMain.
    ''' </summary>
    Public WriteOnly Property ZeitErfMain As ZeitErfMain
        Set(value As ZeitErfMain)
            m_ZeitErfMain = value

        End Set
    End Property

    Public Sub F2Pressed()
        Me.neuAnlegen(True)
    End Sub

    Private Sub btnNeuAnlegen_Click(sender As Object, e As EventArgs) Handles btnNeuAnlegen.Click
        neuAnlegen()
    End Sub

    ''' <summary>
    ''' F2 starts a new entry that keeps the employee and project. F3 calls the parent directly,
    ''' without the cursor handling in Blockzeit.
    ''' </summary>
    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            F2Pressed()
        ElseIf e.KeyCode = Keys.F3 Then
            frmParent.Blockzeit()
        End If

    End Sub

    ''' <summary>
    ''' With AfterBuchen True, the project, employee and date are kept, and NaechsterTag advances
    ''' the date by one day. With False, all three are cleared and the date becomes now.
    ''' </summary>
    Public Sub neuAnlegen(Optional AfterBuchen As Boolean = False, Optional NaechsterTag As Boolean = False)

        Try

            ChangeVisibleÜKatTag("ükat")

            ' nach dem Buchen alles wieder sichtbar machen

            stbVon.ReadOnly = False
            stbBis.ReadOnly = False
            stbPause.ReadOnly = False
            intSatzID = -1
            cmbAusloese.EvrovanJITSelectedValue = Nothing
            cmbAusloese.EvrovanJITSelectedText = ""
            If AfterBuchen = False Then

                cmbProj.EvrovanJITSelectedValue = Nothing
                cmbProj.EvrovanJITSelectedText = ""

            End If

            If AfterBuchen Then
                If NaechsterTag Then
                    ' For example, 31.01 followed by NaechsterTag gives 01.02, because AddDays
                    ' rolls over the month.
                    cdeDatum.Text = UtilDate.NZ(cdeDatum.Text).AddDays(1)
                End If
            Else
                cmbMitarbeiter.EvrovanJITSelectedText = Nothing
                txtMKName.Text = ""
                cdeDatum.Text = Date.Now
            End If
            stbBis.Text = ""
            stbVon.Text = ""
            stbPause.Text = ""
            txtStunden.Text = ""
            txtLohn.Text = ""

            ' LoadBuchungenInTxt may have disabled the type combo. It is re-enabled only when the
            ' registry does not mark the type field as hidden.
            If Not RegistryBool.GetSetting(RegistrySection.ZeiterfassungEingabeFelder, "FeldAusbTyp", False) Then
                cmbTyp.Enabled = True
            End If

            cmbLA.EvrovanJITSelectedValue = Nothing
            cmbLA.EvrovanJITSelectedText = ""
            txtLABezeichnung.Text = ""

            cmbKST.EvrovanJITSelectedValue = Nothing
            cmbKST.EvrovanJITSelectedText = ""
            cmbKST.Tag = False
            ' Clearing the cost centre also sets cmbKST.Tag to False and _blnKSTManuellGeändert to
            ' True.
            Me._blnKSTManuellGeändert = True
            txtKSTBezeichnung.Text = ""

            txtMulti.Text = ""

            ' SetTyp and SetÜKat receive Nothing here instead of a grid row. These are the same
            ' methods LoadBuchungenInTxt calls with the selected row.
            Dim row As DataGridViewRow = Nothing

            SetTyp(row)
            row = Nothing
            SetÜKat(row)

            txtBemerkung.Text = ""
            ' The first type is selected after SetTyp has run.
            cmbTyp.SelectedIndex = 0

            ' blnNeueEingabe is True for a new entry, and LoadBuchungenInTxt sets it back to
            ' False.
            blnNeueEingabe = True

            blnAZSchonGeholt = False

            ' Clears the grid selection so that no row stays linked to the new entry.
            frmParent.gridBuchenSelectNothing() ' Grid leeren

            BuchenSperrenFreigeben()

            FormatText()

            ' The equipment fields are reset, and AusstattungBuchen mode is switched off along
            ' with its layout.
            intAusstattungAdrNummer = 0
            intAusstattungNummer = 0
            strAusstattungBeschreibung = ""

            frmParent.AusstattungBuchen = False
            AusstattungFelderAnpassen(False)

            cmbProj.Focus()

            txtTag.Text = 0

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

        ' Runs after the Try block, so it is set even when resetting threw and a message was
        ' shown.
        blnUrlaubKrankAbfrage = True

    End Sub


    Private Sub BuchenSperrenFreigeben()

        ' Booking is allowed only when the active mode has a selection and the date parses. For
        ' example, crew mode with a crew chosen but cdeDatum "abc" disables the button, and
        ' employee mode with an empty employee text disables it as well.
        If (BuchungMitarbeiter And cmbMitarbeiter.EvrovanJITSelectedText = "") Or (Not BuchungMitarbeiter And cmbKolonnen.EvrovanJITSelectedText = "") Or Not IsDate(cdeDatum.Text) Then
            cmdBuchen.Enabled = False
        Else
            cmdBuchen.Enabled = True
        End If

    End Sub

End Class
