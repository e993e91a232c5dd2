' Implements the customer-service main window as a single shared form instance. The window hosts a
' navigation tree driven by a tree provider, an embedded detail area and a switchable view area
' for batch processing or large search. The provider is created in Load and receives this form
' through its interfaces, then reads and writes controls and flags back through the shadowed and
' forwarding properties at the end of the class. Address searches, the "recent addresses" popup
' and prev/next navigation all end in ShowAdresse or ShowAdressen, which hand the addresses to the
' provider. The fuzzy-search option is read from the registry at construction and written back
' whenever it is toggled.
Imports Quatero
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Forms
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Adressen
Imports Quatero.Adressen.Allgemein

Public Class KDMain
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IKDMain
    Implements IKDMainFormBase
    Implements IBaumMainForm

#Region "Membervariablen"
    ''' <summary>
    ''' Shared reference behind Create. FormClosed sets it back to Nothing, so a later Create builds
    ''' a fresh window.
    ''' </summary>
    Private Shared m_KDMain As KDMain
    ''' <summary>
    ''' Tree provider that does the actual tree work. It stays Nothing until Load runs, so
    ''' ShowAdressen, Suchen and DatenAnzeigen need the form to be loaded first.
    ''' </summary>
    Private m_KDBaum As KDBaumProvider
    ''' <summary>
    ''' True only while ShowAdresse runs for a prev/next navigator click, and False at all other
    ''' times.
    ''' </summary>
    Private m_AdrPrevNextModus As Boolean = False
    ''' <summary>
    ''' Set by the cancel-search button and exposed through SucheAbbrechenClicked, so code holding
    ''' this form as IBaumMainForm can read and reset it.
    ''' </summary>
    Private m_SucheAbbrechenClicked As Boolean = False

    'Kundendienst View Option
    Private m_UngenaueSuche As Boolean
#End Region

#Region "Konstruktoren/Destruktoren/Create..."
    ''' <summary>
    ''' Returns the already open window if there is one, and builds a new one only when none exists
    ''' or the old one has been disposed.
    ''' </summary>
    Public Shared Function Create() As KDMain
        If (m_KDMain Is Nothing OrElse m_KDMain.IsDisposed) Then
            m_KDMain = New KDMain
            Return m_KDMain
        Else
            'KDMain ist schon offen
            Return m_KDMain
        End If
    End Function

    ''' <summary>
    ''' Always builds a new window and replaces the shared reference. An earlier window stays open,
    ''' but Create no longer returns it.
    ''' </summary>
    Public Shared Function CreateKundendienstNeuÖffnen() As KDMain
        m_KDMain = New KDMain
        Return m_KDMain
    End Function

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Me.Text = "Kundendienst - Version vom " & App.Globals.VersionDatum
        Me.Icon = My.Resources.EvrovanKundendienst

        ' Without a stored registry value, fuzzy search defaults to True.
        m_UngenaueSuche = RegistryBool.GetSetting(RegistrySection.KundendienstVerwaltung, "BaumUngenaueSuche", True)
        ' The cancel button starts hidden. The provider reaches it through
        ' BindingNavigatorAdressenSucheAbbrechenButton.
        btnSucheAbbrechen.Visible = False
    End Sub
#End Region

#Region "Form Events "
    Private Sub KDMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The provider gets the tree control and this form, and has to be initialised before the
        ' first data load.
        m_KDBaum = New KDBaumProvider(Me.trvNavigation, Me)
        m_KDBaum.Init()
        DatenAnzeigen()
    End Sub

    Private Sub KDMain_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        Me.txtSucheBegriff.Focus()
    End Sub

    ''' <summary>
    ''' Closes the module's other forms, then both embedded subforms, and finally clears the shared
    ''' reference so Create builds a new window next time.
    ''' </summary>
    Private Sub KDMain_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        CloseForms(EvrovanFormModul.Kundendienst)
        If Me.SubFormHolderAnsicht.SubForm IsNot Nothing Then
            Try
                Me.SubFormHolderAnsicht.SubForm.Close()
            Catch ex As Exception

            End Try
        End If
        If Me.SubFormHolderMain.SubForm IsNot Nothing Then
            Try
                Me.SubFormHolderMain.SubForm.Close()
            Catch ex As Exception

            End Try
        End If
        m_KDMain = Nothing
    End Sub
#End Region

