' Exports the selected addresses of one group (customers or staff) from the database into an
' Outlook contacts folder, with a user-editable table that maps database columns to contact
' fields. Load opens Outlook, picks the stored or default contacts folder, shows the address
' selection sub form and binds the mapping grid. The start button saves the selection and the
' mapping, loads the selected rows and the mapping, and hands both to a BackgroundWorker that
' creates or overwrites one contact per row. The worker updates the progress controls through
' Invoke and the delegates declared at the end of the class. Checkbox and text options are written
' to the registry as soon as they change and are read back on Load.
Imports Microsoft.Office.Interop
Imports System.Text
Imports Quatero.Basis
Imports Quatero.Basis.Forms

''' <summary>
''' Evrovan Adressen in diverse Outlook Felder übertragen
''' </summary>
Public Class AdrOutlookExport
    Inherits Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Runs the export off the UI thread. Cancellation is switched on in
    ''' StartBackGroundWorkerOutlook, and both the start button and btnAbbrechen_Click request it.
    ''' </summary>
    Private WithEvents m_BackgroundWorkerOutlook As New System.ComponentModel.BackgroundWorker
    Private oApp As Outlook.Application
    Private oNS As Outlook.NameSpace
    ''' <summary>
    ''' Target folder for all new and updated contacts. It is set on Load and replaced by
    ''' OutlookContactFolder or CreateFolder.
    ''' </summary>
    Private oContacts As Outlook.MAPIFolder
    Private oContacts2 As Outlook.MAPIFolder
    Private oCon As Outlook.ContactItem
    ''' <summary>
    ''' Keeps the editable query result behind the mapping grid, so btnStart_Click can later write
    ''' grid edits back through SaveChanges.
    ''' </summary>
    Private SqlRe As Basis.Datenbank.SqlConnectResult
    Private m_AdrGruppe As AdrGruppe = AdrGruppe.Kunde
    ''' <summary>
    ''' dtFelder holds the FeldName/OutlookFeld mapping, dt holds the selected rows of
    ''' AdrAuswahlStapel, and dtKontakt holds the phone rows of the address being exported.
    ''' </summary>
    Private dtFelder, dt, dtKontakt As DataTable

    Private auswahl, gesamt As Integer
    ''' <summary>
    ''' Read on Load with default -60. While it differs from -60, the worker stops the export after
    ''' ten saved contacts.
    ''' </summary>
    Private FreischaltOutlookAdd As Integer
    ''' <summary>
    ''' Counts contacts saved while the export limit is active. Skipped (not overwritten) rows are
    ''' not counted.
    ''' </summary>
    Private anz As Integer = 0
    ''' <summary>
    ''' Indexed directly by the numeric Typ column of the Telefon table, so Typ 1 gives "Telefon"
    ''' and Typ 5 gives "Hyperlink". Index 0 is unused.
    ''' </summary>
    Dim KontaktTyp() As String = {"", "Telefon", "Handy", "Fax", "eMail", "Hyperlink"}

    Sub New()
        ' The parameterless constructor defaults to the customer group.
        Me.New(AdrGruppe.Kunde)
    End Sub


    Sub New(ByVal nAdrGruppe As AdrGruppe)
        InitializeComponent()
        ' Stored before Load runs, because Load uses it to build the selection sub form and to
        ' preselect the combo box.
        m_AdrGruppe = nAdrGruppe
    End Sub


    Private Sub AdrOutlookExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The option controls are filled from the registry before anything else, so their
        ' CheckedChanged/TextChanged handlers write back the values that were just read.
        FreischaltOutlookAdd = Vorgaben.VorgabeInt.GetVorgabewert("FreischaltOutlookAdd", -60)
        txtNullErsatz.Text = Registry.RegistryStr.GetSetting(Registry.RegistrySection.ADR, "OUNullErsatz", "0049")
        CBSonderzeichenErsetzen.Checked = Basis.Registry.RegistryBool.GetSetting(Registry.RegistrySection.ADR, "OESonderzErsetz", False)
        CBNullErsetzen.Checked = Basis.Registry.RegistryBool.GetSetting(Registry.RegistrySection.ADR, "OENullErsetz", False)
        cbKontakt.Checked = Registry.RegistryBool.GetSetting(Registry.RegistrySection.ADR, "OEKontakt", False)

        ' Starts or attaches to Outlook and selects the default contacts folder first, so
        ' oContacts is never Nothing when a saved folder is missing or cannot be opened.
        oApp = New Outlook.Application
        'über MAPI in Outlook einsteigen
        oNS = oApp.GetNamespace("mapi")
        'Zugriff auf Kontakte
        oContacts = oNS.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderContacts)
        oContacts2 = Nothing
        ' Builds the address selection sub form for the current group in export mode. BSFuellen
        ' then binds the field mapping grid.
        ShowForm(New AdrStapelOption(m_AdrGruppe, AdrStapelListeFunkAuswahl.Export))
        'Db´s an eine BindingSource binden
        BSFuellen()
        'ComboBox mit der aktuellen AdrGruppe (Kunde/Personal) bestücken
        If m_AdrGruppe = AdrGruppe.Kunde Then
            cbKundePersonal.SelectedText = "Kunden"
        Else
            cbKundePersonal.SelectedText = "Personal"
        End If

        'aktuellen Kontakt Ordner in VB definiert auslesen
        Dim Ordner As String = Registry.RegistryStr.GetSetting(Registry.RegistrySection.OUTLOOK, "OutlookOrdner", "")
        ' The folder is identified by its EntryID plus the StoreID of the store holding it, as
        ' saved by OutlookContactFolder.
        Dim StoreID As String = Registry.RegistryStr.GetSetting(Registry.RegistrySection.OUTLOOK, "OutlookStoreID", "")
        ' With no saved folder, the default contacts folder chosen above stays in place. A saved
        ' folder that cannot be opened falls back to the default.
        If Ordner <> "" Then
            'wenn nicht definiert, auf den Standard verweisen
            Try
                oContacts = oNS.GetFolderFromID(Ordner, StoreID)
            Catch nExcep As System.Exception
                oContacts = oNS.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderContacts)
            End Try
        End If

        'wenn keine Voreinstellung gespeichert wurde oder keine Recht eingeschränkt sind wird der Standardpfad ausgelesen
        If oContacts.AddressBookName = Nothing Then oContacts = oNS.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderContacts)
        lbProzent.Text = ""
        lbZaeler.Text = ""
        lblPfad.Text = oContacts.AddressBookName

        ' The permission check comes last, so the form is fully built even when it is closed
        ' straight away for a missing right.
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.AdressenOutlookExport, True) Then Me.Close()

    End Sub

    ''' <summary>
    ''' On the first call it creates the preview sub form. Later calls reuse the existing one and
    ''' only change its view through SetAnsicht.
    ''' </summary>
    Private Sub ShowForm(ByVal nAdrStapelOption As AdrStapelOption)
        If SubFormHolder1.SubForm Is Nothing Then
            SubFormHolder1.SubForm = New AdrStapelEingrVorschau(nAdrStapelOption)
        Else
            Dim LAdress As AdrStapelEingrVorschau = TryCast(SubFormHolder1.SubForm, AdrStapelEingrVorschau)
            If LAdress IsNot Nothing Then
                LAdress.SetAnsicht(nAdrStapelOption)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the mapping of database column (FeldName) to Outlook field name (OutlookFeld) through
    ''' an editable query, so the user can change the mapping in the grid.
    ''' </summary>
    Private Sub BSFuellen()
        SqlRe = Allgemein.AdrConnect.SqlConnector.GetDataEdit("SELECT ID,FeldName,OutlookFeld FROM AdrOutlookEvrovanFelder")
        BS_OutlookFelder.DataSource = SqlRe.DataTable
        GridOutlookFelder.DataSource = BS_OutlookFelder
    End Sub

    ''' <summary>
    ''' The same button starts the export and cancels it. Its caption switches between "Export" and
    ''' "Export abbrechen" to show which action applies.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click

        If m_BackgroundWorkerOutlook.IsBusy Then
            m_BackgroundWorkerOutlook.CancelAsync()
            btnStart.Text = "Export"
            PanelProgress.Visible = False
        Else
            Dim _AdrStapelEingrVorschau As AdrStapelEingrVorschau = CType(SubFormHolder1.SubForm, AdrStapelEingrVorschau)
            ' The selection must be saved to AdrAuswahlStapel first, because the count and the row
            ' query below read it from there for this computer.
            _AdrStapelEingrVorschau.AuswahlSpeichern()

            auswahl = Allgemein.AdrConnect.SqlConnector.DCount("Auswahl", "AdrAuswahlStapel", "RechnerId = '" & Allgemein.AdrConnect.SqlConnector.GetSqlComputerId() & "' AND Auswahl = 1")
            Dim Gruppe As Integer
            ' The combo text decides the group filter: Kunden counts Gruppe 1, anything else
            ' counts Gruppe 4.
            If cbKundePersonal.Text = "Kunden" Then Gruppe = 1 Else Gruppe = 4
            gesamt = Allgemein.AdrConnect.SqlConnector.DCount("AdressID", "Adressen", "Gruppe = '" & Gruppe & "'")
            ' A confirmation appears only when the number of selected rows equals the size of the
            ' whole group. For example, 250 selected out of 250 asks first, while 249 out of 250
            ' starts at once.
            If auswahl = gesamt Then
                If EvrovanMsgBox.Show("Wollen Sie wirklich alle " & gesamt & " Adressen exportieren?", EvrovanMsgBoxStyle.ButtonYesNo, "Exportieren", "Nicht exportieren", "OutlookExport", "AlleExportieren") <> EvrovanMsgBoxResult.EvrovanYes Then Exit Sub
            End If

            btnStart.Text = "Export abbrechen"

            ' Pending grid edits are committed and saved before the mapping is re-read into
            ' dtFelder, so the worker uses exactly what the grid shows.
            BS_OutlookFelder.EndEdit()
            SqlRe.DataTable = BS_OutlookFelder.DataSource
            SqlRe.SaveChanges()
            EvrovanGroupBox1.Text = "Fortschritt"
            PanelProgress.Visible = True
            dt = Allgemein.AdrConnect.SqlConnector.GetData("SELECT * FROM AdrAuswahlStapel WHERE RechnerId = '" & Allgemein.AdrConnect.SqlConnector.GetSqlComputerId() & "' AND Auswahl = 1")
            dtFelder = Allgemein.AdrConnect.SqlConnector.GetData("SELECT FeldName,OutlookFeld FROM AdrOutlookEvrovanFelder")
            ProgBar.Visible = True
            ProgBar.Value = 0
            ProgBar.Minimum = 0
            ' One progress step per selected row. Skipped and saved rows both advance the bar.
            ProgBar.Maximum = dt.Rows.Count
            StartBackGroundWorkerOutlook()
        End If

    End Sub

    ''' <summary>
    ''' The old sub form is removed first, so ShowForm takes its create branch and builds a fresh
    ''' one for the chosen group. Any other item keeps the previous group.
    ''' </summary>
    Private Sub cbKundePersonal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbKundePersonal.SelectedIndexChanged
        'Remove old form
        SubFormHolder1.SubForm = Nothing
        'Add new form
        If cbKundePersonal.SelectedItem = "Kunden" Then
            m_AdrGruppe = AdrGruppe.Kunde
        ElseIf cbKundePersonal.SelectedItem = "Personal" Then
            m_AdrGruppe = AdrGruppe.Personal
        End If
        ShowForm(New AdrStapelOption(m_AdrGruppe, AdrStapelListeFunkAuswahl.Export))
    End Sub


    ''' <summary>
    ''' Adds a subfolder with the given name under the default contacts folder and makes it the
    ''' export target. Any Outlook error is swallowed and leaves oContacts unchanged.
    ''' </summary>
    Private Sub CreateFolder(ByVal ContactFolderName As String)
        Try
            Dim oOutlookApp As New Outlook.Application
            Dim oNS As Outlook.NameSpace
            Dim oDefaultContacts As Outlook.MAPIFolder
            oNS = oApp.GetNamespace("mapi")
            oDefaultContacts = oNS.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderContacts)
            oContacts = oDefaultContacts.Folders.Add(
            ContactFolderName, Outlook.OlDefaultFolders.olFolderContacts)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub EvrovanButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        OutlookContactFolder()
    End Sub


    ''' <summary>
    ''' Lets the user pick a folder through Outlook's own folder dialog, using late binding.
    ''' DefaultItemType 2 is Outlook's olContactItem, so only contact folders are stored in the
    ''' registry for the next Load.
    ''' </summary>
    Private Sub OutlookContactFolder()
        Dim appOutlook As Object
        Dim nmsOutlook As Object
        Dim mapiOutFolder As Object

        appOutlook = CreateObject("Outlook.Application")

        nmsOutlook = appOutlook.GetNamespace("MAPI")

        mapiOutFolder = nmsOutlook.pickfolder

        Dim strEntryID As String = ""
        Dim strStoreID As String = ""
        ' Cancelling the dialog leaves mapiOutFolder as Nothing, and the exception from the
        ' property access below is caught here without a message.
        Try
            If mapiOutFolder.DefaultItemType = 2 Then
                strEntryID = mapiOutFolder.EntryID
                strStoreID = mapiOutFolder.StoreID
            Else
                MsgBox("Kein Kontakt Ordner ausgewählt")

            End If
            If strEntryID <> "" Then
                Registry.RegistryStr.SaveSetting(Registry.RegistrySection.OUTLOOK, "OutlookOrdner", strEntryID, "")
                Registry.RegistryStr.SaveSetting(Registry.RegistrySection.OUTLOOK, "OutlookStoreID", strStoreID, "")
            End If

            oContacts = mapiOutFolder

            lblPfad.Text = oContacts.AddressBookName
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Context menu with one entry that opens the folder picker.
    ''' </summary>
    Private Sub CreatePopUpMenue()
        Dim pup As New Basis.Forms.PopUp(Me)
        pup.AddItem("Kontakt Ordner ändern", Sub() OutlookContactFolder())
        pup.Show()
    End Sub
    ''' <summary>
    ''' Reacts only to a right-click that lands on a grid row. Clicks on empty grid space or on the
    ''' form itself return -1 from HitTest and do nothing.
    ''' </summary>
    Private Sub AdrOutlookExport_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridOutlookFelder.MouseDown, Me.MouseDown
        Dim row As Integer = GridOutlookFelder.HitTest(e.X, e.Y).RowIndex
        If row >= 0 Then
            row = GridOutlookFelder.HitTest(e.X, e.Y).RowIndex
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                CreatePopUpMenue()
            End If
        End If
    End Sub
    Private Sub cmdFestlegen_Click(sender As Object, e As EventArgs) Handles cmdFestlegen.Click
        OutlookContactFolder()
    End Sub

