' Drives the navigation tree of an address window: it runs searches, fills the TreeView with one
' root node per address and one child node per detail area, and swaps the header and detail
' subforms of the owning AdrMain when nodes are chosen. Results from SucheStarten or ShowAdressen
' go to BaumAufbauenStarten, which hands the list to a BackgroundWorker whose GenerateBaum sends
' every tree change back to the UI thread through Control.Invoke. Node names follow the pattern
' "<Nummer>_<AdressDetail name>", and GetNodeInformation splits them so click handlers can pick
' the matching detail form in ShowDetailForm. The selected address (m_SelAdresse), the node key to
' reselect (m_LastSelNodeKey) and a pending property request (m_AdrNodeAktiv) are shared between
' the UI handlers and the tree build. LoadVorgabewerte must run before the first build because it
' supplies the view mode, font and counting options that GenerateBaum reads.
Imports System.ComponentModel
Imports System.Drawing.Text
Imports Belletra.Adressen.Allgemein
Imports Quatero.Basis
Imports Belletra.Basis.Constants
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Belletra.Basis.Logging
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Vorgaben
Imports Belletra.Export
Imports Quatero.Basis.WPF

''' <summary>
''' Controller bound to one AdrMain window; its TreeView trvNavigation becomes m_Baum, and the
''' WithEvents fields below tie this class to the form's close event and the tree's mouse and
''' selection events.
''' </summary>
Public Class AdrBaum

#Region "Konstanten"
    ''' <summary>
    ''' Image key and also node text of the KIS child node; BaumAufklappen collapses nodes with this
    ''' text and SetAdresseInStatus leaves nodes with this image untouched when it marks an address
    ''' as being edited.
    ''' </summary>
    Private Const IMAGE_KEY_KIS As String = "KIS"
    ''' <summary>
    ''' Second image key that SetAdresseInStatus excludes from the edit icon; GenerateBaum in this
    ''' class never assigns it itself.
    ''' </summary>
    Private Const IMAGE_KEY_KD As String = "KD"
    ''' <summary>
    ''' Registry value names for the "recently opened" lists; each is paired with a RegistrySection
    ''' chosen by group (Kunde, Lieferant, otherwise Personal) in SucheStarten, ShowAdressen and
    ''' CreatePopUpMenue.
    ''' </summary>
    Public Const LAST_ADRESSE_KEY As String = "letzterKunde"
    Public Const LAST_PERSONAL_KEY As String = "letztesPersonal"
    Public Const LAST_LIEFERANT_KEY As String = "letzterLieferant"
#End Region

#Region "KlassenVariables"
    ''' <summary>
    ''' Builds the tree off the UI thread; WithEvents connects DoWork and RunWorkerCompleted below,
    ''' and cancellation support is switched on in BaumAufbauenStarten before any CancelAsync call.
    ''' </summary>
    Private WithEvents m_BackgroundWorkerBaum As New BackgroundWorker
    ''' <summary>
    ''' WithEvents so FormClosed can stop a running tree build; replacing the reference through the
    ''' AdrMain property moves the handler to the new form.
    ''' </summary>
    Private WithEvents m_AdrMain As AdrMain
    ''' <summary>
    ''' WithEvents wiring for MouseDown, AfterSelect and NodeMouseClick; GenerateBaum touches it
    ''' only through Invoke.
    ''' </summary>
    Private WithEvents m_Baum As TreeView
    ''' <summary>
    ''' Address group used for searches, image keys, registry sections and SQL; ShowAdressen
    ''' overwrites it with the group of each address it processes.
    ''' </summary>
    Private m_Gruppe As AdrGruppe
    Private m_ProgrammModulModus As ProgrammModulModusTyp
    ''' <summary>
    ''' Chooses between the flag-driven node set (only active properties) and the full node set in
    ''' GenerateBaum, and gates the "Hinzufügen" submenu in CreatePopUpMenue.
    ''' </summary>
    Private m_AdressBaumEingenschaftenAnsicht As AdressBaumEingenschaftenAnsicht
    ''' <summary>
    ''' When True, root node text comes from AdrVorgabeAdrBaumText instead of "Nummer SuchName Ort".
    ''' </summary>
    Private m_AdressBaumIndividuellerText As Boolean
    Private m_AdressBaumAnsicht As AdressBaumAnsicht
    Private m_AdressBaumFont As Font
    ''' <summary>
    ''' When True, SucheStarten puts every hit straight into the tree; when False, zero or several
    ''' hits open a selection dialog first.
    ''' </summary>
    Private m_AdressBaumSuchergebnisse As Boolean
    Private m_EingabeBearbeiterErzwingen As Boolean
    Private m_AdressInfoTextFont As Font
    Private m_AdressInfoTextColor As Color
    Private m_SuchFelderOption As AdrConnect.AdrSuchFelderOption
    ''' <summary>
    ''' When True, the count label is updated after each address as "i/n Sätze"; when False it is
    ''' set once at the start of a build.
    ''' </summary>
    Private m_AdressenHochzählen As Boolean
    ''' <summary>
    ''' Last list handed to a tree build, replaced on every BaumAufbauenStarten call.
    ''' </summary>
    Private m_SelAdressen As New AdresseBaumCollection
    ''' <summary>
    ''' Address whose header form is showing; set only in ShowKopfForm and checked for Nothing by
    ''' most popup handlers before they act.
    ''' </summary>
    Private m_SelAdresse As Adresse
    ''' <summary>
    ''' One-shot request from EigenschaftHinzufügen: flags set here are merged into the matching
    ''' address during the next GenerateBaum, which then clears the field.
    ''' </summary>
    Private m_AdrNodeAktiv As AdresseBaum
    ''' <summary>
    ''' Key such as "4711_Notizen" written by ShowAdressKopfAndDetails; AddSubNodeToBaum and
    ''' GenerateBaumAnlegen select the node with this name so the previous detail area stays
    ''' selected across rebuilds.
    ''' </summary>
    Private m_LastSelNodeKey As String

    ''' <summary>
    ''' Callback signatures handed to AdressAnzeigeSpeicher so it can either repeat a stored search
    ''' term or redisplay a stored address list.
    ''' </summary>
    Public Delegate Sub DelSucheStarten(SuchBegriff As String)
    Public Delegate Sub DelShowAdressen(adrs As AdresseCollection)

#End Region

#Region "Constructors"
    ''' <summary>
    ''' The fields are assigned before LoadVorgabewerte because it reads m_AdrMain and the Gruppe
    ''' property to set AdrMain.UngenaueSuche.
    ''' </summary>
    Public Sub New(ByVal nGruppe As AdrGruppe, ByVal nAdrMain As AdrMain)
        m_Gruppe = nGruppe
        m_AdrMain = nAdrMain
        m_Baum = nAdrMain.trvNavigation
        m_ProgrammModulModus = App.ProgrammModus.ProgrammModulModus

        LoadVorgabewerte()

        m_Baum.ImageList = New ImageList
        ' The tree uses the shared menu image list, so every image key passed in GenerateBaum must
        ' exist there; the "Lieferanten" image added below goes into whichever list this property
        ' returned.
        m_Baum.ImageList = App.Bilder.ImageListMenueImage
        ' The cross-thread check is off only for this single Images.Add and is restored
        ' immediately, so the worker thread must still reach the tree through Invoke.
        Control.CheckForIllegalCrossThreadCalls = False
        m_Baum.ImageList.Images.Add("Lieferanten", My.Resources.Lieferanten_32)
        Control.CheckForIllegalCrossThreadCalls = True
    End Sub
#End Region

#Region "Form"
    Private Sub m_AdrMain_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles m_AdrMain.FormClosed
        ' Only requests cancellation; GenerateBaum polls CancellationPending once per address, so
        ' the build stops at the start of the next address rather than instantly.
        If m_BackgroundWorkerBaum.IsBusy Then m_BackgroundWorkerBaum.CancelAsync()
    End Sub
#End Region

#Region "Suche/Anzeige Adresse(n)"
    ''' <summary>
    ''' Runs a search for the current group and either shows a selection dialog or builds the tree
    ''' directly. The dialog path is taken when m_AdressBaumSuchergebnisse is False and the hit
    ''' count is 0 or greater than 1; for example 3 hits open the dialog, 1 hit builds the tree.
    ''' With the setting True, 3 hits become 3 root nodes.
    ''' </summary>
    Sub SucheStarten(SuchBegriff As String)
        m_AdrMain.Cursor = Cursors.WaitCursor
        Dim adrList = AdrConnect.DatenSucheBaumResultAdressObjects(SuchBegriff, m_Gruppe, m_SuchFelderOption)
        If Not m_AdressBaumSuchergebnisse AndAlso Not adrList Is Nothing AndAlso (adrList.Count > 1 Or adrList.Count = 0) Then
            ' Flag on AdrConnect is raised before the multi-select dialog opens; the direct tree
            ' path below lowers it at its end.
            AdrConnect.BeimAnlegenNeueMainform = True
            Dim adrs = Adresse.SuchenMehrfachAuswahl(m_Gruppe, SuchBegriff, True, True)
            If Not adrs Is Nothing Then
                ' The search box is cleared only when the user picked at least one address; a
                ' Nothing result (dialog closed without choice) skips ShowAdressen entirely.
                If adrs.Count > 0 Then m_AdrMain.txtSucheBegriff.Text = ""
                m_AdrMain.ShowAdressen(adrs)
            End If
            m_AdrMain.Cursor = Cursors.Default
        Else
            ' Stores the term so LetzteSuchAuswahlAnzeigen can repeat this search after a delete,
            ' merge or property change.
            AdressAnzeigeSpeicher.SuchbegirffSpeichern(SuchBegriff, m_Gruppe)
            If Not adrList Is Nothing AndAlso adrList.Count > 0 Then
                Dim adrBaumAnzeigePushNotification As Boolean = RegistryBool.GetSetting(RegistrySection.Allgemein, "Adr_Meldung_Anzeigen", False)
                ' Only the first hit's Meldung is shown as a push notification, and here it
                ' appears whenever that text is not empty.
                If Not Datentypen.UtilString.IsStringLeer(adrList.ElementAt(0).Meldung) Then
                    clsPushNotification.showPushInfo($"Meldung bei Kunde:{vbNewLine}{vbNewLine}{adrList.ElementAt(0).Meldung}", 10)
                End If
                Dim defaultSelOption As BelleTra.Adressen.Allgemein.AdrInput_SelEinAusBlenden.SelPanelOption = BelleTra.Adressen.Allgemein.AdrInput_SelEinAusBlenden.SelPanelOption.SchnellSuche
                Dim AdrLetzteAufrufe As PopUpLetzteAufrufe
                ' Registry section and key follow the group: Kunde and Lieferant have their own,
                ' every other group falls to the Personal section.
                If m_Gruppe = AdrGruppe.Kunde Then
                    AdrLetzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.AdressenKunde, AdrBaum.LAST_ADRESSE_KEY)
                ElseIf m_Gruppe = AdrGruppe.Lieferant Then
                    AdrLetzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.AdressenLieferant, AdrBaum.LAST_LIEFERANT_KEY)
                Else
                    AdrLetzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.AdressenPersonal, AdrBaum.LAST_PERSONAL_KEY)
                End If
                ' Only the first hit enters the recently-opened list, even when several hits are
                ' shown.
                AdrLetzteAufrufe.AddElement(Datentypen.UtilString.NZ(adrList.ElementAt(0).Nummer))
            End If
            ' Called even for an empty list, which still clears the tree and resets the count
            ' label.
            BaumAufbauenStarten(adrList)
            m_AdrMain.Cursor = Cursors.Default
            AdrConnect.BeimAnlegenNeueMainform = False
        End If
    End Sub

    ''' <summary>
    ''' Shows a given address set in the tree. Each address is reloaded as an AdresseBaum so
    ''' GenerateBaum has its property flags and counts; m_Gruppe ends as the group of the last
    ''' address, e.g. two Kunden followed by one Lieferant leave m_Gruppe at Lieferant, which then
    ''' drives image keys, registry sections and the popup menu.
    ''' </summary>
    Sub ShowAdressen(adrs As AdresseCollection)
        m_AdrMain.Cursor = Cursors.WaitCursor
        Dim adrList As New AdresseBaumCollection
        Dim adrNode As AdresseBaum

        For Each adr As Allgemein.Adresse In adrs
            adrNode = New AdresseBaum(adr.Nummer, adr.Gruppe)
            m_Gruppe = adr.Gruppe
            adrNode.Nachlesen()
            ' Unlike SucheStarten, notes here are shown only when the registry option
            ' "Adr_Meldung_Anzeigen" is on, and one note is shown per address that has a message.
            Dim adrBaumAnzeigePushNotification As Boolean = RegistryBool.GetSetting(RegistrySection.Allgemein, "Adr_Meldung_Anzeigen", False)
            If adrBaumAnzeigePushNotification AndAlso Not Datentypen.UtilString.IsStringLeer(adrNode.Meldung) Then
                clsPushNotification.showPushInfo($"Meldung bei Kunde:{vbNewLine}{vbNewLine}{adrNode.Meldung}", 10)
            End If

            ' An address whose SuchName is still Nothing after Nachlesen is left out of the tree.
            If Not adrNode.SuchName Is Nothing Then
                adrList.Add(adrNode)
            End If
        Next
        ' Records the filtered list so LetzteSuchAuswahlAnzeigen can redisplay exactly these nodes
        ' later.
        AdressAnzeigeSpeicher.AuswahlSpeichern(adrList, m_Gruppe)
        If Not adrs Is Nothing AndAlso adrs.Count > 0 Then
            Dim AdrLetzteAufrufe As PopUpLetzteAufrufe
            If m_Gruppe = AdrGruppe.Kunde Then
                AdrLetzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.AdressenKunde, AdrBaum.LAST_ADRESSE_KEY)
            ElseIf m_Gruppe = AdrGruppe.Lieferant Then
                AdrLetzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.AdressenLieferant, AdrBaum.LAST_LIEFERANT_KEY)
            Else
                AdrLetzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.AdressenPersonal, AdrBaum.LAST_PERSONAL_KEY)
            End If
            ' The recently-opened entry comes from the unfiltered input, so it is the first
            ' address given even if that one was dropped above.
            AdrLetzteAufrufe.AddElement(Datentypen.UtilString.NZ(adrs.ElementAt(0).Nummer))
        End If
        BaumAufbauenStarten(adrList)
        m_AdrMain.Cursor = Cursors.Default
    End Sub

    Public Sub LetzteSuchAuswahlAnzeigen()
        ' Lets AdressAnzeigeSpeicher decide whether the last action was a search or a list and
        ' replay it through the matching callback; used after delete, merge and property additions
        ' to rebuild the tree.
        AdressAnzeigeSpeicher.LetzteSuchAuswahlAnzeigen(New DelSucheStarten(AddressOf SucheStarten), New DelShowAdressen(AddressOf ShowAdressen), m_Gruppe)
    End Sub