#Region "Control Events "
    Private Sub txtSucheBegriff_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSucheBegriff.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' Suppressing the key press keeps the Enter key from reaching the text box after it
            ' has started the search.
            e.SuppressKeyPress = True
            Me.Suchen()
        End If
    End Sub

    ''' <summary>
    ''' Opens the multi-select customer address dialog with the current search text, passing the
    ''' text only when the tree has more than one root node. With one node or none, the dialog opens
    ''' with an empty term. A Nothing result ends the handler without changing the tree.
    ''' </summary>
    Private Sub btnSuche_Click(sender As System.Object, e As System.EventArgs) Handles btnSuche.Click
        Me.Cursor = Cursors.WaitCursor
        Dim SuchBegriff As String
        If (Me.trvNavigation.Nodes.Count > 1) Then
            SuchBegriff = UtilString.NZ(Me.txtSucheBegriff.Text)
        Else
            SuchBegriff = ""
        End If

        Dim Adressen As AdresseCollection = Adresse.SuchenMehrfachAuswahl(AdrGruppe.Kunde, SuchBegriff, False)
        Me.Cursor = Cursors.Default
        If Adressen Is Nothing Then Exit Sub

        ' The search box is cleared only when at least one address was found, so a failed term
        ' stays visible for editing.
        If Adressen.Count > 0 Then Me.txtSucheBegriff.Text = ""
        Me.ShowAdressen(Adressen)
    End Sub

    ''' <summary>
    ''' Builds the popup from three groups separated by separators: the recently opened addresses
    ''' stored in the registry, the tree consistency check, and the fuzzy-search toggle.
    ''' </summary>
    Private Sub btnSuchMenue_Click(sender As System.Object, e As System.EventArgs) Handles btnSuchMenue.Click
        Dim pop As New PopUp(Me)

        Dim letzteAufrufe As New PopUpLetzteAufrufe(RegistrySection.KundendienstVerwaltung, "letzterKundendienstKunde")
        letzteAufrufe.MenüText = "Zuletzt aufgerufene Adressen"
        ' The "?" parameter is filled with each stored address number, and the group is limited to
        ' customers. The item text is the number followed by the search name, where a missing
        ' search name becomes an empty string.
        letzteAufrufe.ItemSQL = "SELECT CONVERT(nvarchar(10), Nummer) + ' ' + isnull(Suchname, '') As ItemText FROM Adressen" & _
            " WHERE Nummer=? AND Gruppe=" & AdrGruppe.Kunde
        letzteAufrufe.GeneratePopUpItems(pop, AddressOf popUp_LetzteAdressen_Click, False)

        pop.AddItemSeperator()
        pop.AddItem("Baum auf Konsistenz prüfen...", "Konfiguration", AddressOf popUp_KonsistenzPrüfen_Click)

        pop.AddItemSeperator()
        ' The two AddItem calls differ only by the extra "Auswahl" argument, chosen by the current
        ' fuzzy-search setting.
        If (m_UngenaueSuche) Then
            pop.AddItem("Ungenaue Suche", "Auswahl", AddressOf popUp_UngenaueSuche_Click)
        Else
            pop.AddItem("Ungenaue Suche", AddressOf popUp_UngenaueSuche_Click)
        End If

        pop.Show()
    End Sub

    Private Sub btnKDübersicht_Click(sender As System.Object, e As System.EventArgs) Handles btnKDübersicht.Click
        Me.SetKDMainAnsicht(KDMainAnsichtOption.Übersicht)
    End Sub

    Private Sub btnStapelverarbeitung_Click(sender As System.Object, e As System.EventArgs) Handles btnStapelverarbeitung.Click
        Me.SetKDMainAnsicht(KDMainAnsichtOption.Stapelverarbeitung)
    End Sub

    Private Sub btnSuchenGroß_Click(sender As System.Object, e As System.EventArgs) Handles btnSuchenGroß.Click
        SetKDMainAnsicht(KDMainAnsichtOption.Suchen)
    End Sub

    Private Sub mItem_StapelverarbeitungNeuesFenster_Click(sender As System.Object, e As System.EventArgs) Handles mItem_StapelverarbeitungNeuesFenster.Click
        Me.OpenStapelverarbeitung(True)
    End Sub

    Private Sub mItem_Stapelverarbeitung_Click(sender As System.Object, e As System.EventArgs) Handles mItem_Stapelverarbeitung.Click
        Me.SetKDMainAnsicht(KDMainAnsichtOption.Stapelverarbeitung)
    End Sub

    ''' <summary>
    ''' Opens the embedded batch view in list mode with the stack view chosen.
    ''' </summary>
    Private Sub mItem_StapelAnzeigenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles mItem_StapelAnzeigenToolStripMenuItem.Click
        Dim stapelOpt As New KDStapelOption(KDStapelListeFunkAuswahl.Listen)
        stapelOpt.KDStapelAnsichtAuswahl = KDStapelAnsichtOption.Stapel
        Me.SetKDMainAnsicht(KDMainAnsichtOption.Stapelverarbeitung, stapelOpt)
    End Sub

    ''' <summary>
    ''' Same as the stack view above, but also sets the usage to open due items.
    ''' </summary>
    Private Sub mItem_OffeneFälligkeitenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles mItem_OffeneFälligkeitenToolStripMenuItem.Click
        Dim stapelOpt As New KDStapelOption(KDStapelListeFunkAuswahl.Listen)
        stapelOpt.KDStapelAnsichtAuswahl = KDStapelAnsichtOption.Stapel
        stapelOpt.KDStapelVerwendungAuswahl = Allgemein.KDStapelProvider.KDStapelVerwendung.OffeneFälligkeiten
        Me.SetKDMainAnsicht(KDMainAnsichtOption.Stapelverarbeitung, stapelOpt)
    End Sub

    Private Sub btnEinstellungen_Click(sender As System.Object, e As System.EventArgs) Handles btnEinstellungen.Click
        Me.OpenEinstellungen()
    End Sub

    Private Sub btnRefreshData_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshData.Click
        DatenAnzeigen()
    End Sub

    ''' <summary>
    ''' Both the regular and the key add buttons run the same add routine.
    ''' </summary>
    Private Sub btnAnlegen_Click(sender As System.Object, e As System.EventArgs) Handles btnAnlegen.Click, btnAnlegenKey.Click
        AnlegenClick()
    End Sub

    Private Sub btnSucheAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnSucheAbbrechen.Click
        m_SucheAbbrechenClicked = True
    End Sub

    Private Sub DatenAnzeigen()
        ' -1 is the value passed both on load and on refresh.
        Me.m_KDBaum.LetzteSuchAuswahlAnzeigen(-1)
    End Sub

    Private Sub Suchen()
        ' The second argument is always True when the search comes from the search box.
        m_KDBaum.SucheStarten(Me.txtSucheBegriff.Text, True)
    End Sub