#Region ". BackgroundWorker"

    ''' <summary>
    ''' A worker that is still running is asked to cancel. The loop then pumps UI messages until it
    ''' has really stopped, because RunWorkerAsync throws while IsBusy is true.
    ''' </summary>
    Private Sub StartBackGroundWorkerOutlook()
        m_BackgroundWorkerOutlook.WorkerSupportsCancellation = True

        If m_BackgroundWorkerOutlook.IsBusy Then
            m_BackgroundWorkerOutlook.CancelAsync()

            While m_BackgroundWorkerOutlook.IsBusy
                Application.DoEvents()
            End While
        End If

        m_BackgroundWorkerOutlook.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and writes one Outlook contact per selected row. Controls are
    ''' touched only through Invoke and the small setter methods below.
    ''' </summary>
    Private Sub m_BackgroundWorkerOutlook_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles m_BackgroundWorkerOutlook.DoWork

        For Each Row As Object In dt.Rows
            Dim Nummer As Integer = Row("Nummer")
            Dim Gruppe As Integer = Row("Gruppe")

            Dim SucheNach As String = ""
            ' Cancellation is checked once per row, so a row already in progress is always
            ' finished and saved.
            If m_BackgroundWorkerOutlook.CancellationPending Then
                Exit Sub
            End If
            If Row("SuchName") Is Nothing Then
                Exit Sub
            End If
            ' Contacts are matched by the Department and Hobby values that this method writes
            ' before each Save. A second export of the same number and group therefore finds the
            ' earlier contact instead of adding a duplicate.
            oCon = oContacts.Items.Find("[DEPARTMENT]='KdNr: " & Row("Nummer") & "' AND [HOBBY]='" & Row("Gruppe") & "'")


            If oCon Is Nothing Then
                oCon = oContacts.Items.Add(Outlook.OlItemType.olContactItem)
            Else
                ' On overwrite, every mapped field and the notes are cleared first, so values that
                ' are now empty in the database do not survive, and Body is rebuilt rather than
                ' appended to.
                If EvrovanMsgBox.Show("Es existiert ein Eintrag für " & oCon.LastNameAndFirstName & ", überschreiben?", EvrovanMsgBoxStyle.ButtonYesNo, "Überschreiben", "Nicht überschreiben", "AdrOutlookExport", "OutConUeberschreib") = EvrovanMsgBoxResult.EvrovanYes Then
                    With oCon
                        .Title = ""
                        .LastName = ""
                        .FirstName = ""
                        .MiddleName = ""

                        .BusinessAddressStreet = ""
                        .BusinessAddressPostalCode = ""
                        .BusinessAddressCity = ""
                        .BusinessAddressCountry = ""
                        .BusinessAddressPostOfficeBox = ""

                        .BusinessTelephoneNumber = ""
                        .BusinessFaxNumber = ""
                        .HomeAddressStreet = ""
                        .HomeAddressPostalCode = ""
                        .HomeAddressCity = ""
                        .HomeAddressCountry = ""
                        .HomeAddressPostOfficeBox = ""
                        .HomeTelephoneNumber = ""
                        .HomeFaxNumber = ""

                        .OtherAddressStreet = ""
                        .OtherAddressPostalCode = ""
                        .OtherAddressCity = ""
                        .OtherAddressCountry = ""
                        .OtherAddressPostOfficeBox = ""
                        .OtherFaxNumber = ""
                        .OtherTelephoneNumber = ""

                        .CompanyName = ""

                        .MobileTelephoneNumber = ""
                        .Email1Address = ""
                        .Body = ""
                    End With
                Else
                    ' A declined overwrite still advances the progress display, then moves to the
                    ' next row without saving.
                    ProgBar.Invoke(New ProgressBarIncrementValue(AddressOf ProgBarIncrementValue), New Object() {1})
                    ' Percent is rounded from Value/Maximum. For example, Maximum 8 and Value 3
                    ' give 100/8*3 = 37.5, which Math.Round turns into 38.
                    Dim Prozent As String = Math.Round(100 / ProgBar.Maximum * ProgBar.Value) & " %"
                    lbProzent.Invoke(New LabelSetText(AddressOf lbProzentSetText), New Object() {Prozent})
                    Dim Zaehler As String = ProgBar.Value & "/" & ProgBar.Maximum
                    lbZaeler.Invoke(New LabelSetText(AddressOf lbZaelerSetText), New Object() {Zaehler})
                    Continue For
                End If
            End If
            oCon.BusinessAddress = ""
            ' Walks the mapping once per address. Each row of dtFelder names a source column of
            ' the selection row and the Outlook field it fills.
            For Each rowFelder As Object In dtFelder.Rows
                Dim nr As Object = rowFelder("FeldName")
                Dim SelFeld As Boolean = False
                ' Selection columns are stored under the name UserDef in the row data.
                If nr = "Selektion1" OrElse _
                    nr = "Selektion2" OrElse _
                    nr = "Selektion3" OrElse _
                    nr = "Selektion4" OrElse _
                    nr = "Selektion5" OrElse _
                    nr = "Selektion6" OrElse _
                    nr = "Selektion7" OrElse _
                    nr = "Selektion8" OrElse _
                    nr = "Selektion9" OrElse _
                    nr = "Selektion10" OrElse _
                    nr = "Selektion11" OrElse _
                    nr = "Selektion12" Then
                    ' The mapping row is renamed in place, for example "Selektion10" becomes
                    ' "UserDef10" via Substring(9). The change persists in dtFelder, so later
                    ' addresses already see the UserDef name and skip this branch.
                    rowFelder("FeldName") = "UserDef" & nr.ToString.Substring(9, nr.ToString.Length - 9)
                End If

                ' A mapping applies only when an Outlook field is assigned and the address has a
                ' non-null value in that column.
                If rowFelder("OutlookFeld") IsNot Nothing AndAlso IsDBNull(rowFelder("OutlookFeld")) = False AndAlso _
               Row(rowFelder("FeldName")) IsNot Nothing AndAlso IsDBNull(Row(rowFelder("FeldName"))) = False Then

                    Select Case rowFelder("OutlookFeld")
                        Case "Anrede"
                            oCon.Title = Row(rowFelder("FeldName"))
                        Case "Nachname"
                            oCon.LastName = Row(rowFelder("FeldName"))
                        Case "Vorname"
                            oCon.FirstName = Row(rowFelder("FeldName"))
                        Case "Weitere Vornamen"
                            oCon.MiddleName = Row(rowFelder("FeldName"))
                        Case "Adresse geschäftlich: Strasse"
                            oCon.BusinessAddressStreet = Row(rowFelder("FeldName"))
                        Case "Adresse geschäftlich: PLZ"
                            oCon.BusinessAddressPostalCode = Row(rowFelder("FeldName"))
                        Case "Adresse geschäftlich: Ort"
                            oCon.BusinessAddressCity = Row(rowFelder("FeldName"))
                        Case "Adresse geschäftlich: Land"
                            Dim land As String
                            ' The country code "D" is written out as "Deutschland". Any other
                            ' value is copied unchanged.
                            If Row(rowFelder("FeldName")) = "D" Then
                                land = "Deutschland"
                            Else
                                land = Row(rowFelder("FeldName"))
                            End If
                            oCon.BusinessAddressCountry = land
                        Case "Adresse geschäftlich: Postfach"
                            oCon.BusinessAddressPostOfficeBox = Row(rowFelder("FeldName"))
                        Case "Telefon geschäftlich"
                            ' Every telephone, fax and mobile number passes through
                            ' TelFaxNrBearbeiten, so the two number options apply to all of them
                            ' alike.
                            Dim TelNr As String = TelFaxNrBearbeiten(Row(rowFelder("FeldName")))
                            oCon.BusinessTelephoneNumber = TelNr
                        Case "Fax geschäftlich"
                            Dim TelNr As String = TelFaxNrBearbeiten(Row(rowFelder("FeldName")))
                            oCon.BusinessFaxNumber = TelNr
                        Case "Adresse privat: Strasse"
                            oCon.HomeAddressStreet = Row(rowFelder("FeldName"))
                        Case "Adresse privat: PLZ"
                            oCon.HomeAddressPostalCode = Row(rowFelder("FeldName"))
                        Case "Adresse privat: Ort"
                            oCon.HomeAddressCity = Row(rowFelder("FeldName"))
                        Case "Adresse privat: Land"
                            Dim land As String
                            If Row(rowFelder("FeldName")) = "D" Then
                                land = "Deutschland"
                            Else
                                land = Row(rowFelder("FeldName"))
                            End If
                            oCon.HomeAddressCountry = land
                        Case "Adresse privat: Postfach"
                            oCon.HomeAddressPostOfficeBox = Row(rowFelder("FeldName"))
                        Case "Telefon privat"
                            Dim TelNr As String = TelFaxNrBearbeiten(Row(rowFelder("FeldName")))
                            oCon.HomeTelephoneNumber = TelNr
                        Case "Fax privat"
                            Dim TelNr As String = TelFaxNrBearbeiten(Row(rowFelder("FeldName")))
                            oCon.HomeFaxNumber = TelNr
                        Case "Weitere Adresse: Strasse"
                            oCon.OtherAddressStreet = Row(rowFelder("FeldName"))
                        Case "Weitere Adresse: PLZ"
                            oCon.OtherAddressPostalCode = Row(rowFelder("FeldName"))
                        Case "Weitere Adresse: Ort"
                            oCon.OtherAddressCity = Row(rowFelder("FeldName"))
                        Case "Weiter Adresse: Land"
                            Dim land As String
                            If Row(rowFelder("FeldName")) = "D" Then
                                land = "Deutschland"
                            Else
                                land = Row(rowFelder("FeldName"))
                            End If
                            oCon.OtherAddressCountry = land
                        Case "Weitere Adresse: Postfach"
                            oCon.OtherAddressPostOfficeBox = Row(rowFelder("FeldName"))
                        Case "Fax weiteres"
                            Dim TelNr As String = TelFaxNrBearbeiten(Row(rowFelder("FeldName")))
                            oCon.OtherFaxNumber = TelNr
                        Case "Telefon weiteres"
                            Dim TelNr As String = TelFaxNrBearbeiten(Row(rowFelder("FeldName")))
                            oCon.OtherTelephoneNumber = TelNr
                        Case "Firma"
                            oCon.CompanyName = Row(rowFelder("FeldName"))
                        Case "Mobiltelefon"
                            Dim TelNr As String = TelFaxNrBearbeiten(Row(rowFelder("FeldName")))
                            oCon.MobileTelephoneNumber = TelNr
                        Case "E-Mail"
                            oCon.Email1Address = Row(rowFelder("FeldName"))
                        ' Notes collect several mapped columns. Each one is appended to Body as a
                        ' heading line, the value, and a blank line.
                        Case "Notizen"
                            Dim outcast As String = rowFelder("FeldName")
                            If outcast.StartsWith("UserDef", StringComparison.Ordinal) Then
                                ' For "UserDef3" the number is "3". Its display label is looked up
                                ' per address subgroup (UnterGruppe, 0 when empty), and
                                ' "Selektion3" is used when no label exists.
                                Dim UserDefNummer As String = outcast.Substring(7, outcast.Length - 7)
                                Dim UserDefGruppe As String = Nothing

                                UserDefGruppe = CStr(Quatero.Basis.Datentypen.UtilInt.Convert(Row("UnterGruppe"), 0))

                                If UserDefNummer IsNot Nothing AndAlso UserDefGruppe IsNot Nothing Then
                                    Dim Bez As String = Allgemein.AdrConnect.SqlConnector.DLookUp("Bezeichnung", "AdressenUserdefBezeichnung", "Gruppe = " & UserDefGruppe & " AND Nummer = " & UserDefNummer)
                                    If Bez <> "" Then
                                        outcast = Bez
                                    Else
                                        outcast = "Selektion" & outcast.Substring(7, outcast.Length - 7)
                                    End If
                                End If
                            End If
                            SucheNach = Row(rowFelder("FeldName"))
                            outcast = outcast & ":" & vbCrLf & SucheNach & vbCrLf & vbCrLf
                            ' In VB, comparing a string to Nothing is also true for an empty
                            ' string, so columns with an empty value add no heading to the notes.
                            If SucheNach = Nothing Then outcast = ""
                            oCon.Body &= outcast
                        Case "Nicht zugewiesen"
                            Continue For
                    End Select

                End If

            Next

            'Sub Check Kontakt Umwandeln
            If cbKontakt.Checked Then
                Dim StrVar As String = ""
                dtKontakt = Allgemein.AdrConnect.SqlConnector.GetData("SELECT * FROM Telefon WHERE AdrNummer = " & Nummer & " AND AdrGruppe = " & Gruppe)
                If dtKontakt IsNot Nothing AndAlso IsDBNull(dtKontakt) = False AndAlso dtKontakt.Rows.Count <> 0 Then
                    oCon.Body &= "Kontakt:" & vbCrLf
                    Try
                        For Each rowKontakt As Object In dtKontakt.Rows
                            If IsDBNull(rowKontakt("Typ")) = False Then
                                Dim tabzeichen As String = vbTab
                                ' Types 2, 3 and 4 (Handy, Fax, eMail) get an extra tab to line up
                                ' with the longer type names.
                                If rowKontakt("Typ") = 2 Or rowKontakt("Typ") = 3 Or rowKontakt("Typ") = 4 Then tabzeichen &= vbTab
                                StrVar &= KontaktTyp(rowKontakt("Typ")) & tabzeichen & rowKontakt("Bezeichnung") & vbTab & vbTab & rowKontakt("Telefon") & vbCrLf
                            End If
                        Next
                        ' An exception in the listing, for example a Typ outside 0 to 5, is shown
                        ' in a message box, and the block ends without the collected lines.
                        oCon.Body &= StrVar & vbCrLf & vbCrLf
                    Catch ex As Exception
                        MsgBox(ex.ToString())
                    End Try
                End If
            End If

            ' These two fields are the lookup key searched at the start of the row, so they must
            ' be set before Save.
            oCon.Department = "KdNr: " & Row("Nummer")
            oCon.Hobby = Row("Gruppe")
            oCon.Save()
            Try
                ' Progress updates are wrapped so that a failing Invoke does not stop the export.
                ProgBar.Invoke(New ProgressBarIncrementValue(AddressOf ProgBarIncrementValue), New Object() {1})
                Dim Prozent As String = Math.Round(100 / ProgBar.Maximum * ProgBar.Value) & " %"
                lbProzent.Invoke(New LabelSetText(AddressOf lbProzentSetText), New Object() {Prozent})

                Dim Zaehler As String = ProgBar.Value & "/" & ProgBar.Maximum
                lbZaeler.Invoke(New LabelSetText(AddressOf lbZaelerSetText), New Object() {Zaehler})
            Catch ex As Exception
            End Try
            If FreischaltOutlookAdd <> -60 Then
                ' The check runs before the increment. After the tenth saved contact, anz is 9,
                ' the message appears and the form is closed.
                If anz >= 9 Then
                    EvrovanMsgBox.Show("Solange der Outlook Export nicht Registriert ist können Maximal 10 Adressen exportiert werden." & vbCrLf & "Der Outlook Export wird geschlossen.", EvrovanMsgBoxStyle.ButtonOKOnly)
                    Me.Close()
                End If
                anz += 1
            End If
        Next
        ' After the loop, or after an early exit, the form is reset to its idle state: labels are
        ' emptied, the panel is hidden, and the group box and button captions are restored.
        lbProzent.Invoke(New LabelSetText(AddressOf lbProzentSetText), New Object() {""})
        lbZaeler.Invoke(New LabelSetText(AddressOf lbZaelerSetText), New Object() {""})
        PanelProgress.Invoke(New PanelVisible(AddressOf PanelProgressVisible), New Object() {False})
        EvrovanGroupBox1.Invoke(New GroupBoxSetText(AddressOf EvrovanGroupBox1SetText), New Object() {"2. Felder zuordnen"})
        btnStart.Invoke(New Button(AddressOf btnStartSetText), "Export")
    End Sub

    ''' <summary>
    ''' Removes special characters first and then replaces the leading zero. In the reverse order, a
    ''' number such as "(0711)" would start with "(" and its zero would not be replaced.
    ''' </summary>
    Private Function TelFaxNrBearbeiten(ByVal _Nr As String)
        Dim Nr As String = PrepareTelFaxNr(_Nr)
        Nr = NullErsetzen(Nr)
        Return Nr
    End Function

    ''' <summary>
    ''' When enabled, a leading "0" is replaced by the text in txtNullErsatz. For example, "0711123"
    ''' with the replacement "0049" becomes "0049711123".
    ''' </summary>
    Private Function NullErsetzen(ByVal _Nr As String)
        If CBNullErsetzen.Checked = False Then Return _Nr
        Dim Outcast As String = _Nr
        Dim Nr As String = Mid(_Nr, 1, 1)
        Try
            ' The string-to-number comparison throws for a first character such as "+" or for an
            ' empty number. The catch then returns the number unchanged.
            If CStr(Nr) = 0 Then
                Outcast = txtNullErsatz.Text & _Nr.Substring(1, _Nr.Length - 1)
            End If
        Catch ex As Exception
            Return _Nr
        End Try
        Return Outcast
    End Function

    ''' <summary>
    ''' When enabled, keeps only digits and "+". For example, "+49 (711) 12-34" becomes
    ''' "+497111234".
    ''' </summary>
    Private Function PrepareTelFaxNr(ByVal _Nr As String)
        If Me.CBSonderzeichenErsetzen.Checked = False Then
            Return _Nr
        End If
        Dim PrepNummer As String = ""
        Dim Nummer As String
        Dim anz As Integer = _Nr.Length
        For i As Integer = 1 To anz
            Nummer = Mid(_Nr, i, 1)
            Select Case Nummer
                Case "0" To "9", "+"
                    PrepNummer &= Nummer
                Case Else
            End Select
        Next
        Return PrepNummer
    End Function
    ''' <summary>
    ''' Invoked on the UI thread by the worker. It adds the given step to the bar's current value.
    ''' </summary>
    Private Sub ProgBarIncrementValue(ByVal nValue As Integer)
        ProgBar.Value += nValue
    End Sub
    Private Sub PanelProgressVisible(ByVal nVisible As Boolean)
        PanelProgress.Visible = nVisible
    End Sub
    Private Sub lbProzentSetText(ByVal nText As String)
        lbProzent.Text = nText
    End Sub
    Private Sub lbZaelerSetText(ByVal nText As String)
        lbZaeler.Text = nText
    End Sub
    Private Sub EvrovanGroupBox1SetText(ByVal nText As String)
        EvrovanGroupBox1.Text = nText
    End Sub
    Private Sub btnStartSetText(ByVal nText As String)
        btnStart.Text = nText
    End Sub
    ''' <summary>
    ''' Delegate types for the Invoke calls in the worker. Each one matches the signature of one
    ''' setter above.
    ''' </summary>
    Private Delegate Sub Button(ByVal nText As String)
    Private Delegate Sub GroupBoxSetText(ByVal nText As String)
    Private Delegate Sub LabelSetText(ByVal nText As String)
    Private Delegate Sub PanelVisible(ByVal nVisible As Boolean)
    Private Delegate Sub ProgressBarIncrementValue(ByVal nValue As Integer)
    Private Delegate Sub lblZeitSet(ByVal nInt As Integer)
#End Region

    ''' <summary>
    ''' Only requests cancellation. The worker notices the request at the start of its next row.
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_BackgroundWorkerOutlook.IsBusy Then
            m_BackgroundWorkerOutlook.CancelAsync()
        End If
    End Sub

    ''' <summary>
    ''' Each option is saved as soon as it changes, under the same key and default that Load reads,
    ''' so the next session starts with the last choice.
    ''' </summary>
    Private Sub CBSonderzeichenErsetzen_CheckedChanged(sender As Object, e As EventArgs) Handles CBSonderzeichenErsetzen.CheckedChanged
        Registry.RegistryBool.SaveSetting(Registry.RegistrySection.ADR, "OESonderzErsetz", Me.CBSonderzeichenErsetzen.Checked, False)
    End Sub

    Private Sub CBNullErsetzen_CheckedChanged(sender As Object, e As EventArgs) Handles CBNullErsetzen.CheckedChanged
        Registry.RegistryBool.SaveSetting(Registry.RegistrySection.ADR, "OENullErsetz", CBNullErsetzen.Checked, False)
    End Sub

    Private Sub txtNullErsatz_TextChanged(sender As Object, e As EventArgs) Handles txtNullErsatz.TextChanged
        Registry.RegistryStr.SaveSetting(Registry.RegistrySection.ADR, "OUNullErsatz", Me.txtNullErsatz.Text, "0049")
    End Sub

    Private Sub cbKontakt_CheckedChanged(sender As Object, e As EventArgs) Handles cbKontakt.CheckedChanged
        Registry.RegistryBool.SaveSetting(Registry.RegistrySection.ADR, "OEKontakt", cbKontakt.Checked, False)
    End Sub
End Class