#End Region

#Region "AdresseAnlegen"

    ''' <summary>
    ''' Creates an empty address record and switches the window to its creation tree. False is
    ''' returned only when AnlegenLeerSatz fails; every other path returns True, including after the
    ''' number-pool warning.
    ''' </summary>
    Public Function AdresseAnlegen() As Boolean
        Dim Adr As New Adresse
        Dim MAText As String

        Adr.Gruppe = m_Gruppe
        If Adr.AnlegenLeerSatz() Then
            ' This also sets m_LastSelNodeKey to "<Nummer>_Grunddaten", which GenerateBaumAnlegen
            ' then uses to select that child node.
            ShowAdressKopfAndDetails(Adr, AdressDetail.Grunddaten)
            GenerateBaumAnlegen(Adr.Nummer)
            If GlobalVar.FenraRaBuchhandlungModusAktiv Then
                ' The pool warning applies only in FenraRaBuchhandlungModusAktiv mode and only
                ' once the minimum count of free alpha customer numbers has been reached.
                If Nummernkreise.MinAnzahlVerfügbareAlphaKundenNrErreicht Then
                    MAText = VorgabeStr.GetVorgabewert("Alpha_MailEmpf_AdrNrPool", "")
                    Logging.Anlegen("Hinweis AdrNr Pool leert sich", LibrasModul.Adressen)
                    ' The first button ("Ok") maps to Yes and the second ("eMail an Zentrale") to
                    ' No, so No is the answer that sends the mail.
                    If EvrovanMsgBox.Show("Es befinden sich noch " & Nummernkreise.AnzahlVerfügbareAlphaKundenNr & " Kundennummern im Adressnummernpool!", EvrovanMsgBoxStyle.ButtonYesNo, "Ok", "eMail an Zentrale", "Adressnummernpool") = EvrovanMsgBoxResult.EvrovanNo Then
                        ' The built-in SMTP client is used only when both SMTP flags are set;
                        ' otherwise a mailto URI hands recipient MAText to the default mail
                        ' program.
                        If GlobalVar.SMTPCLIENT_Aktiv AndAlso GlobalVar.SMTPCLIENT_LOCAL_SchnittstelleAktiv Then
                            Dim Text As String = VorgabeStr.GetVorgabewert("Alpha_MailText_AdrNrPool", "Wir brauchen neue Adressnummern.")
                            SMTPClient.sendMailEdit(MAText, "", Text, "", "", Nothing, True, True)
                        Else
                            Process.Start(String.Format("mailto:{0}", MAText))
                        End If
                    End If
                    Return True
                Else
                    Return True
                End If
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function
#End Region

#Region "Aufbau Baum"
    ''' <summary>
    ''' Starts a tree build for the given list. A running build is cancelled and the UI thread keeps
    ''' pumping messages with DoEvents until the worker ends; the worker blocks in Control.Invoke
    ''' waiting for the UI thread, so a plain blocking wait here would never return.
    ''' </summary>
    Private Sub BaumAufbauenStarten(ByVal adrList As AdresseBaumCollection)
        m_SelAdressen = adrList
        ' Cancellation support must be on before CancelAsync, which otherwise throws
        ' InvalidOperationException.
        m_BackgroundWorkerBaum.WorkerSupportsCancellation = True
        If m_BackgroundWorkerBaum.IsBusy Then
            m_BackgroundWorkerBaum.CancelAsync()
            While (m_BackgroundWorkerBaum.IsBusy)
                Application.DoEvents()
            End While
        End If
        ' Invoke needs a window handle, so without one the tree is neither cleared nor rebuilt;
        ' the header and detail forms below are still shown.
        If m_Baum.IsHandleCreated Then
            m_Baum.Nodes.Clear()
            m_Baum.Font = m_AdressBaumFont
            ' RunWorkerAsync throws if the worker is busy; the wait loop above guarantees it is
            ' idle here.
            m_BackgroundWorkerBaum.RunWorkerAsync(adrList)
        End If
        ' The first address's header and last used detail form are shown right away on the UI
        ' thread, while the worker is still filling the tree.
        If adrList.Count > 0 Then ShowAdressKopfAndDetails(adrList.ElementAt(0))
    End Sub

    Private Sub nBackgroundWorkerBaum_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles m_BackgroundWorkerBaum.DoWork
        ' Runs on the worker thread; the list arrives through e.Argument rather than
        ' m_SelAdressen.
        Dim BaumAufbauList As AdresseBaumCollection = e.Argument
        GenerateBaum(BaumAufbauList)
    End Sub

    Private Sub m_BackgroundWorkerBaum_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles m_BackgroundWorkerBaum.RunWorkerCompleted
        ' Rebuilt nodes carry normal icons, so when the window is in edit status the edit icons
        ' are applied again once the build ends or stops.
        If Not m_AdrMain Is Nothing AndAlso m_AdrMain.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten Then
            SetAdresseInStatus(AdressenuebersichtStatus.Bearbeiten)
        End If
    End Sub
    ''' <summary>
    ''' Executed on the UI thread via Invoke; the root key is the address number as text, and the
    ''' tag keeps the original image key so SetAdresseInStatus can restore it after editing.
    ''' </summary>
    Private Sub AddNodeToBaum(ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal selectedImageKey As String, ByVal adrBaumTag As AdrBaumTag)
        Dim Node As TreeNode = m_Baum.Nodes.Add(key, text, imageKey, selectedImageKey)
        Node.Tag = adrBaumTag
    End Sub
    ''' <summary>
    ''' Finds the parent by key; with several roots of the same key Nodes(key) returns the first. A
    ''' child whose name equals m_LastSelNodeKey, e.g. "4711_Notizen", becomes the selected node,
    ''' keeping the user's detail area across rebuilds.
    ''' </summary>
    Private Sub AddSubNodeToBaum(ByVal ParentNodename As String, ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal selectedImageKey As String, ByVal adrBaumTag As AdrBaumTag)
        Dim Node As TreeNode = m_Baum.Nodes(ParentNodename).Nodes.Add(key, text, imageKey, selectedImageKey)
        Node.Tag = adrBaumTag
        If Not m_LastSelNodeKey Is Nothing AndAlso Node.Name = m_LastSelNodeKey Then
            m_Baum.SelectedNode = Node
        End If
    End Sub

    ''' <summary>
    ''' Attaches a node built on the worker thread, together with its children, under the root with
    ''' the given key.
    ''' </summary>
    Private Sub AddSubNodeToBaumByNode(ByVal ParentNodename As String, ByVal Node As TreeNode)
        m_Baum.Nodes(ParentNodename).Nodes.Add(Node)
    End Sub

    Private Sub ExpandBaumNode(ByVal NodeKey As String)
        m_Baum.Nodes(NodeKey).Expand()
    End Sub

    Private Sub ExpandAllBaum()
        m_Baum.ExpandAll()
    End Sub

    Private Sub CollapseNodeBaum(ByVal Node As TreeNode)
        Node.Collapse()
    End Sub

    ''' <summary>
    ''' Delegate types matching the helper methods so they can be passed to Control.Invoke with an
    ''' argument array.
    ''' </summary>
    Private Delegate Sub TreeViewAddNode(ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal selectedImageKey As String, ByVal adrBaumTag As AdrBaumTag)
    Private Delegate Sub TreeViewAddSubNode(ByVal ParentNodename As String, ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal selectedImageKey As String, ByVal adrBaumTag As AdrBaumTag)
    Private Delegate Sub TreeViewAddSubNodeByNode(ByVal ParentNodename As String, ByVal Node As TreeNode)

    Private Delegate Sub TreeViewExpand(ByVal NodeKey As String)
    Private Delegate Sub TreeViewExpandAll()
    Private Delegate Sub TreeViewCollapseNode(ByVal Node As TreeNode)
    Private Delegate Sub BindingNavigatorSetLabelText(text As String)
    Private Delegate Sub BindingNavigatorSetButtonSucheAbbrechenVisible(Visible As Boolean)

    Private Sub SetBNavLabeText(text As String)
        ' Writes to the "lblAnzahl" item of the binding navigator; called only through Invoke from
        ' the worker.
        m_AdrMain.bNavAdressen.Items("lblAnzahl").Text = text
    End Sub

    Private Sub SetBNavButtonSucheAbbrechenVisible(Visible As Boolean)
        m_AdrMain.btnSucheAbbrechen.Visible = Visible
    End Sub

    ''' <summary>
    ''' Worker-thread body of a tree build. Per address it checks both stop conditions, adds the
    ''' root plus Grunddaten and Konto, then the detail nodes chosen by view mode, Light
    ''' registration and group, optionally a Filialen subtree and a KIS node, and updates the
    ''' counter. Only a run that finishes the loop sets the final count label and expands the tree.
    ''' </summary>
    Private Sub GenerateBaum(ByVal adrList As AdresseBaumCollection)
        Dim ImageKey As String = ""
        ' Image key for roots; any group other than the three listed leaves it empty.
        If m_Gruppe = AdrGruppe.Kunde Then
            ImageKey = "Adressen"
        ElseIf m_Gruppe = AdrGruppe.Lieferant Then
            ImageKey = "Lieferanten"
        ElseIf m_Gruppe = AdrGruppe.Personal Then
            ImageKey = "Personal"
        End If
        ' Resets the abort flag so a click during an earlier build does not stop this one.
        m_AdrMain.SucheAbbrechenClicked = False
        m_AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), New Object() {True})
        If Not m_AdressenHochzählen Then
            ' Without counting up, the total is shown once here, e.g. "12 Sätze".
            m_AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetLabelText(AddressOf SetBNavLabeText), New Object() {adrList.Count & " Sätze"})
        End If
        Dim i As Integer
        Dim kdDienste As TreeNode
        Dim SatzAnzText As String
        For Each adr As AdresseBaum In adrList
            ' Two ways to stop: CancellationPending from a new build or closing the form, and the
            ' user's abort button; both hide the button and return without final label or
            ' expansion.
            If m_BackgroundWorkerBaum.CancellationPending Then
                m_AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), New Object() {False})
                Return
            End If
            If m_AdrMain.SucheAbbrechenClicked Then
                ' Sets CancellationPending as well, so the worker's state matches a user abort.
                m_BackgroundWorkerBaum.CancelAsync()
                m_AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), New Object() {False})
                Return
            End If
            Dim AdrInfo As String
            ' Root text is either the configured template or "Nummer SuchName" plus " Ort" when
            ' Ort is not empty; Nummer 4711, SuchName "Muster", Ort "Bonn" gives "4711 Muster
            ' Bonn", with empty Ort just "4711 Muster".
            If m_AdressBaumIndividuellerText Then
                AdrInfo = AdrVorgabeAdrBaumText.GetVorgabeAdressBaumText(adr)
            Else
                AdrInfo = adr.Nummer & " " & adr.SuchName & IIf(Datentypen.UtilString.IsStringLeer(adr.Ort), "", " " & adr.Ort)
            End If

            ' Root key is only the number, so GetNodeInformation returns Nummer with NodeName
            ' Nothing; child keys append "_" and an AdressDetail member name, so "4711_Konto"
            ' later dispatches to AdressDetail.Konto.
            m_Baum.Invoke(New TreeViewAddNode(AddressOf AddNodeToBaum), {CStr(adr.Nummer), AdrInfo, ImageKey, ImageKey, New AdrBaumTag(adr.Nummer, m_Gruppe, ImageKey)})
            m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Grunddaten", "Grunddaten", "Haus2D", "Haus2D", New AdrBaumTag(adr.Nummer, m_Gruppe, "Haus2D")})
            m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Konto", "Konto/Vorgaben", "Bank", "Bank", New AdrBaumTag(adr.Nummer, m_Gruppe, "Bank")})

            If GlobalVar.LiBraSRegistierung.Light Then
            End If
            ' Flag-driven mode: apart from Grunddaten, Konto and a few always-present nodes, a
            ' child node appears only when its property flag on the address is set.
            If m_AdressBaumEingenschaftenAnsicht = AdressBaumEingenschaftenAnsicht.NurAktiveAdressEigenschaften Then
                ' A pending request from EigenschaftHinzufügen is merged into the matching address
                ' (same number and group); flags are only switched on, never off, and the request
                ' is cleared so it affects a single build.
                If Not m_AdrNodeAktiv Is Nothing Then
                    If m_AdrNodeAktiv.Nummer = adr.Nummer AndAlso m_AdrNodeAktiv.Gruppe = adr.Gruppe Then
                        If m_AdrNodeAktiv.KontaktAktiv Then adr.KontaktAktiv = m_AdrNodeAktiv.KontaktAktiv
                        If m_AdrNodeAktiv.NotizenAktiv Then adr.NotizenAktiv = m_AdrNodeAktiv.NotizenAktiv
                        If m_AdrNodeAktiv.EmailAdressenAktiv Then adr.EmailAdressenAktiv = m_AdrNodeAktiv.EmailAdressenAktiv
                        If m_AdrNodeAktiv.SelektionAktiv Then adr.SelektionAktiv = m_AdrNodeAktiv.SelektionAktiv
                        If m_AdrNodeAktiv.StatistikAktiv Then adr.StatistikAktiv = m_AdrNodeAktiv.StatistikAktiv
                        If m_AdrNodeAktiv.InteressenAktiv Then adr.InteressenAktiv = m_AdrNodeAktiv.InteressenAktiv
                        If m_AdrNodeAktiv.HyperlinksAktiv Then adr.HyperlinksAktiv = m_AdrNodeAktiv.HyperlinksAktiv
                        If m_AdrNodeAktiv.AdressGroßeAnschriftAktiv Then adr.AdressGroßeAnschriftAktiv = m_AdrNodeAktiv.AdressGroßeAnschriftAktiv
                        If m_AdrNodeAktiv.AdressUnteradressenAktiv Then adr.AdressUnteradressenAktiv = m_AdrNodeAktiv.AdressUnteradressenAktiv
                        If m_AdrNodeAktiv.RechnungAktiv Then adr.RechnungAktiv = m_AdrNodeAktiv.RechnungAktiv
                        If adr.Gruppe = AdrGruppe.Kunde Then
                            If m_AdrNodeAktiv.ReservierungAktiv Then adr.ReservierungAktiv = m_AdrNodeAktiv.ReservierungAktiv
                        Else
                            adr.ReservierungAktiv = False
                        End If
                        If m_AdrNodeAktiv.ReservierungAktiv Then adr.ReservierungAktiv = m_AdrNodeAktiv.ReservierungAktiv
                        If m_AdrNodeAktiv.KasseAktiv Then adr.KasseAktiv = m_AdrNodeAktiv.KasseAktiv
                        If m_AdrNodeAktiv.AboAktiv Then adr.AboAktiv = m_AdrNodeAktiv.AboAktiv
                        If m_AdrNodeAktiv.BestellungAktiv Then adr.BestellungAktiv = m_AdrNodeAktiv.BestellungAktiv
                        m_AdrNodeAktiv = Nothing
                    End If
                End If
                ' Light registration shows a reduced set in which Bestellungen is added for every
                ' address.
                If GlobalVar.LiBraSRegistierung.Light Then
                    If adr.AdressGroßeAnschriftAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_GrossesAdressFeld", "GrossesAdressFeld", "Adressfeld", "Adressfeld", New AdrBaumTag(adr.Nummer, m_Gruppe, "Adressfeld")})
                    If adr.RechnungAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Faktura", "Rechnung/Faktura" & adr.GetRechnungenAnzahlNodeText(), "Bearbeiten", "Bearbeiten", New AdrBaumTag(adr.Nummer, m_Gruppe, "Bearbeiten")})
                    If adr.KasseAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Kasse", "Kasse" & adr.GetKasseAnzahlNodeText(), "Kasse", "Kasse", New AdrBaumTag(adr.Nummer, m_Gruppe, "Kasse")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Bestellungen", "Bestellungen" & adr.GetBestellungAnzahlNodeText(), "Lieferanten", "Lieferanten", New AdrBaumTag(adr.Nummer, m_Gruppe, "Lieferanten")})
                    If Not GlobalVar.LiBraSRegistierung.Light Then
                        If adr.BestellungAktiv And adr.Gruppe = AdrGruppe.Lieferant Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Bestellungen", "Bestellungen" & adr.GetBestellungAnzahlNodeText(), "Lieferanten", "Lieferanten", New AdrBaumTag(adr.Nummer, m_Gruppe, "Lieferanten")})
                    End If
                    If adr.Gruppe = AdrGruppe.Personal Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Kassierungen", "Kassierungen", "Kasse", "Kasse", New AdrBaumTag(adr.Nummer, m_Gruppe, "Kasse")})
                Else
                    ' Full registration: each area depends on its flag, while Nachricht and
                    ' Statistik are always added and Kundenkarten Punkte depends on a global
                    ' setting instead.
                    If adr.KontaktAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Kontakt", "Kontakt" & adr.GetKontakteAnzahlNodeText(), "Benutzer", "Benutzer", New AdrBaumTag(adr.Nummer, m_Gruppe, "Benutzer")})
                    If adr.EmailAdressenAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_EmailAdressen", "Email Adressen", "Outlook", "Outlook", New AdrBaumTag(adr.Nummer, m_Gruppe, "Outlook")})

                    If adr.NotizenAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Notizen", "Notizen" & adr.GetNotizAnzahlNodeText(), "Notizblock", "Notizblock", New AdrBaumTag(adr.Nummer, m_Gruppe, "Notizblock")})
                    If GlobalVar.KundenkartenPunkte_Aktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_KundenkartenPunkte", "Kundenkarten Punkte", "Arbeiter", "Arbeiter", New AdrBaumTag(adr.Nummer, m_Gruppe, "Arbeiter")})
                    If adr.SelektionAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Selektion", "Selektion", "Eigenschaften", "Eigenschaften", New AdrBaumTag(adr.Nummer, m_Gruppe, "Eigenschaften")})
                    If adr.InteressenAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Interessen", "Interessen", "Legende", "Legende", New AdrBaumTag(adr.Nummer, m_Gruppe, "Legende")})
                    If adr.HyperlinksAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Hyperlinks", "Hyperlinks" & adr.GetHyperlinksAnzahlNodeText(), "Hyperlink", "Hyperlink", New AdrBaumTag(adr.Nummer, m_Gruppe, "Hyperlink")})
                    If adr.DokumenteAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Dokumente", "Dokumente" & adr.GetDokumenteAnzahlNodeText(), "Dokumente1", "Dokumente1", New AdrBaumTag(adr.Nummer, m_Gruppe, "Dokumente1")})
                    If adr.AdressGroßeAnschriftAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_GrossesAdressFeld", "GrossesAdressFeld", "Adressfeld", "Adressfeld", New AdrBaumTag(adr.Nummer, m_Gruppe, "Adressfeld")})
                    If adr.TexteAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Texte", "Texte", "Textbox", "Textbox", New AdrBaumTag(adr.Nummer, m_Gruppe, "Textbox")})
                    If adr.AdressUnteradressenAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_UnterAdressen", "UnterAdressen" & adr.GetUnteradressenAnzahlNodeText(), "UnterAdresse", "UnterAdresse", New AdrBaumTag(adr.Nummer, m_Gruppe, "UnterAdresse")})
                    If adr.RechnungAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Faktura", "Rechnung/Faktura" & adr.GetRechnungenAnzahlNodeText(), "Bearbeiten", "Bearbeiten", New AdrBaumTag(adr.Nummer, m_Gruppe, "Bearbeiten")})
                    If adr.ReservierungAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Reservierung", "Reservierung" & adr.GetReservierungenAnzahlNodeText(), "Reservierung", "Reservierung", New AdrBaumTag(adr.Nummer, m_Gruppe, "Reservierung")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Nachricht", "Nachricht", "E-Mail", "E-Mail", New AdrBaumTag(adr.Nummer, m_Gruppe, "E-Mail")})
                    If adr.KasseAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Kasse", "Kasse" & adr.GetKasseAnzahlNodeText(), "Kasse", "Kasse", New AdrBaumTag(adr.Nummer, m_Gruppe, "Kasse")})
                    If adr.AboAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Abo", "Abo" & adr.GetAboAnzahlNodeText(), "Abo", "Abo", New AdrBaumTag(adr.Nummer, m_Gruppe, "Abo")})
                    If Not GlobalVar.LiBraSRegistierung.Light Then
                        If adr.BestellungAktiv And adr.Gruppe = AdrGruppe.Lieferant Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Bestellungen", "Bestellungen" & adr.GetBestellungAnzahlNodeText(), "Lieferanten", "Lieferanten", New AdrBaumTag(adr.Nummer, m_Gruppe, "Lieferanten")})
                        If adr.Gruppe = AdrGruppe.Lieferant Then
                            ' ISBN prefixes appear only for suppliers and only when the
                            ' Verlagszusammenschluss feature is active.
                            If GlobalVar.DotNetAktiv_Verlagszusammenschluss Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_ISBNPraefixe", "ISBN Präfixe", "Bearbeiten", "Bearbeiten", New AdrBaumTag(adr.Nummer, m_Gruppe, "Bearbeiten")})
                        End If
                    End If
                    If adr.Gruppe = AdrGruppe.Personal Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Kassierungen", "Kassierungen", "Kasse", "Kasse", New AdrBaumTag(adr.Nummer, m_Gruppe, "Kasse")})

                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Statistik", "Statistik", "Balken", "Balken", New AdrBaumTag(adr.Nummer, m_Gruppe, "Balken")})
                End If
            Else
                ' All-properties mode: flags are ignored and the group alone decides the extra
                ' areas, e.g. Interessen for all but suppliers, Reservierung and Abo only for
                ' customers, Bestellungen and ISBN prefixes only for suppliers, Kassierungen only
                ' for staff.
                If GlobalVar.LiBraSRegistierung.Light Then
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_GrossesAdressFeld", "Großes Adressfeld", "Adressfeld", "Adressfeld", New AdrBaumTag(adr.Nummer, m_Gruppe, "Adressfeld")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Kasse", "Kasse" & adr.GetKasseAnzahlNodeText(), "Kasse", "Kasse", New AdrBaumTag(adr.Nummer, m_Gruppe, "Kasse")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Faktura", "Rechnung/Faktura" & adr.GetRechnungenAnzahlNodeText(), "Bearbeiten", "Bearbeiten", New AdrBaumTag(adr.Nummer, m_Gruppe, "Bearbeiten")})
                    If adr.Gruppe = AdrGruppe.Lieferant Then
                        m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Lieferant", "Lieferant", "Lieferanten", "Lieferanten", New AdrBaumTag(adr.Nummer, m_Gruppe, "Lieferanten")})
                        m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Bestellungen", "Bestellungen" & adr.GetBestellungAnzahlNodeText(), "Lieferanten", "Lieferanten", New AdrBaumTag(adr.Nummer, m_Gruppe, "Lieferanten")})
                    End If
                    If adr.Gruppe = AdrGruppe.Personal Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Kassierungen", "Kassierungen", "Kasse", "Kasse", New AdrBaumTag(adr.Nummer, m_Gruppe, "Kasse")})
                Else
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_EmailAdressen", "Email Adressen", "Outlook", "Outlook", New AdrBaumTag(adr.Nummer, m_Gruppe, "Outlook")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Kontakt", "Kontakt" & adr.GetKontakteAnzahlNodeText(), "Benutzer", "Benutzer", New AdrBaumTag(adr.Nummer, m_Gruppe, "Benutzer")})
                    If m_Gruppe = AdrGruppe.Lieferant Then
                        m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Lieferant", "Lieferant", "Lieferanten", "Lieferanten", New AdrBaumTag(adr.Nummer, m_Gruppe, "Lieferanten")})
                    End If
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Notizen", "Notizen" & adr.GetNotizAnzahlNodeText(), "Notizblock", "Notizblock", New AdrBaumTag(adr.Nummer, m_Gruppe, "Notizblock")})
                    If GlobalVar.KundenkartenPunkte_Aktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_KundenkartenPunkte", "Kundenkarten Punkte", "Arbeiter", "Arbeiter", New AdrBaumTag(adr.Nummer, m_Gruppe, "Arbeiter")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Selektion", "Selektion", "Eigenschaften", "Eigenschaften", New AdrBaumTag(adr.Nummer, m_Gruppe, "Eigenschaften")})
                    If Not adr.Gruppe = AdrGruppe.Lieferant Then
                        m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Interessen", "Interessen", "Legende", "Legende", New AdrBaumTag(adr.Nummer, m_Gruppe, "Legende")})
                    End If
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Hyperlinks", "Hyperlinks" & adr.GetHyperlinksAnzahlNodeText(), "Hyperlink", "Hyperlink", New AdrBaumTag(adr.Nummer, m_Gruppe, "Hyperlink")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Dokumente", "Dokumente" & adr.GetDokumenteAnzahlNodeText(), "Dokumente1", "Dokumente1", New AdrBaumTag(adr.Nummer, m_Gruppe, "Dokumente1")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_GrossesAdressFeld", "Großes Adressfeld", "Adressfeld", "Adressfeld", New AdrBaumTag(adr.Nummer, m_Gruppe, "Adressfeld")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Texte", "Texte", "Textbox", "Textbox", New AdrBaumTag(adr.Nummer, m_Gruppe, "Textbox")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_UnterAdressen", "UnterAdressen" & adr.GetUnteradressenAnzahlNodeText(), "UnterAdresse", "UnterAdresse", New AdrBaumTag(adr.Nummer, m_Gruppe, "UnterAdresse")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Faktura", "Rechnung/Faktura" & adr.GetRechnungenAnzahlNodeText(), "Faktura", "Faktura", New AdrBaumTag(adr.Nummer, m_Gruppe, "Faktura")})
                    If adr.Gruppe = AdrGruppe.Kunde Then
                        m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Reservierung", "Reservierung" & adr.GetReservierungenAnzahlNodeText(), "Reservierung", "Reservierung", New AdrBaumTag(adr.Nummer, m_Gruppe, "Reservierung")})
                    End If
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Nachricht", "Nachricht", "E-Mail", "E-Mail", New AdrBaumTag(adr.Nummer, m_Gruppe, "E-Mail")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Kasse", "Kasse" & adr.GetKasseAnzahlNodeText(), "Kasse", "Kasse", New AdrBaumTag(adr.Nummer, m_Gruppe, "Kasse")})
                    If adr.Gruppe = AdrGruppe.Kunde Then
                        m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Abo", "Abo" & adr.GetAboAnzahlNodeText(), "Abo", "Abo", New AdrBaumTag(adr.Nummer, m_Gruppe, "Abo")})
                    End If

                    If adr.Gruppe = AdrGruppe.Lieferant Then
                        m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Bestellungen", "Bestellungen" & adr.GetBestellungAnzahlNodeText(), "Lieferanten", "Lieferanten", New AdrBaumTag(adr.Nummer, m_Gruppe, "Lieferanten")})
                        ' Here the ISBN node text carries a count from GetPräfixeAnzahlNodeText
                        ' and uses the "Faktura" image.
                        If GlobalVar.DotNetAktiv_Verlagszusammenschluss Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_ISBNPraefixe", "ISBN Präfixe" & adr.GetPräfixeAnzahlNodeText(), "Faktura", "Faktura", New AdrBaumTag(adr.Nummer, m_Gruppe, "Faktura")})
                    End If
                    If adr.Gruppe = AdrGruppe.Personal Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Kassierungen", "Kassierungen", "Kasse", "Kasse", New AdrBaumTag(adr.Nummer, m_Gruppe, "Kasse")})
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Statistik", "Statistik", "Balken", "Balken", New AdrBaumTag(adr.Nummer, m_Gruppe, "Balken")})
                    ' Zeiterfassung needs both the Personal group and the Zeiterfassung
                    ' registration flag.
                    If adr.Gruppe = AdrGruppe.Personal And GlobalVar.LiBraSRegistierung.Zeiterfassung Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Zeiterfassung", "Zeiterfassung", "Uhr", "Uhr", New AdrBaumTag(adr.Nummer, m_Gruppe, "Zeiterfassung")})
                    ' Support tickets appear only with a debugger attached, in
                    ' Modus_KeineLiveDaten, or when FirmaOnline equals one fixed registration
                    ' name.
                    If Debugger.IsAttached Or GlobalVar.Modus_KeineLiveDaten Or GlobalVar.LiBraSRegistierung.FirmaOnline = "DORDEREL" Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), {CStr(adr.Nummer), adr.Nummer & "_Supporttickets", "Supporttickets", "SupportTicket", "SupportTicket", New AdrBaumTag(adr.Nummer, m_Gruppe, "SupportTicket")})
                End If
            End If
            ' Database lookup per address: a missing Vorgaben value becomes "0", which compares as
            ' False, so the Filialen subtree appears only when FILIALMOD_EinServer is set or a
            ' debugger is attached.
            If Datentypen.UtilString.NZ(AdrConnect.SqlConnector.DLookUp("Wert", "Vorgaben", "Feldname = 'FILIALMOD_EinServer'"), "0") = True Or Debugger.IsAttached Then
                ' The branch subtree is built as detached TreeNodes on the worker thread and
                ' attached with one Invoke; child names end in Filialreservierungen,
                ' Filialrechnungen and Filialkassenvorgänge to match AdressDetail members, while
                ' "_Filialen" itself matches none and only shows the header.
                Dim FilialNode As New TreeNode("Filialen")
                FilialNode.Name = adr.Nummer & "_Filialen"
                FilialNode.ImageKey = "Texte"
                FilialNode.SelectedImageKey = "Texte"
                FilialNode.Tag = New AdrBaumTag(adr.Nummer, m_Gruppe, "Texte")
                Dim FilialReservierungNode As New TreeNode("Reservierung")
                FilialReservierungNode.Text = "Reservierung"
                FilialReservierungNode.Name = adr.Nummer & "_Filialreservierungen"
                FilialReservierungNode.ImageKey = "Reservierung"
                FilialReservierungNode.SelectedImageKey = "Reservierung"
                FilialNode.Nodes.Add(FilialReservierungNode)
                Dim FilialRechnungNode As New TreeNode("Rechnung")
                FilialRechnungNode.Text = "Rechnung"
                FilialRechnungNode.Name = adr.Nummer & "_Filialrechnungen"
                FilialRechnungNode.ImageKey = "Faktura"
                FilialRechnungNode.SelectedImageKey = "Faktura"
                FilialNode.Nodes.Add(FilialRechnungNode)
                Dim FilialKasseNode As New TreeNode("Kasse")
                FilialKasseNode.Text = "Kasse"
                FilialKasseNode.Name = adr.Nummer & "_Filialkassenvorgänge"
                FilialKasseNode.ImageKey = "Kasse"
                FilialKasseNode.SelectedImageKey = "Kasse"
                FilialNode.Nodes.Add(FilialKasseNode)
                m_Baum.Invoke(New TreeViewAddSubNodeByNode(AddressOf AddSubNodeToBaumByNode), {CStr(adr.Nummer), FilialNode})
            End If
            ' The KIS node is added for both KIS view modes; its empty child makes the expand
            ' marker appear, and its name "<Nummer>_KIS" matches no AdressDetail, so clicking it
            ' shows only the header.
            If m_AdressBaumAnsicht = AdressBaumAnsicht.KISDaten Or m_AdressBaumAnsicht = AdressBaumAnsicht.KundendienstUndKISDaten Then
                kdDienste = New TreeNode(IMAGE_KEY_KIS)
                kdDienste.Name = adr.Nummer & "_KIS"
                kdDienste.ImageKey = IMAGE_KEY_KIS
                kdDienste.SelectedImageKey = IMAGE_KEY_KIS
                kdDienste.Tag = New AdrBaumTag(adr.Nummer, m_Gruppe, IMAGE_KEY_KIS)
                kdDienste.Nodes.Add(New TreeNode)

                m_Baum.Invoke(New TreeViewAddSubNodeByNode(AddressOf AddSubNodeToBaumByNode), {CStr(adr.Nummer), kdDienste})
            End If
            ' Counts processed addresses; with counting on, the third of ten addresses shows "3/10
            ' Sätze".
            i += 1
            If m_AdressenHochzählen Then
                m_AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetLabelText(AddressOf SetBNavLabeText), {i & "/" & adrList.Count & " Sätze"})
            End If
        Next
        ' Singular only for exactly one address; zero addresses give "0 Sätze".
        If adrList.Count = 1 Then
            SatzAnzText = "1 Satz"
        Else
            SatzAnzText = adrList.Count & " Sätze"
        End If
        m_AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetLabelText(AddressOf SetBNavLabeText), {SatzAnzText})
        m_AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), {False})

        ' Called on the worker thread; expanding and collapsing go through Invoke.
        BaumAufklappen()
    End Sub

    ''' <summary>
    ''' Builds the creation tree directly on the calling thread, without the worker: one root
    ''' "Adresse anlegen" keyed by the new number and children chosen by Light registration and
    ''' AdrAnlegenBaumKonfiguration, all with the "Plus" image except the supplier node.
    ''' </summary>
    Public Sub GenerateBaumAnlegen(ByVal Nummer As Integer)
        m_Baum.Nodes.Clear()

        Dim aAdrAnlegenBaumKonfiguration As New AdrAnlegen.AdrAnlegenBaumKonfiguration
        aAdrAnlegenBaumKonfiguration.VorgabenLesen()
        Dim aAdrBaumTag As New AdrBaumTag(Nummer, m_Gruppe, "Plus")

        Dim aTreeNode As TreeNode = m_Baum.Nodes.Add(CStr(Nummer), "Adresse anlegen", "Plus", "Plus")
        aTreeNode.Nodes.Add(Nummer & "_Grunddaten", "Grunddaten", "Plus", "Plus")
        If GlobalVar.LiBraSRegistierung.Light Then
            If aAdrAnlegenBaumKonfiguration.VisibleKontoVorgaben Then aTreeNode.Nodes.Add(Nummer & "_Konto", "Konto/Vorgaben", "Plus", "Plus")
            aTreeNode.Nodes.Add(Nummer & "_AdresseGroßeAnschrift", "AdresseGroßeAnschrift", "Plus", "Plus")
            aTreeNode.Nodes.Add(Nummer & "_Faktura", "Rechnung/Faktura", "Plus", "Plus")
            aTreeNode.Nodes.Add(Nummer & "_Kasse", "Kasse", "Plus", "Plus")
        Else
            If aAdrAnlegenBaumKonfiguration.VisibleKontoVorgaben Then aTreeNode.Nodes.Add(Nummer & "_Konto", "Konto/Vorgaben", "Plus", "Plus")
            If aAdrAnlegenBaumKonfiguration.VisibleKontakt Then aTreeNode.Nodes.Add(Nummer & "_Kontakt", "Kontakt", "Plus", "Plus")
            If aAdrAnlegenBaumKonfiguration.VisibleNotizen Then aTreeNode.Nodes.Add(Nummer & "_Notizen", "Notizen", "Plus", "Plus")
            If aAdrAnlegenBaumKonfiguration.VisibleSelektion Then aTreeNode.Nodes.Add(Nummer & "_Selektion", "Selektion", "Plus", "Plus")
            If aAdrAnlegenBaumKonfiguration.VisibleInteressen Then aTreeNode.Nodes.Add(Nummer & "_Interessen", "Interessen", "Plus", "Plus")
            If aAdrAnlegenBaumKonfiguration.VisibleHyperlinks Then aTreeNode.Nodes.Add(Nummer & "_Hyperlinks", "Hyperlinks", "Plus", "Plus")
            If m_Gruppe = AdrGruppe.Lieferant Then aTreeNode.Nodes.Add(Nummer & "_Lieferant", "Lieferant", "Lieferanten", "Lieferanten")
            aTreeNode.Nodes.Add(Nummer & "_AdresseGroßeAnschrift", "AdresseGroßeAnschrift", "Plus", "Plus")
            aTreeNode.Nodes.Add(Nummer & "_Texte", "Texte", "Plus", "Plus")
            aTreeNode.Nodes.Add(Nummer & "_Faktura", "Rechnung/Faktura", "Plus", "Plus")
            aTreeNode.Nodes.Add(Nummer & "_Reservierung", "Reservierungen", "Plus", "Plus")
            aTreeNode.Nodes.Add(Nummer & "_Kasse", "Kasse", "Plus", "Plus")
            aTreeNode.Nodes.Add(Nummer & "_Abo", "Abo", "Plus", "Plus")
        End If
        ' Reselects the previously used area; if no child has that name the indexer returns
        ' Nothing and the selection is cleared.
        If Not m_LastSelNodeKey Is Nothing Then m_Baum.SelectedNode = aTreeNode.Nodes(m_LastSelNodeKey)
        aTreeNode.ExpandAll()
    End Sub