#End Region

#Region "IKDMain Methoden"
    ''' <summary>
    ''' Wraps a single address in a collection so both entry points share the provider's
    ''' ShowAdressen.
    ''' </summary>
    Public Sub ShowAdresse(ByVal nAdr As Adresse) Implements IKDMainFormBase.ShowAdresse
        Me.ShowAdressen(New AdresseCollection(nAdr))
    End Sub
    Public Sub ShowAdressen(ByVal nAdrs As AdresseCollection)
        m_KDBaum.ShowAdressen(nAdrs)
    End Sub

    Public Sub ShowBaumElement(ByVal nAdr As Adresse, ByVal nBaumID As Integer) Implements IKDMainFormBase.ShowBaumElement
        m_KDBaum.ShowBaumElement(nAdr, nBaumID)
    End Sub

    ''' <summary>
    ''' Lets the user pick a customer address and adds it as a new root node of the tree, then shows
    ''' it. Cancelling the dialog, or picking an address that already has a tree ID greater than 0,
    ''' leaves the tree unchanged.
    ''' </summary>
    Public Sub AnlegenClick()
        ' Adresse zum hinzufügen mit Dialog raussuchen
        Dim Adr As Adresse = Adresse.Suchen(AdrGruppe.Kunde)
        If Adr Is Nothing Then Exit Sub

        Dim BaumID As Integer = KDBaumProvider.GetBaumIDFromObjectID(KDObjectTyp.Adresse, Adr.Nummer)
        If BaumID > 0 Then
            MsgBox("Die Adresse ist schon im Baum vorhanden.", MsgBoxStyle.Exclamation, "Adresse hinzufügen")
            Exit Sub
        End If

        ' ParentID 0 makes the new node a top-level entry. The address is shown only when Anlegen
        ' returns a positive value.
        Dim itm As New Allgemein.KDBaum()
        itm.ParentID = 0
        itm.Typ = KDObjectTyp.Adresse
        itm.ObjektID = Adr.Nummer

        If (itm.Anlegen() > 0) Then
            Me.ShowAdresse(Adr)
        End If
    End Sub

    Public Sub OpenEinstellungen()
        m_KDBaum.OpenEinstellungenKundendienst()
    End Sub

    Public Sub OpenStapelverarbeitung(ByVal nNeuesFenster As Boolean)
        OpenStapelverarbeitung(nNeuesFenster, Nothing)
    End Sub

    ''' <summary>
    ''' With nNeuesFenster the batch form opens as its own window under the same MDI parent, if
    ''' there is one. Otherwise the embedded view area is reused. An existing embedded batch form
    ''' only receives the option, and it is left unchanged when the option is Nothing. When the view
    ''' area holds a different subform or none, a new batch form replaces it.
    ''' </summary>
    Public Sub OpenStapelverarbeitung(ByVal nNeuesFenster As Boolean, ByVal nStapelOption As KDStapelOption)
        If (nNeuesFenster) Then
            Dim f As New KDStapel()
            If (Me.MDIParent IsNot Nothing) Then
                f.MdiParent = Me.MDIParent
            End If
            f.Show()
        Else
            If (Me.SubFormHolderAnsicht.SubForm IsNot Nothing AndAlso TypeOf Me.SubFormHolderAnsicht.SubForm Is KDStapel) Then
                If (nStapelOption IsNot Nothing) Then
                    TryCast(Me.SubFormHolderAnsicht.SubForm, KDStapel).ShowForm(nStapelOption)
                End If
            Else
                If (nStapelOption IsNot Nothing) Then
                    Me.SubFormHolderAnsicht.SubForm = New KDStapel(nStapelOption)
                Else
                    Me.SubFormHolderAnsicht.SubForm = New KDStapel()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes Object and does nothing for anything that is not an Adresse. For an address it always
    ''' opens a separate list-mode batch window for that address.
    ''' </summary>
    Public Sub OpenStapelverarbeitungListen(ByVal nAdr As Object)
        Dim adr As Adresse = TryCast(nAdr, Adresse)
        If (adr Is Nothing) Then Return
        Dim f As New KDStapel(New KDStapelOption(KDStapelListeFunkAuswahl.Listen, adr))
        If (Me.MDIParent IsNot Nothing) Then
            f.MdiParent = Me.MDIParent
        End If
        f.Show()
    End Sub

    ''' <summary>
    ''' Keeps an existing large search form so its state survives a view switch, and creates one
    ''' only when the view area holds something else.
    ''' </summary>
    Public Sub OpenSuchen()
        If (Me.SubFormHolderAnsicht.SubForm IsNot Nothing AndAlso TypeOf Me.SubFormHolderAnsicht.SubForm Is KDSuchenGross) Then
            'nix
        Else
            Me.SubFormHolderAnsicht.SubForm = New KDSuchenGross()
        End If
    End Sub

#End Region

#Region "Ansichtenwechsel"
    ''' <summary>
    ''' Moves to the address before the one selected in the provider. Nothing happens when the
    ''' provider, its selection or the predecessor is missing.
    ''' </summary>
    Private Sub BindingNavigatorMovePreviousItem_Click(sender As System.Object, e As System.EventArgs) Handles BindingNavigatorMovePreviousItem.Click
        If (m_KDBaum IsNot Nothing AndAlso m_KDBaum.SelAdresse IsNot Nothing) Then
            Dim adrVorgänger As Adresse = m_KDBaum.SelAdresse.GetPreviousKDBaumAdresse()
            If (adrVorgänger IsNot Nothing) Then
                m_AdrPrevNextModus = True
                Me.ShowAdresse(adrVorgänger)
                m_AdrPrevNextModus = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The mirror of the previous-item handler for the following address.
    ''' </summary>
    Private Sub BindingNavigatorMoveNextItem_Click(sender As System.Object, e As System.EventArgs) Handles BindingNavigatorMoveNextItem.Click
        If (m_KDBaum IsNot Nothing AndAlso m_KDBaum.SelAdresse IsNot Nothing) Then
            Dim adrNachfolger As Adresse = m_KDBaum.SelAdresse.GetNextKDBaumAdresse()
            If (adrNachfolger IsNot Nothing) Then
                m_AdrPrevNextModus = True
                Me.ShowAdresse(adrNachfolger)
                m_AdrPrevNextModus = False
            End If
        End If
    End Sub

    Public Enum KDMainAnsichtOption
        Übersicht
        Stapelverarbeitung
        Suchen
    End Enum

    ''' <summary>
    ''' Clears all three view buttons and then checks exactly one. The overview shows the split
    ''' container and hides the view area, while batch processing and search do the reverse before
    ''' filling the view area. The stack option is only used for batch processing.
    ''' </summary>
    Public Sub SetKDMainAnsicht(nAnsichtOption As KDMainAnsichtOption, Optional nStapelOption As KDStapelOption = Nothing)
        Me.btnKDübersicht.Checked = False
        Me.btnStapelverarbeitung.Checked = False
        Me.btnSuchenGroß.Checked = False
        If (nAnsichtOption = KDMainAnsichtOption.Übersicht) Then
            Me.btnKDübersicht.Checked = True
            Me.SubFormHolderAnsicht.Visible = False
            Me.EvrovanSplitContainer1.Visible = True
        ElseIf (nAnsichtOption = KDMainAnsichtOption.Stapelverarbeitung) Then
            Me.btnStapelverarbeitung.Checked = True
            Me.SubFormHolderAnsicht.Visible = True
            Me.EvrovanSplitContainer1.Visible = False
            Me.OpenStapelverarbeitung(False, nStapelOption)
        ElseIf nAnsichtOption = KDMainAnsichtOption.Suchen Then
            btnSuchenGroß.Checked = True
            Me.SubFormHolderAnsicht.Visible = True
            Me.EvrovanSplitContainer1.Visible = False
            Me.OpenSuchen()
        End If
    End Sub
#End Region

#Region "IKDMainFormBase Methoden"
    ''' <summary>
    ''' Shadows the base Activate so the interface member maps onto the base form behaviour.
    ''' </summary>
    Public Shadows Sub Activate() Implements IKDMainFormBase.Activate
        MyBase.Activate()
    End Sub

    ''' <summary>
    ''' The clicked menu item's Tag holds the address number, and UtilInt.NZ turns it into an
    ''' integer. The address is shown through the shared instance, not necessarily the form that
    ''' opened the popup.
    ''' </summary>
    Protected Sub popUp_LetzteAdressen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item_einstellungen As System.Windows.Forms.ToolStripMenuItem = TryCast(sender, System.Windows.Forms.ToolStripMenuItem)
        If item_einstellungen IsNot Nothing Then
            If m_KDMain IsNot Nothing Then
                m_KDMain.ShowAdresse(New Adresse(UtilInt.NZ(item_einstellungen.Tag), AdrGruppe.Kunde))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the tree consistency check with a wait cursor shown for its whole duration.
    ''' </summary>
    Protected Sub popUp_KonsistenzPrüfen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim checkProvider As New KDBaumCheckProvider()
        checkProvider.CheckStarten()
        Me.Cursor = Cursors.Default
    End Sub

    Protected Sub popUp_UngenaueSuche_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Flips the option, and persists the new value immediately under the same registry key the
        ' constructor reads.
        m_UngenaueSuche = CBool(IIf(m_UngenaueSuche, False, True))
        RegistryBool.SaveSetting(RegistrySection.KundendienstVerwaltung, "BaumUngenaueSuche", m_UngenaueSuche)
    End Sub
