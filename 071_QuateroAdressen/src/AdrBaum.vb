' Drives the navigation tree of the address window: it turns a search result or an explicit
' address selection into one top-level node per address with detail child nodes, and opens the
' matching header and detail subforms in AdrMain when a node is picked. Tree building runs on a
' BackgroundWorker that marshals every node insertion and toolbar update to the UI thread through
' Invoke, so a rebuild must cancel and drain a running build before it clears the nodes. Node
' names follow the pattern "<Nummer>_<Detail>", and GetNodeInformation splits them again to route
' clicks, keyboard selection and context-menu actions. The shown address lives in m_SelAdresse and
' is shared by the header form, the binding source and the context-menu commands, while the last
' chosen detail is kept in the registry per address group and reused when an address is opened
' without an explicit detail. Service (KD) and KIS nodes get a placeholder child and are filled
' lazily by provider objects created on the first click.
Imports DevExpress

Imports Quatero.Adressen.Allgemein
Imports Quatero.Adressen.Allgemein.AdrConnect
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Microsoft.Office.Interop
Imports Quatero.Dokumente


''' <summary>
''' Bound to one AdrMain window and its trvNavigation tree; the address group passed in fixes which
''' registry sections, image keys and menu entries apply for the whole life of the instance.
''' </summary>
Public Class AdrBaum

#Region "Declarations Data"

    ''' <summary>
    ''' The integer values are stored in the registry as the last chosen detail per group, and the
    ''' member names double as the suffix of detail node names, so renaming a member breaks both the
    ''' stored selection and the node lookup in ShowAdresseByNodeInfo and SelectAnlegenNode.
    ''' </summary>
    Public Enum AdressDetail
        NichtDefiniert = -1                 'Wird ausgelöst, wenn beim Aufruf der Adresskopf geladen wurde
        ''' <summary>
        ''' Zero is the fallback read from the registry when no detail has been stored yet, so an
        ''' address opened without an explicit detail lands on Grunddaten until another detail has
        ''' been chosen once.
        ''' </summary>
        Grunddaten = 0
        Konto = 1
        Kontakt = 2
        Notizen = 3
        Selektion = 4
        Statistik = 5
        Interessen = 6
        Hyperlinks = 7
        LohnZeit = 8
        Dokumente = 9
        Kalkulation = 10
    End Enum

    Public Enum AdressBaumAnsicht
        NurAdressEigenschaften = 0
        Kundendienstdaten = 1 'unterliegt verschiedenen Ansicht Optionen AdressBaumEingenschaftenAnsicht
        KISDaten = 2 'unterliegt verschiedenen Ansicht Optionen AdressBaumEingenschaftenAnsicht
        KundendienstUndKISDaten = 3
    End Enum

    ''' <summary>
    ''' Read from the registry value Suche_DetailsBaumAnsicht. With NurAktiveAdressEigenschaften
    ''' GenerateBaum adds only those detail nodes whose flags are set on the AdresseBaum, and the
    ''' context menu then offers a Hinzufügen submenu for the missing ones.
    ''' </summary>
    Public Enum AdressBaumEingenschaftenAnsicht
        AlleAdressEigenschaften = 0
        NurAktiveAdressEigenschaften = 1
    End Enum

    ''' <summary>
    ''' Parsed form of a node name as returned by GetNodeInformation; Nummer stays 0 and NodeName
    ''' stays Nothing when the name does not carry them, and the click handlers test both to decide
    ''' what to show.
    ''' </summary>
    Public Class NodeInformation

        Property Nummer As Integer
        Property NodeName As String

    End Class

    ''' <summary>
    ''' Used as image key, as the visible text of the KIS node and as its name suffix, which lets
    ''' BaumAufklappen and the click handlers recognize that node by text or by name.
    ''' </summary>
    Private Const IMAGE_KEY_KIS As String = "KIS"
    ''' <summary>
    ''' Image key of the service node; SetAdresseInStatus leaves nodes with this key or the KIS key
    ''' unchanged when it switches the selected address to edit icons.
    ''' </summary>
    Private Const IMAGE_KEY_KD As String = "KD"
    ''' <summary>
    ''' Registry keys under which PopUpLetzteAufrufe keeps the recently opened numbers: one list for
    ''' the Kunde group, the other for every other group.
    ''' </summary>
    Public Const LAST_ADRESSE_KEY As String = "letzterKunde"
    Public Const LAST_PERSONAL_KEY As String = "letztesPersonal"

    ''' <summary>
    ''' Builds the tree off the UI thread. Cancellation is requested when the form closes or a new
    ''' build starts, and GenerateBaum polls CancellationPending once per address.
    ''' </summary>
    Private WithEvents m_BackgroundWorkerBaum As New ComponentModel.BackgroundWorker

    Private WithEvents m_AdrMain As AdrMain

    ''' <summary>
    ''' Taken from AdrMain.trvNavigation in the constructor; declared WithEvents so the mouse and
    ''' selection handlers below are attached to it.
    ''' </summary>
    Private WithEvents m_Baum As TreeView

    Private m_Gruppe As AdrGruppe

    Private m_ProgrammModulModus As ProgrammModulModusTyp

    Private m_AdressBaumEingenschaftenAnsicht As AdressBaumEingenschaftenAnsicht
    Private m_AdressBaumIndividuellerText As Boolean
    Private m_AdressBaumFont As Font
    Private m_AdressBaumSuchergebnisse As Boolean
    Private m_AdressBaumKundendienstAktiv As Boolean
    Private m_AdressBaumKISAktiv As Boolean
    Private m_AdressInfoTextFont As Font
    Private m_AdressInfoTextColor As Color
    Private m_SuchFelderOption As AdrSuchFelderOption
    Private m_AdressenHochzählen As Boolean

    ''' <summary>
    ''' The list last handed to the background build, replaced on every BaumAufbauenStarten call.
    ''' </summary>
    Private m_SelAdressen As AdresseBaumCollection = New AdresseBaumCollection
    ''' <summary>
    ''' Address whose header is shown. Each ShowKopfForm call replaces it with a fresh instance, and
    ''' many menu commands read it and silently do nothing while it is Nothing.
    ''' </summary>
    Private m_SelAdresse As Adresse

    ''' <summary>
    ''' One-shot carrier set by EigenschaftHinzufügen: holds a detail flag for one address that
    ''' GenerateBaum merges into the rebuilt node and then clears.
    ''' </summary>
    Private m_AdrNodeAktiv As AdresseBaum
    ''' <summary>
    ''' Key of the detail node to select after a rebuild, in the form
    ''' "&lt;Nummer&gt;_&lt;Detail&gt;", for example "12_Notizen"; compared against new node names
    ''' in AddSubNodeToBaum and used in GenerateBaumAnlegen.
    ''' </summary>
    Private m_LastSelNodeKey As String

    ''' <summary>
    ''' Providers that fill the service and KIS subtrees on demand; each click that loads a subtree
    ''' disposes the previous provider and creates a new one for that node.
    ''' </summary>
    Private m_KDBaumProvider As Kundendienst.Allgemein.IKDBaumProvider
    Private m_KISBaumProvider As KundenInfoSystem.Allgemein.IKISBaumProvider

    Private m_IsParkhaus As Boolean
    Private m_KundendienstNeuAktiv As Boolean
    Private m_KISNeuAktiv As Boolean

    ''' <summary>
    ''' Cached once in LoadVorgabewerte; GenerateBaum adds service and KIS nodes only while these
    ''' are True, so changed registrations or rights take effect after the next LoadVorgabewerte
    ''' call.
    ''' </summary>
    Private _IsKundendienstRegistriert As Boolean
    Private _IsKISZugriffErlaubt As Boolean

    ''' <summary>
    ''' Single reused windows: OpenKundendienst and OpenKIS bring an existing visible window forward
    ''' instead of opening another one.
    ''' </summary>
    Private _CurrentAnzeigeKDForm As Kundendienst.Allgemein.IKDMainFormBase
    Private _CurrentAnzeigeKISForm As KundenInfoSystem.Allgemein.IKISMainFormBase

    ''' <summary>
    ''' When True, every service node queries the due dates of its address while the tree is built
    ''' and shows the result in red.
    ''' </summary>
    Private _KDBaumFälligMeldungAktiv As Boolean
    ''' <summary>
    ''' Program path and menu label for the configurable external call; the menu item appears when
    ''' either is set, but the click only runs when the path is set.
    ''' </summary>
    Private _AdrExternAufruf_AnwendungsPfad As String
    Private _AdrExternAufruf_Beschriftung As String

    ''' <summary>
    ''' Set by NodeMouseClick after a service or KIS subtree was loaded and consumed by the next
    ''' double-click on that node.
    ''' </summary>
    Private _ExpandKundendienstNode As Boolean = False
    Private _ExpandKISNode As Boolean = False

    ''' <summary>
    ''' Document window reused until it has been disposed, see OpenDokumentenverwaltung.
    ''' </summary>
    Private _FrmDokVerw As MainForm

#End Region

#Region "Declarations Properties"

    Public Property AdrMain As AdrMain
        Set(value As AdrMain)
            m_AdrMain = value
        End Set
        Get
            Return m_AdrMain
        End Get
    End Property

    Public Property Baum As TreeView
        Get
            Return m_Baum
        End Get
        Set(value As TreeView)
            m_Baum = value
        End Set
    End Property

    Public Property Gruppe As AdrGruppe
        Get
            Return m_Gruppe
        End Get
        Set(value As AdrGruppe)
            m_Gruppe = value
        End Set
    End Property

    Public ReadOnly Property SelAdresse As Adresse
        Get
            Return Me.m_SelAdresse
        End Get
    End Property

    Public ReadOnly Property AdressInfoTextFont As Font
        Get
            Return m_AdressInfoTextFont
        End Get
    End Property

    Public ReadOnly Property AdressInfoTextColor As Color
        Get
            Return m_AdressInfoTextColor
        End Get
    End Property

    Public ReadOnly Property AdressBaumFont As Font
        Get
            Return m_AdressBaumFont
        End Get
    End Property

    ''' <summary>
    ''' When True, a search with exactly one hit lets that address output its message through
    ''' MeldungAusgeben before the tree is built.
    ''' </summary>
    Public Property MeldungenAnzeigen As Boolean = True

    ''' <summary>
    ''' Also replaced inside NodeMouseClick when a service node is loaded, so a provider set here is
    ''' disposed at the next such load.
    ''' </summary>
    Public Property KDBaumProvider() As Kundendienst.Allgemein.IKDBaumProvider
        Get
            Return m_KDBaumProvider
        End Get
        Set(ByVal value As Kundendienst.Allgemein.IKDBaumProvider)
            m_KDBaumProvider = value
        End Set
    End Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' The group and main form are stored before LoadVorgabewerte runs, because it reads Gruppe and
    ''' m_AdrMain to choose the registry section for the fuzzy-search flag.
    ''' </summary>
    Public Sub New(ByVal nGruppe As AdrGruppe, ByVal nAdrMain As AdrMain)

        m_Gruppe = nGruppe
        m_AdrMain = nAdrMain
        m_Baum = nAdrMain.trvNavigation

        m_ProgrammModulModus = App.ProgrammModus.ProgrammModulModus

        LoadVorgabewerte()

        ' The tree needs an image list holding every key used for nodes (group icons, detail
        ' icons, KD, KIS, Bearbeiten, Plus); keys missing from it leave the node without an icon.
        m_Baum.ImageList = DirectCast(App.Bilder, Quatero.Basis.FormsCore.BilderCore).ImageListMenueImage

    End Sub

    ''' <summary>
    ''' Stops a running tree build when the window closes; GenerateBaum sees CancellationPending at
    ''' the next address and leaves its loop.
    ''' </summary>
    Private Sub m_AdrMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles m_AdrMain.FormClosed

        If m_BackgroundWorkerBaum.IsBusy = True Then m_BackgroundWorkerBaum.CancelAsync()

    End Sub

#End Region