#End Region

#Region "Popup Menu"

    ''' <summary>
    ''' Every mouse button first selects the node under the cursor so a following context menu acts
    ''' on it; only the right button opens the menu, with the "Hinzufügen" submenu allowed.
    ''' </summary>
    Private Sub m_Baum_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles m_Baum.MouseDown
        Dim trvNode As TreeNode
        trvNode = m_Baum.GetNodeAt(New Point(e.X, e.Y))
        If Not trvNode Is Nothing Then m_Baum.SelectedNode = trvNode
        If e.Button = MouseButtons.Right Then CreatePopUpMenue(m_AdrMain, True)
    End Sub

    ''' <summary>
    ''' Builds a new context menu on each call; its items depend on the window status, the current
    ''' group, whether an address is selected and the tree view mode.
    ''' </summary>
    Public Sub CreatePopUpMenue(ByVal nContainer As Control, Optional ByVal TreeNodesHinzufügenMenüAktiv As Boolean = False)
        Dim popUp As New PopUp(nContainer)
        ' View status offers create, edit, copy and delete; edit and create status offer save and
        ' cancel, routed to FunktionenClick and Funktionen2Click; any other status adds neither
        ' set.
        If m_AdrMain.AnsichtStatus = AdressenuebersichtStatus.Ansehen Then
            popUp.AddItem("Anlegen", "Plus", AddressOf popUp_Anlegen_Click)
            popUp.AddItem("Bearbeiten", "Bearbeiten", AddressOf popUp_Funktion_Click)
            popUp.AddItem("Kopieren", "Kopieren", AddressOf popUp_Kopieren_Click)
            popUp.AddItem("Löschen", "Minus", AddressOf popUp_Löschen_Click)
        ElseIf m_AdrMain.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten Or m_AdrMain.AnsichtStatus = AdressenuebersichtStatus.Anlegen Then
            popUp.AddItem("Speichern", "Speichern", AddressOf popUp_Funktion_Click)
            popUp.AddItem("Abbrechen", AddressOf popUp_Funktion2_Click)
        End If

        Dim AdrLetzteAufrufe As PopUpLetzteAufrufe
        If m_Gruppe = AdrGruppe.Kunde Then
            AdrLetzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.AdressenKunde, AdrBaum.LAST_ADRESSE_KEY)
            AdrLetzteAufrufe.MenüText = "Zuletzt aufgerufene Adressen"
        ElseIf m_Gruppe = AdrGruppe.Lieferant Then
            AdrLetzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.AdressenLieferant, AdrBaum.LAST_LIEFERANT_KEY)
            AdrLetzteAufrufe.MenüText = "Zuletzt aufgerufener Lieferant"
        Else
            AdrLetzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.AdressenPersonal, AdrBaum.LAST_PERSONAL_KEY)
            AdrLetzteAufrufe.MenüText = "Zuletzt aufgerufenes Personal"
        End If
        ' The "?" placeholder is filled with each stored number by PopUpLetzteAufrufe, while the
        ' group is appended to the SQL text directly.
        AdrLetzteAufrufe.ItemSQL = "SELECT CONVERT(nvarchar(10), Nummer) + ' ' + isnull(Suchname, '') As ItemText FROM Adressen WHERE Nummer=? AND Gruppe=" & m_Gruppe
        AdrLetzteAufrufe.GeneratePopUpItems(popUp, AddressOf popUp_LetzteAdressen_Click)

        If Not m_SelAdresse Is Nothing Then
            popUp.AddItem("Schnelldruck", "Drucken", AddressOf popUp_Schnelldruck_Click)
            popUp.AddItem("Karte anzeigen", "Karte", AddressOf popUp_MAPS_anzeigen_Click)
        End If

        ' Only in flag-driven mode and only when called with TreeNodesHinzufügenMenüAktiv; the
        ' number comes from the selected node's name, and if that yields 0 from its parent's name,
        ' so a child like "4711_Notizen" resolves through its root "4711".
        If m_AdressBaumEingenschaftenAnsicht = AdressBaumEingenschaftenAnsicht.NurAktiveAdressEigenschaften AndAlso Not m_AdrMain.trvNavigation.SelectedNode Is Nothing AndAlso TreeNodesHinzufügenMenüAktiv Then
            Dim AdrNummer As Integer = UtilInt.NZ(m_AdrMain.trvNavigation.SelectedNode.Name)
            If AdrNummer = 0 Then If Not m_AdrMain.trvNavigation.SelectedNode.Parent Is Nothing Then AdrNummer = UtilInt.NZ(m_AdrMain.trvNavigation.SelectedNode.Parent.Name)
            If AdrNummer <> 0 Then
                Dim popUpIMHinzu As New PopUpMenuItem("Hinzufügen")
                ' Flags are read fresh from storage so the submenu offers only areas that are not
                ' yet active for this address.
                Dim aAdresseBaum As New AdresseBaum(AdrNummer, m_Gruppe)
                aAdresseBaum.Nachlesen()
                If Not aAdresseBaum.KontaktAktiv Then popUpIMHinzu.AddItem("Kontakt", "Kontakt", AddressOf popUp_HinzufügenKontakt_Click)
                If Not aAdresseBaum.NotizenAktiv Then popUpIMHinzu.AddItem("Notizen", "Notizen", AddressOf popUp_HinzufügenNotizen_Click)
                If Not aAdresseBaum.SelektionAktiv Then popUpIMHinzu.AddItem("Selektion", "Selektion", AddressOf popUp_HinzufügenSelektion_Click)
                If Not aAdresseBaum.InteressenAktiv Then popUpIMHinzu.AddItem("Interessen", "Legende", AddressOf popUp_HinzufügenInteressen_Click)
                If Not aAdresseBaum.HyperlinksAktiv Then popUpIMHinzu.AddItem("Hyperlinks", "Hyperlink", AddressOf popUp_HinzufügenHyperlinks_Click)
                If Not aAdresseBaum.AdressGroßeAnschriftAktiv Then popUpIMHinzu.AddItem("Großes Adressfeld", "Brief", AddressOf popUp_HinzufügenGrossesAdressFeld_Click)
                If Not aAdresseBaum.AdressUnteradressenAktiv Then popUpIMHinzu.AddItem("Unteradressen", "Unteradresse", AddressOf popUp_HinzufügenUnteradressen_Click)
                If Not aAdresseBaum.RechnungAktiv Then popUpIMHinzu.AddItem("Rechnung", "Bearbeiten", AddressOf popUp_HinzufügenRechnungen_Click)
                If Not aAdresseBaum.ReservierungAktiv Then popUpIMHinzu.AddItem("KlemmBrett ", "KlemmBrett ", AddressOf popUp_HinzufügenReservierungen_Click)
                If Not aAdresseBaum.KasseAktiv Then popUpIMHinzu.AddItem("Kasse", "Kasse", AddressOf popUp_HinzufügenKasse_Click)
                If Not aAdresseBaum.AboAktiv Then popUpIMHinzu.AddItem("Abo", "Abo", AddressOf popUp_HinzufügenAbo_Click)
                ' The submenu is added only when at least one area is still inactive.
                If popUpIMHinzu.GetToolStripMenuItem.DropDownItems.Count > 0 Then popUp.AddItemMenue(popUpIMHinzu)
            End If
        End If
        popUp.AddItemSeperator()
        If m_Gruppe = AdrGruppe.Kunde Then popUp.AddItem("Brief", "Brief", AddressOf popUp_Brief_Click)
        popUp.AddItem("Serienbrief", "Word", AddressOf popUp_Serienbrief_Click)
        popUp.AddItem("Stapelverarbeitung", "Stapelverarbeitung", AddressOf popUp_Stapel_Click)
        ' Invoice/delivery note creation is offered only for customers and not in Buchhandel mode.
        If m_Gruppe = AdrGruppe.Kunde AndAlso Not App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.Buchhandel Then
            popUp.AddItemSeperator()
            popUp.AddItem("Rechnung / Lieferschein erstellen", "Faktura", AddressOf popUp_RegieauftragErstellen_Click)
        End If

        popUp.AddItemSeperator()
        If m_Gruppe = AdrGruppe.Kunde Then
            popUp.AddItem("Adressen zusammenführen", "ManageAdressen", AddressOf popUp_AdressenZusammenführen_Click)
            popUp.AddItem("Adressen neu öffnen", "AdressfensterNeu", AddressOf popUp_AdressverwNeuÖffnen_Click)
        ElseIf m_Gruppe = AdrGruppe.Personal Then
            popUp.AddItem("Personal neu öffnen", "Personal", AddressOf popUp_AdressverwNeuÖffnen_Click)
        End If
        If m_Gruppe = AdrGruppe.Kunde Then popUp.AddItem("DSGVO", "DSGVO", AddressOf popUp_DSGVO_Click)
        popUp.AddItem("Einstellungen", "Einstellungen", AddressOf popUp_Einstellungen_Click)

        popUp.Show()
    End Sub

    Private Sub m_Baum_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles m_Baum.AfterSelect
        Dim nodeInfo As NodeInformation
        ' Only keyboard selection is handled here; mouse clicks go through NodeMouseClick, so a
        ' click does not load the forms twice. Focus returns to the tree because the new detail
        ' form may have taken it.
        If e.Action = TreeViewAction.ByKeyboard Then
            nodeInfo = GetNodeInformation(e.Node.Name)
            ShowAdresseByNodeInfo(nodeInfo)
            If Not m_Baum Is Nothing Then m_Baum.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Left click on a child node shows the header and the detail form named by the node suffix; a
    ''' root node or another mouse button shows only the header. A right click on "4711_Kasse"
    ''' therefore loads header 4711 while MouseDown opens the menu.
    ''' </summary>
    Private Sub m_Baum_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles m_Baum.NodeMouseClick
        Dim aNodeInformation As NodeInformation = GetNodeInformation(e.Node.Name)
        If Not aNodeInformation.NodeName Is Nothing AndAlso e.Button = System.Windows.Forms.MouseButtons.Left Then
            If Not aNodeInformation.Nummer = 0 Then
                ShowKopfForm(aNodeInformation.Nummer)
                ' Suffixes are compared with AdressDetail member names, so a suffix with no
                ' matching member, such as "Filialen" or "KIS", falls through and leaves the
                ' detail area unchanged.
                Select Case aNodeInformation.NodeName
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Grunddaten)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Grunddaten)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Konto)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Konto)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Kontakt)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Kontakt)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.EmailAdressen)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.EmailAdressen)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Notizen)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Notizen)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Selektion)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Selektion)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Statistik)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Statistik)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Interessen)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Interessen)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Hyperlinks)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Hyperlinks)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Texte)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Texte)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Dokumente)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Dokumente)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.GrossesAdressFeld)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.GrossesAdressFeld)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.UnterAdressen)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.UnterAdressen)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Faktura)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Faktura)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Reservierung)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Reservierung)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Lieferant)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Lieferant)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Bestellungen)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Bestellungen)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.ISBNPraefixe)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.ISBNPraefixe)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.KundenkartenPunkte)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.KundenkartenPunkte)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Nachricht)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Nachricht)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Kasse)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Kasse)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Abo)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Abo)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Filialrechnungen)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Filialrechnungen)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Filialkassenvorgänge)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Filialkassenvorgänge)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Filialreservierungen)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Filialreservierungen)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Kassierungen)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Kassierungen)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Supporttickets)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Supporttickets)
                    Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Zeiterfassung)
                        ShowDetailForm(aNodeInformation.Nummer, AdressDetail.Zeiterfassung)
                End Select
            End If
        Else
            If Not aNodeInformation.Nummer = 0 Then
                ShowKopfForm(aNodeInformation.Nummer)
            End If
        End If
    End Sub

    Private Sub ShowAdresseByNodeInfo(nodeInfo As NodeInformation)
        ' Keyboard counterpart of the mouse dispatch; a number of 0 (name without a number) does
        ' nothing.
        If Not nodeInfo.Nummer = 0 Then
            ShowKopfForm(nodeInfo.Nummer)
            Select Case nodeInfo.NodeName
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Grunddaten)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Grunddaten)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Konto)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Konto)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Kontakt)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Kontakt)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.EmailAdressen)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.EmailAdressen)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Notizen)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Notizen)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Selektion)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Selektion)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Statistik)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Statistik)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Interessen)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Interessen)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Hyperlinks)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Hyperlinks)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Dokumente)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Dokumente)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.GrossesAdressFeld)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.GrossesAdressFeld)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.UnterAdressen)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.UnterAdressen)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Texte)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Texte)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Faktura)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Faktura)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Reservierung)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Reservierung)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.KundenkartenPunkte)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.KundenkartenPunkte)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Lieferant)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Lieferant)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Bestellungen)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Bestellungen)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.ISBNPraefixe)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.ISBNPraefixe)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Nachricht)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Nachricht)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Kasse)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Kasse)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Abo)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Abo)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Supporttickets)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Supporttickets)
                Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Zeiterfassung)
                    ShowDetailForm(nodeInfo.Nummer, AdressDetail.Zeiterfassung)
            End Select
        End If
    End Sub
#End Region

#Region "Kopf/Detail Form"

    ''' <summary>
    ''' Shows the header form for an address. Switching to another number forces a data reload even
    ''' if the caller passed False; for example showing 4711 and then 4712 reloads, while showing
    ''' 4711 again does not unless requested.
    ''' </summary>
    Private Sub ShowKopfForm(ByVal Nummer As Integer, Optional ReloadData As Boolean = False)
        If Not m_SelAdresse Is Nothing AndAlso Not m_SelAdresse.Nummer = Nummer Then
            ReloadData = True
        End If
        ' A new Adresse object replaces m_SelAdresse on every call, even for the same number.
        m_SelAdresse = New Adresse(Nummer, m_Gruppe)
        SetBindingSourceAdr(m_SelAdresse, ReloadData)

        ' An existing AdrDetailsKopf is reused and pointed at the new address; only when none is
        ' shown is a new one created.
        If Not m_AdrMain.SubFormHolderKopf.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderKopf.SubForm Is AdrDetailsKopf Then
            CType(m_AdrMain.SubFormHolderKopf.SubForm, AdrDetailsKopf).ShowAdresse(m_SelAdresse)
        Else
            Dim AdrKopfForm As New AdrDetailsKopf(m_SelAdresse, m_AdrMain)
            m_AdrMain.SubFormHolderKopf.SubForm = AdrKopfForm
        End If
    End Sub

    ''' <summary>
    ''' Puts the detail form for one area into the main subform holder. Forms that handle
    ''' IAdrDetailForm are reused when one of the same type is already shown; list-style areas such
    ''' as Reservierung, Rechnung, Kasse, Email addresses, support tickets and Zeiterfassung are
    ''' always created new. The chosen area is then saved per group, and ShowAdressKopfAndDetails
    ''' reads it back on the next display.
    ''' </summary>
    Public Sub ShowDetailForm(ByVal Nummer As Integer, ByVal AdressDetailOpt As AdressDetail, Optional Params() As Object = Nothing)
        ' Fill is the default dock style; only the Konto case switches it to Top.
        m_AdrMain.SubFormHolderMain.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Select Case AdressDetailOpt
            Case AdressDetail.Grunddaten
                Dim aAdrDetailsHauptdaten As AdrDetailsHauptdaten
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsHauptdaten Then
                    ' The TypeOf check above guarantees the cast back to the concrete type
                    ' succeeds.
                    aAdrDetailsHauptdaten = CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm)
                    aAdrDetailsHauptdaten.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    aAdrDetailsHauptdaten = New AdrDetailsHauptdaten(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsHauptdaten
                End If
                ' Tells the header form which control receives focus after it; areas without such
                ' a target pass Nothing to clear it.
                SetKopfFormNextFocusControl(aAdrDetailsHauptdaten.cmbAnrede)
            Case AdressDetail.Konto
                m_AdrMain.SubFormHolderMain.SubFormDockStyle = System.Windows.Forms.DockStyle.Top
                Dim aAdrDetailsKonto As AdrDetailsKonto
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsKonto Then
                    aAdrDetailsKonto = CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm)
                    aAdrDetailsKonto.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    aAdrDetailsKonto = New AdrDetailsKonto(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsKonto
                End If
                SetKopfFormNextFocusControl(aAdrDetailsKonto.txtBankname)
            Case AdressDetail.Texte
                Dim aAdrDetailsTexte As AdrDetailsTexte
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsTexte Then
                    aAdrDetailsTexte = CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm)
                    aAdrDetailsTexte.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    aAdrDetailsTexte = New AdrDetailsTexte(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsTexte
                End If
                SetKopfFormNextFocusControl(aAdrDetailsTexte.cmbmcVortext)
            Case AdressDetail.Reservierung
                ' One form type serves both own and branch reservations; the last argument selects
                ' branch data.
                Dim aAdrDetailsReservierungsliste = New AdrDetailsReservierungen(New Adresse(Nummer, m_Gruppe), m_AdrMain, False)
                m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsReservierungsliste
            Case AdressDetail.EmailAdressen
                Dim aAdrDetailsEmailadressen = New AdrDetailsEmailAdressen(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsEmailadressen
            Case AdressDetail.Supporttickets
                Dim aAdrDetailsSupportTickets = New AdrDetailsSupportTickets(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsSupportTickets
            Case AdressDetail.Zeiterfassung
                Dim aAdrDetailsPersonalZeiten = New AdrDetailsPersonalZeiten(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsPersonalZeiten
            Case AdressDetail.Filialreservierungen
                Dim aAdrDetailsReservierungsliste = New AdrDetailsReservierungen(New Adresse(Nummer, m_Gruppe), m_AdrMain, True)
                m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsReservierungsliste
            Case AdressDetail.Faktura
                Dim aAdrDetailRechnungen = New AdrDetailsRechnung(New Adresse(Nummer, m_Gruppe), m_AdrMain, False)
                m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailRechnungen
            Case AdressDetail.Filialrechnungen
                Dim aAdrDetailRechnungen = New AdrDetailsRechnung(New Adresse(Nummer, m_Gruppe), m_AdrMain, True)
                m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailRechnungen
            Case AdressDetail.Kasse
                ' The Kasse form serves three data origins: the address's own records, the branch
                ' view and the staff view.
                Dim aAdrDetailsKasse As New AdrDetailsKasse(New Adresse(Nummer, m_Gruppe), m_AdrMain, DetailsKasseDatenHerkunft.Normal)
                m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsKasse
            Case AdressDetail.Filialkassenvorgänge
                Dim aAdrDetailsKasse As New AdrDetailsKasse(New Adresse(Nummer, m_Gruppe), m_AdrMain, DetailsKasseDatenHerkunft.FilialAnsicht)
                m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsKasse
            Case AdressDetail.Kassierungen
                Dim aAdrDetailsKasse As New AdrDetailsKasse(New Adresse(Nummer, m_Gruppe), m_AdrMain, DetailsKasseDatenHerkunft.PersonalAnsicht)
                m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsKasse

            Case AdressDetail.Abo
                Dim aAdrDetailsAbo As AdrDetailsAbo
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsAbo Then
                    aAdrDetailsAbo = CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm)
                    aAdrDetailsAbo.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    aAdrDetailsAbo = New AdrDetailsAbo(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsAbo
                End If
            Case AdressDetail.UnterAdressen
                Dim aAdrDetailsUnterAdressen As AdrDetailsUnterAdressen
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsUnterAdressen Then
                    aAdrDetailsUnterAdressen = CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm)
                    aAdrDetailsUnterAdressen.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    aAdrDetailsUnterAdressen = New AdrDetailsUnterAdressen(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsUnterAdressen
                End If
            Case AdressDetail.GrossesAdressFeld
                Dim aAdrDetailsGrosseAnschrift As AdrDetailsGrosseAnschrift
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsGrosseAnschrift Then
                    aAdrDetailsGrosseAnschrift = CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm)
                    aAdrDetailsGrosseAnschrift.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    aAdrDetailsGrosseAnschrift = New AdrDetailsGrosseAnschrift(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsGrosseAnschrift
                End If
            Case AdressDetail.Kontakt
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsKontakt Then
                    CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    m_AdrMain.SubFormHolderMain.SubForm = New AdrDetailsKontakt(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case AdressDetail.Notizen
                Dim aAdrDetailsNotizen As AdrDetailsNotizen
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsNotizen Then
                    aAdrDetailsNotizen = CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm)
                    aAdrDetailsNotizen.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                    ' Params(0) is taken as the id of a note to select; both the reused and the
                    ' new form receive it.
                    If Not Params Is Nothing Then aAdrDetailsNotizen.SelectNotiz(UtilInt.NZ(Params(0)))
                Else
                    aAdrDetailsNotizen = New AdrDetailsNotizen(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    If Not Params Is Nothing Then aAdrDetailsNotizen.SelectNotiz(UtilInt.NZ(Params(0)))
                    m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsNotizen
                End If
                SetKopfFormNextFocusControl(aAdrDetailsNotizen.txtDatum)
            Case AdressDetail.Selektion
                Dim aAdrDetailsSelektion As AdrDetailsSelektion
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsSelektion Then
                    aAdrDetailsSelektion = CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm)
                    aAdrDetailsSelektion.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    aAdrDetailsSelektion = New AdrDetailsSelektion(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    m_AdrMain.SubFormHolderMain.SubForm = aAdrDetailsSelektion
                End If
                SetKopfFormNextFocusControl(aAdrDetailsSelektion.cmbUserdef1)
            Case AdressDetail.Statistik
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsStatistik Then
                    CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    m_AdrMain.SubFormHolderMain.SubForm = New AdrDetailsStatistik(New Adresse(Nummer, m_Gruppe), m_AdrMain, DetailsKasseDatenHerkunft.Normal)
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case AdressDetail.Interessen
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsInteressen Then
                    CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    m_AdrMain.SubFormHolderMain.SubForm = New AdrDetailsInteressen(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case AdressDetail.Hyperlinks
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsHyperlinks Then
                    CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    m_AdrMain.SubFormHolderMain.SubForm = New AdrDetailsHyperlinks(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                End If
                SetKopfFormNextFocusControl(Nothing)

            Case AdressDetail.Dokumente
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsDokumente Then
                    CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    m_AdrMain.SubFormHolderMain.SubForm = New AdrDetailsDokumente(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case AdressDetail.Lieferant
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsLieferant Then
                    CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    m_AdrMain.SubFormHolderMain.SubForm = New AdrDetailsLieferant(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case AdressDetail.Bestellungen
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsLieferantBestellungen Then
                    CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    m_AdrMain.SubFormHolderMain.SubForm = New AdrDetailsLieferantBestellungen(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case AdressDetail.ISBNPraefixe
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsVerlagszusammenschlüsse Then
                    CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    m_AdrMain.SubFormHolderMain.SubForm = New AdrDetailsVerlagszusammenschlüsse(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case AdressDetail.Nachricht
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsNachricht Then
                    CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    m_AdrMain.SubFormHolderMain.SubForm = New AdrDetailsNachricht(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case AdressDetail.KundenkartenPunkte
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsKundenkartenPunkte Then
                    CType(m_AdrMain.SubFormHolderMain.SubForm, IAdrDetailForm).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    m_AdrMain.SubFormHolderMain.SubForm = New AdrDetailsKundenkartenPunkte(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                End If
                SetKopfFormNextFocusControl(Nothing)
        End Select
        ' The enum value is stored under "AdrBaumLetzteAuswahl" plus the group, so each group
        ' remembers its own last area, e.g. Kasse is stored as 17.
        RegistryInt.SaveSetting(RegistrySection.AdressBaum, "AdrBaumLetzteAuswahl" & m_Gruppe, AdressDetailOpt)
        m_AdrMain.RefreshControlsStatus()
    End Sub

    ''' <summary>
    ''' Selects a child of the creation tree and shows its form. It acts only when the first root's
    ''' name is a positive number; the child key is built from the enum name, e.g. "4712_Kontakt",
    ''' and if no such child exists the selection is cleared but the form is still shown.
    ''' </summary>
    Public Sub SelectAnlegenNode(ByVal AdressDetailOpt As AdressDetail)
        If Baum Is Nothing OrElse Baum.Nodes.Count <= 0 Then Return

        Dim AdrAnlegenNode As TreeNode = Baum.Nodes.Item(0)
        Dim AdrNr As Integer = UtilInt.NZ(AdrAnlegenNode.Name)
        If AdrNr > 0 Then
            Dim SelNode As TreeNode = AdrAnlegenNode.Nodes.Item(AdrNr & "_" & AdressDetailOpt.ToString)
            Baum.SelectedNode = SelNode
            ShowDetailForm(AdrNr, AdressDetailOpt)
        End If
    End Sub

    Private Sub SetKopfFormNextFocusControl(ByVal nNextFocusControl As Control)
        ' Does nothing when the header slot holds no AdrDetailsKopf.
        Dim aAdrDetailsKopf As AdrDetailsKopf = TryCast(m_AdrMain.SubFormHolderKopf.SubForm, AdrDetailsKopf)
        If Not aAdrDetailsKopf Is Nothing Then
            aAdrDetailsKopf.NextFocusControl = nNextFocusControl
        End If
    End Sub

