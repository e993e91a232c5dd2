' Builds and drives the article navigation tree of the ArtikelMain window. A search term becomes
' an ArtikelBaumCollection, and BaumAufbauenStarten cancels any running build and hands the list
' to a BackgroundWorker. GenerateBaum then adds one top node per article plus its section
' sub-nodes, passing every tree and navigator change to the UI thread with Invoke through the
' private delegates. Node names of the form ident_section are split again by GetNodeInformation on
' a click or keyboard selection, which picks the header and detail sub-forms that ShowKopfForm and
' ShowDetailForm place in the window. KannBaumAktualisieren guards each step against a closing or
' disposed window.
Imports System.ComponentModel
Imports System.Threading
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF
Imports BelleTra.Artikel.Allgemein
Imports BelleTra.Artikel.Allgemein.ArtikelConnect
Imports LiBraSBiblio

Public Class ArtikelBaum

#Region "Properties Deklaration"
    ''' <summary>
    ''' Image keys compared in SetArtikelInStatus, where sub-nodes carrying either key keep their
    ''' icon when the selected article switches to the edit icon. BaumAufklappen also compares
    ''' sub-node text with the KIS key to decide which nodes to collapse again after expanding the
    ''' whole tree.
    ''' </summary>
    Private Const IMAGE_KEY_KIS As String = "KIS"
    Private Const IMAGE_KEY_KD As String = "KD"
    ''' <summary>
    ''' Registry key of the recently opened articles list. SucheStarten adds the first hit's ident
    ''' under this key, and CreatePopUpMenue opens a list with the same section and key, so both
    ''' must use this single constant to share one list.
    ''' </summary>
    Public Const LAS_ARTIKEL_KEY As String = "letzterArtikel"

    ''' <summary>
    ''' Section flags exposed through the public properties at the end of the class. While the tree
    ''' shows only active properties, GenerateBaum overwrites most of them from every record it
    ''' processes, so after a build they hold the values of the last article in the list, not of the
    ''' selected one.
    ''' </summary>
    Private m_BestellNrAktiv As Boolean = True
    Private m_SchlagworteAktiv As Boolean = True
    Private m_sonstWaehrungAktiv As Boolean = True
    Private m_EANAktiv As Boolean = True
    Private m_GesamtumsatzAktiv As Boolean = True
    Private m_BestellhistorieAktiv As Boolean = True
    Private m_BestellhistorieAktiv_Alles As Boolean = True
    Private m_AboFortsetzungAktiv As Boolean = True

    ''' <summary>
    ''' One worker serves every tree build. Its DoWork runs GenerateBaum off the UI thread,
    ''' BaumAufbauenStarten enables cancellation on it, and IsBusy is what the rebuild logic waits
    ''' on before it starts the next run.
    ''' </summary>
    Private WithEvents m_BackgroundWorkerBaum As New BackgroundWorker
    ''' <summary>
    ''' Declared WithEvents so that the MouseDown, AfterSelect and NodeMouseClick handlers below
    ''' stay attached to whatever tree is assigned, including through the Baum property setter.
    ''' m_Baum is taken from the main window's trvNavigation in the constructor.
    ''' </summary>
    Private WithEvents m_ArtikelMain As ArtikelMain
    Private WithEvents m_Baum As TreeView
    Private m_ProgrammModulModus As ProgrammModulModusTyp
    ''' <summary>
    ''' Selects which set of sub-nodes GenerateBaum builds and whether the context menu offers the
    ''' Hinzufügen submenu. LoadVorgabewerte is the only place that assigns it, and it sets
    ''' NurAktiveArtikelEigenschaften.
    ''' </summary>
    Private m_ArtikelBaumEingenschaftenAnsicht As ArtikelBaumEingenschaftenAnsicht
    Private m_ArtikelBaumIndividuellerText As Boolean
    Private m_ArtikelBaumAnsicht As ArtikelBaumAnsicht
    Private m_ArtikelBaumFont As Font
    Private m_ArtikelBaumSuchergebnisse As Boolean
    Private m_ArtikelInfoTextFont As Font
    Private m_ArtikelInfoTextColor As Color
    ''' <summary>
    ''' Field set used by SucheStarten(String) when querying the tree result. It is read from the
    ''' registry in LoadVorgabewerte, but SucheStarten(Integer) overwrites it with the article
    ''' number option, and that value stays in place for later string searches until the defaults
    ''' are loaded again.
    ''' </summary>
    Private m_SuchFelderOption As ArtikelSuchFelderOption
    ''' <summary>
    ''' When True, GenerateBaum updates the record label after every article as "n/total Sätze".
    ''' When False, it sets the total once before the loop. Either way the final label is written
    ''' after the loop.
    ''' </summary>
    Private m_ArtikelHochzählen As Boolean
    ''' <summary>
    ''' Holds the list handed to the most recent tree build.
    ''' </summary>
    Private m_SelmArtikel As New ArtikelBaumCollection
    ''' <summary>
    ''' Article whose header form is shown. ShowKopfForm replaces it with a fresh Artikel on every
    ''' node click, and delete, copy, status changes, adding a property and the reservation dialog
    ''' all act on it.
    ''' </summary>
    Private m_selArtikel As Artikel
    ''' <summary>
    ''' Pending property additions for one article, created by EigenschaftHinzufügen. GenerateBaum
    ''' copies its flags onto the record with the same ident and then clears the field, so the
    ''' additions apply to exactly one rebuild.
    ''' </summary>
    Private m_ArtikelNodeAktiv As Artikel2Baum
    ''' <summary>
    ''' Key of the sub-node to select after a rebuild, in the form ident_DetailName, for example
    ''' "4711_EAN". ShowArtikelKopfAndDetails writes it. AddSubNodeToBaum and GenerateBaumAnlegen
    ''' select the node whose name equals it.
    ''' </summary>
    Private m_LastSelNodeKey As String


    ''' <summary>
    ''' Backing field of Instance. The constructor stores each new object here, so Instance returns
    ''' the most recently constructed tree and Nothing before the first one.
    ''' </summary>
    Private Shared m_ArtikelBaum As ArtikelBaum

    Public Shared ReadOnly Property Instance() As ArtikelBaum
        Get
            Return m_ArtikelBaum
        End Get
    End Property

    ''' <summary>
    ''' True while BaumAufbauenStarten pumps messages to wait for a running build to stop.
    ''' SucheStarten and BaumAufbauenStarten return at once while it is set, so a search triggered
    ''' from inside that message loop cannot start a second build.
    ''' </summary>
    Private m_WartetAufBaumaufbau As Boolean
    ''' <summary>
    ''' Set from the UI thread when the window closes and read by KannBaumAktualisieren on both
    ''' threads. It is accessed through Volatile so the worker thread sees the change without delay.
    ''' </summary>
    Private m_FensterSchliesst As Boolean


#End Region 'Properties Deklaration

