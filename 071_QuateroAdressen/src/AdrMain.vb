Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben

''' <summary>
''' Main address window of one group (customers or staff): search box and address tree on
''' the left, header and detail panel of the chosen section on the right. AdrBaum fills the tree
''' and panels; this form holds the shared edit state and saves it.
''' </summary>
Partial Public Class AdrMain

    Private Shared m_Instanzen As New Dictionary(Of AdrGruppe, AdrMain)
    Private m_AdrBaum As AdrBaum
    Private m_Gruppe As AdrGruppe
    Private m_AnsichtStatus As AdressenuebersichtStatus = AdressenuebersichtStatus.Ansehen
    Private m_AdresseAngelegtCallback As DelAdresseAngelegt

#Region "Create"
    ''' <summary>One window per group; a closed window is built anew.</summary>
    Public Shared Function Create(ByVal nGruppe As AdrGruppe) As AdrMain
        Dim frm As AdrMain = Nothing
        If Not m_Instanzen.TryGetValue(nGruppe, frm) OrElse frm.IsDisposed Then Return CreateNeuÖffnen(nGruppe)
        Return frm
    End Function

    ''' <summary>Always a new window, which then is the one Create hands out.</summary>
    Public Shared Function CreateNeuÖffnen(ByVal nGruppe As AdrGruppe) As AdrMain
        Dim frm As New AdrMain(nGruppe)
        m_Instanzen(nGruppe) = frm
        Return frm
    End Function

    Public Shared Function CreateAdressen() As AdrMain
        Return Create(AdrGruppe.Kunde)
    End Function
    Public Shared Function CreatePersonal() As AdrMain
        Return Create(AdrGruppe.Personal)
    End Function

    Private Sub New(ByVal nGruppe As AdrGruppe)
        MyBase.New()
        InitializeComponent()
        m_Gruppe = nGruppe
        Select Case nGruppe
            Case AdrGruppe.Personal : Text = "Personal"
            Case Else : Text = "Adressen"
        End Select
        btnSucheAbbrechen.Visible = False
        m_AdrBaum = New AdrBaum(nGruppe, Me)
        RefreshControlsStatus()
    End Sub
#End Region

#Region "Form/Controls"
    ''' <summary>Shows the last search or selection of this group again.</summary>
    Private Sub AdrMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        m_AdrBaum.LetzteSuchAuswahlAnzeigen()
    End Sub

    Private Sub AdrMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If m_AnsichtStatus <> AdressenuebersichtStatus.Ansehen Then Funktionen2Click(False)
        For Each Holder In {SubFormHolderMain, SubFormHolderKopf}
            If Holder.SubForm IsNot Nothing Then Holder.SubForm.Close()
        Next
    End Sub

    Private Sub txtSucheBegriff_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSucheBegriff.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            m_AdrBaum.SucheStarten(txtSucheBegriff.Text)
        End If
    End Sub

    Private Sub btnSuche_Click(sender As Object, e As EventArgs) Handles btnSuche.Click
        m_AdrBaum.SucheStarten(txtSucheBegriff.Text)
    End Sub

    ''' <summary>Only sets the flag; the running tree build reads it.</summary>
    Private Sub btnSucheAbbrechen_Click(sender As Object, e As EventArgs) Handles btnSucheAbbrechen.Click
        SucheAbbrechenClicked = True
    End Sub

    Private Sub btnAnlegen_Click(sender As Object, e As EventArgs) Handles btnAnlegen.Click
        AnlegenClick()
    End Sub
    Private Sub btnFunktion_Click(sender As Object, e As EventArgs) Handles btnFunktion.Click
        FunktionenClick(True)
    End Sub
    Private Sub btnFunktion2_Click(sender As Object, e As EventArgs) Handles btnFunktion2.Click
        Funktionen2Click(True)
    End Sub
    Private Sub btnStapel_Click(sender As Object, e As EventArgs) Handles btnStapel.Click
        OpenStapelverarbeitung(True)
    End Sub
    Private Sub btnKundendienst_Click(sender As Object, e As EventArgs) Handles btnKundendienst.Click
        m_AdrBaum.OpenKundendienst()
    End Sub
    Private Sub btnEinstellungen_Click(sender As Object, e As EventArgs) Handles btnEinstellungen.Click
        OpenEinstellungen()
    End Sub
#End Region

#Region "Anzeigen"
    Public Sub ShowAdresse(ByVal nAdr As Adresse)
        ShowAdressen(New AdresseCollection(nAdr))
    End Sub

    Public Sub ShowAdresse(ByVal nNummer As Integer, ByVal nGruppe As AdrGruppe)
        ShowAdresse(New Adresse(nNummer, nGruppe))
    End Sub

    ''' <summary>Shows the address and opens the given section with its parameters.</summary>
    Public Sub ShowAdresse(ByVal nAdr As Adresse, ByVal nAdressDetailOpt As AdrBaum.AdressDetail, ByVal Params() As Object)
        ShowAdresse(nAdr)
        If nAdressDetailOpt <> AdrBaum.AdressDetail.NichtDefiniert Then m_AdrBaum.ShowDetailForm(nAdr.Nummer, nAdressDetailOpt, Params)
    End Sub

    Public Sub ShowAdressen(ByVal nAdrs As AdresseCollection)
        m_AdrBaum.ShowAdressen(nAdrs)
    End Sub