#End Region

#Region "BindingSources"
    Public Sub SetBindingSourceAdr(Optional ReloadData As Boolean = False)
        ' Rebinds the window to the currently selected address; passing True forces a fresh query.
        SetBindingSourceAdr(m_SelAdresse, ReloadData)
    End Sub

    ''' <summary>
    ''' Loads the editable record set behind the header and binds it. With no address, the "1=0"
    ''' query yields an empty table that still has every column, so bindings keep working. A query
    ''' is skipped when no reload is forced, a record set exists and the current address is unset or
    ''' has the same number; for example current 4711 and new 4711 without ReloadData reuses the
    ''' data, new 4712 queries.
    ''' </summary>
    Private Sub SetBindingSourceAdr(ByVal nAdresse As Adresse, Optional ReloadData As Boolean = False)
        If nAdresse Is Nothing Then
            m_AdrMain.AdrSqlRe = AdrConnect.SqlConnector.GetDataEdit("SELECT * FROM Adressen WHERE 1=0")
        Else
            If (Not ReloadData AndAlso Not m_AdrMain.AdrSqlRe Is Nothing) AndAlso (m_AdrMain.AdrCurrentAdresse Is Nothing OrElse m_AdrMain.AdrCurrentAdresse.Nummer = nAdresse.Nummer) Then
                ' No Reload
            Else
                m_AdrMain.AdrSqlRe = AdrConnect.SqlConnector.GetDataEdit("SELECT * FROM Adressen WHERE Nummer=" & nAdresse.Nummer & " AND Gruppe=" & nAdresse.Gruppe)
                ' Column defaults make any new row created through the binding start with this
                ' group and number and the address's default country, postcode, city, account,
                ' payment and discount terms.
                m_AdrMain.AdrSqlRe.DataTable.Columns("Gruppe").DefaultValue = nAdresse.Gruppe
                m_AdrMain.AdrSqlRe.DataTable.Columns("Nummer").DefaultValue = nAdresse.Nummer
                m_AdrMain.AdrSqlRe.DataTable.Columns("Bearbeiter").DefaultValue = ""
                m_AdrMain.AdrSqlRe.DataTable.Columns("Land").DefaultValue = nAdresse.GetDefaultLand
                m_AdrMain.AdrSqlRe.DataTable.Columns("PLZ").DefaultValue = nAdresse.GetDefaultPLZ
                m_AdrMain.AdrSqlRe.DataTable.Columns("Ort").DefaultValue = nAdresse.GetDefaultOrt
                m_AdrMain.AdrSqlRe.DataTable.Columns("FibuKontonummer").DefaultValue = nAdresse.GetFiBuKontoNrMitOffSet
                m_AdrMain.AdrSqlRe.DataTable.Columns("Mahnen").DefaultValue = True
                m_AdrMain.AdrSqlRe.DataTable.Columns("Skonto").DefaultValue = nAdresse.GetDefaultSkonto
                m_AdrMain.AdrSqlRe.DataTable.Columns("Skontofrist").DefaultValue = nAdresse.GetDefaultSkontoFrist
                m_AdrMain.AdrSqlRe.DataTable.Columns("Zahlungsfrist").DefaultValue = nAdresse.GetDefaultZahlungsFrist
                m_AdrMain.AdrCurrentAdresse = nAdresse
            End If
        End If
        ' The binding source is reassigned on every call, even when no new data was loaded.
        m_AdrMain.bsAdr.DataSource = m_AdrMain.AdrSqlRe.DataTable
    End Sub

#End Region

    ''' <summary>
    ''' Reads the tree options, fonts and colour from the registry and the program defaults. Font
    ''' name, size and style each fall back to the configured default font, so a registry entry for
    ''' only the size still keeps the default name and style.
    ''' </summary>
    Public Sub LoadVorgabewerte()
        m_AdressBaumEingenschaftenAnsicht = RegistryInt.GetSetting(RegistrySection.AdressBaum, "Suche_DetailsBaumAnsicht", 0)
        m_SuchFelderOption = RegistryInt.GetSetting(RegistrySection.AdressBaum, "Suche_FelderOption", 0)
        m_AdressenHochzählen = RegistryBool.GetSetting(RegistrySection.AdressBaum, "SucheBaum_AdressenHochzaehlen", True)

        m_AdressBaumAnsicht = VorgabeInt.GetVorgabewert("Adr_Adressbaumansicht", 0)
        m_AdressBaumIndividuellerText = VorgabeBool.GetVorgabewert("Adr_AdressbaumIndividText", False)
        m_AdressBaumFont = AdrVorgabeAdrBaumText.GetVorgabeAdressBaumFontDefaultValue
        m_AdressBaumFont = New Font(RegistryStr.GetSetting(RegistrySection.AdressBaum, "AdrBaumSchriftName", m_AdressBaumFont.Name), RegistryDouble.GetSetting(RegistrySection.AdressBaum, "AdrBaumSchriftSize", m_AdressBaumFont.Size),
                            RegistryInt.GetSetting(RegistrySection.AdressBaum, "AdrBaumSchriftStyle", m_AdressBaumFont.Style), GraphicsUnit.Point)
        m_AdressInfoTextFont = AdrVorgabeInfoText.GetVorgabeAdressInfoTextFontDefaultValue
        m_AdressInfoTextFont = New Font(RegistryStr.GetSetting(RegistrySection.AdressBaum, "AdrInfoTextSchriftName", m_AdressInfoTextFont.Name), RegistryDouble.GetSetting(RegistrySection.AdressBaum, "AdrInfoTextSchriftSize", m_AdressInfoTextFont.Size),
                            RegistryInt.GetSetting(RegistrySection.AdressBaum, "AdrInfoTextSchriftStyle", m_AdressInfoTextFont.Style), GraphicsUnit.Point)
        ' The registry holds a Win32 colour integer that ColorTranslator converts; the literal is
        ' only the fallback when nothing is stored.
        m_AdressInfoTextColor = ColorTranslator.FromWin32(RegistryDouble.GetSetting(RegistrySection.AdressBaum, "AdrInfoTextFarbe", 16711680))
        m_AdressBaumSuchergebnisse = RegistryBool.GetSetting(RegistrySection.AdressBaum, "AdrBaumSuchergebnisse", False)
        m_EingabeBearbeiterErzwingen = VorgabeBool.GetVorgabewert("Artikel_ImmerEingabeMAKürzel", False)
        If Not m_AdrMain Is Nothing Then
            ' Customers read from the customer section and every other group, suppliers included,
            ' from the staff section.
            Dim regSection As RegistrySection = IIf(Gruppe = AdrGruppe.Kunde, RegistrySection.AdressenKunde, RegistrySection.AdressenPersonal)
            m_AdrMain.UngenaueSuche = RegistryBool.GetSetting(regSection, "BaumUngenaueSuche", True)
        End If
    End Sub

    Public Sub OpenBriefprogramm()
        ' Needs a selected address; otherwise nothing happens.
        If m_SelAdresse Is Nothing Then Exit Sub

        AdrAufrufe.OpenBriefProgramm(m_SelAdresse)
    End Sub