#Region "Public Funktionen"

    ''' <summary>
    ''' Signatures of SucheStarten and ShowAdressen, handed to AdressAnzeigeSpeicher so it can call
    ''' back into this instance when the last search or selection is shown again.
    ''' </summary>
    Public Delegate Sub DelShowAdressen(adrs As AdresseCollection)
    Public Delegate Sub DelSucheStarten(SuchBegriff As String)

    ''' <summary>
    ''' Runs a search for the current group, decides between the multi-select dialog and a direct
    ''' tree build, and records the search term and first hit for the history lists.
    ''' </summary>
    Public Sub SucheStarten(SuchBegriff As String)

        Me.AdrMain.Cursor = Cursors.WaitCursor

        Dim adrBaumRes As AdresseBaumCollection

        ' The field option read in LoadVorgabewerte decides which address fields the term is
        ' matched against.
        adrBaumRes = AdrConnect.DatenSucheBaumResultAdressObjects(SuchBegriff, m_Gruppe, m_SuchFelderOption)

        ' When the tree is not set to list whole search results and more than one address matches,
        ' for example three hits, the user picks from a multi-select dialog instead;
        ' AdrMain.ShowAdressen shows the picked ones and this method stops here without building
        ' the tree itself.
        If m_AdressBaumSuchergebnisse = False AndAlso adrBaumRes IsNot Nothing AndAlso adrBaumRes.Count > 1 Then

            Dim AdrCol As AdresseCollection = Adresse.SuchenMehrfachAuswahl(m_Gruppe, SuchBegriff, False)

            If AdrCol IsNot Nothing Then
                ' The search box is only emptied when something was picked; an empty selection
                ' keeps the term for another try.
                If AdrCol.Count > 0 Then
                    Me.AdrMain.txtSucheBegriff.Text = ""
                End If
                Me.AdrMain.ShowAdressen(AdrCol)
            End If

            Me.AdrMain.Cursor = Cursors.Default

            Exit Sub
        End If

        ' Only a unique hit triggers its message, so a list of results never pops up several
        ' messages during one search.
        If Me.MeldungenAnzeigen AndAlso adrBaumRes IsNot Nothing AndAlso adrBaumRes.Count = 1 Then

            If adrBaumRes.First IsNot Nothing Then

                adrBaumRes.First.MeldungAusgeben()

            End If

        End If

        ' Stored per group before the build, so LetzteSuchAuswahlAnzeigen can rerun exactly this
        ' search later, for example after a deletion.
        AdressAnzeigeSpeicher.SuchbegirffSpeichern(SuchBegriff, m_Gruppe)

        If adrBaumRes IsNot Nothing Then

            If adrBaumRes.Count > 0 Then

                Dim letzteSuche As PopUpLetzteAufrufe

                ' Only the first hit's number enters the recently-opened list, in the section that
                ' matches the group.
                If m_Gruppe = AdrGruppe.Kunde Then
                    letzteSuche = New PopUpLetzteAufrufe(RegistrySection.Adressen, AdrBaum.LAST_ADRESSE_KEY)
                Else
                    letzteSuche = New PopUpLetzteAufrufe(RegistrySection.Personal, AdrBaum.LAST_PERSONAL_KEY)
                End If

                letzteSuche.AddElement(UtilString.NZ(adrBaumRes.First.Nummer))

            End If

        End If

        ' Besides the background build, this also shows the header and stored detail of the first
        ' hit right away.
        Me.BaumAufbauenStarten(adrBaumRes)

        Me.AdrMain.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Shows an explicit list of addresses, for example the ones picked in the multi-select dialog,
    ''' by re-reading each as an AdresseBaum and building the tree from them.
    ''' </summary>
    Public Sub ShowAdressen(adrs As AdresseCollection)

        Me.AdrMain.Cursor = Cursors.WaitCursor

        Dim adrBaumRes As New AdresseBaumCollection()

        For Each a As Adresse In adrs

            Dim adrBaumItem As New AdresseBaum(a.Nummer, a.Gruppe)
            ' Nachlesen loads the stored data and detail flags; an address whose SuchName stays
            ' Nothing after it is left out of the tree.
            adrBaumItem.Nachlesen()

            If Not adrBaumItem.SuchName Is Nothing Then
                adrBaumRes.Add(adrBaumItem)
            End If

        Next

        ' Stored as the last selection of this group, so LetzteSuchAuswahlAnzeigen can show the
        ' same set again.
        AdressAnzeigeSpeicher.AuswahlSpeichern(adrBaumRes, m_Gruppe)

        If adrs IsNot Nothing AndAlso adrs.Count > 0 Then

            Dim letzterKunde As PopUpLetzteAufrufe

            If m_Gruppe = AdrGruppe.Kunde Then
                letzterKunde = New PopUpLetzteAufrufe(RegistrySection.Adressen, AdrBaum.LAST_ADRESSE_KEY)
            Else
                letzterKunde = New PopUpLetzteAufrufe(RegistrySection.Personal, AdrBaum.LAST_PERSONAL_KEY)
            End If

            ' Uses the first entry of the input list, even if that entry was dropped above for
            ' lacking a SuchName.
            letzterKunde.AddElement(UtilString.NZ(adrs.First.Nummer))

        End If

        Me.BaumAufbauenStarten(adrBaumRes)

        Me.AdrMain.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Replays the last stored search or selection of this group; which of the two callbacks runs
    ''' is decided by AdressAnzeigeSpeicher. Used to refresh the tree after a deletion or after
    ''' adding a detail node.
    ''' </summary>
    Public Sub LetzteSuchAuswahlAnzeigen()

        AdressAnzeigeSpeicher.LetzteSuchAuswahlAnzeigen(New DelSucheStarten(AddressOf Me.SucheStarten), New DelShowAdressen(AddressOf Me.ShowAdressen), m_Gruppe)

    End Sub

    ''' <summary>
    ''' Creates an empty record for the current group and switches the window to it; returns False
    ''' and changes nothing when AnlegenLeerSatz fails.
    ''' </summary>
    Public Function AdresseAnlegen() As Boolean

        Dim Adr As New Adresse

        Adr.Gruppe = m_Gruppe
        If Adr.AnlegenLeerSatz(True) Then

            Me.ShowAdressKopfAndDetails(Adr, AdressDetail.Grunddaten)
            ' Replaces the search tree with the creation tree, whose detail nodes all carry the
            ' new number so SelectAnlegenNode can find them.
            Me.GenerateBaumAnlegen(Adr.Nummer)

            Return True

        End If

        Return False

    End Function

#End Region

#Region "Private Funktionen Baum aufbauen"

    ''' <summary>
    ''' Starts a fresh tree build for the given list; the nodes are inserted by GenerateBaum on the
    ''' worker thread while the first address is shown at once on the UI thread.
    ''' </summary>
    Private Sub BaumAufbauenStarten(adrList As AdresseBaumCollection)

        m_SelAdressen = adrList

        ' CancelAsync throws InvalidOperationException unless cancellation support is on, so this
        ' is set before the cancel below.
        m_BackgroundWorkerBaum.WorkerSupportsCancellation = True

        ' The running build inserts nodes through Invoke, which needs the UI thread to process
        ' messages; waiting in a bare loop would block both threads forever, so the loop pumps
        ' messages with DoEvents until the worker has stopped.
        If m_BackgroundWorkerBaum.IsBusy = True Then
            m_BackgroundWorkerBaum.CancelAsync()
            Do While m_BackgroundWorkerBaum.IsBusy
                Application.DoEvents()
            Loop
        End If

        ' Cleared only after the old build has stopped, so no node of the previous list lands in
        ' the new tree.
        m_Baum.Nodes.Clear()
        m_Baum.Font = Me.m_AdressBaumFont

        ' The list travels as the worker argument and is read back in the DoWork handler.
        m_BackgroundWorkerBaum.RunWorkerAsync(adrList)

        ' An empty list leaves the header and detail forms as they were; otherwise the first
        ' address opens with its stored detail and sets m_LastSelNodeKey for node selection.
        If adrList.Count > 0 Then
            Me.ShowAdressKopfAndDetails(adrList.First)
        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread; every tree or toolbar change inside GenerateBaum goes through
    ''' Invoke.
    ''' </summary>
    Private Sub nBackgroundWorkerBaum_DoWork(ByVal sender As Object, ByVal e As ComponentModel.DoWorkEventArgs) Handles m_BackgroundWorkerBaum.DoWork

        Me.GenerateBaum(DirectCast(e.Argument, AdresseBaumCollection))

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the build; the new nodes carry their normal icons, so edit mode
    ''' has to be applied again when the window is currently editing.
    ''' </summary>
    Private Sub m_BackgroundWorkerBaum_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles m_BackgroundWorkerBaum.RunWorkerCompleted

        If Not m_AdrMain Is Nothing Then

            If m_AdrMain.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten Then
                Me.SetAdresseInStatus(AdressenuebersichtStatus.Bearbeiten)
            End If

        End If

    End Sub

    ''' <summary>
    ''' The key is the address number as text, which later sub-node insertions use to find this
    ''' parent; the tag keeps the normal image key so SetAdresseInStatus can restore it after edit
    ''' mode.
    ''' </summary>
    Private Sub AddNodeToBaum(key As String, text As String, imageKey As String, selectedImageKey As String, nodeTag As AdrBaumTag)

        Dim NewNode As TreeNode

        NewNode = m_Baum.Nodes.Add(key, text, imageKey, selectedImageKey)
        NewNode.Tag = nodeTag

    End Sub

    ''' <summary>
    ''' The parent is looked up by key, so the top-level node of the address must already exist;
    ''' e.g. parent "12" gets child "12_Notizen".
    ''' </summary>
    Private Sub AddSubNodeToBaum(ParentNodename As String, key As String, text As String, imageKey As String, selectedImageKey As String, nodeTag As AdrBaumTag)

        Dim NewNode As TreeNode

        NewNode = m_Baum.Nodes(ParentNodename).Nodes.Add(key, text, imageKey, selectedImageKey)
        NewNode.Tag = nodeTag

        ' Selects the node whose name equals the remembered key, for example "12_Notizen", so the
        ' tree highlights the detail that is shown.
        If Not m_LastSelNodeKey Is Nothing AndAlso NewNode.Name = m_LastSelNodeKey Then
            m_Baum.SelectedNode = NewNode
        End If

    End Sub

    ''' <summary>
    ''' Used for the prebuilt service and KIS nodes that already carry their placeholder child.
    ''' </summary>
    Private Sub AddSubNodeToBaumByNode(ParentNodename As String, Node As TreeNode)

        m_Baum.Nodes(ParentNodename).Nodes.Add(Node)

    End Sub

    Private Sub ExpandBaumNode(NodeKey As String)

        m_Baum.Nodes(NodeKey).Expand()

    End Sub

    ''' <summary>
    ''' Called through the TreeViewExpandAll delegate from BaumAufklappen so the expansion runs on
    ''' the UI thread.
    ''' </summary>
    Private Sub ExpandAllBaum()

        m_Baum.ExpandAll()

    End Sub

    ''' <summary>
    ''' Called through the TreeViewCollapseNode delegate to fold service and KIS nodes again after
    ''' ExpandAll.
    ''' </summary>
    Private Sub CollapseNodeBaum(Node As TreeNode)

        Node.Collapse()

    End Sub

    ''' <summary>
    ''' Worker-thread body of the build: for each address it adds the top node and the allowed
    ''' detail nodes, updates the counter label and cancel button, and finally decides whether to
    ''' expand the tree.
    ''' </summary>
    Private Sub GenerateBaum(adrList As AdresseBaumCollection)

        Dim nodeText As String
        Dim nodeCounter As Integer
        Dim ImageKey As String = ""

        ' Groups other than Kunde and Personal keep an empty image key, so their top nodes show no
        ' icon.
        If m_Gruppe = AdrGruppe.Kunde Then
            ImageKey = "Adressen"
        ElseIf m_Gruppe = AdrGruppe.Personal Then
            ImageKey = "Personal"
        End If

        ' Reset before the loop so a cancel click from an earlier build does not stop this one.
        Me.AdrMain.SucheAbbrechenClicked = False

        Me.AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf Me.SetBNavButtonSucheAbbrechenVisible), New Object() {True})

        ' Without counting up, the total is shown once before the loop, e.g. "25 Sätze"; with
        ' counting up the label is rewritten per address below.
        If Not m_AdressenHochzählen Then
            Me.AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetLabelText(AddressOf Me.SetBNavLabeText), New Object() {adrList.Count & " Sätze"})
        End If

        For Each a As AdresseBaum In adrList

            ' Set by CancelAsync from a new build or from closing the window; the loop leaves
            ' without writing the final count or expanding the tree.
            If m_BackgroundWorkerBaum.CancellationPending Then
                Me.AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf Me.SetBNavButtonSucheAbbrechenVisible), New Object() {False})
                Exit Sub
            End If

            ' Cancel clicked by the user: the worker is flagged as cancelled and the nodes added
            ' so far stay in the tree.
            If Me.AdrMain.SucheAbbrechenClicked Then
                m_BackgroundWorkerBaum.CancelAsync()
                Me.AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf Me.SetBNavButtonSucheAbbrechenVisible), New Object() {False})
                Exit Sub
            End If

            ' With the individual text option the text comes from AdrGlobaleVorgaben; otherwise it
            ' is number, SuchName and Ort, e.g. "12 <SuchName> <Ort>", or "12 <SuchName>" when Ort
            ' is empty.
            If m_AdressBaumIndividuellerText = True Then
                nodeText = AdrGlobaleVorgaben.GetVorgabeAdressBaumText(a)
            Else
                nodeText = a.Nummer & " " & a.SuchName & IIf(UtilString.IsStringLeer(a.Ort), "", " " & a.Ort)
            End If

            ' Read per address, so a change of the setting during a long build applies to the
            ' remaining addresses.
            Dim SupportModusAktiv As Boolean = CBool(Vorgabe.GetVorgabewert("SupportModus", False))

            ' The top node must be added before its children, because AddSubNodeToBaum finds the
            ' parent by the key CStr(a.Nummer).
            m_Baum.Invoke(New TreeViewAddNode(AddressOf Me.AddNodeToBaum), CStr(a.Nummer), nodeText, ImageKey, ImageKey, New AdrBaumTag(a.Nummer, Me.m_Gruppe, ImageKey))

            ' Grunddaten is added for every address regardless of view option and flags.
            m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Grunddaten", "Grunddaten", "Haus2D", "Haus2D", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Haus2D"))

            ' Konto/Vorgaben is hidden only in support mode for users without the Verwaltung
            ' right.
            If Not SupportModusAktiv OrElse ZugriffRecht.GetCurrentUser().IstVerwaltung Then
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Konto", "Konto/Vorgaben", "Bank", "Bank", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Bank"))
            End If

            ' Only the details flagged on the address are added here; the else branch adds them
            ' unconditionally.
            If m_AdressBaumEingenschaftenAnsicht = AdressBaumEingenschaftenAnsicht.NurAktiveAdressEigenschaften Then

                If SupportModusAktiv AndAlso ZugriffRecht.GetCurrentUser.IstSupport AndAlso Not ZugriffRecht.GetCurrentUser.IstVerwaltung Then
                    'Im Supportmodus UND eingeschränkter Rechte, immer mit ALLEN Daten aufbauen!
                    a.KontaktAktiv = True
                    a.NotizenAktiv = True
                    a.SelektionAktiv = True
                    a.StatistikAktiv = False
                    a.InteressenAktiv = False
                    a.HyperlinksAktiv = False
                    a.KalkulationAktiv = False
                    a.DokumenteAktiv = True
                Else
                    'Wenn vorher eine weitere Eigenschaft dieser Adresse hinzugefügt wurde,
                    'diese Eigenschaft nach dem Neuaufbaum beim aktiven Knoten belassen.
                    If Not m_AdrNodeAktiv Is Nothing Then
                        If m_AdrNodeAktiv.Nummer = a.Nummer AndAlso m_AdrNodeAktiv.Gruppe = a.Gruppe Then
                            If m_AdrNodeAktiv.KontaktAktiv = True Then a.KontaktAktiv = m_AdrNodeAktiv.KontaktAktiv
                            If m_AdrNodeAktiv.NotizenAktiv = True Then a.NotizenAktiv = m_AdrNodeAktiv.NotizenAktiv
                            If m_AdrNodeAktiv.SelektionAktiv = True Then a.SelektionAktiv = m_AdrNodeAktiv.SelektionAktiv
                            If m_AdrNodeAktiv.StatistikAktiv = True Then a.StatistikAktiv = m_AdrNodeAktiv.StatistikAktiv
                            If m_AdrNodeAktiv.InteressenAktiv = True Then a.InteressenAktiv = m_AdrNodeAktiv.InteressenAktiv
                            If m_AdrNodeAktiv.HyperlinksAktiv = True Then a.HyperlinksAktiv = m_AdrNodeAktiv.HyperlinksAktiv
                            ' Cleared after the first match, so the added detail survives only
                            ' this one rebuild; a later rebuild falls back to the stored flags of
                            ' the address.
                            m_AdrNodeAktiv = Nothing
                        End If
                    End If
                End If

                ' Each detail node appears only when its flag is set; Statistik is left out for
                ' Personal, and Kalkulation also in Servicecenter mode. The count suffixes come
                ' from the AdresseBaum getters.
                If a.KontaktAktiv = True Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Kontakt", "Kontakt" & a.GetKontakteAnzahlNodeText(), "Benutzer", "Benutzer", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Benutzer"))
                If a.NotizenAktiv = True Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Notizen", "Notizen" & a.GetNotizAnzahlNodeText(), "Notizblock", "Notizblock", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Notizblock"))
                If a.SelektionAktiv = True Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Selektion", "Selektion", "Eigenschaften", "Eigenschaften", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Eigenschaften"))
                If a.StatistikAktiv = True AndAlso m_Gruppe <> AdrGruppe.Personal Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Statistik", "Statistik" & a.GetStatistikAnzahlNodeText(), "Balken", "Balken", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Balken"))
                If a.InteressenAktiv = True Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Interessen", "Interessen", "Legende", "Legende", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Legende"))
                If a.HyperlinksAktiv = True Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Hyperlinks", "Hyperlinks" & a.GetHyperlinksAnzahlNodeText(), "Hyperlink", "Hyperlink", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Hyperlink"))
                If a.KalkulationAktiv = True AndAlso m_Gruppe <> AdrGruppe.Personal AndAlso m_ProgrammModulModus <> ProgrammModulModusTyp.Servicecenter Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Kalkulation", "Kalkulation" & a.GetKalkulationAnzahlNodeText(), "TabelleRot", "TabelleRot", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "TabelleRot"))
                If a.DokumenteAktiv Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Dokumente", "Dokumente" & a.GetDokumenteAnzahlNodeText(), "Dokumente", "Dokumente", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Dokumente"))

            Else
                ' Full view: every detail node is added, except that Statistik is left out for
                ' Personal and in Servicecenter mode and Kalkulation still depends on its flag.
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Kontakt", "Kontakt" & a.GetKontakteAnzahlNodeText(), "Benutzer", "Benutzer", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Benutzer"))
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Notizen", "Notizen" & a.GetNotizAnzahlNodeText(), "Notizblock", "Notizblock", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Notizblock"))
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Selektion", "Selektion", "Eigenschaften", "Eigenschaften", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Eigenschaften"))
                If m_Gruppe <> AdrGruppe.Personal AndAlso m_ProgrammModulModus <> ProgrammModulModusTyp.Servicecenter Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Statistik", "Statistik" & a.GetStatistikAnzahlNodeText(), "Balken", "Balken", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Balken"))
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Interessen", "Interessen", "Legende", "Legende", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Legende"))
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Hyperlinks", "Hyperlinks" & a.GetHyperlinksAnzahlNodeText(), "Hyperlink", "Hyperlink", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Hyperlink"))
                If a.KalkulationAktiv = True AndAlso m_Gruppe <> AdrGruppe.Personal AndAlso m_ProgrammModulModus <> ProgrammModulModusTyp.Servicecenter Then m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Kalkulation", "Kalkulation" & a.GetKalkulationAnzahlNodeText(), "TabelleRot", "TabelleRot", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "TabelleRot"))
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_Dokumente", "Dokumente" & a.GetDokumenteAnzahlNodeText(), "Dokumente", "Dokumente", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Dokumente"))

            End If

            ' Personal addresses get the Lohn/Zeit node and never a service or KIS node.
            If m_Gruppe = AdrGruppe.Personal Then
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf Me.AddSubNodeToBaum), CStr(a.Nummer), a.Nummer & "_LohnZeit", "Lohn/Zeit", "Arbeiter", "Arbeiter", New AdrBaumTag(a.Nummer, Me.m_Gruppe, "Arbeiter"))
            Else

                ' The service node needs the tree option, the new service module, an existing
                ' service record for this address and the cached registration with user right.
                If m_AdressBaumKundendienstAktiv AndAlso m_KundendienstNeuAktiv = True AndAlso a.ExistsKundendienst AndAlso _IsKundendienstRegistriert Then

                    Dim nodeTextKD As String = "Kundendienst"
                    Dim nodeKDForeColor As Color = Color.Black

                    If _KDBaumFälligMeldungAktiv Then

                        ' A non-empty result means something is due; its info text is appended,
                        ' e.g. "Kundendienst - <info>!", and the node turns red.
                        Dim kdFaellig As Kundendienst.Allgemein.KDFälligkeitProvider.CheckFälligkeitenResult = Kundendienst.Allgemein.KDFälligkeitProvider.CheckFälligkeitAdresse(a.Nummer)

                        If Not kdFaellig Is Nothing Then
                            nodeTextKD = nodeTextKD & " - " & kdFaellig.FälligkeitInfoText & "!"
                            nodeKDForeColor = Color.Red
                        End If

                    End If

                    Dim KDNode As New TreeNode(nodeTextKD)

                    If nodeKDForeColor <> Color.Black Then
                        KDNode.ForeColor = nodeKDForeColor
                    End If

                    KDNode.Name = a.Nummer & "_Kundendienst"
                    KDNode.ImageKey = IMAGE_KEY_KD
                    KDNode.SelectedImageKey = IMAGE_KEY_KD
                    KDNode.Tag = New AdrBaumTag(a.Nummer, Me.m_Gruppe, IMAGE_KEY_KD)

                    ' A placeholder child gives the node an expand glyph without loading anything;
                    ' NodeMouseClick recognizes it by the "_KundendienstDummy" suffix and only
                    ' then loads the real subtree.
                    KDNode.Nodes.Add(New TreeNode())
                    KDNode.Nodes(0).Name = a.Nummer & "_KundendienstDummy"
                    ' Only the unselected icon depends on the isParkhaus setting; the selected
                    ' icon stays "Haus".
                    KDNode.Nodes(0).ImageKey = IIf(m_IsParkhaus, "Parkhaus", "Haus")
                    KDNode.Nodes(0).SelectedImageKey = "Haus"

                    ' The node is prepared on the worker thread but inserted through Invoke,
                    ' because only the UI thread may change the tree.
                    m_Baum.Invoke(New TreeViewAddSubNodeByNode(AddressOf Me.AddSubNodeToBaumByNode), CStr(a.Nummer), KDNode)

                End If

                ' Unlike the other checks this reads the program mode live instead of
                ' m_ProgrammModulModus; KIS appears only in VersionProfessional and with the
                ' cached KIS right.
                If m_AdressBaumKISAktiv AndAlso m_KISNeuAktiv = True AndAlso App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.VersionProfessional AndAlso _IsKISZugriffErlaubt = True Then

                    ' The text equals IMAGE_KEY_KIS, which BaumAufklappen relies on to find and
                    ' collapse this node.
                    Dim KISNode As New TreeNode(IMAGE_KEY_KIS)

                    KISNode.Name = a.Nummer & "_KIS"
                    KISNode.ImageKey = IMAGE_KEY_KIS
                    KISNode.SelectedImageKey = IMAGE_KEY_KIS
                    KISNode.Tag = New AdrBaumTag(a.Nummer, Me.m_Gruppe, IMAGE_KEY_KIS)

                    ' Placeholder child recognized by the "_KISDummy" suffix, as with the service
                    ' node.
                    KISNode.Nodes.Add(New TreeNode())
                    KISNode.Nodes(0).Name = a.Nummer & "_KISDummy"
                    KISNode.Nodes(0).ImageKey = "AdressenBlau"
                    KISNode.Nodes(0).SelectedImageKey = "AdressenBlau"

                    m_Baum.Invoke(New TreeViewAddSubNodeByNode(AddressOf Me.AddSubNodeToBaumByNode), CStr(a.Nummer), KISNode)

                End If

            End If

            nodeCounter += 1

            ' With counting up, e.g. the third of ten addresses shows "3/10 Sätze".
            If m_AdressenHochzählen Then
                Me.AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetLabelText(AddressOf Me.SetBNavLabeText), New Object() {nodeCounter & "/" & adrList.Count & " Sätze"})
            End If

        Next

        ' Singular for exactly one address, otherwise e.g. "0 Sätze" or "7 Sätze".
        If adrList.Count = 1 Then
            nodeText = "1 Satz"
        Else
            nodeText = adrList.Count & " Sätze"
        End If

        Me.AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetLabelText(AddressOf Me.SetBNavLabeText), New Object() {nodeText})
        Me.AdrMain.bNavAdressen.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf Me.SetBNavButtonSucheAbbrechenVisible), New Object() {False})


        Me.BaumAufklappen()

    End Sub

    ''' <summary>
    ''' Signatures used with Control.Invoke to run the label, button and tree updates of the worker
    ''' thread on the UI thread.
    ''' </summary>
    Private Delegate Sub BindingNavigatorSetLabelText(text As String)
    Private Delegate Sub BindingNavigatorSetButtonSucheAbbrechenVisible(Visible As Boolean)

    Private Delegate Sub TreeViewAddNode(key As String, text As String, imageKey As String, selectedImageKey As String, nodeTag As AdrBaumTag)
    Private Delegate Sub TreeViewAddSubNode(ParentNodename As String, key As String, text As String, imageKey As String, selectedImageKey As String, nodeTag As AdrBaumTag)
    Private Delegate Sub TreeViewAddSubNodeByNode(ParentNodename As String, Node As TreeNode)
    Private Delegate Sub TreeViewExpand(NodeKey As String)
    Private Delegate Sub TreeViewExpandAll()
    Private Delegate Sub TreeViewCollapseNode(Node As TreeNode)

    ''' <summary>
    ''' Writes to the navigator item named lblAnzahl, which holds the address count.
    ''' </summary>
    Private Sub SetBNavLabeText(text As String)

        m_AdrMain.bNavAdressen.Items("lblAnzahl").Text = text

    End Sub

    Private Sub SetBNavButtonSucheAbbrechenVisible(Visible As Boolean)

        m_AdrMain.btnSucheAbbrechen.Visible = Visible

    End Sub

    ''' <summary>
    ''' Expands the whole tree only when it fits into the visible area, then folds service and KIS
    ''' nodes again so their placeholders stay hidden.
    ''' </summary>
    Private Sub BaumAufklappen()

        ' Estimated row height: font size truncated plus 9 pixels, e.g. size 8.25 gives 8 + 9 =
        ' 17.
        Dim NodeHöhe As Integer = CInt(m_Baum.Font.Size) + 9
        ' Rows that fit, e.g. a tree 340 pixels high and rows of 17 give Floor(340 / 17) = 20.
        Dim MaxSichtfeldNodes As Integer = CInt(Math.Floor(CDbl(m_Baum.Height) / CDbl(NodeHöhe)))

        If m_Baum.Nodes.Count < MaxSichtfeldNodes Then
            ' GetNodeCount(True) counts child nodes too, so ExpandAll runs only when every node of
            ' the fully expanded tree would fit.
            If m_Baum.GetNodeCount(True) < MaxSichtfeldNodes Then
                m_Baum.Invoke(New TreeViewExpandAll(AddressOf Me.ExpandAllBaum))
                For Each n As TreeNode In m_Baum.Nodes
                    For Each SubNode As TreeNode In n.Nodes
                        Dim Node As NodeInformation = GetNodeInformation(SubNode.Name)
                        ' The service node is matched by its name part because its text may carry
                        ' a due-date suffix; the KIS node is matched by its fixed text.
                        If (Not Node Is Nothing AndAlso Node.NodeName = "Kundendienst") OrElse
                            SubNode.Text = IMAGE_KEY_KIS Then
                            m_Baum.Invoke(New TreeViewCollapseNode(AddressOf Me.CollapseNodeBaum), SubNode)
                        End If
                    Next
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens header and detail for one address and remembers which detail node should be selected
    ''' once the tree contains it.
    ''' </summary>
    Private Sub ShowAdressKopfAndDetails(Adr As Adresse, Optional SelectDetailForm As AdressDetail = AdressDetail.NichtDefiniert)

        If SelectDetailForm = AdressDetail.NichtDefiniert Then
            ' Without an explicit detail the last one chosen for this group is used, registry key
            ' "AdrBaumLetzteAuswahl" plus the group number, defaulting to 0 (Grunddaten).
            SelectDetailForm = CType(RegistryInt.GetSetting(RegistrySection.Adressen, "AdrBaumLetzteAuswahl" & CInt(m_Gruppe), 0), AdressDetail)
        End If

        ' Reload is forced so the binding source is refreshed even when the number matches the
        ' current record.
        Me.ShowKopfForm(Adr.Nummer, True)
        Me.ShowDetailForm(Adr.Nummer, SelectDetailForm)
        ' Builds the node key from number and enum name, e.g. 12 and Notizen give "12_Notizen",
        ' the same form GenerateBaum uses for node names.
        m_LastSelNodeKey = Adr.Nummer & "_" & System.Enum.GetName(GetType(AdressDetail), SelectDetailForm)

    End Sub

#End Region

#Region "Baum neu anlegen"

    ''' <summary>
    ''' Builds the creation tree synchronously on the UI thread: one "Adresse anlegen" node with
    ''' "Plus" icons and the detail nodes enabled in the creation configuration.
    ''' </summary>
    Public Sub GenerateBaumAnlegen(Nummer As Integer)

        m_Baum.Nodes.Clear()

        Dim AnlegenBaumConfig As New Quatero.Basis.Vorgaben.AdrAnlegen.AdrAnlegenBaumKonfiguration
        AnlegenBaumConfig.VorgabenLesen()

        Dim anlegenTag As New AdrBaumTag(Nummer, m_Gruppe, "Plus")
        ' The key is the bare number, which SelectAnlegenNode reads back with UtilInt.NZ to find
        ' the address.
        Dim MainNode As TreeNode = m_Baum.Nodes.Add(CStr(Nummer), "Adresse anlegen", "Plus", "Plus")

        ' Child keys follow the "<Nummer>_<Detail>" pattern so SelectAnlegenNode can look them up
        ' with the enum name.
        MainNode.Nodes.Add(Nummer & "_Grunddaten", "Grunddaten", "Plus", "Plus")

        If AnlegenBaumConfig.VisibleKontoVorgaben Then MainNode.Nodes.Add(Nummer & "_Konto", "Konto/Vorgaben", "Plus", "Plus")
        If AnlegenBaumConfig.VisibleKontakt Then MainNode.Nodes.Add(Nummer & "_Kontakt", "Kontakt", "Plus", "Plus")
        If AnlegenBaumConfig.VisibleNotizen Then MainNode.Nodes.Add(Nummer & "_Notizen", "Notizen", "Plus", "Plus")
        If AnlegenBaumConfig.VisibleSelektion Then MainNode.Nodes.Add(Nummer & "_Selektion", "Selektion", "Plus", "Plus")
        If AnlegenBaumConfig.VisibleInteressen Then MainNode.Nodes.Add(Nummer & "_Interessen", "Interessen", "Plus", "Plus")
        If AnlegenBaumConfig.VisibleHyperlinks Then MainNode.Nodes.Add(Nummer & "_Hyperlinks", "Hyperlinks", "Plus", "Plus")
        ' Kalkulation is offered only outside Personal and Servicecenter mode, and then only when
        ' the configuration shows it.
        If m_Gruppe <> AdrGruppe.Personal AndAlso m_ProgrammModulModus <> ProgrammModulModusTyp.Servicecenter Then
            If AnlegenBaumConfig.VisibleKalkulation Then MainNode.Nodes.Add(Nummer & "_Kalkulation", "Kalkulation", "Plus", "Plus")
        End If

        If m_Gruppe = AdrGruppe.Personal Then
            If AnlegenBaumConfig.VisibleLohnZeit Then MainNode.Nodes.Add(Nummer & "_LohnZeit", "Lohn/Zeit", "Plus", "Plus")
        End If

        If m_LastSelNodeKey IsNot Nothing Then
            ' If the remembered detail is hidden in this configuration the lookup finds no node
            ' and the selection is cleared.
            Me.Baum.SelectedNode = MainNode.Nodes(m_LastSelNodeKey)
        End If

        MainNode.ExpandAll()

    End Sub


#End Region

#Region "Private Funktionen Events"

    ''' <summary>
    ''' Any mouse button selects the node under the cursor first, so a right-click menu acts on the
    ''' clicked address; a click on empty space leaves the selection as it was.
    ''' </summary>
    Private Sub m_Baum_MouseDown(sender As Object, e As MouseEventArgs) Handles m_Baum.MouseDown

        Dim ClickNode As NodeInformation = Nothing
        Dim CurrentNode As TreeNode

        CurrentNode = m_Baum.GetNodeAt(e.X, e.Y)
        If Not CurrentNode Is Nothing Then
            m_Baum.SelectedNode = CurrentNode
            ClickNode = GetNodeInformation(CurrentNode.Name)
        End If

        If e.Button = MouseButtons.Right Then
            If Not ClickNode Is Nothing Then
                ' Nodes of the loaded service subtree end in "KDBaum"; their context menu comes
                ' from the service provider, and nothing is shown while no provider exists.
                If Microsoft.VisualBasic.Right(ClickNode.NodeName, "KDBaum".Length) = "KDBaum" Then
                    If Not m_KDBaumProvider Is Nothing Then
                        m_KDBaumProvider.CreatePopUpMenueBaum()
                    End If
                    Exit Sub
                End If
            End If
            ' Every other right-click, including one on empty space, shows this class's own menu.
            Me.CreatePopUpMenue(m_AdrMain, True)
        End If

    End Sub

    ''' <summary>
    ''' Builds the context menu from the window status, group, program mode and selection; the
    ''' Hinzufügen submenu is only offered when called with TreeNodesHinzufügenMenüAktiv, as from
    ''' the tree's right-click.
    ''' </summary>
    Public Sub CreatePopUpMenue(nContainer As Control, Optional TreeNodesHinzufügenMenüAktiv As Boolean = False)

        Dim popUpMenue As New PopUp(nContainer)

        ' In view mode the record actions are offered; in edit or create mode only save and
        ' cancel, routed to AdrMain.
        If m_AdrMain.AnsichtStatus = AdressenuebersichtStatus.Ansehen Then
            popUpMenue.AddItem("Anlegen", "Plus", AddressOf popUp_Anlegen_Click)
            popUpMenue.AddItem("Bearbeiten", AddressOf popUp_Funktion_Click)
            popUpMenue.AddItem("Kopieren", AddressOf popUp_Kopieren_Click)
            popUpMenue.AddItem("Löschen", "Minus", AddressOf popUp_Löschen_Click)
        ElseIf m_AdrMain.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten Or m_AdrMain.AnsichtStatus = AdressenuebersichtStatus.Anlegen Then
            popUpMenue.AddItem("Speichern", "Speichern", AddressOf popUp_Funktion_Click)
            popUpMenue.AddItem("Abbrechen", AddressOf popUp_Funktion2_Click)
        End If

        Dim letzteAufrufe As PopUpLetzteAufrufe

        If m_Gruppe = AdrGruppe.Kunde Then
            letzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.Adressen, LAST_ADRESSE_KEY)
            letzteAufrufe.MenüText = "Zuletzt aufgerufene Adressen"
        Else
            letzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.Personal, LAST_PERSONAL_KEY)
            letzteAufrufe.MenüText = "Zuletzt aufgerufenes Personal"
        End If

        ' The ? is filled by PopUpLetzteAufrufe with each stored number, giving entries like "12
        ' <Suchname>" for this group.
        letzteAufrufe.ItemSQL = "SELECT CONVERT(nvarchar(10), Nummer) + ' ' + isnull(Suchname, '') As ItemText FROM Adressen WHERE Nummer=? AND Gruppe=" & CInt(m_Gruppe)
        letzteAufrufe.GeneratePopUpItems(popUpMenue, AddressOf popUp_LetzteAdressen_Click)

        ' Print, map and route need a shown address and are left out otherwise.
        If Not m_SelAdresse Is Nothing Then
            popUpMenue.AddItem("Schnelldruck", "Drucken", AddressOf popUp_Schnelldruck_Click)
            popUpMenue.AddItem("Karte anzeigen", AddressOf popUp_MAPS_anzeigen_Click)
            popUpMenue.AddItem("Route anzeigen", AddressOf popUp_Route_anzeigen_Click)
        End If

        If m_AdressBaumEingenschaftenAnsicht = AdressBaumEingenschaftenAnsicht.NurAktiveAdressEigenschaften AndAlso
           m_AdrMain.trvNavigation.SelectedNode IsNot Nothing AndAlso TreeNodesHinzufügenMenüAktiv Then

            ' Top nodes are named by the bare number; when the selected name does not yield a
            ' number, the parent's name is used, e.g. a click on "12_Notizen" resolves to address
            ' 12.
            Dim adrNummer As Integer = UtilInt.NZ(m_AdrMain.trvNavigation.SelectedNode.Name)

            If adrNummer = 0 Then
                If m_AdrMain.trvNavigation.SelectedNode.Parent IsNot Nothing Then
                    adrNummer = UtilInt.NZ(m_AdrMain.trvNavigation.SelectedNode.Parent.Name)
                End If
            End If

            If adrNummer <> 0 Then

                Dim menuHinzufügen As New PopUpMenuItem("Hinzufügen")
                ' The flags are read fresh from the stored data, so only details that are really
                ' inactive are offered for adding.
                Dim adrBaumNode As New AdresseBaum(adrNummer, m_Gruppe)
                adrBaumNode.Nachlesen()

                If Not adrBaumNode.KontaktAktiv Then menuHinzufügen.AddItem("Kontakt", "Benutzer", AddressOf popUp_HinzufügenKontakt_Click)
                If Not adrBaumNode.NotizenAktiv Then menuHinzufügen.AddItem("Notizen", "Notizen", AddressOf popUp_HinzufügenNotizen_Click)
                If Not adrBaumNode.SelektionAktiv Then menuHinzufügen.AddItem("Selektion", "Eigenschaften", AddressOf popUp_HinzufügenSelektion_Click)
                If Not adrBaumNode.StatistikAktiv Then menuHinzufügen.AddItem("Statistik", "Balken", AddressOf popUp_HinzufügenStatistik_Click)
                If Not adrBaumNode.InteressenAktiv Then menuHinzufügen.AddItem("Interessen", "Legende", AddressOf popUp_HinzufügenInteressen_Click)
                If Not adrBaumNode.HyperlinksAktiv Then menuHinzufügen.AddItem("Hyperlinks", "Hyperlink", AddressOf popUp_HinzufügenHyperlinks_Click)

                ' The submenu is only attached when it has at least one entry, i.e. when some
                ' detail is still inactive.
                If menuHinzufügen.GetToolStripMenuItem().DropDownItems.Count > 0 Then
                    popUpMenue.AddItemMenue(menuHinzufügen)
                End If

            End If

        End If

        popUpMenue.AddItemSeperator()
        popUpMenue.AddItem("Brief", "Brief", AddressOf popUp_Brief_Click)
        popUpMenue.AddItem("Serienbrief", "Word", AddressOf popUp_Serienbrief_Click)
        popUpMenue.AddItem("Stapelverarbeitung", "Stapel", AddressOf popUp_Stapel_Click)
        popUpMenue.AddItem("Wiedervorlage", AddressOf popUp_Wiedervorlage_Click)

        ' The order and project block is offered only for Kunde outside Servicecenter mode; in
        ' Servicecenter mode customers get only the appointment entry, and other groups neither.
        If m_Gruppe = AdrGruppe.Kunde AndAlso App.ProgrammModus.ProgrammModulModus <> ProgrammModulModusTyp.Servicecenter Then
            popUpMenue.AddItemSeperator()
            popUpMenue.AddItem("Regieauftrag erstellen", "Regie", AddressOf popUp_RegieauftragErstellen_Click)
            popUpMenue.AddItem("Arbeitsauftrag erstellen", AddressOf popUp_ArbeitsauftragErstellen_Click)
            popUpMenue.AddItem("Projektauftrag erstellen", "Projekt", AddressOf popUp_ProjektauftragErstellen_Click)
            popUpMenue.AddItem("Projekte", "Projektverwaltung", AddressOf popUp_ProjekteAnzeigen_Click)
            popUpMenue.AddItem("Kundendienst", IMAGE_KEY_KD, AddressOf popUp_KundendienstAnzeigen_Click)
            popUpMenue.AddItem(IMAGE_KEY_KIS, IMAGE_KEY_KIS, AddressOf popUp_KISAnzeigen_Click)
            popUpMenue.AddItem("Dokumente", "DokumentenArchiv", AddressOf popUp_DokumentenVerwaltungAnzeigen_Click)
            popUpMenue.AddItem("Kostenüberwachung", "Kostenueberw", AddressOf popUp_KostenüberwachungAnzeigen_Click)
            popUpMenue.AddItem("Schnellangebot", AddressOf popUp_Schnellangebot_Click)
            popUpMenue.AddItem("eTel Notiz anlegen", "eTel", AddressOf popUp_eTel_Click)
            popUpMenue.AddItem("Termin erstellen", "Terminplaner", AddressOf popUp_TerminErstellen_Click)
            popUpMenue.AddItem("Auftragsannahme", AddressOf popUp_Auftragsannahme_Click)
            popUpMenue.AddItem("DSGVO-Tool", AddressOf popUp_DSGVO_Click)
            popUpMenue.AddItem("Mobile Daten", "PfeileImKreis", AddressOf popUp_MobileDaten_Click)
        ElseIf m_Gruppe = AdrGruppe.Kunde Then
            popUpMenue.AddItemSeperator()
            popUpMenue.AddItem("Termin erstellen", "Terminplaner", AddressOf popUp_TerminErstellen_Click)
        End If

        ' Shown when a label or a path is configured; a missing path is reported only on click.
        If Not UtilString.IsStringLeer(_AdrExternAufruf_Beschriftung) OrElse Not UtilString.IsStringLeer(_AdrExternAufruf_AnwendungsPfad) Then
            popUpMenue.AddItemSeperator()
            popUpMenue.AddItem(_AdrExternAufruf_Beschriftung, AddressOf popUp_ExternerAufruf_Click)
        End If

        ' Outside Servicecenter mode the document entries depend on DocboxButtonsSichtbar: one
        ' search entry, or a scan and a search entry.
        If App.ProgrammModus.ProgrammModulModus <> ProgrammModulModusTyp.Servicecenter Then
            popUpMenue.AddItemSeperator()
            If Quatero.Docbox.Allgemein.DocboxConfigBase.DocboxButtonsSichtbar Then
                popUpMenue.AddItem("Docbox suchen...", "Docbox", AddressOf popUp_DocboxSuchen_Click)
            Else
                popUpMenue.AddItem("ELO scannen...", "EloScannen", AddressOf popUp_EloScannen_Click)
                popUpMenue.AddItem("ELO suchen...", "EloSuchen", AddressOf popUp_EloSuchen_Click)
            End If
        End If

        popUpMenue.AddItemSeperator()

        ' Group-specific entries; the reopen entry opens a new window of the same group.
        If m_Gruppe = AdrGruppe.Kunde Then
            popUpMenue.AddItem("Adressen zusammenführen", AddressOf popUp_AdressenZusammenführen_Click)
            popUpMenue.AddItem("Adressen neu öffnen", "Adressen", AddressOf popUp_AdressverwNeuÖffnen_Click)
        ElseIf m_Gruppe = AdrGruppe.Personal Then
            popUpMenue.AddItem("Personal neu öffnen", "Personal", AddressOf popUp_AdressverwNeuÖffnen_Click)
        End If

        popUpMenue.AddItem("Einstellungen", "Einstellungen", AddressOf popUp_Einstellungen_Click)

        popUpMenue.Show()

    End Sub

    Protected Sub popUp_Anlegen_Click(ByVal sender As Object, ByVal e As EventArgs)

        m_AdrMain.AnlegenClick()

    End Sub

    ''' <summary>
    ''' Deletes the shown address after three checks and a confirmation, then replays the last
    ''' search or selection so the deleted address leaves the tree.
    ''' </summary>
    Protected Sub popUp_Löschen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub

        If Not m_AdrMain.AdresseModulBearbeitenErlaubt Then Exit Sub

        ' In support mode the delete right is checked explicitly on top of the general edit
        ' permission.
        If m_AdrMain.SupportModusAktiv AndAlso Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.AdressenBearbeitenLöschen, True) Then Exit Sub

        If EvrovanMsgBox.Show("Adresse " & m_SelAdresse.Nummer & " wirklich löschen?", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.DefaultButtonNo,
                           "Löschen", "Nicht löschen", "Adressen", "AdrLöschen", "Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then

            ' The tree is refreshed only when the deletion succeeded.
            If m_SelAdresse.Löschen Then
                Me.LetzteSuchAuswahlAnzeigen()
            End If

        End If

    End Sub

    Protected Sub popUp_Funktion_Click(ByVal sender As Object, ByVal e As EventArgs)

        m_AdrMain.FunktionenClick(False)

    End Sub

    Protected Sub popUp_Funktion2_Click(ByVal sender As Object, ByVal e As EventArgs)

        m_AdrMain.Funktionen2Click(False)

    End Sub


    ''' <summary>
    ''' Copies the shown address, shows the copy and then triggers the same function as the
    ''' Bearbeiten entry.
    ''' </summary>
    Protected Sub popUp_Kopieren_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub

        If m_SelAdresse.Kopieren(True) Then
            m_AdrMain.ShowAdresse(m_SelAdresse)
            m_AdrMain.FunktionenClick(False)
        End If

    End Sub

    ''' <summary>
    ''' The clicked history item carries the address number in its Tag; that number is opened in the
    ''' current group.
    ''' </summary>
    Protected Sub popUp_LetzteAdressen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim toolMenuItem As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)

        If Not toolMenuItem Is Nothing Then
            If Not m_AdrMain Is Nothing Then
                m_AdrMain.ShowAdresse(UtilInt.NZ(toolMenuItem.Tag), m_Gruppe)
            End If
        End If

    End Sub

    Protected Sub popUp_Schnelldruck_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub

        m_SelAdresse.SchnellDrucken()

    End Sub

    ''' <summary>
    ''' A new instance is read with Nachlesen so the map uses the stored address data rather than
    ''' the state of m_SelAdresse.
    ''' </summary>
    Protected Sub popUp_MAPS_anzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub

        Dim Adr As New Adresse(m_SelAdresse.Nummer, m_SelAdresse.Gruppe)
        Adr.Nachlesen()
        Adr.KarteAnzeigen()

    End Sub

    Protected Sub popUp_Route_anzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub

        Dim Adr As New Adresse(m_SelAdresse.Nummer, m_SelAdresse.Gruppe)
        Adr.Nachlesen()
        Adr.RouteAnzeigen()

    End Sub

    Protected Sub popUp_Einstellungen_Click(ByVal sender As Object, ByVal e As EventArgs)

        m_AdrMain.OpenEinstellungen()

    End Sub


    ''' <summary>
    ''' Test installations get a notice instead; the call uses AdrCurrentAdresse, the record bound
    ''' to the edit source, not m_SelAdresse.
    ''' </summary>
    Protected Sub popUp_EloScannen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If App.IsTest Then
            MsgBox("Diese Funktion steht nur in der Quatero Vollversion zur Verfügung.")
            Exit Sub
        End If

        App.AccessApplication.Run("DebiVerw_ELOScannen", "", m_AdrMain.AdrCurrentAdresse.Nummer)

    End Sub

    Protected Sub popUp_EloSuchen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If App.IsTest Then
            MsgBox("Diese Funktion steht nur in der Quatero Vollversion zur Verfügung.")
            Exit Sub
        End If

        App.AccessApplication.Run("AdrVerw_ELOSuche", m_AdrMain.AdrCurrentAdresse.Nummer)

    End Sub

    ''' <summary>
    ''' The number goes into the Kunde slot or the Personal slot depending on the group, with 0 in
    ''' the other.
    ''' </summary>
    Protected Sub popUp_DocboxSuchen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Quatero.Docbox.Allgemein.DocboxAufrufProvider.ShowSuche(-1, -1, "", "", "", "", If(m_AdrMain.AdrCurrentAdresse.Gruppe = AdrGruppe.Kunde, m_AdrMain.AdrCurrentAdresse.Nummer, 0),
                                                                 If(m_AdrMain.AdrCurrentAdresse.Gruppe = AdrGruppe.Personal, m_AdrMain.AdrCurrentAdresse.Nummer, 0))

    End Sub

    Protected Sub popUp_Brief_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.OpenBriefprogramm()

    End Sub

    Protected Sub popUp_Serienbrief_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub
        m_AdrMain.OpenStapelverarbeitungSerienbrief(m_SelAdresse)

    End Sub

    Protected Sub popUp_Stapel_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub
        m_AdrMain.OpenStapelverarbeitungListen(m_SelAdresse)

    End Sub

    Protected Sub popUp_Wiedervorlage_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim frmAdrWvLst As AdrWiedervorlageListe = AdrWiedervorlageListe.Create()
        frmAdrWvLst.Show()

    End Sub

    ''' <summary>
    ''' Details that can be switched on for one rebuild via the Hinzufügen submenu.
    ''' </summary>
    Private Enum AdrEigenschaftAddOption
        Kontakt = 0
        Notizen = 1
        Selektion = 2
        Statistik = 3
        Interessen = 4
        Hyperlinks = 5
    End Enum

    ''' <summary>
    ''' Remembers the chosen detail for the shown address in m_AdrNodeAktiv and rebuilds the tree;
    ''' GenerateBaum merges the flag so the node appears, e.g. Notizen for address 12 although its
    ''' stored flag is off. Nothing is saved here.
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
        End Select

        ' The rebuild goes through the stored last search or selection, so the tree shows the same
        ' set of addresses again.
        Me.LetzteSuchAuswahlAnzeigen()

    End Sub

    Protected Sub popUp_HinzufügenKontakt_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.EigenschaftHinzufügen(AdrEigenschaftAddOption.Kontakt)

    End Sub

    Protected Sub popUp_HinzufügenNotizen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.EigenschaftHinzufügen(AdrEigenschaftAddOption.Notizen)

    End Sub

    Protected Sub popUp_HinzufügenSelektion_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.EigenschaftHinzufügen(AdrEigenschaftAddOption.Selektion)

    End Sub

    Protected Sub popUp_HinzufügenStatistik_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.EigenschaftHinzufügen(AdrEigenschaftAddOption.Statistik)

    End Sub

    Protected Sub popUp_HinzufügenInteressen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.EigenschaftHinzufügen(AdrEigenschaftAddOption.Interessen)

    End Sub

    Protected Sub popUp_HinzufügenHyperlinks_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.EigenschaftHinzufügen(AdrEigenschaftAddOption.Hyperlinks)

    End Sub

    Protected Sub popUp_KundendienstAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.OpenKundendienst()

    End Sub

    Protected Sub popUp_KISAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.OpenKIS()

    End Sub

    Protected Sub popUp_DokumentenVerwaltungAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.OpenDokumentenverwaltung()

    End Sub

    ''' <summary>
    ''' The test check comes before the selection check, so test installations get their notice even
    ''' with no address shown.
    ''' </summary>
    Protected Sub popUp_KostenüberwachungAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If App.CheckIsTest Then Exit Sub

        If m_SelAdresse Is Nothing Then Exit Sub

        App.AccessApplication.Run("OpenObjektüberwKunde", m_SelAdresse.Nummer)

    End Sub

    Protected Sub popUp_Schnellangebot_Click(ByVal sender As Object, ByVal e As EventArgs)

        If App.CheckIsTest Then Exit Sub
        If m_SelAdresse Is Nothing Then Exit Sub

        App.AccessApplication.Run("AdrVerwSchnellAngebot", m_SelAdresse.Nummer)


    End Sub

    Protected Sub popUp_eTel_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub

        Dim eTel As New AdreTelProvider
        eTel.eTelAufrufen(m_SelAdresse.Nummer)

    End Sub

    ''' <summary>
    ''' ActivateAccess is run before the order procedure, which receives group and number.
    ''' </summary>
    Protected Sub popUp_RegieauftragErstellen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If App.CheckIsTest Then Exit Sub
        If m_SelAdresse Is Nothing Then Exit Sub


        App.AccessApplication.Run("ActivateAccess")

        App.AccessApplication.Run("KleinteileAnlegen", m_SelAdresse.Gruppe, m_SelAdresse.Nummer)

    End Sub

    Protected Sub popUp_ArbeitsauftragErstellen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If App.CheckIsTest Then Exit Sub
        If m_SelAdresse Is Nothing Then Exit Sub

        App.AccessApplication.Run("AdrVerwRegieauftragErstellen", m_SelAdresse.Nummer)

    End Sub

    Protected Sub popUp_ProjektauftragErstellen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If App.CheckIsTest Then Exit Sub
        If m_SelAdresse Is Nothing Then Exit Sub

        App.AccessApplication.Run("AdrVerwProjektauftragErstellen", m_SelAdresse.Nummer)


    End Sub

    Protected Sub popUp_ProjekteAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If App.CheckIsTest Then Exit Sub
        If m_SelAdresse Is Nothing Then Exit Sub

        App.AccessApplication.Run("AdrVerwOpenProjekte", m_SelAdresse.Nummer)

    End Sub

    Protected Sub popUp_AdressverwNeuÖffnen_Click(ByVal sender As Object, ByVal e As EventArgs)
        AdrConnect.AdressenNeuÖffnen(m_Gruppe)
    End Sub

    ''' <summary>
    ''' Merges the shown address into a target chosen in a search dialog; the confirmation names
    ''' both, and nothing happens when the search is cancelled or the answer is no.
    ''' </summary>
    Protected Sub popUp_AdressenZusammenführen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub

        Dim ZielAdr As Adresse = Adresse.Suchen(m_Gruppe)
        Dim Ergebnis As EvrovanMsgBoxResult

        If ZielAdr Is Nothing Then
            Exit Sub
        End If

        Ergebnis = EvrovanMsgBox.Show("Sie möchten die Adresse '" & m_SelAdresse.Nummer & " " & m_SelAdresse.SuchName & "' mit '" & ZielAdr.Nummer & " " & ZielAdr.SuchName & "' zusammenführen." & vbNewLine &
                                   "Hierbei gehen Teile der Adresse '" & ZielAdr.Nummer & " " & ZielAdr.SuchName & "' verloren", EvrovanMsgBoxStyle.ButtonYesNo, "Zusammenführen", "Nicht zusammenführen", "Adresse zusammenführen")

        If Ergebnis = EvrovanMsgBoxResult.EvrovanYes Then
            ' The target is passed as a new instance built from number and group only, not the
            ' object returned by the search.
            Adresse.NummerÄndern(Adresse.NummerÄndernOption.AdressenZusammenführen, m_SelAdresse, New Adresse(ZielAdr.Nummer, ZielAdr.Gruppe))
        End If

    End Sub

    Protected Sub popUp_TerminErstellen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub
        tpConnect.OpenTerminplanerTerminAnlegen_Kunde(m_SelAdresse.Nummer, "", #12/31/1899#)

    End Sub

    Protected Sub popUp_Auftragsannahme_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub
        If App.CheckIsTest Then Exit Sub
        App.AccessApplication.Run("OpenAuftragsannahme", m_SelAdresse.Nummer)

    End Sub

    ''' <summary>
    ''' Starts the configured external program with address placeholders replaced in its command
    ''' line.
    ''' </summary>
    Protected Sub popUp_ExternerAufruf_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub

        If UtilString.IsStringLeer(_AdrExternAufruf_AnwendungsPfad) Then
            MsgBox("Sie haben für diesen Aufruf keinen Anwendungspfad definiert!", MsgBoxStyle.Exclamation, "Hinweis")
            Exit Sub
        End If

        Dim AnwendungsPfad As String = _AdrExternAufruf_AnwendungsPfad

        Dim dt As DataTable = AdrConnect.AdrGetPlatzhalterDataTable(m_SelAdresse.Gruppe, m_SelAdresse.Nummer)

        Dim Ph As New Platzhalter(dt)

        ' Placeholders in the configured path are filled from the address's placeholder table
        ' before Shell runs it.
        AnwendungsPfad = Ph.PlatzhalterErsetzen(AnwendungsPfad)

        ' A failing start is reported with the resolved command line, so a wrong setting can be
        ' seen in the message.
        Try
            Shell(AnwendungsPfad)
        Catch ex As Exception
            MsgBox("Bei dem Aufruf der externen Anwendung ist ein Fehler aufgetreten. Eventuell ist der Anwendungspfad nicht korrekt eingestellt." & vbNewLine & vbNewLine &
                   "Anwendungspfad: " & AnwendungsPfad & vbNewLine & vbNewLine &
                   "Details: " & ex.Message, MsgBoxStyle.Critical, "Achtung")
        End Try

    End Sub

    Protected Sub popUp_DSGVO_Click(ByVal sender As Object, ByVal e As EventArgs)

        If m_SelAdresse Is Nothing Then Exit Sub

        Dim frmDSGVO As New KundenInfoSystem.AdrDSGVO(m_SelAdresse.Nummer, 1)
        frmDSGVO.Show()

    End Sub

    Protected Sub popUp_MobileDaten_Click(ByVal sender As Object, ByVal e As EventArgs)
        ProgramOptionsAufruf.OpenProgramOptions("Adressen", "Mobile Daten", "Konfiguration", Nothing, False, Nothing, ProgramOptionsNavBaum.Evrovan)
    End Sub

#End Region

#Region "Private Funktionen Events Doppelklick TreeNodes"

    ''' <summary>
    ''' Only keyboard navigation is handled here; mouse selection is handled by NodeMouseClick, so a
    ''' click does not open the forms twice.
    ''' </summary>
    Private Sub m_Baum_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles m_Baum.AfterSelect

        If e.Action = TreeViewAction.ByKeyboard Then

            Dim Node As NodeInformation = GetNodeInformation(e.Node.Name)

            ' Nodes of the loaded service and KIS subtrees are skipped; for a top node the name
            ' part is empty, so only the header is shown.
            If Microsoft.VisualBasic.Right(Node.NodeName, "KDBaum".Length) <> "KDBaum" AndAlso
               Microsoft.VisualBasic.Right(Node.NodeName, "KISBaum".Length) <> "KISBaum" Then
                Me.ShowAdresseByNodeInfo(Node)
            End If

            ' Focus goes back to the tree after the forms change, so arrow-key navigation can
            ' continue.
            If Not m_Baum Is Nothing Then
                m_Baum.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' After a click has loaded a service or KIS subtree, makes sure the double-clicked node ends
    ''' up expanded once; the flag is consumed so later double-clicks are left to the tree.
    ''' </summary>
    Private Sub m_Baum_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles m_Baum.NodeMouseDoubleClick

        Dim Node As NodeInformation = GetNodeInformation(e.Node.Name)

        If Not Node.NodeName Is Nothing AndAlso e.Button = MouseButtons.Left Then

            If Node.NodeName = "Kundendienst" AndAlso _ExpandKundendienstNode Then
                _ExpandKundendienstNode = False
                Application.DoEvents()

                If Not e.Node.IsExpanded Then e.Node.Expand()
            ElseIf Node.NodeName = IMAGE_KEY_KIS AndAlso _ExpandKISNode Then
                _ExpandKISNode = False
                Application.DoEvents()

                If Not e.Node.IsExpanded Then e.Node.Expand()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Routes a left-click by node kind: service and KIS nodes load their subtree on the first
    ''' click, subtree nodes only refresh the header, detail nodes open their form, and top nodes
    ''' open the last chosen detail.
    ''' </summary>
    Private Sub m_Baum_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles m_Baum.NodeMouseClick

        Dim Node As NodeInformation = GetNodeInformation(e.Node.Name)

        If Not Node.NodeName Is Nothing AndAlso e.Button = MouseButtons.Left Then

            ' The service node is loaded only while its first child is still the placeholder; once
            ' the provider has replaced the children, further clicks return here.
            If Node.NodeName = "Kundendienst" Then

                Dim nextNode As NodeInformation = Nothing
                If e.Node.Nodes.Count > 0 Then
                    nextNode = GetNodeInformation(e.Node.Nodes(0).Name)
                End If

                If Not nextNode Is Nothing AndAlso nextNode.NodeName = "KundendienstDummy" Then
                    _ExpandKundendienstNode = True

                    If _KDBaumFälligMeldungAktiv Then
                        'Wenn Fälligkeit lauft noch CheckFälligkeit, dann wiederum Node.Text ändern.
                        e.Node.Text = "Kundendienst"
                    End If

                Else
                    Exit Sub
                End If

                m_AdrMain.Cursor = Cursors.WaitCursor

                ' The previous provider is disposed before the new one is bound to this node.
                If Not m_KDBaumProvider Is Nothing Then
                    m_KDBaumProvider.Dispose()
                    m_KDBaumProvider = Nothing
                End If

                ' The provider receives the tree and node and fills the subtree for the address.
                m_KDBaumProvider = Kundendienst.Allgemein.KDConnect.CreateKDBaumProvider(m_Baum, e.Node, m_AdrMain)

                ' The provider's edit state follows the window: False in view mode, True
                ' otherwise.
                If m_AdrMain.AnsichtStatus = AdressenuebersichtStatus.Ansehen Then
                    m_KDBaumProvider.BearbeitenStatus = False
                Else
                    m_KDBaumProvider.BearbeitenStatus = True
                End If

                m_KDBaumProvider.ShowAdresse(New Adresse(Node.Nummer, m_Gruppe))
                m_AdrMain.Cursor = Cursors.Default

                ' The header follows the clicked address; with number 0 it is left unchanged.
                If Node.Nummer <> 0 Then
                    Me.ShowKopfForm(Node.Nummer)
                End If

            ElseIf Node.NodeName = IMAGE_KEY_KIS Then

                Dim nextNode As NodeInformation = Nothing
                If e.Node.Nodes.Count > 0 Then
                    nextNode = GetNodeInformation(e.Node.Nodes(0).Name)
                End If

                ' Same lazy loading as for the service node, keyed by the "KISDummy" placeholder.
                If Not nextNode Is Nothing AndAlso nextNode.NodeName = "KISDummy" Then
                    _ExpandKISNode = True
                Else
                    Exit Sub
                End If

                m_AdrMain.Cursor = Cursors.WaitCursor

                If Not m_KISBaumProvider Is Nothing Then
                    m_KISBaumProvider.Dispose()
                    m_KISBaumProvider = Nothing
                End If

                m_KISBaumProvider = KundenInfoSystem.Allgemein.KISConnect.CreateKISBaumProvider(m_Baum, e.Node, m_AdrMain)

                If m_AdrMain.AnsichtStatus = AdressenuebersichtStatus.Ansehen Then
                    m_KISBaumProvider.BearbeitenStatus = False
                Else
                    m_KISBaumProvider.BearbeitenStatus = True
                End If

                m_KISBaumProvider.ShowAdresse(New Adresse(Node.Nummer, m_Gruppe))
                m_AdrMain.Cursor = Cursors.Default

                If Node.Nummer <> 0 Then
                    Me.ShowKopfForm(Node.Nummer)
                End If

            ElseIf Microsoft.VisualBasic.Right(Node.NodeName, "KDBaum".Length) = "KDBaum" Then

                ' Nodes inside a loaded service subtree only switch the header to their address.
                If Node.Nummer <> 0 Then
                    Me.ShowKopfForm(Node.Nummer)
                End If

            ElseIf Microsoft.VisualBasic.Right(Node.NodeName, "KISBaum".Length) = "KISBaum" Then

                If Node.Nummer <> 0 Then
                    Me.ShowKopfForm(Node.Nummer)
                End If

            Else

                ' Ordinary detail nodes open header and detail form for the clicked address.
                Me.ShowAdresseByNodeInfo(Node)

            End If

        ElseIf Node.NodeName Is Nothing AndAlso e.Button = MouseButtons.Left Then

            ' A click on a top node opens the detail last chosen for this group, e.g. a stored 3
            ' gives "Notizen".
            Dim intSelection As AdressDetail = CType(RegistryInt.GetSetting(RegistrySection.Adressen, "AdrBaumLetzteAuswahl" & CInt(m_Gruppe), 0), AdressDetail)
            Node.NodeName = System.Enum.GetName(GetType(AdressDetail), intSelection)

            Me.ShowAdresseByNodeInfo(Node)

        ElseIf Node.Nummer <> 0 Then
            ' Other mouse buttons only switch the header when the node carries a number.
            Me.ShowKopfForm(Node.Nummer)
        End If

    End Sub


#End Region

#Region "Private Funktionen Show Form"

    ''' <summary>
    ''' Opens the header for the node's address and, when its name part matches an AdressDetail
    ''' name, the matching detail form; an unmatched or empty name leaves the detail form unchanged.
    ''' </summary>
    Private Sub ShowAdresseByNodeInfo(nodeInfo As NodeInformation)

        ' Nodes without a number, e.g. a parsed name like "_x", open nothing.
        If Not nodeInfo.Nummer <> 0 Then
            Exit Sub
        End If

        Me.ShowKopfForm(nodeInfo.Nummer)

        ' Node suffixes are compared with the enum names, so a node name like "12_Konto" maps to
        ' AdressDetail.Konto.
        Select Case nodeInfo.NodeName
            Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Grunddaten)
                Me.ShowDetailForm(nodeInfo.Nummer, AdressDetail.Grunddaten)
            Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Konto)
                Me.ShowDetailForm(nodeInfo.Nummer, AdressDetail.Konto)
            Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Kontakt)
                Me.ShowDetailForm(nodeInfo.Nummer, AdressDetail.Kontakt)
            Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Notizen)
                Me.ShowDetailForm(nodeInfo.Nummer, AdressDetail.Notizen)
            Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Selektion)
                Me.ShowDetailForm(nodeInfo.Nummer, AdressDetail.Selektion)
            Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Statistik)
                Me.ShowDetailForm(nodeInfo.Nummer, AdressDetail.Statistik)
            Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Interessen)
                Me.ShowDetailForm(nodeInfo.Nummer, AdressDetail.Interessen)
            Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Hyperlinks)
                Me.ShowDetailForm(nodeInfo.Nummer, AdressDetail.Hyperlinks)
            Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.LohnZeit)
                Me.ShowDetailForm(nodeInfo.Nummer, AdressDetail.LohnZeit)
            Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Kalkulation)
                Me.ShowDetailForm(nodeInfo.Nummer, AdressDetail.Kalkulation)
            Case System.Enum.GetName(GetType(AdressDetail), AdressDetail.Dokumente)
                Me.ShowDetailForm(nodeInfo.Nummer, AdressDetail.Dokumente)
        End Select

    End Sub

    ''' <summary>
    ''' Makes the given number the shown address, updates the service button and edit binding, and
    ''' shows it in the header subform, reusing the existing header form when there is one.
    ''' </summary>
    Private Sub ShowKopfForm(ByVal Nummer As Integer, Optional ReloadData As Boolean = False)

        'Wenn ein anderer Datensatz aufgerufen wird, ist der reload nötig
        If Not m_SelAdresse Is Nothing AndAlso Not m_SelAdresse.Nummer = Nummer Then
            ReloadData = True
        End If

        ' A new instance is created on every call, so m_SelAdresse never keeps state from earlier
        ' calls.
        m_SelAdresse = New Adresse(Nummer, m_Gruppe)

        ' The service button reflects whether the new address has a service record.
        Me.SetKundendienstButtonStatus()

        ' Runs before the header form is updated, so the binding source already holds this
        ' address.
        Me.SetBindingSourceAdr(m_SelAdresse, ReloadData)

        ' An existing header form is reused and only switched to the address; otherwise a new one
        ' is placed in the header holder.
        If Not Me.m_AdrMain.SubFormHolderKopf.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderKopf.SubForm Is AdrDetailsKopf Then
            DirectCast(Me.m_AdrMain.SubFormHolderKopf.SubForm, AdrDetailsKopf).ShowAdresse(m_SelAdresse)
        Else
            m_AdrMain.SubFormHolderKopf.SubForm = New AdrDetailsKopf(m_SelAdresse, m_AdrMain)
        End If

    End Sub

    ''' <summary>
    ''' Shows one detail of an address in the main subform holder, reusing the form when it already
    ''' has the right type, then stores the detail as the group's last choice. Params(0) is used
    ''' only by Notizen, as the note to select.
    ''' </summary>
    Public Sub ShowDetailForm(Nummer As Integer, AdressDetailOpt As AdressDetail, Optional Params() As Object = Nothing)

        ' In support mode an open notes form with an active log entry makes the user choose
        ' between opening the address in a new window and switching this one.
        If CBool(Vorgabe.GetVorgabewert("SupportModus", False)) = True Then

            If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsNotizen Then

                Dim frmNotes As AdrDetailsNotizen = DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsNotizen)

                If frmNotes.IsLogAktiv Then

                    Dim result As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Es ist ein Logeintrag aktiv, soll die Adresse neu geöffnet werden?",
                                                                      EvrovanMsgBoxStyle.ButtonYesNoCustum, "Neu öffnen", "Wechseln", "AdrBaum", "LgLauftWechsel", "Logeintrag")

                    If result = EvrovanMsgBoxResult.EvrovanYes Then
                        'Adresse in neuem Fenster öffnen
                        Dim frmAdressverwaltung As AdrMain = AdrConnect.AdressenNeuÖffnen(m_Gruppe)
                        'Adresse nachladen...
                        frmAdressverwaltung.AdrBaum.ShowDetailForm(Nummer, AdressDetailOpt, Params)
                        Exit Sub
                    ElseIf result = EvrovanMsgBoxResult.EvrovanCancel Then
                        ' Cancel keeps the current address; the remaining answer falls through and
                        ' switches this window.
                        Exit Sub
                    End If

                End If

            End If

        End If

        ' In support mode AdrMain adjusts the edit state for the requested detail before the form
        ' is shown.
        If m_AdrMain.SupportModusAktiv Then
            m_AdrMain.CheckSupportModusBearbeitungSetStatus(AdressDetailOpt)
        End If

        Select Case AdressDetailOpt

            Case AdressDetail.Grunddaten
                Dim frmHauptdaten As AdrDetailsHauptdaten
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsHauptdaten Then
                    frmHauptdaten = DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsHauptdaten)
                    frmHauptdaten.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    frmHauptdaten = New AdrDetailsHauptdaten(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    Me.m_AdrMain.SubFormHolderMain.SubForm = frmHauptdaten
                End If
                ' Tells the header form which control of the detail form takes focus next; details
                ' without a sensible first field pass Nothing.
                Me.SetKopfFormNextFocusControl(frmHauptdaten.cmbAnrede)

            Case AdressDetail.Konto
                Dim frmKonto As AdrDetailsKonto
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsKonto Then
                    frmKonto = DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsKonto)
                    frmKonto.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    frmKonto = New AdrDetailsKonto(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    Me.m_AdrMain.SubFormHolderMain.SubForm = frmKonto
                End If
                Me.SetKopfFormNextFocusControl(frmKonto.txtBankname)

            Case AdressDetail.Kontakt
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsKontakt Then
                    DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsKontakt).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    Dim frmKontakt As New AdrDetailsKontakt(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    Me.m_AdrMain.SubFormHolderMain.SubForm = frmKontakt
                End If
                Me.SetKopfFormNextFocusControl(Nothing)

            Case AdressDetail.Notizen
                Dim frmNotes As AdrDetailsNotizen
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsNotizen Then
                    frmNotes = DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsNotizen)
                    frmNotes.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                    ' Params(0) is read as a note number, with UtilInt.NZ turning an unusable
                    ' value into a number.
                    If Not Params Is Nothing Then
                        frmNotes.SelectNotiz(UtilInt.NZ(Params(0)))
                    End If
                Else
                    frmNotes = New AdrDetailsNotizen(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    If Not Params Is Nothing Then
                        frmNotes.SelectNotiz(UtilInt.NZ(Params(0)))
                    End If
                    Me.m_AdrMain.SubFormHolderMain.SubForm = frmNotes
                End If

                Me.SetKopfFormNextFocusControl(frmNotes.txtDatum)

            Case AdressDetail.Selektion
                Dim frmSelek As AdrDetailsSelektion
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsSelektion Then
                    frmSelek = DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsSelektion)
                    frmSelek.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    frmSelek = New AdrDetailsSelektion(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    Me.m_AdrMain.SubFormHolderMain.SubForm = frmSelek
                End If
                Me.SetKopfFormNextFocusControl(frmSelek.cmbUserdef1)

            Case AdressDetail.Statistik
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsStatistik Then
                    DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsStatistik).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    Dim frmStatistik As New AdrDetailsStatistik(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    Me.m_AdrMain.SubFormHolderMain.SubForm = frmStatistik
                End If
                Me.SetKopfFormNextFocusControl(Nothing)

            Case AdressDetail.Interessen
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsInteressen Then
                    DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsInteressen).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    Dim frmInteressen As New AdrDetailsInteressen(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    Me.m_AdrMain.SubFormHolderMain.SubForm = frmInteressen
                End If
                Me.SetKopfFormNextFocusControl(Nothing)

            Case AdressDetail.Hyperlinks
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsHyperlinks Then
                    DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsHyperlinks).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    Dim frmHyperlinks As New AdrDetailsHyperlinks(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    Me.m_AdrMain.SubFormHolderMain.SubForm = frmHyperlinks
                End If
                Me.SetKopfFormNextFocusControl(Nothing)

            Case AdressDetail.Kalkulation
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsKalkulation Then
                    DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsKalkulation).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    Dim frmKalkulation As New AdrDetailsKalkulation(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    Me.m_AdrMain.SubFormHolderMain.SubForm = frmKalkulation
                End If
                Me.SetKopfFormNextFocusControl(Nothing)

            Case AdressDetail.Dokumente
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsDokumente Then
                    DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsDokumente).ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    Dim frmDokumente As New AdrDetailsDokumente(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    Me.m_AdrMain.SubFormHolderMain.SubForm = frmDokumente
                End If
                Me.SetKopfFormNextFocusControl(Nothing)

            Case AdressDetail.LohnZeit
                Dim frmLohnZeit As AdrDetailsLohnZeit
                If Not m_AdrMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf Me.m_AdrMain.SubFormHolderMain.SubForm Is AdrDetailsLohnZeit Then
                    frmLohnZeit = DirectCast(Me.m_AdrMain.SubFormHolderMain.SubForm, AdrDetailsLohnZeit)
                    frmLohnZeit.ShowAdresse(New Adresse(Nummer, m_Gruppe))
                Else
                    frmLohnZeit = New AdrDetailsLohnZeit(New Adresse(Nummer, m_Gruppe), m_AdrMain)
                    Me.m_AdrMain.SubFormHolderMain.SubForm = frmLohnZeit
                End If
                Me.SetKopfFormNextFocusControl(frmLohnZeit.txtStundenlohn)

        End Select

        ' Saved for every detail shown, so a later click on a top node or an open without detail
        ' comes back here.
        RegistryInt.SaveSetting(RegistrySection.Adressen, "AdrBaumLetzteAuswahl" & CInt(m_Gruppe), CInt(AdressDetailOpt))

        ' The main window refreshes its buttons after the forms have changed.
        Me.m_AdrMain.RefreshControlsStatus()

    End Sub

    ''' <summary>
    ''' Does nothing when the header holder contains no AdrDetailsKopf.
    ''' </summary>
    Private Sub SetKopfFormNextFocusControl(nNextFocusControl As Control)

        Dim frmKopfForm As AdrDetailsKopf = TryCast(Me.m_AdrMain.SubFormHolderKopf.SubForm, AdrDetailsKopf)

        If Not frmKopfForm Is Nothing Then
            frmKopfForm.NextFocusControl = nNextFocusControl
        End If

    End Sub

    ''' <summary>
    ''' Used while creating: selects the detail node of the single creation node and shows its form;
    ''' the enum name builds the key, e.g. 12 and Konto give "12_Konto".
    ''' </summary>
    Public Sub SelectAnlegenNode(AdressDetailOpt As AdressDetail)

        If Not Baum Is Nothing AndAlso Baum.Nodes.Count > 0 Then

            Dim KopfNode As TreeNode = Baum.Nodes(0)
            Dim KopfNummer As Integer = UtilInt.NZ(KopfNode.Name)

            ' Numbers of 0 or less, e.g. a non-numeric top node, are ignored.
            If KopfNummer > 0 Then
                ' When the configuration hid this detail, no node is found and the selection is
                ' cleared, but the form is still shown.
                Dim SelNode As TreeNode = KopfNode.Nodes(KopfNummer & "_" & AdressDetailOpt.ToString)
                Baum.SelectedNode = SelNode
                Me.ShowDetailForm(KopfNummer, AdressDetailOpt)
            End If

        End If

    End Sub

#End Region

#Region "Bearbeiten"

    ''' <summary>
    ''' Rebinds the edit source to the shown address, optionally forcing a reload from the database.
    ''' </summary>
    Public Sub SetBindingSourceAdr(Optional ReloadData As Boolean = False)

        Me.SetBindingSourceAdr(m_SelAdresse, ReloadData)

    End Sub

    ''' <summary>
    ''' Points AdrMain's edit source at the record of the given address, reloading only when needed,
    ''' and binds bsAdr to its table.
    ''' </summary>
    Private Sub SetBindingSourceAdr(nAdresse As Adresse, Optional ReloadData As Boolean = False)

        If nAdresse Is Nothing Then
            ' Without an address an empty result of the Adressen table is bound, so the controls
            ' get the columns but no row.
            m_AdrMain.AdrSqlRe = AdrConnect.SqlConnector.GetDataEdit("SELECT * FROM Adressen WHERE 1=0")
        ElseIf Not (Not ReloadData AndAlso m_AdrMain.AdrSqlRe IsNot Nothing) OrElse
               (Not m_AdrMain.AdrCurrentAdresse Is Nothing AndAlso Not m_AdrMain.AdrCurrentAdresse.Nummer = nAdresse.Nummer) Then

            ' Reloads when forced, when no edit source exists yet, or when the current record has
            ' another number; e.g. showing 12 again without reload only rebinds the existing
            ' table.
            m_AdrMain.AdrSqlRe = AdrConnect.SqlConnector.GetDataEdit("SELECT * FROM Adressen WHERE Nummer=" & nAdresse.Nummer & " AND Gruppe=" & CType(nAdresse.Gruppe, Integer))

            ' Column defaults fill rows added to this table with the address's group, number and
            ' the usual presets.
            m_AdrMain.AdrSqlRe.DataTable.Columns("Gruppe").DefaultValue = nAdresse.Gruppe
            m_AdrMain.AdrSqlRe.DataTable.Columns("Nummer").DefaultValue = nAdresse.Nummer

            m_AdrMain.AdrSqlRe.DataTable.Columns("Bearbeiter").DefaultValue = nAdresse.GetDefaultBearbeiter
            m_AdrMain.AdrSqlRe.DataTable.Columns("Land").DefaultValue = nAdresse.GetDefaultLand
            m_AdrMain.AdrSqlRe.DataTable.Columns("PLZ").DefaultValue = nAdresse.GetDefaultPLZ
            m_AdrMain.AdrSqlRe.DataTable.Columns("Ort").DefaultValue = nAdresse.GetDefaultOrt
            ' The account number default comes from GetFiBuKontoNrMitOffSet of the address.
            m_AdrMain.AdrSqlRe.DataTable.Columns("FibuKontonummer").DefaultValue = nAdresse.GetFiBuKontoNrMitOffSet()

            m_AdrMain.AdrSqlRe.DataTable.Columns("Mahnen").DefaultValue = True

            m_AdrMain.AdrSqlRe.DataTable.Columns("ZahlzielZuMonatsende").DefaultValue = False
            m_AdrMain.AdrSqlRe.DataTable.Columns("Regie_ZahlzielZuMonatsende").DefaultValue = False
            m_AdrMain.AdrSqlRe.DataTable.Columns("SkontozielZuMonatsende").DefaultValue = False
            m_AdrMain.AdrSqlRe.DataTable.Columns("Regie_SkontozielZuMonatsende").DefaultValue = False

            ' Recorded as current so the next call can tell whether the number changed.
            m_AdrMain.AdrCurrentAdresse = nAdresse

        End If

        ' Runs on every path, including the one without reload.
        m_AdrMain.bsAdr.DataSource = m_AdrMain.AdrSqlRe.DataTable

    End Sub

#End Region

#Region "Vorgabewerte"

    ''' <summary>
    ''' Reads tree, font, search and module settings from the registry and presets; public so it can
    ''' be called again to apply changed settings.
    ''' </summary>
    Public Sub LoadVorgabewerte()

        AdrGlobaleVorgaben.CheckAdressenFontSizes()

        m_AdressBaumEingenschaftenAnsicht = CType(RegistryInt.GetSetting(RegistrySection.Adressen, "Suche_DetailsBaumAnsicht", AdressBaumEingenschaftenAnsicht.AlleAdressEigenschaften), AdressBaumEingenschaftenAnsicht)
        m_SuchFelderOption = CType(RegistryInt.GetSetting(RegistrySection.Adressen, "Suche_FelderOption", 0), AdrSuchFelderOption)
        m_AdressenHochzählen = RegistryBool.GetSetting(RegistrySection.Adressen, "SucheBaum_AdressenHochzaehlen", True)
        m_AdressBaumIndividuellerText = VorgabeBool.GetVorgabewert("Adr_AdressbaumIndividText", False)
        m_AdressBaumFont = AdrGlobaleVorgaben.GetVorgabeAdressBaumFontDefaultValue()
        ' The default font supplies the fallbacks; stored name, size and style override them one
        ' by one, and the size is taken in points.
        m_AdressBaumFont = New Font(RegistryStr.GetSetting(RegistrySection.Adressen, "AdrBaumSchriftName", m_AdressBaumFont.Name),
                                    CType(RegistryDouble.GetSetting(RegistrySection.Adressen, "AdrBaumSchriftSize", CDbl(m_AdressBaumFont.Size)), Single),
                                    CType(RegistryInt.GetSetting(RegistrySection.Adressen, "AdrBaumSchriftStyle", CInt(m_AdressBaumFont.Style)), FontStyle), GraphicsUnit.Point)
        m_AdressInfoTextFont = AdrVorgabeInfoText.GetVorgabeAdressInfoTextFontDefaultValue()
        m_AdressInfoTextFont = New Font(RegistryStr.GetSetting(RegistrySection.Adressen, "AdrInfoTextSchriftName", m_AdressInfoTextFont.Name),
                                        CType(RegistryDouble.GetSetting(RegistrySection.Adressen, "AdrInfoTextSchriftSize", CDbl(m_AdressInfoTextFont.Size)), Single),
                                        CType(RegistryInt.GetSetting(RegistrySection.Adressen, "AdrInfoTextSchriftStyle", CInt(m_AdressInfoTextFont.Style)), FontStyle), GraphicsUnit.Point)
        ' The colour is stored as a Win32 colour number; without a stored value it is RGB(0, 0,
        ' 255), which is blue.
        m_AdressInfoTextColor = System.Drawing.ColorTranslator.FromWin32(CInt(RegistryDouble.GetSetting(RegistrySection.Adressen, "AdrInfoTextFarbe", RGB(0, 0, 255))))

        m_AdressBaumSuchergebnisse = RegistryBool.GetSetting(RegistrySection.Adressen, "AdrBaumSuchergebnisse", False)
        m_AdressBaumKundendienstAktiv = RegistryBool.GetSetting(RegistrySection.Adressen, "KundendienstBaumAktiv", True)
        m_AdressBaumKISAktiv = RegistryBool.GetSetting(RegistrySection.Adressen, "KISBaumAktiv", True)

        ' Needs the main form; the section follows the group, Adressen for Kunde and Personal for
        ' every other group.
        If Not m_AdrMain Is Nothing Then
            Dim SearchMask As RegistrySection = IIf(Me.Gruppe = AdrGruppe.Kunde, RegistrySection.Adressen, RegistrySection.Personal)
            m_AdrMain.UngenaueSuche = RegistryBool.GetSetting(SearchMask, "BaumUngenaueSuche", True)
        End If

        m_IsParkhaus = VorgabeBool.GetVorgabewert("isParkhaus", False)
        ' The new service and KIS modules are checked once here and cached for GenerateBaum.
        m_KundendienstNeuAktiv = Kundendienst.Allgemein.KDConnect.IsKundendienstNeuAktiv
        m_KISNeuAktiv = KundenInfoSystem.Allgemein.KISConnect.IsKISNeuAktiv

        ' Registration and rights are cached here, so GenerateBaum can decide per address without
        ' repeating the checks.
        _IsKundendienstRegistriert = Me.IsKundendienstRegistriert()
        _IsKISZugriffErlaubt = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.KIS, False)
        _KDBaumFälligMeldungAktiv = VorgabeBool.GetVorgabewert("KDFälligkeitenMelden", False)

        ' The path comes from the registry and the label from the presets.
        _AdrExternAufruf_AnwendungsPfad = RegistryStr.GetSetting(RegistrySection.Adressen, "AdrExternAufruf_AnwendungsPfad")
        _AdrExternAufruf_Beschriftung = VorgabeStr.GetVorgabewert("AdrExternAufruf_Beschriftung")

    End Sub

    ''' <summary>
    ''' True only when the service module is unlocked, checked locally or online depending on the
    ''' net mode, and the user has the service add-on right.
    ''' </summary>
    Private Function IsKundendienstRegistriert() As Boolean

        Dim registriert As Boolean

        If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.Lokal Then
            'Lokal
            If Registrierung.ModulFreigeschalten(Registrierung.Modul.Kundendienst, False) Then registriert = True
        Else
            'Online
            If RegistrierungOnline.ModulFreigeschalten(Registrierung.Modul.Kundendienst, False) Then registriert = True
        End If


        If registriert Then
            registriert = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Zusatzmodul_Kundendienst, False)
        Else
            registriert = False
        End If

        Return registriert

    End Function