#End Region

#Region "Properties Readonly"
    ''' <summary>
    ''' Exposes the tree provider that Load creates. It returns Nothing before Load.
    ''' </summary>
    Public ReadOnly Property KDBaum()
        Get
            Return m_KDBaum
        End Get
    End Property
#End Region

#Region "Properties IKDMain"
    ''' <summary>
    ''' Unlike the popup toggle, setting this property changes the value only in memory and does not
    ''' write it to the registry.
    ''' </summary>
    Public Property UngenaueSuche As Boolean Implements IKDMain.UngenaueSuche
        Get
            Return m_UngenaueSuche
        End Get
        Set(value As Boolean)
            m_UngenaueSuche = value
        End Set
    End Property
#End Region

#Region "Properties IKDMainFormBase"
    ''' <summary>
    ''' This property and the shadowed ones after it only forward to the base form. They exist so
    ''' the interfaces can reach base members.
    ''' </summary>
    Public Shadows Property EvrovanFormLastWindowState As System.Windows.Forms.FormWindowState Implements IKDMainFormBase.EvrovanFormLastWindowState
        Get
            Return MyBase.EvrovanFormLastWindowState
        End Get
        Set(value As System.Windows.Forms.FormWindowState)
            MyBase.EvrovanFormLastWindowState = value
        End Set
    End Property
    Public Shadows Property Visible As Boolean Implements IKDMainFormBase.Visible
        Get
            Return MyBase.Visible
        End Get
        Set(value As Boolean)
            MyBase.Visible = value
        End Set
    End Property
    Public Shadows Property WindowState As System.Windows.Forms.FormWindowState Implements IKDMainFormBase.WindowState
        Get
            Return MyBase.WindowState
        End Get
        Set(value As System.Windows.Forms.FormWindowState)
            MyBase.WindowState = value
        End Set
    End Property
#End Region

#Region "Properties IBaumMainForm"
    ''' <summary>
    ''' Lets the provider read the cancel request and reset it.
    ''' </summary>
    Public Property SucheAbbrechenClicked As Boolean Implements IBaumMainForm.SucheAbbrechenClicked
        Get
            Return m_SucheAbbrechenClicked
        End Get
        Set(value As Boolean)
            m_SucheAbbrechenClicked = value
        End Set
    End Property
    ''' <summary>
    ''' Overridden so the provider can switch the wait cursor through the IBaumMainForm interface.
    ''' </summary>
    Public Overrides Property Cursor As System.Windows.Forms.Cursor Implements IBaumMainForm.Cursor
        Get
            Return MyBase.Cursor
        End Get
        Set(value As System.Windows.Forms.Cursor)
            MyBase.Cursor = value
        End Set
    End Property
    Public Shadows Property Location As System.Drawing.Point Implements IBaumMainForm.Location
        Get
            Return MyBase.Location
        End Get
        Set(value As System.Drawing.Point)
            MyBase.Location = value
        End Set
    End Property
#End Region

#Region "Properties IBaumMainFormBase"
    ''' <summary>
    ''' The setter uses DirectCast, so a navigator that is not an EvrovanBindingNavigator throws
    ''' InvalidCastException.
    ''' </summary>
    Public Property BindingNavigatorAdressen As System.Windows.Forms.BindingNavigator Implements IBaumMainForm.BindingNavigatorAdressen
        Get
            Return Me.bNavKD
        End Get
        Set(value As System.Windows.Forms.BindingNavigator)
            Me.bNavKD = DirectCast(value, Quatero.Controls.EvrovanBindingNavigator)
        End Set
    End Property
    ''' <summary>
    ''' Gives the provider the label it uses for the address count.
    ''' </summary>
    Public Property BindingNavigatorAdressenCountLabel As System.Windows.Forms.ToolStripLabel Implements IBaumMainForm.BindingNavigatorAdressenCountLabel
        Get
            Return Me.lblAnzahl
        End Get
        Set(value As System.Windows.Forms.ToolStripLabel)
            Me.lblAnzahl = value
        End Set
    End Property
    Public Property BindingNavigatorAdressenSucheAbbrechenButton As System.Windows.Forms.ToolStripButton Implements IBaumMainForm.BindingNavigatorAdressenSucheAbbrechenButton
        Get
            Return Me.btnSucheAbbrechen
        End Get
        Set(value As System.Windows.Forms.ToolStripButton)
            Me.btnSucheAbbrechen = value
        End Set
    End Property
    ''' <summary>
    ''' The detail holder is the same SubFormHolderMain that FormClosed closes.
    ''' </summary>
    Public Property DetailFormHolder As Quatero.Controls.SubFormHolder Implements IBaumMainForm.DetailFormHolder
        Get
            Return Me.SubFormHolderMain
        End Get
        Set(value As Quatero.Controls.SubFormHolder)
            Me.SubFormHolderMain = value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the base MdiParent, which both batch-window openers copy onto new forms.
    ''' </summary>
    Public Shadows Property MDIParent As System.Windows.Forms.Form Implements IBaumMainForm.MDIParent
        Get
            Return MyBase.MdiParent
        End Get
        Set(value As System.Windows.Forms.Form)
            MyBase.MdiParent = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Forwards the help context to the base form so the interface can set it.
    ''' </summary>
    Public Overloads Property EvrovanFormHilfeKontext As EvrovanHilfeKontextIDs Implements IBaumMainForm.EvrovanFormHilfeKontext
        Get
            Return MyBase.EvrovanFormHilfeKontext
        End Get
        Set(value As EvrovanHilfeKontextIDs)
            MyBase.EvrovanFormHilfeKontext = value
        End Set
    End Property
End Class