#Region "Helper Funktionen"

    ''' <summary>
    ''' Expands the whole tree only when it fits, estimating 16 pixels per row. A 400-pixel tree
    ''' allows 25 rows: three addresses with seven nodes each (21 in total) expand, four (28) stay
    ''' collapsed. GetNodeCount(True) counts every node, placeholders included.
    ''' </summary>
    Private Sub BaumAufklappen()
        Dim AnzMaximaltZeigen As Integer = Int(m_Baum.Height / 16)

        If m_Baum.Nodes.Count < AnzMaximaltZeigen Then
            If m_Baum.GetNodeCount(True) < AnzMaximaltZeigen Then
                m_Baum.Invoke(New TreeViewExpandAll(AddressOf ExpandAllBaum))
                For Each pNode As TreeNode In m_Baum.Nodes
                    For Each sNode As TreeNode In pNode.Nodes
                        ' After a full expansion the Kundendienst and KIS subnodes are collapsed
                        ' again so their contents stay hidden.
                        If sNode.Text = "Kundendienst" OrElse sNode.Text = IMAGE_KEY_KIS Then
                            m_Baum.Invoke(New TreeViewCollapseNode(AddressOf CollapseNodeBaum), {sNode})
                        End If
                    Next
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows header and detail for an address and remembers the node to select. Without an explicit
    ''' area the group's last saved choice is used, defaulting to Grunddaten; the header is always
    ''' reloaded. For 4711 with Notizen the remembered key becomes "4711_Notizen".
    ''' </summary>
    Private Sub ShowAdressKopfAndDetails(Adr As Adresse, Optional SelectDetailForm As AdressDetail = AdressDetail.NichtDefiniert)
        If SelectDetailForm = AdressDetail.NichtDefiniert Then SelectDetailForm = RegistryInt.GetSetting(RegistrySection.AdressBaum, "AdrBaumLetzteAuswahl" & m_Gruppe, AdressDetail.Grunddaten)
        ShowKopfForm(Adr.Nummer, True)
        ShowDetailForm(Adr.Nummer, SelectDetailForm)
        m_LastSelNodeKey = Adr.Nummer & "_" & System.Enum.GetName(GetType(AdressDetail), SelectDetailForm)
    End Sub

    ''' <summary>
    ''' Updates node icons for the selected address to match the window status; without a selected
    ''' address it does nothing.
    ''' </summary>
    Public Sub SetAdresseInStatus(ByVal nStatus As AdressenuebersichtStatus)
        If m_SelAdresse Is Nothing Then Exit Sub

        Select Case nStatus
            ' View status: the selected address's root and children get the icons stored in their
            ' tags back, and children with count-bearing keys get their text rebuilt from a
            ' freshly loaded AdresseBaum so counts reflect saved changes.
            Case AdressenuebersichtStatus.Ansehen
                Dim aAdresseBaum As AdresseBaum = Nothing
                For Each pNode As TreeNode In m_Baum.Nodes
                    Dim aAdrBaumTag As AdrBaumTag
                    If pNode.Name = CStr(m_SelAdresse.Nummer) Then
                        aAdrBaumTag = TryCast(pNode.Tag, AdrBaumTag)
                        If Not aAdrBaumTag Is Nothing Then
                            Try
                                pNode.ImageKey = aAdrBaumTag.ImageKey
                                pNode.SelectedImageKey = aAdrBaumTag.ImageKey
                            Catch ex As Exception
                            End Try
                            For Each sNode As TreeNode In pNode.Nodes
                                aAdrBaumTag = TryCast(sNode.Tag, AdrBaumTag)
                                If Not aAdrBaumTag Is Nothing Then
                                    sNode.ImageKey = aAdrBaumTag.ImageKey
                                    sNode.SelectedImageKey = aAdrBaumTag.ImageKey
                                    If aAdrBaumTag.ImageKey = "Notizblock" OrElse aAdrBaumTag.ImageKey = "Benutzer" OrElse aAdrBaumTag.ImageKey = "Balken" OrElse aAdrBaumTag.ImageKey = "Hyperlink" OrElse aAdrBaumTag.ImageKey = "Dokumente" Then
                                        If Not (Not aAdresseBaum Is Nothing AndAlso aAdresseBaum.Nummer = aAdrBaumTag.AdrNummer) OrElse aAdresseBaum.Gruppe = aAdrBaumTag.AdrGruppe Then
                                            aAdresseBaum = New AdresseBaum(aAdrBaumTag.AdrNummer, aAdrBaumTag.AdrGruppe)
                                            aAdresseBaum.Nachlesen()
                                        End If
                                        Select Case aAdrBaumTag.ImageKey
                                            Case "Notizblock"
                                                sNode.Text = "Notizen" & aAdresseBaum.GetNotizAnzahlNodeText()
                                            Case "Benutzer"
                                                sNode.Text = "Kontakt" & aAdresseBaum.GetKontakteAnzahlNodeText()
                                            Case "Balken"
                                                sNode.Text = "Statistik" & aAdresseBaum.GetStatistikAnzahlNodeText()
                                            Case "Hyperlink"
                                                sNode.Text = "Hyperlinks" & aAdresseBaum.GetHyperlinksAnzahlNodeText()
                                            Case "Dokumente"
                                                sNode.Text = "Dokumente" & aAdresseBaum.GetDokumenteAnzahlNodeText()
                                        End Select
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
            ' Edit status: the selected address's root and children show the "Bearbeiten" icon,
            ' except KIS and KD nodes; all other roots and their children get their tag icons back
            ' so only one address looks edited.
            Case AdressenuebersichtStatus.Bearbeiten
                For Each pNode As TreeNode In m_Baum.Nodes
                    Dim aAdrBaumTag As AdrBaumTag
                    If pNode.Name = CStr(m_SelAdresse.Nummer) Then
                        pNode.ImageKey = "Bearbeiten"
                        pNode.SelectedImageKey = "Bearbeiten"
                        For Each sNode As TreeNode In pNode.Nodes
                            If sNode.ImageKey <> IMAGE_KEY_KIS AndAlso sNode.ImageKey <> IMAGE_KEY_KD Then
                                sNode.ImageKey = "Bearbeiten"
                                sNode.SelectedImageKey = "Bearbeiten"
                            End If
                        Next
                    Else
                        aAdrBaumTag = TryCast(pNode.Tag, AdrBaumTag)
                        If Not aAdrBaumTag Is Nothing Then
                            pNode.ImageKey = aAdrBaumTag.ImageKey
                            pNode.SelectedImageKey = aAdrBaumTag.ImageKey
                            For Each sNode As TreeNode In pNode.Nodes
                                aAdrBaumTag = TryCast(sNode.Tag, AdrBaumTag)
                                If Not aAdrBaumTag Is Nothing Then
                                    sNode.ImageKey = aAdrBaumTag.ImageKey
                                    sNode.SelectedImageKey = aAdrBaumTag.ImageKey
                                End If
                            Next
                        End If
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Member names double as node name suffixes and are matched by Enum.GetName, so renaming a
    ''' member breaks click dispatch for its node; the numeric values are stored in the registry as
    ''' the last chosen area. NichtDefiniert (-1) tells ShowAdressKopfAndDetails to use the saved
    ''' choice.
    ''' </summary>
    Public Enum AdressDetail
        NichtDefiniert = -1
        Grunddaten = 0
        Konto = 1
        Kontakt = 2
        Notizen = 3
        Selektion = 4
        Statistik = 5
        Interessen = 6
        Hyperlinks = 7
        Texte = 8
        Dokumente = 9
        GrossesAdressFeld = 10
        Faktura = 11
        Reservierung = 12
        Lieferant = 13
        UnterAdressen = 14
        KundenkartenPunkte = 15
        Nachricht = 16
        Kasse = 17
        Abo = 18
        Filialreservierungen = 19
        Filialrechnungen = 20
        Filialkassenvorgänge = 21
        Bestellungen = 22
        Kassierungen = 23
        ISBNPraefixe = 24
        Zeiterfassung = 25
        EmailAdressen = 26
        Supporttickets = 99
    End Enum

    ''' <summary>
    ''' Stored as an integer in the registry; 1 selects the flag-driven node set in GenerateBaum.
    ''' </summary>
    Public Enum AdressBaumEingenschaftenAnsicht
        AlleAdressEigenschaften = 0
        NurAktiveAdressEigenschaften = 1
    End Enum

    ''' <summary>
    ''' Selects which flag EigenschaftHinzufügen sets on the pending AdresseBaum.
    ''' </summary>
    Private Enum AdrEigenschaftAddOption
        Kontakt = 0
        Notizen = 1
        Selektion = 2
        Statistik = 3
        Interessen = 4
        Hyperlinks = 5
        GroßesAdressfeld = 6
        Rechnung = 7
        Reserverierung = 8
        Unteradressen = 9
        Lieferant = 9
        Kasse = 10
        Abo = 11
    End Enum

    ''' <summary>
    ''' Read from the program defaults; GenerateBaum tests only the two values containing KIS data
    ''' to add the KIS node.
    ''' </summary>
    Public Enum AdressBaumAnsicht
        NurAdressEigenschaften = 0
        Kundendienstdaten = 1
        KISDaten = 2
        KundendienstUndKISDaten = 3
    End Enum

    ''' <summary>
    ''' Splits a node name at "_": "4711_Grunddaten" gives Nummer 4711 and NodeName "Grunddaten";
    ''' "4711" gives 4711 and NodeName Nothing; a non-numeric name without "_" leaves Nummer 0. Only
    ''' the first two parts are used, so text after a second "_" is ignored.
    ''' </summary>
    Public Function GetNodeInformation(NodeName As String) As NodeInformation
        Dim NodeInformation As New NodeInformation
        Dim nodeParts As String() = NodeName.Split("_")
        If nodeParts.Count > 1 Then
            NodeInformation.Nummer = UtilInt.NZ(nodeParts(0))
            NodeInformation.NodeName = Datentypen.UtilString.NZ(nodeParts(1))
        ElseIf IsNumeric(NodeName) Then
            NodeInformation.Nummer = UtilInt.NZ(NodeName)
        End If
        Return NodeInformation
    End Function

    ''' <summary>
    ''' Defaults are Nummer 0 and NodeName Nothing; callers treat 0 as "no address" and Nothing as a
    ''' root node.
    ''' </summary>
    Public Class NodeInformation
        Public Property Nummer As Integer
        Public Property NodeName As String
    End Class

#End Region

#Region "Popup Events"
    ''' <summary>
    ''' Marks one area as active for the selected address and triggers a rebuild: the flag is set on
    ''' a new AdresseBaum in m_AdrNodeAktiv, and the replayed search or list makes GenerateBaum
    ''' merge it so the node appears.
    ''' </summary>
    Private Sub EigenschaftHinzufügen(nEigenschaft As AdrEigenschaftAddOption)
        If m_SelAdresse Is Nothing Then Exit Sub

        m_AdrNodeAktiv = New AdresseBaum(m_SelAdresse.Nummer, m_SelAdresse.Gruppe)
        Select Case nEigenschaft
            Case AdrEigenschaftAddOption.Kontakt
                m_AdrNodeAktiv.KontaktAktiv = True
            Case AdrEigenschaftAddOption.Notizen
                m_AdrNodeAktiv.NotizenAktiv = True
            Case AdrEigenschaftAddOption.Selektion
                m_AdrNodeAktiv.SelektionAktiv = True
            Case AdrEigenschaftAddOption.Statistik
                m_AdrNodeAktiv.StatistikAktiv = True
            Case AdrEigenschaftAddOption.Interessen
                m_AdrNodeAktiv.InteressenAktiv = True
            Case AdrEigenschaftAddOption.Hyperlinks
                m_AdrNodeAktiv.HyperlinksAktiv = True
            Case AdrEigenschaftAddOption.GroßesAdressfeld
                m_AdrNodeAktiv.AdressGroßeAnschriftAktiv = True
            Case AdrEigenschaftAddOption.Unteradressen
                m_AdrNodeAktiv.AdressUnteradressenAktiv = True
            Case AdrEigenschaftAddOption.Rechnung
                m_AdrNodeAktiv.RechnungAktiv = True
            Case AdrEigenschaftAddOption.Reserverierung
                m_AdrNodeAktiv.ReservierungAktiv = True
            Case AdrEigenschaftAddOption.Kasse
                m_AdrNodeAktiv.KasseAktiv = True
            Case AdrEigenschaftAddOption.Abo
                m_AdrNodeAktiv.AboAktiv = True
        End Select
        LetzteSuchAuswahlAnzeigen()
    End Sub

    Protected Sub popUp_Anlegen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_AdrMain.AnlegenClick()
    End Sub

    Protected Sub popUp_Löschen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The deletion request is logged before the confirmation dialog.
        ProgLog.Anlegen(LibrasModul.Adressen, "Adresse löschen über PopUp angestoßen")
        Löschen()
    End Sub

    ''' <summary>
    ''' Deletes the selected address after confirmation, with "Nicht löschen" as the default button;
    ''' the tree is rebuilt only when the deletion reports success.
    ''' </summary>
    Public Sub Löschen()
        If m_SelAdresse Is Nothing Then Exit Sub

        If EvrovanMsgBox.Show("Adresse " & m_SelAdresse.Nummer & " wirklich löschen?", EvrovanMsgBoxStyle.DefaultButtonNo _
                            Or EvrovanMsgBoxStyle.PictureExclamation Or EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "Adressen", "AdrLöschen", "Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then
            If m_SelAdresse.Löschen() = True Then
                LetzteSuchAuswahlAnzeigen()
            End If
        End If
    End Sub
    Protected Sub popUp_Funktion_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_AdrMain.FunktionenClick(False)
    End Sub

    Protected Sub popUp_Funktion2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_AdrMain.Funktionen2Click(False)
    End Sub

    ''' <summary>
    ''' After a successful copy the address as left by Kopieren is shown and FunktionenClick(False),
    ''' the same call as the "Bearbeiten" item, is triggered.
    ''' </summary>
    Protected Sub popUp_Kopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not m_SelAdresse Is Nothing Then
            If m_SelAdresse.Kopieren(True) Then
                m_AdrMain.ShowAdresse(m_SelAdresse)
                m_AdrMain.FunktionenClick(False)
            End If
        End If
    End Sub

    Protected Sub popUp_LetzteAdressen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The address number is read from the clicked menu item's Tag; other senders are ignored.
        Dim tbItem As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        If Not tbItem Is Nothing Then
            If Not m_AdrMain Is Nothing Then
                m_AdrMain.ShowAdresse(UtilInt.NZ(tbItem.Tag), m_Gruppe)
            End If
        End If
    End Sub

    Protected Sub popUp_Schnelldruck_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_SelAdresse Is Nothing Then Exit Sub
        m_SelAdresse.SchnellDrucken()
    End Sub
    Protected Sub popUp_MAPS_anzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_SelAdresse Is Nothing Then Exit Sub
        ' A fresh Adresse is loaded so the map uses the stored address fields rather than the
        ' selection object.
        Dim AdrN As New Adresse(m_SelAdresse.Nummer, m_SelAdresse.Gruppe)
        AdrN.Nachlesen()
        AdrN.KarteAnzeigen()
    End Sub
    Protected Sub popUp_DSGVO_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_AdrMain.OpenDSGVO()
    End Sub

    Protected Sub popUp_Einstellungen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_AdrMain.OpenEinstellungen()
    End Sub
    Protected Sub popUp_Brief_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        OpenBriefprogramm()
    End Sub

    Protected Sub popUp_Serienbrief_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not m_SelAdresse Is Nothing Then m_AdrMain.OpenStapelverarbeitungSerienbrief(m_SelAdresse)
    End Sub
    Protected Sub popUp_Stapel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_AdrMain.OpenStapelverarbeitung(True)
    End Sub
    Protected Sub popUp_HinzufügenKontakt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.Kontakt)
    End Sub

    Protected Sub popUp_HinzufügenNotizen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.Notizen)
    End Sub

    Protected Sub popUp_HinzufügenSelektion_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.Selektion)
    End Sub

    Protected Sub popUp_HinzufügenStatistik_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.Statistik)
    End Sub

    Protected Sub popUp_HinzufügenInteressen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.Interessen)
    End Sub

    Protected Sub popUp_HinzufügenHyperlinks_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.Hyperlinks)
    End Sub

    Protected Sub popUp_HinzufügenGrossesAdressFeld_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.GroßesAdressfeld)
    End Sub

    Protected Sub popUp_HinzufügenUnteradressen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.Unteradressen)
    End Sub

    Protected Sub popUp_HinzufügenRechnungen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.Rechnung)
    End Sub

    Protected Sub popUp_HinzufügenReservierungen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.Reserverierung)
    End Sub

    Protected Sub popUp_HinzufügenKasse_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.Kasse)
    End Sub

    Protected Sub popUp_HinzufügenAbo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftHinzufügen(AdrEigenschaftAddOption.Abo)
    End Sub

    ''' <summary>
    ''' Opens the KIS view either through the running Access application, skipped when CheckIsTest
    ''' is true and with exceptions caught and dropped, or through EvrovanWpfAccessAufruf with the
    ''' address number as first argument.
    ''' </summary>
    Protected Sub popUp_KISAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If AdrConnect.isAccessAktiv Then
            If Not App.CheckIsTest() Then
                If m_SelAdresse Is Nothing Then Exit Sub
                Try
                    App.AccessApplication.Run("ActivateAccess")
                    App.AccessApplication.Run("OpenKIS", m_SelAdresse.Nummer.ToString)
                Catch ex As Exception

                End Try
            End If
        Else
            Dim oWPF As New EvrovanWpfAccessAufruf

            oWPF.RunFunctionWithArgs("OpenKIS", m_SelAdresse.Nummer.ToString, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")

        End If
    End Sub

    ''' <summary>
    ''' Starts invoice or delivery note creation, only while Access is active and not in test mode.
    ''' A FiBu account is assigned first when automatic assignment is on; then either the .NET
    ''' Faktura module opens with a freshly loaded address or the Access routine receives group and
    ''' number.
    ''' </summary>
    Protected Sub popUp_RegieauftragErstellen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If AdrConnect.isAccessAktiv Then
            If Not App.CheckIsTest() Then
                If m_SelAdresse Is Nothing Then Exit Sub
                Try
                    If GlobalVar.Adressen_FiBuKontoAutomatischVergeben Then m_SelAdresse.FibuKontoNummerVergeben()
                    If GlobalVar.DotNetAKtiv_Rechnung Then
                        Dim tmp As New Belletra.Faktura.Access.InteropStart
                        tmp.init(Registry.RegistryStr.RegistryFirma)
                        Dim oRegieauftrag As New Allgemein.Adresse(m_SelAdresse.Nummer, m_SelAdresse.Gruppe, EingrenzungSuche.Keine)
                        oRegieauftrag.Nachlesen()
                        tmp.OpenFakturaAnlegenFromForms(oRegieauftrag)
                    Else
                        If AdrConnect.isAccessAktiv Then
                            App.AccessApplication.Run("ActivateAccess")
                            App.AccessApplication.Run("KleinteileAnlegen", Datentypen.UtilString.NZ(m_SelAdresse.Gruppe), Datentypen.UtilString.NZ(m_SelAdresse.Nummer))
                        End If
                    End If

                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens another address or staff window; its stored position is moved 15 pixels right and down
    ''' and its window state set to 0 (normal) before creation, so the new window does not cover the
    ''' current one exactly.
    ''' </summary>
    Protected Sub popUp_AdressverwNeuÖffnen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Gruppe = AdrGruppe.Kunde Then
            RegistryInt.SaveSetting(RegistrySection.AdressVerwOberfläche, "AdrMain_Top", RegistryInt.GetSetting(RegistrySection.AdressVerwOberfläche, "AdrMain_Top") + 15)
            RegistryInt.SaveSetting(RegistrySection.AdressVerwOberfläche, "AdrMain_Left", RegistryInt.GetSetting(RegistrySection.AdressVerwOberfläche, "AdrMain_Left") + 15)
            RegistryInt.SaveSetting(RegistrySection.AdressVerwOberfläche, "AdrMain_WindowState", 0)
            Dim aAdrMain As AdrMain = AdrMain.CreateAdressenNeuÖffnen
            aAdrMain.Show()
        ElseIf m_Gruppe = AdrGruppe.Personal Then
            RegistryInt.SaveSetting(RegistrySection.PersonalVerwOberfläche, "PersonalMain_Top", RegistryInt.GetSetting(RegistrySection.PersonalVerwOberfläche, "PersonalMain_Top") + 15)
            RegistryInt.SaveSetting(RegistrySection.PersonalVerwOberfläche, "PersonalMain_Left", RegistryInt.GetSetting(RegistrySection.PersonalVerwOberfläche, "PersonalMain_Left") + 15)
            RegistryInt.SaveSetting(RegistrySection.PersonalVerwOberfläche, "PersonalMain_WindowState", 0)
            Dim aAdrMain As AdrMain = AdrMain.CreatePersonalNeuÖffnen
            aAdrMain.Show()
        End If
    End Sub

    ''' <summary>
    ''' Merges the selected address into a target chosen in a search dialog. Same number and group
    ''' is refused; otherwise the user confirms that parts of the target will be lost, NummerÄndern
    ''' runs with the merge option, and the tree is rebuilt.
    ''' </summary>
    Protected Sub popUp_AdressenZusammenführen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not m_SelAdresse Is Nothing Then
            Dim TargetAdr As Allgemein.Adresse

            TargetAdr = Adresse.Suchen(m_Gruppe)
            If Not TargetAdr Is Nothing Then
                If TargetAdr.Nummer = m_SelAdresse.Nummer And TargetAdr.Gruppe = m_SelAdresse.Gruppe Then
                    EvrovanMsgBox.Show("Quelladresse und Zieladresse sind identisch, zusammeführen nicht möglich.", EvrovanMsgBoxStyle.ButtonOKOnly Or EvrovanMsgBoxStyle.PictureCritical)
                    Exit Sub
                Else
                    If EvrovanMsgBox.Show("Sie möchten die Adresse '" & m_SelAdresse.Nummer & " " & m_SelAdresse.SuchName & "' mit '" & TargetAdr.Nummer & " " & TargetAdr.SuchName & "' zusammenführen." & vbNewLine & "Hierbei gehen Teile der Adresse '" & TargetAdr.Nummer & " " & TargetAdr.SuchName & "' verloren", EvrovanMsgBoxStyle.ButtonYesNo,
                                             "Zusammenführen", "Nicht zusammenführen", "Adresse zusammenführen") = EvrovanMsgBoxResult.EvrovanYes Then
                        Adresse.NummerÄndern(Adresse.NummerÄndernOption.AdressenZusammenführen, m_SelAdresse, New Adresse(TargetAdr.Nummer, TargetAdr.Gruppe), False)
                        LetzteSuchAuswahlAnzeigen()
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region "Gets"
    ''' <summary>
    ''' Because the field is declared WithEvents, assigning a new form moves the FormClosed handler
    ''' to it.
    ''' </summary>
    Public Property AdrMain() As AdrMain
        Get
            Return m_AdrMain
        End Get
        Set(ByVal Value As AdrMain)
            m_AdrMain = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a new TreeView moves the mouse and selection handlers with it through WithEvents.
    ''' </summary>
    Public Property Baum() As TreeView
        Get
            Return m_Baum
        End Get
        Set(ByVal Value As TreeView)
            m_Baum = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing the group affects every later search, image key, registry section and SQL built by
    ''' this class.
    ''' </summary>
    Public Property Gruppe() As AdrGruppe
        Get
            Return m_Gruppe
        End Get
        Set(ByVal Value As AdrGruppe)
            m_Gruppe = Value
        End Set
    End Property

    Public ReadOnly Property SelAdresse() As Adresse
        Get
            Return m_SelAdresse
        End Get
    End Property

    Public ReadOnly Property AdressInfoTextFont() As Font
        Get
            Return m_AdressInfoTextFont
        End Get
    End Property

    Public ReadOnly Property AdressInfoTextColor() As Color
        Get
            Return m_AdressInfoTextColor
        End Get
    End Property

    ''' <summary>
    ''' Applied to the tree in BaumAufbauenStarten before each build.
    ''' </summary>
    Public ReadOnly Property AdressBaumFont() As Font
        Get
            Return m_AdressBaumFont
        End Get
    End Property

    ''' <summary>
    ''' Read once from the program defaults in LoadVorgabewerte.
    ''' </summary>
    Public ReadOnly Property EingabeBearbeiterErzwingen() As Boolean
        Get
            Return m_EingabeBearbeiterErzwingen
        End Get
    End Property
#End Region

End Class