#End Region

#Region "Anlegen/Bearbeiten/Speichern/Abbrechen"

    ''' <summary>
    ''' Creates a blank address and opens it for entry; the callback gets the address once it is
    ''' saved.
    ''' </summary>
    Public Sub AnlegenClick(Optional ByVal AdresseAngelegtCallback As DelAdresseAngelegt = Nothing)
        If m_AnsichtStatus <> AdressenuebersichtStatus.Ansehen Then Return
        m_AdresseAngelegtCallback = AdresseAngelegtCallback
        m_AnsichtStatus = AdressenuebersichtStatus.Anlegen
        If Not m_AdrBaum.AdresseAnlegen() Then
            m_AnsichtStatus = AdressenuebersichtStatus.Ansehen
        End If
        RefreshControlsStatus()
    End Sub

    ''' <summary>Ansehen: starts editing the shown address. Bearbeiten/Anlegen: saves it.</summary>
    Public Sub FunktionenClick(ByVal nFocus As Boolean)
        If m_AnsichtStatus = AdressenuebersichtStatus.Ansehen Then
            If AdrCurrentAdresse Is Nothing Then Return
            m_AnsichtStatus = AdressenuebersichtStatus.Bearbeiten
            m_AdrBaum.SetAdresseInStatus(m_AnsichtStatus)
            RefreshControlsStatus()
        Else
            Speichern()
        End If
        If nFocus AndAlso SubFormHolderMain.SubForm IsNot Nothing Then SubFormHolderMain.SubForm.Focus()
    End Sub

    ''' <summary>
    ''' Drops every change. A new address that was never saved is removed again.
    ''' </summary>
    Public Sub Funktionen2Click(ByVal nFocus As Boolean)
        If m_AnsichtStatus = AdressenuebersichtStatus.Ansehen Then Return
        bsAdr.CancelEdit()
        Dim War As AdressenuebersichtStatus = m_AnsichtStatus
        DatenVerwerfen()
        If War = AdressenuebersichtStatus.Anlegen AndAlso AdrCurrentAdresse IsNot Nothing Then
            AdrCurrentAdresse.Löschen()
            AdrCurrentAdresse = Nothing
            m_AdrBaum.LetzteSuchAuswahlAnzeigen()
        Else
            m_AdrBaum.SetBindingSourceAdr(True)
            For Each Holder In {SubFormHolderKopf, SubFormHolderMain}
                Dim DetailForm = TryCast(Holder.SubForm, IAdrDetailForm)
                If DetailForm IsNot Nothing Then DetailForm.RefreshAfterCancel()
            Next
            m_AdrBaum.SetAdresseInStatus(AdressenuebersichtStatus.Ansehen)
        End If
        RefreshControlsStatus()
    End Sub

    ''' <summary>
    ''' Hands the open panels' edits to this form, then writes the address row and the section
    ''' tables the panels collected. Returns False when a write fails; the window stays in edit mode.
    ''' </summary>
    Public Function Speichern() As Boolean
        Validate()
        If SubFormHolderKopf.SubForm IsNot Nothing Then BindungenSchreiben(SubFormHolderKopf.SubForm)
        For Each Holder In {SubFormHolderKopf, SubFormHolderMain}
            Dim DetailForm = TryCast(Holder.SubForm, IAdrDetailForm)
            If DetailForm IsNot Nothing Then DetailForm.SetDataChangesToMain()
        Next
        bsAdr.EndEdit()
        If AdrSqlRe IsNot Nothing AndAlso Not AdrSqlRe.SaveChanges() Then Return False
        Dim Angelegt As Boolean = m_AnsichtStatus = AdressenuebersichtStatus.Anlegen
        Dim Adr As Adresse = AdrCurrentAdresse
        DatenVerwerfen()
        If Angelegt AndAlso Adr IsNot Nothing Then
            ShowAdresse(Adr)
            If m_AdresseAngelegtCallback IsNot Nothing Then m_AdresseAngelegtCallback.Invoke(Adr)
        Else
            m_AdrBaum.SetAdresseInStatus(AdressenuebersichtStatus.Ansehen)
        End If
        RefreshControlsStatus()
        Return True
    End Function

    ''' <summary>Back to viewing; the section tables are read anew next time.</summary>
    Private Sub DatenVerwerfen()
        m_AnsichtStatus = AdressenuebersichtStatus.Ansehen
        m_AdresseAngelegtCallback = Nothing
    End Sub

    ''' <summary>Sets the buttons and the panels' editability to the current status.</summary>
    Public Sub RefreshControlsStatus()
        Dim Bearbeiten As Boolean = m_AnsichtStatus <> AdressenuebersichtStatus.Ansehen
        btnFunktion.Text = If(Bearbeiten, "Speichern", "Bearbeiten")
        btnFunktion2.Enabled = Bearbeiten
        btnAnlegen.Enabled = Not Bearbeiten
        pnlSuche.Enabled = Not Bearbeiten
        For Each Holder In {SubFormHolderKopf, SubFormHolderMain}
            Dim Frm = TryCast(Holder.SubForm, EvrovanForm)
            If Frm IsNot Nothing AndAlso Frm.EvrovanFormControlsEnabledSetzen Then Frm.EvrovanFormContorlsEnabledOption.ControlsEnabled = Bearbeiten
        Next
    End Sub
    ''' <summary>The customer service button is usable only for an address that has service data.</summary>
    Public Sub SetKundendienstButtonStatus(ByVal nKundendienstVorhanden As Boolean)
        btnKundendienst.Enabled = nKundendienstVorhanden
    End Sub

    ''' <summary>
    ''' In support mode a support user without administration rights may change only the sections
    ''' the tree always shows them (contacts, notes, selection, documents).
    ''' </summary>
    Public Sub CheckSupportModusBearbeitungSetStatus(ByVal nDetail As AdrBaum.AdressDetail)
        Dim Benutzer = ZugriffRecht.GetCurrentUser()
        Dim Eingeschraenkt As Boolean = Benutzer.IstSupport AndAlso Not Benutzer.IstVerwaltung
        btnFunktion.Enabled = Not Eingeschraenkt OrElse {AdrBaum.AdressDetail.Kontakt, AdrBaum.AdressDetail.Notizen,
            AdrBaum.AdressDetail.Selektion, AdrBaum.AdressDetail.Dokumente}.Contains(nDetail)
    End Sub
#End Region

#Region "Weitere Fenster"
    Public Sub OpenStapelverarbeitung(ByVal nNeuesFenster As Boolean)
        Dim frm As New AdrStapel(m_Gruppe)
        frm.Show()
    End Sub

    Public Sub OpenStapelverarbeitungSerienbrief(ByVal nAdr As Adresse)
        Dim frm As New AdrStapel(New AdrStapelOption(m_Gruppe, AdrStapelListeFunkAuswahl.Serienbrief, nAdr))
        frm.Show()
    End Sub

    Public Sub OpenStapelverarbeitungListen(ByVal nAdr As Adresse)
        Dim frm As New AdrStapel(New AdrStapelOption(m_Gruppe, AdrStapelListeFunkAuswahl.Listen, nAdr))
        frm.Show()
    End Sub

    ''' <summary>After the settings are closed the tree reads them again.</summary>
    Public Sub OpenEinstellungen()
        Using frm As New AdrVorgaben
            frm.ShowDialog(Me)
        End Using
        m_AdrBaum.LoadVorgabewerte()
    End Sub