#Region "Funktions- & Sub- Deklarationen"

    ''' <summary>
    ''' The order matters: the main form and tree must be assigned before LoadVorgabewerte, because
    ''' that method writes UngenaueSuche on the main form. The image list is only set up when the
    ''' tree has none yet. The last step publishes this object through Instance.
    ''' </summary>
    Public Sub New(ByVal nArtikelMain As ArtikelMain)

        m_ArtikelMain = nArtikelMain
        m_Baum = nArtikelMain.trvNavigation
        m_ProgrammModulModus = Quatero.Basis.App.ProgrammModus.ProgrammModulModus

        LoadVorgabewerte()

        If m_Baum.ImageList Is Nothing Then
            m_Baum.ImageList = New ImageList
            ' The tree uses the shared menu image list, and the "Artikel" image is added to it
            ' here. GenerateBaum uses that image for every top article node, and
            ' SetArtikelInStatus restores it from the node tags.
            m_Baum.ImageList = Quatero.Basis.App.Bilder.ImageListMenueImage

            ' Cross-thread checking is switched off only around adding the image and switched back
            ' on immediately afterwards.
            Control.CheckForIllegalCrossThreadCalls = False
            m_Baum.ImageList.Images.Add("Artikel", My.Resources.Lieferanten_32)
            Control.CheckForIllegalCrossThreadCalls = True
        End If

        m_ArtikelBaum = Me
    End Sub

    ''' <summary>
    ''' Called when the window closes. The flag is written first so that every later
    ''' KannBaumAktualisieren call on either thread returns False, and then cancellation of a
    ''' running build is requested. The method does not wait for the worker to finish.
    ''' </summary>
    Friend Sub BaumaufbauBeimSchliessenBeenden()
        Volatile.Write(m_FensterSchliesst, True)
        BaumaufbauAbbrechen()
    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending. GenerateBaum checks that flag once per article,
    ''' so a build stops at the next record boundary, not immediately.
    ''' </summary>
    Private Sub BaumaufbauAbbrechen()
        If m_BackgroundWorkerBaum.IsBusy Then m_BackgroundWorkerBaum.CancelAsync()
    End Sub

    ''' <summary>
    ''' Returns True only while the window is not closing, not disposed or disposing, and has a
    ''' handle. Invoke on a control without a handle or after disposal throws, so the worker and the
    ''' UI code call this before each step that touches the window.
    ''' </summary>
    Private Function KannBaumAktualisieren() As Boolean

        Return (Not Volatile.Read(m_FensterSchliesst)) _
            AndAlso (Not m_ArtikelMain.IsDisposed) _
            AndAlso (Not m_ArtikelMain.Disposing) _
            AndAlso (m_ArtikelMain.IsHandleCreated)


    End Function


    ''' <summary>
    ''' Search term for which the selection dialog was last opened because nothing was found.
    ''' Repeating the same term with zero hits then skips the dialog and builds an empty tree
    ''' instead.
    ''' </summary>
    Public Property LastSucheStartenSuchbegriff As String

    ''' <summary>
    ''' Looks up the article number for the given ident with DLookUp on the Artikel table and
    ''' searches for it. The search field option is forced to article number first, so the string
    ''' overload matches on the number, and the option stays set afterwards.
    ''' </summary>
    Public Sub SucheStarten(ByVal SuchBegriff As Integer)
        m_SuchFelderOption = ArtikelSuchFelderOption.Standartsatz_Artikelnummer


        Dim strArtikelnummer As String = Quatero.Basis.Datentypen.UtilString.NZ(SqlConnector.DLookUp("ArtikelNummer", "Artikel", ("ArtikelIdent=" & Quatero.Basis.Datentypen.UtilString.NZ(SuchBegriff))))
        SucheStarten(strArtikelnummer)
    End Sub
    ''' <summary>
    ''' Resolves a search term to the tree. Depending on the hit count, the result either goes
    ''' through the multiple-selection dialog and on to the main form, or is recorded as the last
    ''' search and built directly into the tree. Nothing happens while the window is closing or a
    ''' rebuild is still waiting for the previous worker to stop.
    ''' </summary>
    Public Sub SucheStarten(ByVal SuchBegriff As String)

        If Not KannBaumAktualisieren() Then Return

        If Not m_WartetAufBaumaufbau Then
            ' A full garbage collection and the wait cursor come before the potentially slow
            ' search query.
            GC.Collect()
            m_ArtikelMain.Cursor = Cursors.WaitCursor

            Dim aArtikelBaumTable As ArtikelBaumCollection = ArtikelConnect.DatenSucheBaumResultArtikelObjects(SuchBegriff, m_SuchFelderOption)
            ' The selection dialog is used only when the tree is not set to show all search
            ' results, and either more than one article matched or nothing matched for a term not
            ' tried before. For example, 3 hits open the dialog, 1 hit goes straight to the tree,
            ' and a repeated term with 0 hits builds an empty tree.
            If m_ArtikelBaumSuchergebnisse = False _
                AndAlso ((aArtikelBaumTable IsNot Nothing AndAlso aArtikelBaumTable.Count > 1) _
                        Or (aArtikelBaumTable.Count = 0 AndAlso LastSucheStartenSuchbegriff <> SuchBegriff)) Then
                LastSucheStartenSuchbegriff = SuchBegriff
                ' Opens the multiple-selection search owned by the main window. The dialog is
                ' modal, so the window may have been closed meanwhile, which is why the state is
                ' checked again right after it returns.
                Dim aArtikelTable As ArtikelCollection = ArtikelBase.SuchenMehrfachAuswahl(SuchBegriff, True, False, m_ArtikelMain)
                If Not KannBaumAktualisieren() Then Return
                If Not aArtikelTable Is Nothing AndAlso aArtikelTable.Count > 0 Then
                    ' The search box is emptied once a choice has been made. Nothing changes when
                    ' the dialog returns no articles.
                    m_ArtikelMain.txtSucheBegriff.Text = ""
                    ' With exactly one chosen article that has an article number, the tree search
                    ' is repeated by that number. Its result is accepted only when it is a single
                    ' hit with the same ident. Otherwise, and for every other case, a one-entry
                    ' list is built from the first chosen ident and filled via Nachlesen.
                    If aArtikelTable.Count = 1 AndAlso Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(aArtikelTable(0).Artikelnummer) Then
                        Dim tmparray As ArtikelBaumCollection = ArtikelConnect.DatenSucheBaumResultArtikelObjects(aArtikelTable(0).Artikelnummer, ArtikelSuchFelderOption.Baumsuche)
                        If tmparray.Count = 1 AndAlso aArtikelTable(0).ArtikelIdent = tmparray(0).ArtikelIdent Then
                            aArtikelBaumTable = tmparray
                        Else
                            aArtikelBaumTable = New ArtikelBaumCollection
                            Dim tmp As New Artikel2Baum(UtilInt.NZ(aArtikelTable(0).ArtikelIdent))
                            tmp.Nachlesen(False)
                            aArtikelBaumTable.Add(tmp)
                        End If

                    Else
                        aArtikelBaumTable = New ArtikelBaumCollection
                        Dim tmp As New Artikel2Baum(UtilInt.NZ(aArtikelTable(0).ArtikelIdent))
                        tmp.Nachlesen(False)
                        aArtikelBaumTable.Add(tmp)

                    End If
                    ' The chosen articles are handed to the main window's ShowArtikel, and the
                    ' method returns without building the tree itself.
                    m_ArtikelMain.ShowArtikel(aArtikelTable)

                End If

                m_ArtikelMain.Cursor = Cursors.Default
                Return
            Else
                ' Direct path: the term is stored in the search history, and the ident of the
                ' first hit is pushed to the recently opened list before the build starts. The
                ' cursor is reset only if the window is still usable after starting the build.
                ArtikelAnzeigeSpeicher.SuchbegirffSpeichern(SuchBegriff)
                If aArtikelBaumTable IsNot Nothing AndAlso aArtikelBaumTable.Count > 0 Then
                    Dim tmpListe As New PopUpLetzteAufrufe(RegistrySection.Benutzeroberfläche, LAS_ARTIKEL_KEY)
                    tmpListe.AddElement(Quatero.Basis.Datentypen.UtilString.NZ(aArtikelBaumTable(0).ArtikelIdent))

                End If

                BaumAufbauenStarten(aArtikelBaumTable)
                If KannBaumAktualisieren() Then m_ArtikelMain.Cursor = Cursors.Default
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows only the first article of the collection, by passing its ident to the Integer overload
    ''' of SucheStarten, which searches by that article's number. A Nothing or empty collection, or
    ''' a window that cannot be updated, leaves everything unchanged.
    ''' </summary>
    Public Sub ShowArtikel(ByVal Artikels As ArtikelCollection)
        If KannBaumAktualisieren() Then
            If Artikels IsNot Nothing Then
                If Artikels.Count = 0 Then Return
                m_ArtikelMain.Cursor = Cursors.WaitCursor
                SucheStarten(UtilInt.NZ(Artikels.Item(0).ArtikelIdent))
                If KannBaumAktualisieren() Then m_ArtikelMain.Cursor = Cursors.Default
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lets the search history replay the last search, passing both display methods as callbacks.
    ''' EigenschaftHinzufügen relies on this to rebuild the tree after marking a property as added.
    ''' </summary>
    Public Sub LetzteSuchAuswahlAnzeigen()
        ArtikelAnzeigeSpeicher.LetzteSuchAuswahlAnzeigen(AddressOf SucheStarten, AddressOf ShowArtikel)

    End Sub

    ''' <summary>
    ''' Creates an empty article record. On success it shows its header and the Grunddaten section
    ''' and replaces the tree with the creation tree for the new ident. On failure it returns False
    ''' and leaves the window untouched.
    ''' </summary>
    Public Function ArtikelAnlegen() As Boolean
        Dim aArtikel As New Artikel
        If aArtikel.AnlegenLeerSatz Then

            ShowArtikelKopfAndDetails(aArtikel, ArtikelDetail.Grunddaten)
            GenerateBaumAnlegen(aArtikel.ArtikelIdent)

            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Starts a tree build for the list. If a build is still running, it is cancelled and messages
    ''' are pumped until the worker is idle. Blocking the UI thread instead would hang, because
    ''' GenerateBaum waits in Invoke for the UI thread and the worker reports completion through the
    ''' message loop. The flag set during the wait keeps reentrant calls out.
    ''' </summary>
    Private Sub BaumAufbauenStarten(ByVal artikelList As ArtikelBaumCollection)

        If Not KannBaumAktualisieren() Then Return

        If m_WartetAufBaumaufbau Then Return

        m_BackgroundWorkerBaum.WorkerSupportsCancellation = True

        If m_BackgroundWorkerBaum.IsBusy Then
            m_WartetAufBaumaufbau = True
            Try
                BaumaufbauAbbrechen()
                ' The loop also stops when the window becomes unusable during the wait, which is
                ' why the state is checked again after the Finally block.
                While m_BackgroundWorkerBaum.IsBusy AndAlso KannBaumAktualisieren()
                    Application.DoEvents()
                End While
            Finally
                m_WartetAufBaumaufbau = False
            End Try
        End If

        If Not KannBaumAktualisieren() Then Return


        m_SelmArtikel = artikelList

        ' The old nodes are removed on the UI thread before the worker starts, so the worker only
        ' ever appends to an empty tree.
        m_Baum.Nodes.Clear()

        m_Baum.Font = m_ArtikelBaumFont
        ' The header and detail forms for the first article are shown on the UI thread while the
        ' worker fills the tree. The key this writes to m_LastSelNodeKey is read by
        ' AddSubNodeToBaum, which also runs on the UI thread through Invoke. An empty list shows
        ' no forms.
        m_BackgroundWorkerBaum.RunWorkerAsync(artikelList)

        If artikelList.Count > 0 Then ShowArtikelKopfAndDetails(artikelList(0))

    End Sub

    ''' <summary>
    ''' Runs GenerateBaum on the worker thread. An InvalidOperationException is treated as
    ''' cancellation only when the window can no longer be updated, which is the case when Invoke
    ''' hits a closed window. Any other exception reaches RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub nBackgroundWorkerBaum_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles m_BackgroundWorkerBaum.DoWork

        Try
            GenerateBaum(CType(e.Argument, ArtikelBaumCollection))
        Catch ex As InvalidOperationException When Not KannBaumAktualisieren()
            e.Cancel = True
        End Try

    End Sub


    ''' <summary>
    ''' Runs on the UI thread after each build. Errors are logged to the article module and nothing
    ''' else happens. After a normal finish in edit mode, the edit icons are applied again, because
    ''' newly added nodes carry their default images.
    ''' </summary>
    Private Sub m_BackgroundWorkerBaum_RunWorkerCompleted(ByVal sender As Object, _
                                                          ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles m_BackgroundWorkerBaum.RunWorkerCompleted

        If Not e.Error Is Nothing Then
            Belletra.Basis.Logging.Exception(Belletra.Basis.Logging.LibrasModul.ArtikelStamm, e.Error)
            Return

        End If

        If Not e.Cancelled Then
            If KannBaumAktualisieren() Then
                If m_ArtikelMain.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten Then
                    SetArtikelInStatus(ArtikeluebersichtStatus.Bearbeiten)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Target of the TreeViewAddNode delegate, executed on the UI thread. The key is the ident as
    ''' text, which lets AddSubNodeToBaum find the parent by name. The tag keeps the ident and
    ''' original image key that SetArtikelInStatus restores.
    ''' </summary>
    Private Sub AddNodeToBaum(ByVal key As String, _
                              ByVal text As String, _
                              ByVal imageKey As String, _
                              ByVal selectedImageKey As String, ByVal ArtikelBaumTag As ArtikelBaumTag)

        Dim tmpNode As TreeNode = m_Baum.Nodes.Add(key, text, imageKey, selectedImageKey)
        tmpNode.Tag = ArtikelBaumTag

    End Sub

    ''' <summary>
    ''' Target of the TreeViewAddSubNode delegate. It finds the parent by name, so the parent's top
    ''' node must already exist, which GenerateBaum ensures by adding it first for each article. It
    ''' selects the new node when its name equals m_LastSelNodeKey, for example "4711_Details".
    ''' </summary>
    Private Sub AddSubNodeToBaum(ByVal ParentNodename As String, ByVal key As String, _
                                 ByVal text As String, _
                                 ByVal imageKey As String, _
                                 ByVal selectedImageKey As String, ByVal ArtikelBaumTag As ArtikelBaumTag)

        Dim tmpNode As TreeNode = m_Baum.Nodes(ParentNodename).Nodes.Add(key, _
                                                                        text, imageKey, _
                                                                        selectedImageKey)
        tmpNode.Tag = ArtikelBaumTag

        If Not m_LastSelNodeKey Is Nothing AndAlso tmpNode.Name = m_LastSelNodeKey Then
            m_Baum.SelectedNode = tmpNode
        End If
    End Sub


    Private Sub AddSubNodeToBaumByNode(ByVal ParentNodename As String, ByVal Node As TreeNode)
        m_Baum.Nodes(ParentNodename).Nodes.Add(Node)
    End Sub

    ''' <summary>
    ''' Small UI-thread targets for the expand and collapse delegates. BaumAufklappen calls them
    ''' through Invoke from the worker thread.
    ''' </summary>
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
    ''' Writes the "lblAnzahl" item of the article navigator. The worker calls it only through the
    ''' BindingNavigatorSetLabelText delegate.
    ''' </summary>
    Private Sub SetBNavLabeText(ByVal text As String)
        m_ArtikelMain.bNavArtikel.Items("lblAnzahl").Text = text
    End Sub
    ''' <summary>
    ''' Shows the cancel-search button while a build runs and hides it when the build ends or is
    ''' cancelled.
    ''' </summary>
    Private Sub SetBNavButtonSucheAbbrechenVisible(ByVal Visible As Boolean)
        m_ArtikelMain.btnSucheAbbrechen.Visible = Visible
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and adds, for each article, a top node and section sub-nodes named
    ''' ident_Section, for example "4711_EAN". Every node addition and navigator update goes through
    ''' Invoke, so it executes on the UI thread while the worker waits. Before each record it checks
    ''' the window state, pending cancellation and the user's abort flag. The order of sub-nodes is
    ''' the order SelectNextNote and SelectPrevNote walk.
    ''' </summary>
    Private Sub GenerateBaum(ByVal artikelList As ArtikelBaumCollection)

        Dim strBNavText As String
        Dim intZähler As Integer

        Dim strIcon As String = ""
        strIcon = "Artikel"

        If Not KannBaumAktualisieren() Then Return
        ' A hidden window returns before any change, so the cancel button and label keep their
        ' previous state.
        If Not m_ArtikelMain.Visible Then Return

        ' The abort flag is reset before the loop, so a click from an earlier build does not stop
        ' this one.
        m_ArtikelMain.SucheAbbrechenClicked = False
        m_ArtikelMain.bNavArtikel.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), True)

        ' Without per-record counting, the total is shown up front, for example "25 Sätze" for 25
        ' records.
        If Not m_ArtikelHochzählen Then
            m_ArtikelMain.bNavArtikel.Invoke(New BindingNavigatorSetLabelText(AddressOf SetBNavLabeText), _
                                                                                        CStr(artikelList.Count) & _
                                                                                        " Sätze")
        End If

        Dim Satz As Artikel2Baum
        For Each Satz In artikelList

            If Not KannBaumAktualisieren() Then Return

            ' On cancellation the button is hidden and the method returns without writing the
            ' final label and without expanding the tree.
            If m_BackgroundWorkerBaum.CancellationPending Then
                m_ArtikelMain.bNavArtikel.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), False)
                Return
            End If

            ' A click on the cancel-search button is turned into a worker cancellation request,
            ' and the build stops here the same way.
            If m_ArtikelMain.SucheAbbrechenClicked Then
                m_BackgroundWorkerBaum.CancelAsync()
                m_ArtikelMain.bNavArtikel.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), False)
                Return
            End If

            ' The top node's text is built from the ISBN and matchcode, for example "ISBN -
            ' Matchcode".
            Dim strArtikel As String = Satz.ISBN & " - " & Satz.Matchcode

            ' In the active-properties view, pending additions made by EigenschaftHinzufügen are
            ' copied onto the matching record. After that, the class-level section flags are taken
            ' from the record currently being processed.
            If m_ArtikelBaumEingenschaftenAnsicht = ArtikelBaumEingenschaftenAnsicht.NurAktiveArtikelEigenschaften Then
                If Not m_ArtikelNodeAktiv Is Nothing Then
                    ' Only the record with the pending ident receives the flags. For example,
                    ' adding EAN to article 4711 sets EANAktiv on 4711's record in this build. The
                    ' pending object is then cleared so later builds are unaffected.
                    If m_ArtikelNodeAktiv.ArtikelIdent = Satz.ArtikelIdent Then

                        'der entsprechende Artikel ist gerade ausgewählt
                        If m_ArtikelNodeAktiv.BestellNrAktiv Then Satz.BestellNrAktiv = True
                        If m_ArtikelNodeAktiv.SchlagworteAktiv Then Satz.SchlagworteAktiv = True
                        If m_ArtikelNodeAktiv.SonstWaehrungAktiv Then Satz.SonstWaehrungAktiv = True
                        If m_ArtikelNodeAktiv.EANAktiv Then Satz.EANAktiv = True
                        If m_ArtikelNodeAktiv.GesamtumsatzAktiv Then Satz.GesamtumsatzAktiv = True
                        If m_ArtikelNodeAktiv.AboFortsetzungAktiv Then Satz.AboFortsetzungAktiv = True

                        m_SchlagworteAktiv = m_ArtikelNodeAktiv.SchlagworteAktiv
                        m_sonstWaehrungAktiv = m_ArtikelNodeAktiv.SonstWaehrungAktiv
                        m_EANAktiv = m_ArtikelNodeAktiv.EANAktiv
                        m_GesamtumsatzAktiv = m_ArtikelNodeAktiv.GesamtumsatzAktiv
                        m_AboFortsetzungAktiv = m_ArtikelNodeAktiv.AboFortsetzungAktiv


                        m_ArtikelNodeAktiv = Nothing
                    End If
                End If
                m_SchlagworteAktiv = Satz.SchlagworteAktiv
                m_BestellNrAktiv = Satz.BestellNrAktiv
                m_sonstWaehrungAktiv = Satz.SonstWaehrungAktiv
                m_EANAktiv = Satz.EANAktiv
                m_GesamtumsatzAktiv = Satz.GesamtumsatzAktiv
                m_AboFortsetzungAktiv = Satz.AboFortsetzungAktiv

            End If
            ' The top node's key is the bare ident, and it uses the "Artikel" image added in the
            ' constructor. This node must exist before the sub-nodes below, which are attached to
            ' it by that key.
            m_Baum.Invoke(New TreeViewAddNode(AddressOf AddNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                       strArtikel, _
                                       strIcon, _
                                       strIcon, _
                                       New ArtikelBaumTag(Satz.ArtikelIdent, strIcon)})


            'Grunddaten
            m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                           CStr(Satz.ArtikelIdent) & "_Grunddaten", _
                                           "Grunddaten", _
                                           "Haus2D", _
                                           "Haus2D", _
                                           New ArtikelBaumTag(Satz.ArtikelIdent, "Haus2D")})

            'Details
            m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                           CStr(Satz.ArtikelIdent) & "_Details", _
                                           "Details", _
                                           "Dokumente", _
                                           "Dokumente", _
                                           New ArtikelBaumTag(Satz.ArtikelIdent, "Dokumente")})


            'Lagerbuchungen
            m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                           CStr(Satz.ArtikelIdent) & "_LagerBuchungen", _
                                           "Bestands-Buchungen", _
                                           "DokumentenArchiv", _
                                           "DokumentenArchiv", _
                                           New ArtikelBaumTag(Satz.ArtikelIdent, "DokumentenArchiv")})

            ' Active-properties view. With the Light registration flag, only Kassenbelege,
            ' Fakturavorgänge, Bundle and EAN are added. Otherwise the full set is added, and
            ' several labels get count text from the record appended.
            If m_ArtikelBaumEingenschaftenAnsicht = ArtikelBaumEingenschaftenAnsicht.NurAktiveArtikelEigenschaften Then

                If Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.Light Then
                    'Kassenbelege
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Kassenbelege", _
                                                   "Kassenbelege" & Satz.GetKasseAnzahlNodeText, _
                                                   "Beleg", _
                                                   "Beleg", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Beleg")})

                    'Rechnungen
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Rechnungsvorgänge", _
                                                   "Fakturavorgänge" & Satz.GetRechnungAnzahlNodeText, "Faktura", _
                                                   "Faktura", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Faktura")})


                    'Bundle
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Bundle", _
                                                   "Bundle", "Bundle", _
                                                   "Bundle", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Bundle")})

                    'EAN
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_EAN", _
                                                   "EAN" & Satz.GetEANAnzahlNodeText, _
                                                   "Schlüssel", _
                                                   "Schlüssel", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Schlüssel")})

                Else
                    'Abo/Fortsetzung
                    If (Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.Aboverwaltung OrElse System.Diagnostics.Debugger.IsAttached) OrElse Satz.isAboArtikel Then
                        ' Subscription nodes appear when the subscription registration flag is
                        ' set, a debugger is attached, or the article itself is a subscription
                        ' article.
                        m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                       CStr(Satz.ArtikelIdent) & "_AboFortsetzung", _
                                                       "Abo/Fortsetzung" & Satz.GetAboFortsetzungAnzahlNodeText, _
                                                       "Abo", "Abo", _
                                                       New ArtikelBaumTag(Satz.ArtikelIdent, "Abo")})
                        'Abos
                        m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                       CStr(Satz.ArtikelIdent) & "_Abo", _
                                                       "Abo Objekte" & Satz.GetAboAnzahlNodeText, "Abo", _
                                                       "Abo", _
                                                       New ArtikelBaumTag(Satz.ArtikelIdent, "Abo")})
                    End If

                    'Bestellungen
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_BestellHistorieAlles", _
                                                   "Bestellungen Historie" & Satz.GetBestellenAnzahlNodeText, _
                                                   "Bestellwesen", _
                                                   "Bestellwesen", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Bestellwesen")})


                    ' Uses the same count text as the history node above but a different key,
                    ' _BestellHistorie, which GetNodeInformation maps to the BestellHistorie
                    ' section instead of BestellHistorieAlles.
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_BestellHistorie", _
                                                   "Bestellungen Nachverfolgung " & Satz.GetBestellenAnzahlNodeText, _
                                                   "Arbeiter", _
                                                   "Arbeiter", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Arbeiter")})

                    'Kassenbelege
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Kassenbelege", _
                                                   "Kassenbelege" & Satz.GetKasseAnzahlNodeText, _
                                                   "Beleg", _
                                                   "Beleg", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Beleg")})

                    'Rechnungen
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Rechnungsvorgänge", _
                                                   "Fakturavorgänge" & Satz.GetRechnungAnzahlNodeText, _
                                                   "Faktura", _
                                                   "Faktura", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Faktura")})


                    'Reservierungen
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Reservierung", _
                                                   "Reservierungen" & Satz.GetReservierenAnzahlNodeText, _
                                                   "Reservierung", _
                                                   "Reservierung", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Reservierung")})

                    'BestellNr
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_BestellNr", _
                                                   "Bestellnummer", _
                                                   "Bestellnummer", _
                                                   "Bestellnummer", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Bestellnummer")})

                    'Bundle
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Bundle", _
                                                   "Bundle", "Bundle", _
                                                   "Bundle", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Bundle")})

                    'Preisgruppen
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Preisgruppen", _
                                                   "Preisgruppen", "Preisgruppe", _
                                                   "Preisgruppe", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Preisgruppe")})

                    'Staffelrabatte
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Staffelrabatte", _
                                                   "Staffelrabatte", _
                                                   "Rabatt", _
                                                   "Rabatt", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Rabatt")})

                    'EAN
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_EAN", _
                                                   "EAN" & Satz.GetEANAnzahlNodeText, _
                                                   "Schlüssel", _
                                                   "Schlüssel", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Schlüssel")})
                    'Filialen
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Filialbestände", _
                                                   "Filialbestände", _
                                                   "Filiale", _
                                                   "Filiale", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Filiale")})


                    'Gesamtumsatz
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Gesamtumsatz", _
                                                   "Gesamtumsatz", _
                                                   "Gesamtumsatz", _
                                                   "Gesamtumsatz", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Gesamtumsatz")})
                    'Lieferanten
                    '20090130 Lieferanten und LieferantenSonst zusammengefasst
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Lieferanten", _
                                                   "Lieferanten", _
                                                   "Arbeiter", _
                                                   "Arbeiter", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Arbeiter")})


                    'Saisonartikel
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Saisonartikel", _
                                                   "Saisonartikel", _
                                                   "TabelleRot", _
                                                   "TabelleRot", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "TabelleRot")})

                    'Schlagworte
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Schlagworte", _
                                                   "Schlagworte", _
                                                   "ListeNummer", _
                                                   "ListeNummer", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "ListeNummer")})

                    'sonstige Währung
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_sonstWaehrung", _
                                                   "sonstige Währung", _
                                                   "Euro", _
                                                   "Euro", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Euro")})

                    'Statistik
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_StatistikDiagramme", _
                                                   "Statistik", _
                                                   "Balken", _
                                                   "Balken", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Balken")})

                    'Verarbeiten
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Verarb", _
                                                   "Verarbeiten", _
                                                   "Eigenschaften", _
                                                   "Eigenschaften", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Eigenschaften")})

                    'Verknüpfungen
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Verknüpfungen", _
                                                   "Verknüpfungen", _
                                                   "PfeilRechtsNachLinksBogen", _
                                                   "PfeilRechtsNachLinksBogen", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "PfeilRechtsNachLinksBogen")})

                    'Verpackungseinheiten
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Verpackungseinheiten", _
                                                   "Verpackungseinheiten", _
                                                   "Verpackung", _
                                                   "Verpackung", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Verpackung")})

                    'Abo-EKStaffelrabatte
                    If (Not Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.isBuchProg) Or System.Diagnostics.Debugger.IsAttached Then
                        ' Purchase graduated-discount node, added only when the isBuchProg
                        ' registration flag is not set or a debugger is attached.
                        m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_EKStaffelRabatte", _
                                                   "EK Staffel Rabatte", _
                                                   "Rabatt", _
                                                   "Rabatt", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Rabatt")})
                    End If
                End If
            Else
                ' All-properties view. A shorter fixed set is added, and the reservation,
                ' branch-stock, link and supplier nodes are left out under the Light registration
                ' flag.
                If Not Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.Light Then
                    'Reservierungen
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                                   CStr(Satz.ArtikelIdent) & "_Reservierung", _
                                                   "Reservierungen" & Satz.GetReservierenAnzahlNodeText, _
                                                   "Reservierung", _
                                                   "Reservierung", _
                                                   New ArtikelBaumTag(Satz.ArtikelIdent, "Reservierung")})
                End If

                'Bestellungen
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                               CStr(Satz.ArtikelIdent) & "_Bestellung", _
                                               "Bestellungen" & Satz.GetBestellenAnzahlNodeText, _
                                               "Bestellwesen", _
                                               "Bestellwesen", _
                                               New ArtikelBaumTag(Satz.ArtikelIdent, "Bestellwesen")})

                'Verarbeiten
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                               CStr(Satz.ArtikelIdent) & "_Verarb", _
                                               "Verarbeiten", _
                                               "Eigenschaften", _
                                               "Eigenschaften", _
                                               New ArtikelBaumTag(Satz.ArtikelIdent, "Eigenschaften")})
                If Not Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.Light Then
                    'Filialbestände
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                               CStr(Satz.ArtikelIdent) & "_Filialbestände", _
                                               "Filialbestände", _
                                               "Filiale", _
                                               "Filiale", _
                                               New ArtikelBaumTag(Satz.ArtikelIdent, "Filiale")})


                    'Verknüpfungen
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                               CStr(Satz.ArtikelIdent) & "_Verknüpfungen", _
                                               "Verknüpfungen", _
                                               "PfeilRechtsNachLinksBogen", _
                                               "PfeilRechtsNachLinksBogen", _
                                               New ArtikelBaumTag(Satz.ArtikelIdent, "PfeilRechtsNachLinksBogen")})

                    'Lieferanten
                    m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                               CStr(Satz.ArtikelIdent) & "_Lieferanten", _
                                               "Lieferanten", _
                                               "Lieferanten", _
                                               "Lieferanten", _
                                               New ArtikelBaumTag(Satz.ArtikelIdent, "Lieferanten")})

                End If
            End If

            'Abmessungen
            If Not Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.Light Then
                ' Abmessungen and Zusatztext are added in both views unless the Light registration
                ' flag is set. The AuditLog node that follows is added for every article.
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                               CStr(Satz.ArtikelIdent) & "_Abmessungen", _
                                               "Abmessungen", _
                                               "Feld", _
                                               "Feld", _
                                               New ArtikelBaumTag(Satz.ArtikelIdent, "Feld")})

                'Zusatztext
                m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
                                               CStr(Satz.ArtikelIdent) & "_Zusatztext", _
                                               "Zusatztext", _
                                               "TextBox", _
                                               "TextBox", _
                                               New ArtikelBaumTag(Satz.ArtikelIdent, "TextBox")})
            End If

            'Audit Log ----------------------------------------------------------------------------------

            m_Baum.Invoke(New TreeViewAddSubNode(AddressOf AddSubNodeToBaum), New Object() {CStr(Satz.ArtikelIdent), _
               CStr(Satz.ArtikelIdent) & "_AuditLog", _
               "AuditLog", _
               "TextBox", _
               "TextBox", _
               New ArtikelBaumTag(Satz.ArtikelIdent, "TextBox")})
            '-----------------------------------------------------------------------------------------------------


            intZähler += 1

            ' With counting enabled, the label advances after each article, for example "3/25
            ' Sätze".
            If m_ArtikelHochzählen Then
                m_ArtikelMain.bNavArtikel.Invoke(New BindingNavigatorSetLabelText(AddressOf SetBNavLabeText), _
                                                        CStr(intZähler) & "/" & _
                                                        CStr(artikelList.Count) & " Sätze")
            End If
        Next

        If Not KannBaumAktualisieren() Then Return

        ' Final label: one record gives the singular "1 Satz", while any other count, including 0,
        ' gives "n Sätze".
        If artikelList.Count = 1 Then
            strBNavText = "1 Satz"
        Else
            strBNavText = CStr(artikelList.Count) & " Sätze"
        End If
        m_ArtikelMain.bNavArtikel.Invoke(New BindingNavigatorSetLabelText(AddressOf SetBNavLabeText), strBNavText)
        m_ArtikelMain.bNavArtikel.Invoke(New BindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), False)

        ' Runs at the end of the worker and decides whether the whole tree fits on screen and can
        ' be expanded.
        BaumAufklappen()
    End Sub

    ''' <summary>
    ''' Builds the tree for a newly created article synchronously on the UI thread. It has a single
    ''' top node and sub-nodes that all use the "Plus" icon. Only the top node gets a tag, so the
    ''' image restoring in SetArtikelInStatus cannot act on these sub-nodes. The Light registration
    ''' flag limits the sub-nodes to four.
    ''' </summary>
    Public Sub GenerateBaumAnlegen(ByVal Nummer As Long)
        m_Baum.Nodes.Clear()

        Dim Node0 As TreeNode
        Dim strNodeText As String
        Dim strIcon As String = "Plus"
        Dim ArtikelBaumTag As New ArtikelBaumTag(Nummer, strIcon)

        strNodeText = "Artikel anlegen"
        Node0 = m_Baum.Nodes.Add(CStr(Nummer), strNodeText, strIcon, strIcon)
        Node0.Tag = ArtikelBaumTag

        'Grunddaten
        Node0.Nodes.Add(CStr(Nummer) & "_Grunddaten", "Grunddaten", strIcon, strIcon)

        If Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.Light Then
            'Details
            Node0.Nodes.Add(CStr(Nummer) & "_Details", "Details", strIcon, strIcon)
            'Bundle
            Node0.Nodes.Add(CStr(Nummer) & "_Bundle", "Bundle", strIcon, strIcon)
            'EAN
            Node0.Nodes.Add(CStr(Nummer) & "_EAN", "EAN", strIcon, strIcon)

        Else            'Details
            Node0.Nodes.Add(CStr(Nummer) & "_Details", "Details", strIcon, strIcon)

            'BestellNr
            Node0.Nodes.Add(CStr(Nummer) & "_BestellNr", "Bestellnummer", strIcon, strIcon)

            'Schlagworte
            Node0.Nodes.Add(CStr(Nummer) & "_Schlagworte", "Schlagworte", strIcon, strIcon)

            'Lieferanten
            Node0.Nodes.Add(CStr(Nummer) & "_Lieferant", "Lieferant", strIcon, strIcon)

            'sonstige Währungen
            Node0.Nodes.Add(CStr(Nummer) & "_sonstWaehrung", "Währung", strIcon, strIcon)

            'Verarbeiten
            Node0.Nodes.Add(CStr(Nummer) & "_Verarb", "Verarbeiten", strIcon, strIcon)

            'EAN
            Node0.Nodes.Add(CStr(Nummer) & "_EAN", "EAN", strIcon, strIcon)

            'Hyperlinks
            Node0.Nodes.Add(CStr(Nummer) & "_Hyperlinks", "Hyperlinks", strIcon, strIcon)

            'Covbild
            Node0.Nodes.Add(CStr(Nummer) & "_Coverbild", "Coverbild", strIcon, strIcon)

            'Reservierungen
            Node0.Nodes.Add(CStr(Nummer) & "_Reservierung", "Reservierungen", strIcon, strIcon)

            'Bundle
            Node0.Nodes.Add(CStr(Nummer) & "_Bundle", "Bundle", strIcon, strIcon)

            'Preisgruppe
            Node0.Nodes.Add(CStr(Nummer) & "_Preisgruppen", "Preisgruppen", strIcon, strIcon)

            'Staffelrabatte
            Node0.Nodes.Add(CStr(Nummer) & "_Staffelrabatte", "Staffelrabatte", strIcon, strIcon)

            'Bestellungen
            Node0.Nodes.Add(CStr(Nummer) & "_Bestellung", "Bestellungen", strIcon, strIcon)
            Node0.Nodes.Add(CStr(Nummer) & "_Bestellung Historie", "Bestellungen_Alles", strIcon, strIcon)


            'Gesamtumsatz
            Node0.Nodes.Add(CStr(Nummer) & "_Gesamtumsatz", "Gesamtumsatz", strIcon, strIcon)

            'Historie
            Node0.Nodes.Add(CStr(Nummer) & "_Historie", "Bestellhistorie", strIcon, strIcon)

            'Abo
            Node0.Nodes.Add(CStr(Nummer) & "_Abo", "Abo", strIcon, strIcon)

        End If

        ' Reselects the sub-node from the last detail choice. When no sub-node has that key, the
        ' string indexer returns Nothing and the selection is cleared.
        If Not m_LastSelNodeKey Is Nothing Then
            m_Baum.SelectedNode = Node0.Nodes(m_LastSelNodeKey)
        End If
        Node0.ExpandAll()
    End Sub


    ''' <summary>
    ''' Selects the node under the pointer before any menu appears, so the context menu and its
    ''' Hinzufügen entries refer to the clicked article. A right click opens the menu with the add
    ''' submenu allowed.
    ''' </summary>
    Private Sub m_Baum_MouseDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_Baum.MouseDown


        Dim clickedNode As TreeNode = m_Baum.GetNodeAt(New System.Drawing.Point(e.X, e.Y))

        If Not clickedNode Is Nothing Then
            m_Baum.SelectedNode = clickedNode
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            CreatePopUpMenue(m_ArtikelMain, True)
        End If
    End Sub


    ''' <summary>
    ''' Builds the context menu from the window's state: viewing offers create, edit, copy and
    ''' delete, while editing or creating offers save and cancel. Edit and Save share one handler.
    ''' Batch processing, reopening the window and settings are always appended.
    ''' </summary>
    Public Sub CreatePopUpMenue(ByVal nContainer As Control, Optional ByVal TreeNodesHinzufügenMenüAktiv As Boolean = False)


        Dim popUp As PopUp = New PopUp(nContainer)
        If m_ArtikelMain.AnsichtStatus = ArtikeluebersichtStatus.Ansehen Then
            '                     Label         , Image name    , Click  Eventhandler
            popUp.AddItem("Anlegen", "Plus", New EventHandler(AddressOf Me.popUp_Anlegen_Click))
            popUp.AddItem("Bearbeiten", "Bearbeiten", New EventHandler(AddressOf Me.popUp_Funktion_Click))
            popUp.AddItem("Kopieren", "Kopieren", New EventHandler(AddressOf Me.popUp_Kopieren_Click))
            popUp.AddItem("Löschen", "Minus", New EventHandler(AddressOf Me.popUp_Löschen_Click))


        ElseIf m_ArtikelMain.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten Or m_ArtikelMain.AnsichtStatus = ArtikeluebersichtStatus.Anlegen Then
            popUp.AddItem("Speichern", "Speichern", New EventHandler(AddressOf Me.popUp_Funktion_Click))
            popUp.AddItem("Abbrechen", New EventHandler(AddressOf Me.popUp_Funktion2_Click))

        End If

        'Menü zuletzt geöffnete Artikel
        Dim tmpListe As New PopUpLetzteAufrufe(RegistrySection.Benutzeroberfläche, LAS_ARTIKEL_KEY)
        tmpListe.MenüText = "Zuletzt aufgerufener Artikel"

        ' The add submenu exists only in the active-properties view, with a selected node, and
        ' when the caller allows it. If the selected node's name yields 0, as for a sub-node name,
        ' the parent's name is used to find the ident.
        If m_ArtikelBaumEingenschaftenAnsicht = ArtikelBaumEingenschaftenAnsicht.NurAktiveArtikelEigenschaften AndAlso m_ArtikelMain.trvNavigation.SelectedNode IsNot Nothing AndAlso TreeNodesHinzufügenMenüAktiv Then
            Dim intSelNodeName As Integer = UtilInt.NZ(m_ArtikelMain.trvNavigation.SelectedNode.Name)
            If intSelNodeName = 0 Then
                If m_ArtikelMain.trvNavigation.SelectedNode.Parent IsNot Nothing Then
                    intSelNodeName = UtilInt.NZ(m_ArtikelMain.trvNavigation.SelectedNode.Parent.Name)
                End If
            End If

            If intSelNodeName <> 0 Then
                Dim tmpHinzufügen As New PopUpMenuItem("Hinzufügen")

                ' The article's section flags are read fresh from the database, and only sections
                ' not yet active are offered. The submenu is attached only if it has at least one
                ' entry.
                Dim selArtikelNode As Artikel2Baum = New Artikel2Baum(intSelNodeName)
                selArtikelNode.Nachlesen(False)

                If Not selArtikelNode.BestellNrAktiv Then
                    tmpHinzufügen.AddItem("Bestellnummer", "Bestellnummer", New EventHandler(AddressOf Me.popUp_HinzufügenBestellnummer_Click))
                End If
                If Not selArtikelNode.SchlagworteAktiv Then
                    tmpHinzufügen.AddItem("Schlagworte", "Schlagworte", New EventHandler(AddressOf Me.popUp_HinzufügenSchlagwort_Click))
                End If
                If Not selArtikelNode.SonstWaehrungAktiv Then
                    tmpHinzufügen.AddItem("Sonst. Währungen", "Sonst. Währungen", New EventHandler(AddressOf Me.popUp_HinzufügenWährung_Click))
                End If
                If Not selArtikelNode.VerarbAktiv Then
                    tmpHinzufügen.AddItem("Verarbeitung", "Verarbeitung", New EventHandler(AddressOf Me.popUp_HinzufügenVerarbeitung_Click))
                End If
                If Not selArtikelNode.EANAktiv Then
                    tmpHinzufügen.AddItem("EAN", "EAN", New EventHandler(AddressOf Me.popUp_HinzufügenEAN_Click))
                End If

                If tmpHinzufügen.GetToolStripMenuItem().DropDownItems.Count > 0 Then
                    popUp.AddItemMenue(tmpHinzufügen)
                End If
            End If

        End If

        popUp.AddItemSeperator()
        popUp.AddItem("Stapelverarbeitung", "Stapelverarbeitung", New EventHandler(AddressOf Me.popUp_Stapel_Click))
        popUp.AddItemSeperator()
        popUp.AddItem("Artikel neu öffnen", "Artikel", New EventHandler(AddressOf Me.popUp_ArtikelverwNeuÖffnen_Click))
        popUp.AddItem("Einstellungen", "Einstellungen", New EventHandler(AddressOf Me.popUp_Einstellungen_Click))

        popUp.Show()

    End Sub
    ''' <summary>
    ''' Reacts only to keyboard selection, because mouse clicks are handled in NodeMouseClick. Focus
    ''' is given back to the tree after the forms load, so arrow-key navigation can continue.
    ''' </summary>
    Private Sub m_Baum_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles m_Baum.AfterSelect

        If e.Action = TreeViewAction.ByKeyboard Then
            Dim tmpNodeInfo As NodeInformation = GetNodeInformation(e.Node.Name)
            ShowArtikelByNodeInfo(tmpNodeInfo)
            If Not m_Baum Is Nothing Then m_Baum.Focus()
        End If

    End Sub

    ''' <summary>
    ''' A left click on a sub-node shows the header and the matching detail section. For example,
    ''' "4711_EAN" becomes ident 4711 and section EAN. A click on a top node or a right click shows
    ''' only the header, and a section name that matches no ArtikelDetail name also leaves just the
    ''' header.
    ''' </summary>
    Private Sub m_Baum_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles m_Baum.NodeMouseClick

        Dim tmpNodeInfo As NodeInformation = GetNodeInformation(e.Node.Name)

        If Not tmpNodeInfo.NodeName Is Nothing AndAlso e.Button = MouseButtons.Left Then
            If tmpNodeInfo.ArtikelIdent <> 0 Then
                ShowKopfForm(tmpNodeInfo.ArtikelIdent)
                ' Comparing against the enum names, instead of parsing them, lets unknown node
                ' suffixes fall through without an exception.
                Select Case tmpNodeInfo.NodeName

                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Grunddaten)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Grunddaten, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Details)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Details, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.BestellNr)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.BestellNr, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Schlagworte)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Schlagworte, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Lieferanten)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Lieferanten, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.sonstWaehrung)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.sonstWaehrung, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Verarb)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Verarb, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Filialbestände)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Filialbestände, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.EAN)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.EAN, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Reservierung)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Reservierung, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.BestellHistorie)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.BestellHistorie, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.BestellHistorieAlles)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.BestellHistorieAlles, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Gesamtumsatz)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Gesamtumsatz, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.AboFortsetzung)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.AboFortsetzung, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Reservieren)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Reservieren, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Verknüpfungen)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Verknüpfungen, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.EKStaffelRabatte)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.EKStaffelRabatte, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Zusatztext)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Zusatztext, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.StatistikDiagramme)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.StatistikDiagramme, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Abmessungen)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Abmessungen, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Kassenbelege)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Kassenbelege, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Rechnungsvorgänge)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Rechnungsvorgänge, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Bundle)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Bundle, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Preisgruppen)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Preisgruppen, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Staffelrabatte)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Staffelrabatte, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.LagerBuchungen)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.LagerBuchungen, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Saisonartikel)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Saisonartikel, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Verpackungseinheiten)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Verpackungseinheiten, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Abo)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Abo, Nothing)
                    Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.AuditLog)
                        ShowDetailForm(tmpNodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.AuditLog, Nothing)

                End Select

            End If
        Else
            If tmpNodeInfo.ArtikelIdent <> 0 Then
                ShowKopfForm(tmpNodeInfo.ArtikelIdent)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Keyboard counterpart of the click mapping. A top node has no section name, so only the
    ''' header is shown. Sections are matched by their ArtikelDetail names.
    ''' </summary>
    Private Sub ShowArtikelByNodeInfo(ByVal nodeInfo As NodeInformation)
        If nodeInfo.ArtikelIdent <> 0 Then
            ShowKopfForm(nodeInfo.ArtikelIdent)
            Select Case nodeInfo.NodeName

                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Grunddaten)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Grunddaten, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Details)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Details, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.BestellNr)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.BestellNr, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Schlagworte)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Schlagworte, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Lieferanten)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Lieferanten, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.sonstWaehrung)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.sonstWaehrung, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Verarb)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Verarb, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.EAN)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.EAN, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Filialbestände)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Filialbestände, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Reservierung)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Reservierung, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.BestellHistorie)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.BestellHistorie, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.BestellHistorieAlles)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.BestellHistorieAlles, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Reservieren)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Reservieren, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Verknüpfungen)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Verknüpfungen, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.EKStaffelRabatte)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.EKStaffelRabatte, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Zusatztext)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Zusatztext, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.StatistikDiagramme)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.StatistikDiagramme, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Abmessungen)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Abmessungen, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Kassenbelege)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Kassenbelege, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Rechnungsvorgänge)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Rechnungsvorgänge, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Bundle)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Bundle, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Preisgruppen)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Preisgruppen, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Staffelrabatte)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Staffelrabatte, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.LagerBuchungen)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.LagerBuchungen, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Saisonartikel)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Saisonartikel, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Verpackungseinheiten)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Verpackungseinheiten, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.Abo)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.Abo, Nothing)
                Case [Enum].GetName(GetType(ArtikelDetail), ArtikelDetail.AuditLog)
                    ShowDetailForm(nodeInfo.ArtikelIdent, ArtikelBaum.ArtikelDetail.AuditLog, Nothing)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Shows or refreshes the header form. It forces a data reload when the ident differs from the
    ''' currently selected article, always creates a new Artikel for the ident, and rebinds the main
    ''' form. An existing header sub-form is reused, and a new one is created only when another type
    ''' or none is shown.
    ''' </summary>
    Private Sub ShowKopfForm(ByVal Artikelident As Long, Optional ByVal ReloadData As Boolean = False)

        If Not m_selArtikel Is Nothing Then
            If m_selArtikel.ArtikelIdent <> Artikelident Then
                ReloadData = True
            End If
        End If

        m_selArtikel = New Artikel(Artikelident)
        SetBindingSourceArtikel(m_selArtikel, ReloadData)

        If Not m_ArtikelMain.SubFormHolderKopf.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderKopf.SubForm Is ArtikelDetailsKopf Then
            DirectCast(m_ArtikelMain.SubFormHolderKopf.SubForm, ArtikelDetailsKopf).ShowArtikel(m_selArtikel)
        Else
            m_ArtikelMain.SubFormHolderKopf.SubForm = New ArtikelDetailsKopf(m_selArtikel, m_ArtikelMain)
        End If
    End Sub


    ''' <summary>
    ''' Shows one detail section in the main sub-form holder. A sub-form of the same type is reused
    ''' and given a fresh Artikel, and a different type is replaced by a new form. Where a case sets
    ''' the header's next focus control, Tab moves from the header into that form. Cases that don't
    ''' set it leave the previous target in place.
    ''' </summary>
    Public Sub ShowDetailForm(ByVal Artikelident As Long, _
                              ByVal ArtikelCollectionOpt As ArtikelDetail, _
                              Optional ByVal Params() As Object = Nothing)

        Select Case ArtikelCollectionOpt
            Case ArtikelDetail.Grunddaten
                Dim frmDetailGrundDaten As ArtikelDetailsHauptdaten

                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsHauptdaten Then
                    ' The holder is typed through IArtikelDetailForm, so the reused form is cast
                    ' back to its concrete type to reach members such as cmb_WarGrIndex.
                    frmDetailGrundDaten = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsHauptdaten)
                Else
                    frmDetailGrundDaten = New ArtikelDetailsHauptdaten(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailGrundDaten
                End If
                frmDetailGrundDaten.ShowArtikel(New Artikel(Artikelident))
                SetKopfFormNextFocusControl(frmDetailGrundDaten.cmb_WarGrIndex)

            Case ArtikelDetail.Details
                Dim frmDetailDetails As ArtikelDetailsDetails

                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsDetails Then
                    frmDetailDetails = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsDetails)
                    frmDetailDetails.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailDetails = New ArtikelDetailsDetails(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailDetails
                    frmDetailDetails.ShowArtikel(New Artikel(Artikelident))
                End If
                SetKopfFormNextFocusControl(frmDetailDetails.txtReihe)
            Case ArtikelDetail.BestellNr
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsBestellNr Then
                    DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm).ShowArtikel(New Artikel(Artikelident))
                Else

                    Dim frmDetailBestellNr As New ArtikelDetailsBestellNr(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailBestellNr
                    frmDetailBestellNr.ShowArtikel(New Artikel(Artikelident))
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case ArtikelDetail.Schlagworte
                Dim frmDetailSchlagworte As ArtikelDetailsSchlagworte
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsSchlagworte Then
                    frmDetailSchlagworte = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsSchlagworte)
                    frmDetailSchlagworte.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailSchlagworte = New ArtikelDetailsSchlagworte(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailSchlagworte
                    frmDetailSchlagworte.ShowArtikel(New Artikel(Artikelident))
                End If
                SetKopfFormNextFocusControl(frmDetailSchlagworte)
            Case ArtikelDetail.Lieferanten
                Dim frmDetailLieferant As ArtikelDetailsLieferant
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsLieferant Then
                    frmDetailLieferant = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsLieferant)
                    frmDetailLieferant.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailLieferant = New ArtikelDetailsLieferant(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailLieferant
                    frmDetailLieferant.ShowArtikel(New Artikel(Artikelident))
                End If
                SetKopfFormNextFocusControl(frmDetailLieferant)
            Case ArtikelDetail.sonstWaehrung
                Dim frmDetailSonstWaehrung As ArtikelDetailsSonstWaehrung
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsSonstWaehrung Then
                    frmDetailSonstWaehrung = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsSonstWaehrung)
                    frmDetailSonstWaehrung.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailSonstWaehrung = New ArtikelDetailsSonstWaehrung(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailSonstWaehrung
                    frmDetailSonstWaehrung.ShowArtikel(New Artikel(Artikelident))
                End If
                SetKopfFormNextFocusControl(frmDetailSonstWaehrung)
            Case ArtikelDetail.Verarb
                Dim frmDetailVerarb As ArtikelDetailsVerarb
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsVerarb Then
                    frmDetailVerarb = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsVerarb)
                    frmDetailVerarb.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailVerarb = New ArtikelDetailsVerarb(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailVerarb
                    frmDetailVerarb.ShowArtikel(New Artikel(Artikelident))
                End If
                SetKopfFormNextFocusControl(frmDetailVerarb.check_VK_Blockieren)
            Case ArtikelDetail.EAN
                Dim frmDetailEAN As ArtikelDetailsEAN
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsEAN Then
                    frmDetailEAN = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsEAN)
                    frmDetailEAN.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailEAN = New ArtikelDetailsEAN(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailEAN
                    frmDetailEAN.ShowArtikel(New Artikel(Artikelident))
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case ArtikelDetail.Verpackungseinheiten
                Dim frmDetailVerpEinheiten As ArtikelDetailsVerpackEinheiten
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsVerpackEinheiten Then
                    frmDetailVerpEinheiten = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsVerpackEinheiten)
                    frmDetailVerpEinheiten.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailVerpEinheiten = New ArtikelDetailsVerpackEinheiten(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailVerpEinheiten
                    frmDetailVerpEinheiten.ShowArtikel(New Artikel(Artikelident))
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case ArtikelDetail.Filialbestände
                Dim frmDetailFilialBestände As ArtikelDetailsFilialBestände
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsFilialBestände Then
                    frmDetailFilialBestände = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsFilialBestände)
                    frmDetailFilialBestände.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailFilialBestände = New ArtikelDetailsFilialBestände(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailFilialBestände
                    frmDetailFilialBestände.ShowArtikel(New Artikel(Artikelident))
                End If
                SetKopfFormNextFocusControl(Nothing)
            Case ArtikelDetail.Reservierung
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsReservierungen Then
                    DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm).ShowArtikel(New Artikel(Artikelident))
                Else
                    'SetPanel
                    Dim frmDetailReservierungen As New ArtikelDetailsReservierungen(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailReservierungen
                    frmDetailReservierungen.ShowArtikel(New Artikel(Artikelident))
                End If

            Case ArtikelDetail.Abo
                'Fill BaumMainpanel
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsAbos Then
                    DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm).ShowArtikel(New Artikel(Artikelident))
                Else
                    'SetPanel
                    Dim frmDetailAboArtikel As New ArtikelDetailsAbos(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailAboArtikel
                    frmDetailAboArtikel.ShowArtikel(New Artikel(Artikelident))
                End If

            Case ArtikelDetail.BestellHistorie
                'Fill BaumMainpanel
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsBestellungen Then

                    DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm).ShowArtikel(New Artikel(Artikelident))
                Else
                    'SetPanel
                    Dim frmDetailBestellungen As New ArtikelDetailsBestellungen(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailBestellungen
                    frmDetailBestellungen.ShowArtikel(New Artikel(Artikelident))
                End If

            Case ArtikelDetail.BestellHistorieAlles
                'Fill BaumMainpanel
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsBestellungen_Alles Then

                    DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm).ShowArtikel(New Artikel(Artikelident))
                Else
                    'SetPanel
                    Dim frmDetailBestellungen_Alles As New ArtikelDetailsBestellungen_Alles(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailBestellungen_Alles
                    frmDetailBestellungen_Alles.ShowArtikel(New Artikel(Artikelident))
                End If

            Case ArtikelDetail.EKStaffelRabatte
                'Fill BaumMainpanel
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsEKStaffelrabatte Then
                    DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm).ShowArtikel(New Artikel(Artikelident))
                Else
                    Dim frmDetailEKStaffelrabatte As New ArtikelDetailsEKStaffelrabatte(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailEKStaffelrabatte
                    frmDetailEKStaffelrabatte.ShowArtikel(New Artikel(Artikelident))
                End If

            Case ArtikelDetail.Reservieren
                Dim frmDetailReservieren As ArtikelDetailsReservieren
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsReservieren Then
                    frmDetailReservieren = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsReservieren)
                    frmDetailReservieren.ShowArtikel(New Artikel(Artikelident))
                Else
                    'SetPanel
                    frmDetailReservieren = New ArtikelDetailsReservieren(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailReservieren
                    frmDetailReservieren.ShowArtikel(New Artikel(Artikelident))
                End If

                SetKopfFormNextFocusControl(Nothing)
            Case ArtikelDetail.AboFortsetzung
                Dim frmDetailAboFortsetzung As ArtikelDetailsAboFortsetzung
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsAboFortsetzung Then
                    frmDetailAboFortsetzung = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsAboFortsetzung)
                    frmDetailAboFortsetzung.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailAboFortsetzung = New ArtikelDetailsAboFortsetzung(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailAboFortsetzung
                    frmDetailAboFortsetzung.ShowArtikel(New Artikel(Artikelident))
                End If
                SetKopfFormNextFocusControl(frmDetailAboFortsetzung)

            Case ArtikelDetail.Gesamtumsatz
                Dim frmDetailGesamtumsatz As ArtikelDetailsGesamtumsatz
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsGesamtumsatz Then
                    frmDetailGesamtumsatz = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsGesamtumsatz)
                    frmDetailGesamtumsatz.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailGesamtumsatz = New ArtikelDetailsGesamtumsatz(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailGesamtumsatz
                    frmDetailGesamtumsatz.ShowArtikel(New Artikel(Artikelident))
                End If

            Case ArtikelDetail.Verknüpfungen
                Dim frmDetailVerknüpfungen As ArtikelDetailsVerknüpfungen
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsVerknüpfungen Then
                    frmDetailVerknüpfungen = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsVerknüpfungen)
                    frmDetailVerknüpfungen.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailVerknüpfungen = New ArtikelDetailsVerknüpfungen(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailVerknüpfungen
                    frmDetailVerknüpfungen.ShowArtikel(New Artikel(Artikelident))
                End If

            Case ArtikelDetail.Zusatztext
                Dim frmDetailZusatztext As ArtikelDetailsZusatztext
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsZusatztext Then
                    frmDetailZusatztext = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsZusatztext)
                    frmDetailZusatztext.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailZusatztext = New ArtikelDetailsZusatztext(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailZusatztext
                    frmDetailZusatztext.ShowArtikel(New Artikel(Artikelident))
                End If
                '#########################-StatistikDiagramme-##############################
            Case ArtikelDetail.StatistikDiagramme
                Dim frmDetailDiagrams As ArtikelDetailsDiagrams
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsDiagrams Then
                    frmDetailDiagrams = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsDiagrams)
                    frmDetailDiagrams.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailDiagrams = New ArtikelDetailsDiagrams(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailDiagrams
                    frmDetailDiagrams.ShowArtikel(New Artikel(Artikelident))
                End If
                '###########################-Abmessungen-#################################
            Case ArtikelDetail.Abmessungen
                Dim frmDetailAbmessungen As ArtikelDetailsAbmessungen
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsAbmessungen Then
                    frmDetailAbmessungen = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsAbmessungen)
                    frmDetailAbmessungen.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailAbmessungen = New ArtikelDetailsAbmessungen(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailAbmessungen
                    frmDetailAbmessungen.ShowArtikel(New Artikel(Artikelident))
                End If
                '#########################-Kassenbelege-##############################
            Case ArtikelDetail.Kassenbelege
                Dim frmDetailKassenbelege As ArtikelDetailsKasse
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsKasse Then
                    frmDetailKassenbelege = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsKasse)
                    frmDetailKassenbelege.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailKassenbelege = New ArtikelDetailsKasse(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailKassenbelege

                    frmDetailKassenbelege.ShowArtikel(New Artikel(Artikelident))

                End If

                '#########################-Rechnungsvorgänge-##############################
            Case ArtikelDetail.Rechnungsvorgänge
                Dim frmDetailRechnungsvorgänge As ArtikelDetailsRechnungen
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsRechnungen Then
                    frmDetailRechnungsvorgänge = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsRechnungen)
                    frmDetailRechnungsvorgänge.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailRechnungsvorgänge = New ArtikelDetailsRechnungen(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailRechnungsvorgänge
                    frmDetailRechnungsvorgänge.ShowArtikel(New Artikel(Artikelident))
                End If

                '#########################-Bundle-##############################
            Case ArtikelDetail.Bundle
                Dim frmDetailBundle As ArtikelDetailsBundle
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsBundle Then
                    frmDetailBundle = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsBundle)
                    frmDetailBundle.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailBundle = New ArtikelDetailsBundle(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailBundle
                    frmDetailBundle.ShowArtikel(New Artikel(Artikelident))
                End If
            Case ArtikelDetail.Preisgruppen
                Dim frmDetailPreisgruppen As ArtikelDetailsPreisgruppen
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsPreisgruppen Then
                    frmDetailPreisgruppen = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsPreisgruppen)
                    frmDetailPreisgruppen.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailPreisgruppen = New ArtikelDetailsPreisgruppen(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailPreisgruppen
                    frmDetailPreisgruppen.ShowArtikel(New Artikel(Artikelident))

                End If
            Case ArtikelDetail.Staffelrabatte
                Dim frmDetailStaffelrabatt As ArtikelDetailsStaffelrabatt
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsStaffelrabatt Then
                    frmDetailStaffelrabatt = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsStaffelrabatt)
                    frmDetailStaffelrabatt.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailStaffelrabatt = New ArtikelDetailsStaffelrabatt(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailStaffelrabatt
                    frmDetailStaffelrabatt.ShowArtikel(New Artikel(Artikelident))

                End If
            Case ArtikelDetail.LagerBuchungen
                Dim frmDetailLagerbuchungen As ArtikelDetailsLagerBuchungen
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsLagerBuchungen Then
                    frmDetailLagerbuchungen = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsLagerBuchungen)
                    frmDetailLagerbuchungen.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailLagerbuchungen = New ArtikelDetailsLagerBuchungen(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailLagerbuchungen
                    frmDetailLagerbuchungen.ShowArtikel(New Artikel(Artikelident))

                End If
            Case ArtikelDetail.Saisonartikel
                Dim frmDetailSaisonkennzeichen As ArtikelDetailsSaisonkennzeichen
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsSaisonkennzeichen Then
                    frmDetailSaisonkennzeichen = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsSaisonkennzeichen)
                    frmDetailSaisonkennzeichen.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailSaisonkennzeichen = New ArtikelDetailsSaisonkennzeichen(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailSaisonkennzeichen
                    frmDetailSaisonkennzeichen.ShowArtikel(New Artikel(Artikelident))

                End If
                '===============================================================================================================================================

            Case ArtikelDetail.AuditLog
                Dim frmDetailAuditLog As ArtikelDetailsAuditLog
                If Not m_ArtikelMain.SubFormHolderMain.SubForm Is Nothing AndAlso TypeOf m_ArtikelMain.SubFormHolderMain.SubForm Is ArtikelDetailsAuditLog Then
                    frmDetailAuditLog = DirectCast(DirectCast(m_ArtikelMain.SubFormHolderMain.SubForm, IArtikelDetailForm), ArtikelDetailsAuditLog)
                    frmDetailAuditLog.ShowArtikel(New Artikel(Artikelident))
                Else
                    frmDetailAuditLog = New ArtikelDetailsAuditLog(New Artikel(Artikelident), m_ArtikelMain)
                    m_ArtikelMain.SubFormHolderMain.SubForm = frmDetailAuditLog
                    frmDetailAuditLog.ShowArtikel(New Artikel(Artikelident))

                End If
                '===============================================================================================================================================

        End Select

        ' The chosen section is saved as an integer, so ShowArtikelKopfAndDetails opens the next
        ' article on the same section. For example, after viewing EAN, the next article opens on
        ' EAN. The integer values of ArtikelDetail must therefore stay stable.
        RegistryInt.SaveSetting(RegistrySection.Benutzeroberfläche, "ArtikelBaumLetzteAuswahl", CType(ArtikelCollectionOpt, Integer))
        m_ArtikelMain.RefreshControlsStatus()
    End Sub
    ''' <summary>
    ''' Selects a section of the first top node by building its key from the ident and the enum
    ''' name. For example, ident 4711 and Preisgruppen give "4711_Preisgruppen". The node is
    ''' selected and the section shown. If no node has that key, the selection becomes Nothing, but
    ''' the form is still shown.
    ''' </summary>
    Public Sub SelectAnlegenNode(ByVal ArtikelDetailOpt As ArtikelDetail)
        If Baum Is Nothing Then Exit Sub
        If Baum.Nodes.Count = 0 Then Exit Sub

        Dim ArtikelNode As TreeNode = Baum.Nodes(0)
        Dim strNodeText As String

        Dim lngArtikelIdent As Integer = UtilInt.NZ(ArtikelNode.Name)
        ' The first node's name must be a positive ident. Otherwise nothing is selected or shown.
        If lngArtikelIdent > 0 Then

            'details
            strNodeText = CStr(lngArtikelIdent) & "_" & ArtikelDetailOpt.ToString
            Dim detailNode As TreeNode = ArtikelNode.Nodes(strNodeText)

            Baum.SelectedNode = detailNode
            ShowDetailForm(lngArtikelIdent, ArtikelDetailOpt, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Moves to the next sibling of the selected sub-node under the first article. The node's
    ''' display text is mapped back to an ArtikelDetail name because some labels differ from the
    ''' names, and labels with count text are matched with Contains. An index past the end falls
    ''' back to Grunddaten. Any text that maps to no enum name makes Enum.Parse throw.
    ''' </summary>
    Public Sub SelectNextNote()

        Dim ArtikelNode As TreeNode = Baum.Nodes(0)

        Dim intIndex As Integer = Baum.SelectedNode.Index + 1
        Dim strNode As String

        Try
            strNode = ArtikelNode.Nodes(intIndex).Text.ToString
        Catch exc As Exception
            strNode = "Grunddaten"
        End Try

        Select Case strNode
            Case "Bestellnummer"
                strNode = "BestellNr"
            Case "Bestands-Buchungen"
                strNode = "LagerBuchungen"
            Case "sonstige Währung"
                strNode = "sonstWaehrung"
            Case "Verarbeiten"
                strNode = "Verarb"
            Case "Bestellungen"
                strNode = "BestellHistorie"
            Case "Bestellungen Historie"
                strNode = "BestellHistorieAlles"
            Case "Abo/Fortsetzung"
                strNode = "AboFortsetzung"
            Case "EK Staffel Rabatte"
                strNode = "EKStaffelRabatte"
            Case "Statistik"
                strNode = "StatistikDiagramme"
            Case "Reservierungen"
                strNode = "Reservierung"
            Case Else
                If strNode.Contains("Kassenbelege") Then
                    strNode = "Kassenbelege"
                End If
                If strNode.Contains("Fakturavorgänge ") Then
                    strNode = "Rechnungsvorgänge"
                End If
        End Select

        SelectAnlegenNode(CType([Enum].Parse(GetType(ArtikelBaum.ArtikelDetail), strNode), ArtikelDetail))
    End Sub

    ''' <summary>
    ''' The text must be an exact ArtikelDetail name. Enum.Parse throws for anything else.
    ''' </summary>
    Public Sub SelectNoteDirekt(ByVal strNote As String)
        SelectAnlegenNode(CType([Enum].Parse(GetType(ArtikelBaum.ArtikelDetail), strNote), ArtikelDetail))
    End Sub

    ''' <summary>
    ''' Moves to the previous sibling. The index is clamped at 0, so on the first sub-node the
    ''' selection stays at the top. The display text is mapped back to an enum name as in
    ''' SelectNextNote, but with a shorter mapping table and without a fallback.
    ''' </summary>
    Public Sub SelectPrevNote()
        Dim ArtikelNode As TreeNode = Baum.Nodes(0)


        Dim intIndex As Integer = Baum.SelectedNode.Index - 1
        Dim strNode As String

        If intIndex < 0 Then intIndex = 0

        strNode = ArtikelNode.Nodes(intIndex).Text.ToString

        Select Case strNode
            Case "Bestellnummer"
                strNode = "BestellNr"
            Case "Bestands-Buchungen"
                strNode = "LagerBuchungen"
            Case "sonstige Währung"
                strNode = "sonstWaehrung"
            Case "Verarbeiten"
                strNode = "Verarb"
            Case "Bestellungen"
                strNode = "BestellHistorie"
            Case "Bestellungen Historie"
                strNode = "BestellHistorieAlles"
            Case "Abo/Fortsetzung"
                strNode = "AboFortsetzung"
            Case "EK Staffel Rabatte"
                strNode = "EKStaffelRabatte"
            Case "Statistik"
                strNode = "StatistikDiagramme"
        End Select


        SelectAnlegenNode(CType([Enum].Parse(GetType(ArtikelBaum.ArtikelDetail), strNode), ArtikelDetail))
    End Sub

    ''' <summary>
    ''' Has no effect when the header holder shows no ArtikelDetailsKopf.
    ''' </summary>
    Private Sub SetKopfFormNextFocusControl(ByVal nNextFocusControl As Control)
        Dim artDetailKopf As ArtikelDetailsKopf = TryCast(m_ArtikelMain.SubFormHolderKopf.SubForm, ArtikelDetailsKopf)

        If Not artDetailKopf Is Nothing Then
            artDetailKopf.NextFocusControl = nNextFocusControl
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the main form to the currently selected article.
    ''' </summary>
    Public Sub SetBindingSourceArtikel(Optional ByVal ReloadData As Boolean = False)
        SetBindingSourceArtikel(m_selArtikel, ReloadData)
    End Sub
    ''' <summary>
    ''' Binds the main form's binding source to the article's row. With no article, a query that
    ''' returns no rows supplies the table's columns without data. A reload happens when forced,
    ''' when no data exists yet, or when the current article differs from the one passed in.
    ''' Otherwise the existing data is kept.
    ''' </summary>
    Private Sub SetBindingSourceArtikel(ByVal nArtikel As Artikel, Optional ByVal ReloadData As Boolean = False)
        If nArtikel Is Nothing Then
            m_ArtikelMain.ArtikelSqlRe = SqlConnector.GetDataEdit("SELECT * FROM Artikel WHERE 1=0")
        Else
            If ReloadData Or m_ArtikelMain.ArtikelSqlRe Is Nothing OrElse (Not m_ArtikelMain.ArtikelCurrentArtikel Is Nothing AndAlso m_ArtikelMain.ArtikelCurrentArtikel.ArtikelIdent <> nArtikel.ArtikelIdent) Then

                m_ArtikelMain.ArtikelSqlRe = SqlConnector.GetDataEdit("SELECT * FROM Artikel WHERE ArtikelIdent=" & nArtikel.ArtikelIdent)

                ' START OF Hotfix v1.
                With m_ArtikelMain.ArtikelSqlRe.DataTable
                    ' Column defaults cover rows added later. The same values then replace nulls
                    ' in the loaded row. Mwst becomes 2, WarGrIndex becomes 0, and both date
                    ' columns get the fixed early date built here. Errors while filling the row
                    ' are ignored.
                    .Columns("Mwst").DefaultValue = 2
                    .Columns("WarGrIndex").DefaultValue = 0
                    .Columns("LetztVKDatum").DefaultValue = New DateTime(1900, 1, 1, 0, 0, 0)
                    .Columns("LetztEKDatum").DefaultValue = New DateTime(1900, 1, 1, 0, 0, 0)

                    Try
                        If Not m_ArtikelMain Is Nothing AndAlso Not m_ArtikelMain.ArtikelSqlRe Is Nothing AndAlso Not m_ArtikelMain.ArtikelSqlRe.DataTable Is Nothing AndAlso m_ArtikelMain.ArtikelSqlRe.DataTable.Rows.Count > 0 Then
                            If IsDBNull(.Rows(0)("MWST")) Then

                                .Rows(0)("MWST") = 2
                            End If
                            If IsDBNull(.Rows(0)("WarGrIndex")) Then
                                .Rows(0)("WarGrIndex") = 0
                            End If
                            If IsDBNull(.Rows(0)("LetztVKDatum")) Then
                                .Rows(0)("LetztVKDatum") = New DateTime(1900, 1, 1, 0, 0, 0)
                            End If
                            If IsDBNull(.Rows(0)("LetztEKDatum")) Then
                                .Rows(0)("LetztEKDatum") = New DateTime(1900, 1, 1, 0, 0, 0)
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                End With
                ' Ende Hotfix v1.

                m_ArtikelMain.ArtikelCurrentArtikel = nArtikel




            End If
        End If

        ' Assigning the data source is tried a second time if the first attempt throws. A failure
        ' on the second attempt is ignored.
        Try
            m_ArtikelMain.bsArt.DataSource = m_ArtikelMain.ArtikelSqlRe.DataTable
        Catch ex As Exception

            Try
                m_ArtikelMain.bsArt.DataSource = m_ArtikelMain.ArtikelSqlRe.DataTable
            Catch ext As Exception

            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Loads the tree's settings from the user registry section and from the program defaults. The
    ''' tree and info-text fonts start from their stored default fonts and are then overridden by
    ''' the registry name, size and style, in points. The info colour is read as a Win32 colour
    ''' integer.
    ''' </summary>
    Public Sub LoadVorgabewerte()

        m_ArtikelBaumEingenschaftenAnsicht = ArtikelBaumEingenschaftenAnsicht.NurAktiveArtikelEigenschaften

        m_SuchFelderOption = CType(RegistryInt.GetSetting(RegistrySection.Benutzeroberfläche, "Suche_FelderOption", ArtikelSuchFelderOption.Standartsatz_Artikelnummer), ArtikelSuchFelderOption)
        m_ArtikelHochzählen = RegistryBool.GetSetting(RegistrySection.Benutzeroberfläche, "SucheBaum_ArtikelHochzaehlen", True)
        m_ArtikelBaumAnsicht = CType(VorgabeInt.GetVorgabewert("Artikel_Artikelbaumansicht", ArtikelBaumAnsicht.NurArtikelEigenschaften), ArtikelBaumAnsicht)
        m_ArtikelBaumIndividuellerText = VorgabeBool.GetVorgabewert("Artikel_ArtikelbaumIndividText", False)

        m_ArtikelBaumFont = ArtikelVorgabeArtikelBaumTextNeu.GetVorgabeArtikelBaumFontDefaultValue()
        m_ArtikelBaumFont = New Font(RegistryStr.GetSetting(RegistrySection.Benutzeroberfläche, "ArtikelBaumSchriftName", m_ArtikelBaumFont.Name), _
       CType(RegistryDouble.GetSetting(RegistrySection.Benutzeroberfläche, "ArtikelBaumSchriftSize", m_ArtikelBaumFont.Size), Single), _
       CType(RegistryInt.GetSetting(RegistrySection.Benutzeroberfläche, "ArtikelBaumSchriftStyle", m_ArtikelBaumFont.Style), FontStyle), _
       GraphicsUnit.Point)

        m_ArtikelInfoTextFont = ArtikelVorgabeInfoTextneu.GetVorgabeArtikelInfoTextFontDefaultValue()
        m_ArtikelInfoTextFont = New Font(RegistryStr.GetSetting(RegistrySection.Benutzeroberfläche, "ArtikelInfoTextSchriftName", m_ArtikelInfoTextFont.Name), _
       CType(RegistryDouble.GetSetting(RegistrySection.Benutzeroberfläche, "ArtikelInfoTextSchriftSize", m_ArtikelInfoTextFont.Size), Single), _
       CType(RegistryInt.GetSetting(RegistrySection.Benutzeroberfläche, "ArtikelInfoTextSchriftStyle", m_ArtikelInfoTextFont.Style), FontStyle), _
       GraphicsUnit.Point)
        m_ArtikelInfoTextColor = ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.Benutzeroberfläche, "ArtikelInfoTextFarbe", &HFF0000))

        m_ArtikelBaumSuchergebnisse = RegistryBool.GetSetting(RegistrySection.Benutzeroberfläche, "ArtikelBaumSuchergebnisse", False)


        If Not m_ArtikelMain Is Nothing Then
            ' The unprecise-search flag is only written when the main form is known. The
            ' constructor assigns it before calling this method.
            m_ArtikelMain.UngenaueSuche = RegistryBool.GetSetting(RegistrySection.Benutzeroberfläche, "BaumUngenaueSuche", True)

        End If
    End Sub

    ''' <summary>
    ''' Estimates the visible rows at 16 pixels each. For example, a height of 400 gives 25 rows.
    ''' The tree is expanded only when both the top-level count and the total count of all nodes,
    ''' descendants included, are below that. Sub-nodes labelled "Kundendienst" or with the KIS key
    ''' as text are then collapsed again.
    ''' </summary>
    Private Sub BaumAufklappen()
        Dim numVisible As Integer = CInt(Math.Floor(m_Baum.Height / 16))
        If m_Baum.Nodes.Count < numVisible Then
            If m_Baum.GetNodeCount(True) < numVisible Then
                'Expand
                m_Baum.Invoke(New TreeViewExpandAll(AddressOf ExpandAllBaum))

                For Each node As TreeNode In m_Baum.Nodes
                    For Each subnode As TreeNode In node.Nodes
                        If subnode.Text = "Kundendienst" OrElse subnode.Text = IMAGE_KEY_KIS Then
                            m_Baum.Invoke(New TreeViewCollapseNode(AddressOf CollapseNodeBaum), subnode)
                        End If
                    Next
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows header and detail for an article. Without an explicit section, the last section saved
    ''' in the registry is used, with Grunddaten as the default. The header is always reloaded. The
    ''' node key, for example "4711_Grunddaten", is remembered so the rebuilt tree selects it.
    ''' </summary>
    Private Sub ShowArtikelKopfAndDetails(ByVal aArtikel As Artikel, Optional ByVal SelectDetailForm As ArtikelDetail = ArtikelDetail.NichtDefiniert)
        If SelectDetailForm = ArtikelDetail.NichtDefiniert Then
            SelectDetailForm = CType(RegistryInt.GetSetting(RegistrySection.Benutzeroberfläche, "ArtikelBaumLetzteAuswahl", ArtikelDetail.Grunddaten), ArtikelDetail)
        End If
        ShowKopfForm(aArtikel.ArtikelIdent, True)
        ShowDetailForm(aArtikel.ArtikelIdent, SelectDetailForm, Nothing)
        m_LastSelNodeKey = CStr(aArtikel.ArtikelIdent) & "_" & System.Enum.GetName(GetType(ArtikelDetail), SelectDetailForm)
    End Sub

    ''' <summary>
    ''' Switches the tree's icons for the selected article. Ansehen restores each tagged node's
    ''' original image and refreshes the count text of sub-nodes whose tag image key is in the
    ''' listed set. Bearbeiten gives the selected article and its sub-nodes the edit icon, except
    ''' KIS and KD nodes, and restores all other articles from their tags. Nothing happens without a
    ''' selected article.
    ''' </summary>
    Public Sub SetArtikelInStatus(ByVal nStatus As ArtikeluebersichtStatus)
        If m_selArtikel Is Nothing Then Exit Sub

        Select Case nStatus
            Case ArtikeluebersichtStatus.Ansehen
                Dim tmpArtikel2Baum As Artikel2Baum = Nothing
                For Each artNode As TreeNode In m_Baum.Nodes
                    If artNode.Name = CStr(m_selArtikel.ArtikelIdent) Then
                        Dim artTag As ArtikelBaumTag = TryCast(artNode.Tag, ArtikelBaumTag)
                        If Not artTag Is Nothing Then
                            Try
                                ' Errors while restoring the top node's image are ignored, so the
                                ' sub-nodes are still processed.
                                artNode.ImageKey = artTag.ImageKey
                                artNode.SelectedImageKey = artTag.ImageKey
                            Catch ex As Exception
                            End Try
                            For Each subNodeKomplementär As TreeNode In artNode.Nodes
                                'Overhauls all nodes of the article node (in this case subNodeKomplementär) . 
                                artTag = TryCast(subNodeKomplementär.Tag, ArtikelBaumTag)
                                If Not artTag Is Nothing Then

                                    subNodeKomplementär.ImageKey = artTag.ImageKey
                                    subNodeKomplementär.SelectedImageKey = artTag.ImageKey

                                    'Get current Artikel2Baum row only when one of the following labels is currently selected. 
                                    If artTag.ImageKey = "Lieferant" OrElse artTag.ImageKey = "Reservierungen" OrElse artTag.ImageKey = "Hyperlink" OrElse artTag.ImageKey = "Bestellungen" OrElse artTag.ImageKey = "AboFortsetzung" Then
                                        ' The Artikel2Baum counts are read once per article ident
                                        ' and reused for all of its sub-nodes in the loop.
                                        If tmpArtikel2Baum Is Nothing OrElse tmpArtikel2Baum.ArtikelIdent <> artTag.ArtikelIdent Then
                                            tmpArtikel2Baum = New Artikel2Baum(artTag.ArtikelIdent)
                                            tmpArtikel2Baum.Nachlesen(False)
                                        End If

                                        Select Case artTag.ImageKey
                                            Case "Lieferant"
                                                subNodeKomplementär.Text = "Lieferanten" & tmpArtikel2Baum.GetLieferantAnzahlNodeText()
                                            Case "Reservierungen"
                                                subNodeKomplementär.Text = "Reservierungen" & tmpArtikel2Baum.GetReservierenAnzahlNodeText()
                                            Case "Bestellungen"
                                                subNodeKomplementär.Text = "Bestellungen" & tmpArtikel2Baum.GetBestellenAnzahlNodeText()
                                            Case "AboFortsetzung"
                                                subNodeKomplementär.Text = "Abos/Fortsetzungen" & tmpArtikel2Baum.GetAboFortsetzungAnzahlNodeText()
                                        End Select
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next


            Case ArtikeluebersichtStatus.Bearbeiten
                For Each artNode As TreeNode In m_Baum.Nodes
                    ' Overhauls main baux node
                    If artNode.Name = CStr(m_selArtikel.ArtikelIdent) Then
                        artNode.ImageKey = "Bearbeiten"
                        artNode.SelectedImageKey = "Bearbeiten"
                        ' Overhauls all sub nodes in main node.
                        For Each subNode As TreeNode In artNode.Nodes
                            If subNode.ImageKey <> IMAGE_KEY_KIS AndAlso subNode.ImageKey <> IMAGE_KEY_KD Then
                                subNode.ImageKey = "Bearbeiten"
                                subNode.SelectedImageKey = "Bearbeiten"
                            End If
                        Next
                    Else
                        Dim artTag As ArtikelBaumTag = TryCast(artNode.Tag, ArtikelBaumTag)
                        If Not artTag Is Nothing Then
                            artNode.ImageKey = artTag.ImageKey
                            artNode.SelectedImageKey = artTag.ImageKey
                            For Each subNode As TreeNode In artNode.Nodes
                                artTag = TryCast(subNode.Tag, ArtikelBaumTag)
                                If Not artTag Is Nothing Then
                                    subNode.ImageKey = artTag.ImageKey
                                    subNode.SelectedImageKey = artTag.ImageKey
                                End If
                            Next
                        End If
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Result of splitting a node name. ArtikelIdent stays 0 when no ident is found, and NodeName
    ''' stays Nothing for a top node.
    ''' </summary>
    Public Class NodeInformation
        Public Property ArtikelIdent As Integer
        Public Property NodeName As String
    End Class

    ''' <summary>
    ''' Splits at underscores and uses only the first two parts. For example, "4711_EAN" gives 4711
    ''' and "EAN", while "4711" alone gives ident 4711 with no section. A name without an underscore
    ''' that is not numeric yields an empty result.
    ''' </summary>
    Public Function GetNodeInformation(ByVal NodeName As String) As NodeInformation
        Dim Info As New NodeInformation
        Dim NodeParts As String() = NodeName.Split("_"c)
        If NodeParts.Count > 1 Then
            Info.ArtikelIdent = UtilInt.NZ(NodeParts(0))
            Info.NodeName = Quatero.Basis.Datentypen.UtilString.NZ(NodeParts(1))
        Else
            If IsNumeric(NodeName) Then Info.ArtikelIdent = UtilInt.NZ(NodeName)
        End If
        Return Info
    End Function

    ''' <summary>
    ''' Marks one section as added for the selected article and rebuilds the tree by replaying the
    ''' last search. GenerateBaum merges the pending flag into the matching record. The options
    ''' Verarb and Bestellhistorie set no flag here and only trigger the rebuild.
    ''' </summary>
    Private Sub EigenschaftHinzufügen(ByVal nEigenschaft As ArtikelEigenschaftAddOption)
        If m_selArtikel Is Nothing Then Exit Sub

        m_ArtikelNodeAktiv = New Artikel2Baum(m_selArtikel.ArtikelIdent)
        Select Case nEigenschaft
            Case ArtikelEigenschaftAddOption.BestellNr
                m_ArtikelNodeAktiv.BestellNrAktiv = True
            Case ArtikelEigenschaftAddOption.Schlagworte
                m_ArtikelNodeAktiv.SchlagworteAktiv = True
            Case ArtikelEigenschaftAddOption.SonstWaehrung
                m_ArtikelNodeAktiv.SonstWaehrungAktiv = True
            Case ArtikelEigenschaftAddOption.EAN
                m_ArtikelNodeAktiv.EANAktiv = True
            Case ArtikelEigenschaftAddOption.Gesamtumsatz
                m_ArtikelNodeAktiv.GesamtumsatzAktiv = True
            Case ArtikelEigenschaftAddOption.AboFortsetzung
                m_ArtikelNodeAktiv.AboFortsetzungAktiv = True
        End Select

        LetzteSuchAuswahlAnzeigen()
    End Sub

    Protected Sub popUp_Anlegen_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_ArtikelMain.AnlegenClick()
    End Sub

    ''' <summary>
    ''' After the yes/no confirmation, which shows the ident, the article is deleted. Only if
    ''' deletion succeeds are the header, main and view sub-forms removed and the tree cleared.
    ''' </summary>
    Protected Sub popUp_Löschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If m_selArtikel Is Nothing Then Exit Sub

        If EvrovanMsgBox.Show("Artikel " & CStr(m_selArtikel.ArtikelIdent) & " wirklich löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "Artikel", "ArtikelLöschen", "Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then
            If m_selArtikel.Löschen() Then
                m_ArtikelMain.SubFormHolderKopf.SubForm = Nothing
                m_ArtikelMain.SubFormHolderMain.SubForm = Nothing
                m_ArtikelMain.SubFormHolderAnsicht.SubForm = Nothing
                m_ArtikelMain.trvNavigation.Nodes.Clear()
            End If
        End If
    End Sub

    Protected Sub popUp_Funktion_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_ArtikelMain.FunktionenClick(False)
    End Sub

    Protected Sub popUp_Funktion2_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_ArtikelMain.Funktionen2Click(False)
    End Sub

    ''' <summary>
    ''' If copying succeeds, the article is shown again by the article number of the selected
    ''' article, and the main form's function action is started.
    ''' </summary>
    Protected Sub popUp_Kopieren_Click(ByVal sender As Object, ByVal e As EventArgs)
        If m_selArtikel IsNot Nothing Then
            If m_selArtikel.Kopieren(True) Then
                m_ArtikelMain.ShowArtikelViaArtikelnummer(m_selArtikel.Artikelnummer)
                m_ArtikelMain.FunktionenClick(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The menu item's Tag carries the article ident, which is converted and passed to the main
    ''' form.
    ''' </summary>
    Protected Sub popUp_LetzteArtikel_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim tmpItem As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        If tmpItem IsNot Nothing Then
            If m_ArtikelMain IsNot Nothing Then
                m_ArtikelMain.ShowArtikel(CLng(UtilInt.NZ(tmpItem.Tag)))
            End If
        End If
    End Sub

    Protected Sub popUp_Einstellungen_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_ArtikelMain.OpenEinstellungen()
    End Sub

    ''' <summary>
    ''' Only displays a notice in a message box.
    ''' </summary>
    Protected Sub popUp_Stapel_Click(ByVal sender As Object, ByVal e As EventArgs)
        MsgBox("Diese Funktion steht derzeit noch nicht zu Verfügung.", MsgBoxStyle.OkOnly)
    End Sub

    Protected Sub popUp_HinzufügenBestellnummer_Click(ByVal sender As Object, ByVal e As EventArgs)
        EigenschaftHinzufügen(ArtikelEigenschaftAddOption.BestellNr)
    End Sub

    Protected Sub popUp_HinzufügenSchlagwort_Click(ByVal sender As Object, ByVal e As EventArgs)
        EigenschaftHinzufügen(ArtikelEigenschaftAddOption.Schlagworte)
    End Sub

    Protected Sub popUp_HinzufügenWährung_Click(ByVal sender As Object, ByVal e As EventArgs)
        EigenschaftHinzufügen(ArtikelEigenschaftAddOption.SonstWaehrung)
    End Sub

    Protected Sub popUp_HinzufügenVerarbeitung_Click(ByVal sender As Object, ByVal e As EventArgs)
        EigenschaftHinzufügen(ArtikelEigenschaftAddOption.Verarb)
    End Sub

    Protected Sub popUp_HinzufügenEAN_Click(ByVal sender As Object, ByVal e As EventArgs)
        EigenschaftHinzufügen(ArtikelEigenschaftAddOption.EAN)
    End Sub

    ''' <summary>
    ''' Shifts the stored window position by 15 pixels down and right and resets the stored window
    ''' state before creating the new window, so it opens offset from the saved position instead of
    ''' on top of it.
    ''' </summary>
    Protected Sub popUp_ArtikelverwNeuÖffnen_Click(ByVal sender As Object, ByVal e As EventArgs)
        RegistryInt.SaveSetting(RegistrySection.Fensterpositionen, "ArtikelMain_Top", RegistryInt.GetSetting(RegistrySection.Fensterpositionen, "ArtikelMain_Top") + 15)
        RegistryInt.SaveSetting(RegistrySection.Fensterpositionen, "ArtikelMain_Left", RegistryInt.GetSetting(RegistrySection.Fensterpositionen, "ArtikelMain_Left") + 15)
        RegistryInt.SaveSetting(RegistrySection.Fensterpositionen, "ArtikelMain_WindowState", 0)

        Dim frmArtikelMain As ArtikelMain = ArtikelMain.CreateArtikelNeuÖffnen()
        frmArtikelMain.Show()
    End Sub

    ''' <summary>
    ''' Same flow as the context-menu delete, but the confirmation text shows the ISBN instead of
    ''' the ident.
    ''' </summary>
    Public Sub Löschen()
        If m_selArtikel Is Nothing Then Exit Sub

        If EvrovanMsgBox.Show("Artikel " & m_selArtikel.ISBN & " wirklich löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "Artikel", "ArtikelLöschen", "Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then
            If m_selArtikel.Löschen() Then
                m_ArtikelMain.SubFormHolderKopf.SubForm = Nothing
                m_ArtikelMain.SubFormHolderMain.SubForm = Nothing
                m_ArtikelMain.SubFormHolderAnsicht.SubForm = Nothing
                m_ArtikelMain.trvNavigation.Nodes.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the reservation dialog for the selected article, which must be set. When Access is
    ''' active, the procedures are run directly and exceptions are ignored. Otherwise the call goes
    ''' through the WPF Access wrapper with the procedure name, the ident and 0, followed by a fixed
    ''' list of identical filler arguments.
    ''' </summary>
    Public Sub openReservierungsPfelegeDialogAktArtikel()
        If Allgemein.ArtikelConnect.isAccessAktiv() Then
            Try
                AccessApplication.Run("ActivateAccess")
                AccessApplication.Run("ShowResevierungenZu", Quatero.Basis.Datentypen.UtilString.NZ(m_selArtikel.ArtikelIdent), 0)
            Catch ex As Exception
            End Try
        Else
            Dim tmpAccessAufruf As New EvrovanWpfAccessAufruf
            tmpAccessAufruf.RunFunctionWithArgs("ShowResevierungenZu", Quatero.Basis.Datentypen.UtilString.NZ(m_selArtikel.ArtikelIdent), 0, _
                                                "╚", "╚", "╚", "╚", "╚", "╚", "╚", _
                                                "╚", "╚", "╚", "╚", "╚", "╚", "╚", _
                                                "╚", "╚", "╚", "╚", "╚", "╚", "╚", _
                                                "╚", "╚", "╚", "╚", "╚", "╚", "╚")
        End If
    End Sub

    Public Property ArtikelMain() As ArtikelMain
        Get
            Return m_ArtikelMain
        End Get
        Set(ByVal value As ArtikelMain)
            m_ArtikelMain = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a new tree through this setter moves the WithEvents handlers to it, because m_Baum
    ''' is declared WithEvents.
    ''' </summary>
    Public Property Baum() As TreeView
        Get
            Return m_Baum
        End Get
        Set(ByVal value As TreeView)
            m_Baum = value
        End Set
    End Property

    ''' <summary>
    ''' The section flag properties below expose the fields that GenerateBaum overwrites from each
    ''' record during an active-properties build.
    ''' </summary>
    Public Property BestellNrAktiv() As Boolean
        Get
            Return m_BestellNrAktiv
        End Get
        Set(ByVal value As Boolean)
            m_BestellNrAktiv = value
        End Set
    End Property

    Public Property SchlagworteAktiv() As Boolean
        Get
            Return m_SchlagworteAktiv
        End Get
        Set(ByVal value As Boolean)
            m_SchlagworteAktiv = value
        End Set
    End Property

    Public Property SonstWaehrungAktiv() As Boolean
        Get
            Return m_sonstWaehrungAktiv
        End Get
        Set(ByVal value As Boolean)
            m_sonstWaehrungAktiv = value
        End Set
    End Property

    Public Property EANAktiv() As Boolean
        Get
            Return m_EANAktiv
        End Get
        Set(ByVal value As Boolean)
            m_EANAktiv = value
        End Set
    End Property

    Public Property GesamtumsatzAktiv() As Boolean
        Get
            Return m_GesamtumsatzAktiv
        End Get
        Set(ByVal value As Boolean)
            m_GesamtumsatzAktiv = value
        End Set
    End Property

    Public Property BestellhistorieAktiv() As Boolean
        Get
            Return m_BestellhistorieAktiv
        End Get
        Set(ByVal value As Boolean)
            m_BestellhistorieAktiv = value
        End Set
    End Property

    Public Property BestellHistorieAllesAktiv() As Boolean
        Get
            Return m_BestellhistorieAktiv_Alles
        End Get
        Set(ByVal value As Boolean)
            m_BestellhistorieAktiv_Alles = value
        End Set
    End Property

    Public Property AboFortsetzungAktiv() As Boolean
        Get
            Return m_AboFortsetzungAktiv
        End Get
        Set(ByVal value As Boolean)
            m_AboFortsetzungAktiv = value
        End Set
    End Property

    ''' <summary>
    ''' Selected article as set by ShowKopfForm. It is Nothing until a node or search result has
    ''' been shown.
    ''' </summary>
    Public ReadOnly Property SelArtikel() As Artikel
        Get
            Return m_selArtikel
        End Get
    End Property

    Public ReadOnly Property ArtikelInfoTextFont() As Font
        Get
            Return m_ArtikelInfoTextFont
        End Get
    End Property

    Public ReadOnly Property ArtikelInfoTextColor() As Color
        Get
            Return m_ArtikelInfoTextColor
        End Get
    End Property

    Public ReadOnly Property ArtikelBaumFont() As Font
        Get
            Return m_ArtikelBaumFont
        End Get
    End Property
#End Region 'Funktions- & Sub- Deklarationen()

#Region "Auswahl"

    ''' <summary>
    ''' View mode for GenerateBaum: all properties gives the shorter fixed node set, and only active
    ''' properties gives the full set.
    ''' </summary>
    Public Enum ArtikelBaumEingenschaftenAnsicht
        AlleArtikelEigenschaften = 0
        NurAktiveArtikelEigenschaften = 1
    End Enum

    ''' <summary>
    ''' Options for EigenschaftHinzufügen. Explicit values leave a gap after EAN (4), so
    ''' Gesamtumsatz is 7, Bestellhistorie is 8 and AboFortsetzung follows as 9.
    ''' </summary>
    Private Enum ArtikelEigenschaftAddOption
        BestellNr = 0
        Schlagworte
        SonstWaehrung
        Verarb
        EAN
        Gesamtumsatz = 7
        Bestellhistorie = 8
        AboFortsetzung
    End Enum

    ''' <summary>
    ''' Tree view preference loaded from the program defaults in LoadVorgabewerte.
    ''' </summary>
    Public Enum ArtikelBaumAnsicht
        NurArtikelEigenschaften = 0
        Kundendienstdaten
        KISDaten
        KundendienstUndKISDaten
    End Enum

    ''' <summary>
    ''' Detail sections. The names must match the suffixes of node keys and the texts mapped in
    ''' SelectNextNote, and the integer values are saved in the registry as the last selection.
    ''' Renaming or reordering members therefore breaks node lookup or changes what the stored
    ''' values mean.
    ''' </summary>
    Public Enum ArtikelDetail
        NichtDefiniert = -1
        Grunddaten = 0
        Details
        BestellNr
        Schlagworte
        Lieferanten
        sonstWaehrung
        Verarb
        EAN
        Filialbestände
        Verknüpfungen
        Reservierung
        BestellHistorie
        Gesamtumsatz
        EKStaffelRabatte
        AboFortsetzung
        Reservieren
        Zusatztext
        StatistikDiagramme
        Abmessungen
        Kassenbelege
        Rechnungsvorgänge
        Bundle
        LagerBuchungen
        Saisonartikel
        BestellHistorieAlles
        Preisgruppen
        Staffelrabatte
        Verpackungseinheiten
        Abo
        AuditLog


    End Enum

#End Region 'Auswahl
#Region "Delegates"
#Region "Asynchron Delegates"
    ''' <summary>
    ''' Signatures match AddNodeToBaum and AddSubNodeToBaum, so GenerateBaum can pass these methods
    ''' to Control.Invoke with an argument array from the worker thread.
    ''' </summary>
    Private Delegate Sub TreeViewAddNode(ByVal key As String, _
                                         ByVal text As String, _
                                         ByVal imageKey As String, _
                                         ByVal selectedImageKey As String, ByVal ArtikelBaumTag As ArtikelBaumTag)

    Private Delegate Sub TreeViewAddSubNode(ByVal ParentNodename As String, ByVal key As String, _
                               ByVal text As String, _
                               ByVal imageKey As String, _
                               ByVal selectedImageKey As String, ByVal ArtikelBaumTag As ArtikelBaumTag)
    Private Delegate Sub TreeViewAddSubNodeByNode(ByVal ParentNodename As String, ByVal Node As TreeNode)


    Private Delegate Sub TreeViewExpand(ByVal NodeKey As String)
    Private Delegate Sub TreeViewExpandAll()
    Private Delegate Sub TreeViewCollapseNode(ByVal Node As TreeNode)
    Private Delegate Sub BindingNavigatorSetLabelText(ByVal text As String)
    Private Delegate Sub BindingNavigatorSetButtonSucheAbbrechenVisible(ByVal Visible As Boolean)


#End Region

    ''' <summary>
    ''' Shapes of ShowArtikel and SucheStarten(String), for code that takes these display methods as
    ''' callbacks.
    ''' </summary>
    Public Delegate Sub DelShowArtikel(ByVal artikels As ArtikelCollection)
    Public Delegate Sub DelSucheStarten(ByVal SuchBegriff As String)

#End Region 'Delegates
End Class