#End Region

#Region "Aufrufe"

    ''' <summary>
    ''' Nothing happens without a shown address.
    ''' </summary>
    Public Sub OpenBriefprogramm()

        If m_SelAdresse Is Nothing Then Exit Sub

        AdrAufrufe.OpenBriefProgramm(m_SelAdresse)

    End Sub

    ''' <summary>
    ''' Opens service data for the shown address: locally, when the module setting reads 10 (also
    ''' its default), the service procedure is run directly and no window is opened here; otherwise
    ''' the module and user right are checked before the service window is opened or reused.
    ''' </summary>
    Public Sub OpenKundendienst()

        If Not m_SelAdresse Is Nothing Then

            Dim isRegistriert As Boolean = False

            If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.Lokal Then
                'Lokal
                If VorgabeDouble.GetVorgabewert("EvrovanModul_Kundendienst", 10) = 10 Then
                    App.AccessApplication.Run("OpenKundendienst", m_SelAdresse.Nummer, 0)
                ElseIf Registrierung.ModulFreigeschalten(Registrierung.Modul.Kundendienst) Then
                    isRegistriert = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Zusatzmodul_Kundendienst, True)
                End If
            Else
                'Online
                If RegistrierungOnline.ModulFreigeschalten(Registrierung.Modul.Kundendienst) Then
                    isRegistriert = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Zusatzmodul_Kundendienst, True)
                End If
            End If

            ' Reached with False also after the direct procedure call above, so no second window
            ' opens then.
            If Not isRegistriert = True Then Exit Sub

            ' A missing or hidden window is replaced by a new one; a visible one is switched to
            ' the address, activated and restored from minimized to its last window state.
            If _CurrentAnzeigeKDForm Is Nothing OrElse Not _CurrentAnzeigeKDForm.Visible Then
                _CurrentAnzeigeKDForm = Kundendienst.Allgemein.KDConnect.KundendienstAnzeigenNeuÖffnen(m_SelAdresse.Nummer)
            Else
                _CurrentAnzeigeKDForm.ShowAdresse(m_SelAdresse)
                _CurrentAnzeigeKDForm.Activate()

                If _CurrentAnzeigeKDForm.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
                    _CurrentAnzeigeKDForm.WindowState = _CurrentAnzeigeKDForm.EvrovanFormLastWindowState
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Requires the KIS right; with the new KIS module the KIS window is opened or reused,
    ''' otherwise the procedure is run through App.AccessApplication unless this is a test
    ''' installation.
    ''' </summary>
    Public Sub OpenKIS()

        If m_SelAdresse Is Nothing Then Exit Sub
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.KIS, True) Then Exit Sub

        If KundenInfoSystem.Allgemein.KISConnect.IsKISNeuAktiv Then
            If _CurrentAnzeigeKISForm Is Nothing OrElse Not _CurrentAnzeigeKISForm.Visible Then
                _CurrentAnzeigeKISForm = KundenInfoSystem.Allgemein.KISConnect.KISAnzeigenNeuÖffnen(m_SelAdresse.Nummer)
            Else
                _CurrentAnzeigeKISForm.ShowAdresse(m_SelAdresse)
                _CurrentAnzeigeKISForm.Activate()

                If _CurrentAnzeigeKISForm.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
                    _CurrentAnzeigeKISForm.WindowState = _CurrentAnzeigeKISForm.EvrovanFormLastWindowState
                End If
            End If
        Else
            If App.CheckIsTest Then Exit Sub
            App.AccessApplication.Run("OpenKIS", m_SelAdresse.Nummer)
        End If

    End Sub

    ''' <summary>
    ''' Opens or refreshes the document window for the shown address; in local mode a failed
    ''' registration check stops it.
    ''' </summary>
    Public Sub OpenDokumentenverwaltung()

        If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.Lokal Then
            If App.AccessApplication.Run("Dokumentenverwaltung_RegistrierungChecken") = False Then Exit Sub
        End If

        If Not m_SelAdresse Is Nothing Then
            ' A disposed window is replaced; an open one gets the new filter, is restored from
            ' minimized and activated.
            If _FrmDokVerw Is Nothing OrElse _FrmDokVerw.IsDisposed Then
                _FrmDokVerw = New MainForm(m_SelAdresse.Nummer, m_SelAdresse.Gruppe)
                _FrmDokVerw.Show()
            Else
                _FrmDokVerw.AnzeigeMitExternenFilterRefresh(m_SelAdresse.Nummer, m_SelAdresse.Gruppe)

                If _FrmDokVerw.WindowState = FormWindowState.Minimized Then
                    _FrmDokVerw.WindowState = _FrmDokVerw.EvrovanFormLastWindowState
                End If

                _FrmDokVerw.Activate()
            End If

        End If


    End Sub

#End Region

#Region "Hilfsfunktionen"


    ''' <summary>
    ''' Switches the icons of the shown address between view and edit mode; in view mode it also
    ''' refreshes the count texts of its detail nodes from the stored data.
    ''' </summary>
    Public Sub SetAdresseInStatus(ByVal nStatus As AdressenuebersichtStatus)

        If m_SelAdresse Is Nothing Then Exit Sub

        Select Case nStatus
            Case AdressenuebersichtStatus.Ansehen
                Dim adrBaumNachgelesen As AdresseBaum = Nothing

                For Each n As TreeNode In m_Baum.Nodes
                    ' Only the top node of the shown address and its children are touched in view
                    ' mode; tags hold the normal image keys to restore.
                    If n.Name = CStr(m_SelAdresse.Nummer) Then
                        Dim baumTag As AdrBaumTag = TryCast(n.Tag, AdrBaumTag)

                        If Not baumTag Is Nothing Then

                            n.ImageKey = baumTag.ImageKey
                            n.SelectedImageKey = baumTag.ImageKey

                            For Each s As TreeNode In n.Nodes
                                baumTag = TryCast(s.Tag, AdrBaumTag)

                                If Not baumTag Is Nothing Then

                                    s.ImageKey = baumTag.ImageKey
                                    s.SelectedImageKey = baumTag.ImageKey

                                    If baumTag.ImageKey = "Notizblock" OrElse baumTag.ImageKey = "Benutzer" OrElse
                                        baumTag.ImageKey = "Balken" OrElse
                                        baumTag.ImageKey = "Hyperlink" OrElse baumTag.ImageKey = "Dokumente" Then

                                        ' Re-reads the address's detail data so the count texts
                                        ' below reflect changes made while editing.
                                        If Not (adrBaumNachgelesen IsNot Nothing AndAlso adrBaumNachgelesen.Nummer = baumTag.AdrNummer) OrElse adrBaumNachgelesen.Gruppe = baumTag.AdrGruppe Then
                                            adrBaumNachgelesen = New AdresseBaum(baumTag.AdrNummer, baumTag.AdrGruppe)
                                            adrBaumNachgelesen.Nachlesen()
                                        End If

                                        Select Case baumTag.ImageKey
                                            Case "Notizblock"
                                                s.Text = "Notizen" & adrBaumNachgelesen.GetNotizAnzahlNodeText()
                                            Case "Benutzer"
                                                s.Text = "Kontakt" & adrBaumNachgelesen.GetKontakteAnzahlNodeText()
                                            Case "Balken"
                                                s.Text = "Statistik" & adrBaumNachgelesen.GetStatistikAnzahlNodeText()
                                            Case "Hyperlink"
                                                s.Text = "Hyperlinks" & adrBaumNachgelesen.GetHyperlinksAnzahlNodeText()
                                            Case "Dokumente"
                                                s.Text = "Dokumente" & adrBaumNachgelesen.GetDokumenteAnzahlNodeText()
                                        End Select


                                    End If
                                End If
                            Next
                        End If
                    End If
                Next

            ' Edit mode marks the shown address and its detail nodes with the "Bearbeiten" icon
            ' and restores the normal icons of every other address.
            Case AdressenuebersichtStatus.Bearbeiten

                For Each n As TreeNode In m_Baum.Nodes
                    If n.Name = CStr(m_SelAdresse.Nummer) Then

                        n.ImageKey = "Bearbeiten"
                        n.SelectedImageKey = "Bearbeiten"

                        For Each s As TreeNode In n.Nodes

                            ' Service and KIS nodes keep their own icons even while editing.
                            If Not s.ImageKey = IMAGE_KEY_KIS AndAlso Not s.ImageKey = IMAGE_KEY_KD Then
                                s.ImageKey = "Bearbeiten"
                                s.SelectedImageKey = "Bearbeiten"
                            End If

                        Next

                    Else

                        ' Nodes without an AdrBaumTag, such as the creation tree's nodes, keep
                        ' their current icons.
                        Dim baumTag As AdrBaumTag = TryCast(n.Tag, AdrBaumTag)

                        If Not baumTag Is Nothing Then

                            n.ImageKey = baumTag.ImageKey
                            n.SelectedImageKey = baumTag.ImageKey

                            For Each s As TreeNode In n.Nodes

                                baumTag = TryCast(s.Tag, AdrBaumTag)

                                If Not baumTag Is Nothing Then
                                    s.ImageKey = baumTag.ImageKey
                                    s.SelectedImageKey = baumTag.ImageKey
                                End If

                            Next
                        End If

                    End If

                Next

        End Select

    End Sub

    ''' <summary>
    ''' Splits a node name at "_": "12_Notizen" gives 12 and "Notizen", "12" gives 12 with NodeName
    ''' Nothing, and a name without underscore that is not numeric gives 0 and Nothing.
    ''' </summary>
    Public Function GetNodeInformation(NodeName As String) As NodeInformation

        Dim Node As New NodeInformation
        Dim NodeInfo() As String

        ' Parts after the second underscore are ignored, since only the first two entries are
        ' read.
        NodeInfo = NodeName.Split("_"c)
        If NodeInfo.Count > 1 Then
            Node.Nummer = UtilInt.NZ(NodeInfo(0))
            Node.NodeName = UtilString.NZ(NodeInfo(1))
        ElseIf IsNumeric(NodeName) Then
            ' Top nodes are named by the bare number, so a numeric name yields only the number.
            Node.Nummer = UtilInt.NZ(NodeName)
        End If

        Return Node

    End Function


    ''' <summary>
    ''' Skipped for numbers of 0 or less, such as an address not yet stored.
    ''' </summary>
    Private Sub SetKundendienstButtonStatus()

        If Not m_AdrMain Is Nothing AndAlso Not m_SelAdresse Is Nothing Then
            If m_SelAdresse.Nummer > 0 Then
                m_AdrMain.SetKundendienstButtonStatus(m_SelAdresse.ExistsKundendienst)
            End If
        End If

    End Sub

#End Region


End Class