#End Region

#Region "Properties"
    Public ReadOnly Property AdrBaum As AdrBaum
        Get
            Return m_AdrBaum
        End Get
    End Property

    Public ReadOnly Property Gruppe As AdrGruppe
        Get
            Return m_Gruppe
        End Get
    End Property

    Public Property AnsichtStatus As AdressenuebersichtStatus
        Get
            Return m_AnsichtStatus
        End Get
        Set(value As AdressenuebersichtStatus)
            m_AnsichtStatus = value
        End Set
    End Property

    ''' <summary>The Adressen row of the shown address; bsAdr is bound to its table.</summary>
    Public Property AdrSqlRe As SqlConnectResult
    Public Property AdrCurrentAdresse As Adresse
    Public Property SucheAbbrechenClicked As Boolean
    Public Property UngenaueSuche As Boolean

    ''' <summary>Editing and deleting addresses need the user's right for it.</summary>
    Public ReadOnly Property AdresseModulBearbeitenErlaubt As Boolean
        Get
            Return ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.AdressenBearbeitenLöschen, True)
        End Get
    End Property

    ''' <summary>The support mode (setting "SupportModus") limits what support staff may change.</summary>
    Public ReadOnly Property SupportModusAktiv As Boolean
        Get
            Return CBool(Vorgabe.GetVorgabewert("SupportModus", False))
        End Get
    End Property
#End Region

End Class
