Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports BelleTra.Artikel.Allgemein

''' <summary>
''' Main article window: search box and article tree on the left, header and detail panel of the
''' chosen section on the right. ArtikelBaum fills the tree and panels; this form holds the shared
''' edit state (the Artikel row and the section tables the panels hand over) and saves it.
''' </summary>
Partial Public Class ArtikelMain

    Private Shared m_Instanz As ArtikelMain
    Private m_ArtikelBaum As ArtikelBaum
    Private m_AnsichtStatus As ArtikeluebersichtStatus = ArtikeluebersichtStatus.Ansehen
    Private m_ArtikelAngelegtCallback As DelArtikelAngelegt
    ''' <summary>Article handed to ShowArtikelDialog before the window has a handle.</summary>
    Private m_StartArtikel As Artikel

#Region "Create"
    ''' <summary>One window; a closed window is built anew.</summary>
    Public Shared Function CreateArtikelMain() As ArtikelMain
        If m_Instanz Is Nothing OrElse m_Instanz.IsDisposed Then Return CreateArtikelNeuÖffnen()
        Return m_Instanz
    End Function

    ''' <summary>Always a new window, which then is the one CreateArtikelMain hands out.</summary>
    Public Shared Function CreateArtikelNeuÖffnen() As ArtikelMain
        m_Instanz = New ArtikelMain
        Return m_Instanz
    End Function

    ''' <summary>The window whose orders go into the given order process.</summary>
    Public Shared Function CreateArtikelMainWithDestBestVorgang(ByVal Vorgangnr As Long) As ArtikelMain
        Dim frm As ArtikelMain = CreateArtikelMain()
        frm.DestBestVorgangNr = Vorgangnr
        Return frm
    End Function

    ''' <summary>True while the article window is open.</summary>
    Public Shared Function isLoaded() As Boolean
        Return m_Instanz IsNot Nothing AndAlso Not m_Instanz.IsDisposed AndAlso m_Instanz.IsHandleCreated
    End Function

    Private Sub New()
        MyBase.New()
        InitializeComponent()
        btnSucheAbbrechen.Visible = False
        m_ArtikelBaum = New ArtikelBaum(Me)
        RefreshControlsStatus()
    End Sub
#End Region

#Region "Form/Controls"
    ''' <summary>Shows the article given before opening, else the last search or selection.</summary>
    Private Sub ArtikelMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If m_StartArtikel IsNot Nothing Then
            ShowArtikel(m_StartArtikel)
            m_StartArtikel = Nothing
        Else
            m_ArtikelBaum.LetzteSuchAuswahlAnzeigen()
        End If
    End Sub

    Private Sub ArtikelMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If m_AnsichtStatus <> ArtikeluebersichtStatus.Ansehen Then Funktionen2Click(False)
        m_ArtikelBaum.BaumaufbauBeimSchliessenBeenden()
        For Each Holder In {SubFormHolderMain, SubFormHolderKopf, SubFormHolderAnsicht}
            If Holder.SubForm IsNot Nothing Then Holder.SubForm.Close()
        Next
    End Sub

    Private Sub txtSucheBegriff_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSucheBegriff.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            m_ArtikelBaum.SucheStarten(txtSucheBegriff.Text)
        End If
    End Sub

    Private Sub btnSuche_Click(sender As Object, e As EventArgs) Handles btnSuche.Click
        m_ArtikelBaum.SucheStarten(txtSucheBegriff.Text)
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
    Private Sub btnLöschen_Click(sender As Object, e As EventArgs) Handles btnLöschen.Click
        m_ArtikelBaum.Löschen()
    End Sub
    Private Sub btnStapel_Click(sender As Object, e As EventArgs) Handles btnStapel.Click
        Dim frm As New ArtikelStapel
        frm.Show()
    End Sub
    Private Sub btnEinstellungen_Click(sender As Object, e As EventArgs) Handles btnEinstellungen.Click
        OpenEinstellungen()
    End Sub
#End Region

#Region "Anzeigen"
    Public Sub ShowArtikel(ByVal nArtikels As ArtikelCollection)
        m_ArtikelBaum.ShowArtikel(nArtikels)
    End Sub

    Public Sub ShowArtikel(ByVal nArtikel As Artikel)
        ShowArtikel(New ArtikelCollection(nArtikel))
    End Sub

    Public Sub ShowArtikel(ByVal nArtikelIdent As Long)
        ShowArtikel(New Artikel(nArtikelIdent))
    End Sub

    ''' <summary>Shows the article and opens the given section with its parameters.</summary>
    Public Sub ShowArtikel(ByVal nArtikel As Artikel, ByVal nArtikelDetailOpt As ArtikelBaum.ArtikelDetail, ByVal Params() As Object)
        ShowArtikel(nArtikel)
        m_ArtikelBaum.ShowDetailForm(nArtikel.ArtikelIdent, nArtikelDetailOpt, Params)
    End Sub

    Public Sub ShowArtikelViaArtikelnummer(ByVal nArtikelnummer As String)
        m_ArtikelBaum.SucheStarten(nArtikelnummer)
    End Sub

    ''' <summary>The article shown once the window opens as a dialog.</summary>
    Public Sub ShowArtikelDialog(ByVal nArtikel As Artikel)
        If IsHandleCreated Then ShowArtikel(nArtikel) Else m_StartArtikel = nArtikel
    End Sub

    ''' <summary>Shows the header of the article again, e.g. after a stock booking.</summary>
    Public Sub ReloadKopf(ByVal nArtikel As Artikel)
        Dim Kopf = TryCast(SubFormHolderKopf.SubForm, IArtikelDetailForm)
        If Kopf IsNot Nothing Then Kopf.ShowArtikel(nArtikel)
    End Sub
#End Region

#Region "Anlegen/Bearbeiten/Speichern/Abbrechen"
    ''' <summary>Creation is possible only while the window just shows articles.</summary>
    Public ReadOnly Property AnlegenJetztMöglich As Boolean
        Get
            Return IsHandleCreated AndAlso m_AnsichtStatus = ArtikeluebersichtStatus.Ansehen
        End Get
    End Property

    ''' <summary>
    ''' Creates a blank article and opens it for entry; the callback gets the article once it is
    ''' saved.
    ''' </summary>
    Public Sub AnlegenClick(Optional ByVal ArtikelAngelegtCallback As DelArtikelAngelegt = Nothing)
        If m_AnsichtStatus <> ArtikeluebersichtStatus.Ansehen Then Return
        m_ArtikelAngelegtCallback = ArtikelAngelegtCallback
        m_AnsichtStatus = ArtikeluebersichtStatus.Anlegen
        If Not m_ArtikelBaum.ArtikelAnlegen() Then
            m_AnsichtStatus = ArtikeluebersichtStatus.Ansehen
        End If
        RefreshControlsStatus()
    End Sub

    ''' <summary>Ansehen: starts editing the shown article. Bearbeiten/Anlegen: saves it.</summary>
    Public Sub FunktionenClick(ByVal nFocus As Boolean)
        If m_AnsichtStatus = ArtikeluebersichtStatus.Ansehen Then
            If ArtikelCurrentArtikel Is Nothing Then Return
            m_AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten
            m_ArtikelBaum.SetArtikelInStatus(m_AnsichtStatus)
            RefreshControlsStatus()
        Else
            Speichern()
        End If
        If nFocus AndAlso SubFormHolderMain.SubForm IsNot Nothing Then SubFormHolderMain.SubForm.Focus()
    End Sub

    ''' <summary>
    ''' Drops every change. A new article that was never saved is removed again.
    ''' </summary>
    Public Sub Funktionen2Click(ByVal nFocus As Boolean)
        If m_AnsichtStatus = ArtikeluebersichtStatus.Ansehen Then Return
        bsArt.CancelEdit()
        Dim War As ArtikeluebersichtStatus = m_AnsichtStatus
        DatenVerwerfen()
        If War = ArtikeluebersichtStatus.Anlegen AndAlso ArtikelCurrentArtikel IsNot Nothing Then
            ArtikelCurrentArtikel.Löschen(False)
            ArtikelCurrentArtikel = Nothing
            m_ArtikelBaum.LetzteSuchAuswahlAnzeigen()
        Else
            m_ArtikelBaum.SetBindingSourceArtikel(True)
            For Each Holder In {SubFormHolderKopf, SubFormHolderMain}
                Dim DetailForm = TryCast(Holder.SubForm, IArtikelDetailForm)
                If DetailForm IsNot Nothing Then DetailForm.RefreshAfterCancel()
            Next
            m_ArtikelBaum.SetArtikelInStatus(ArtikeluebersichtStatus.Ansehen)
        End If
        RefreshControlsStatus()
    End Sub

    ''' <summary>
    ''' Hands the open panels' edits to this form, then writes the article row and the section
    ''' tables the panels collected. Returns False when a write fails; the window stays in edit mode.
    ''' </summary>
    Public Function Speichern() As Boolean
        Validate()
        For Each Holder In {SubFormHolderKopf, SubFormHolderMain}
            Dim DetailForm = TryCast(Holder.SubForm, IArtikelDetailForm)
            If DetailForm IsNot Nothing Then DetailForm.SetDataChangesToMain()
        Next
        bsArt.EndEdit()
        For Each SqlRe In {ArtikelSqlRe, ArtikelSQLReVerpackEinh, ArtikelSQLReStaffelrabatte, ArtikelSQLReSonstWährung, ArtikelSQLRePreisgruppen, ArtikelSQLReBundle}
            If SqlRe IsNot Nothing AndAlso Not SqlRe.SaveChanges() Then Return False
        Next
        Dim Angelegt As Boolean = m_AnsichtStatus = ArtikeluebersichtStatus.Anlegen
        Dim Art As Artikel = ArtikelCurrentArtikel
        Dim Callback As DelArtikelAngelegt = m_ArtikelAngelegtCallback
        DatenVerwerfen()
        If Angelegt AndAlso Art IsNot Nothing Then
            Art.Nachlesen(True)
            ShowArtikel(Art)
            If Callback IsNot Nothing Then Callback.Invoke(Art)
        Else
            m_ArtikelBaum.SetArtikelInStatus(ArtikeluebersichtStatus.Ansehen)
        End If
        RefreshControlsStatus()
        Return True
    End Function

    ''' <summary>Back to viewing; the section tables are read anew next time.</summary>
    Private Sub DatenVerwerfen()
        m_AnsichtStatus = ArtikeluebersichtStatus.Ansehen
        m_ArtikelAngelegtCallback = Nothing
        ArtikelSQLReVerpackEinh = Nothing
        ArtikelSQLReStaffelrabatte = Nothing
        ArtikelSQLReSonstWährung = Nothing
        ArtikelSQLRePreisgruppen = Nothing
        ArtikelSQLReBundle = Nothing
    End Sub

    ''' <summary>Sets the buttons and the panels' editability to the current status.</summary>
    Public Sub RefreshControlsStatus()
        Dim Bearbeiten As Boolean = m_AnsichtStatus <> ArtikeluebersichtStatus.Ansehen
        btnFunktion.Text = If(Bearbeiten, "Speichern", "Bearbeiten")
        btnFunktion2.Enabled = Bearbeiten
        btnAnlegen.Enabled = Not Bearbeiten
        btnLöschen.Enabled = Not Bearbeiten
        pnlSuche.Enabled = Not Bearbeiten
        For Each Holder In {SubFormHolderKopf, SubFormHolderMain}
            Dim Frm = TryCast(Holder.SubForm, EvrovanForm)
            If Frm IsNot Nothing AndAlso Frm.EvrovanFormControlsEnabledSetzen Then Frm.EvrovanFormContorlsEnabledOption.ControlsEnabled = Bearbeiten
        Next
    End Sub
#End Region

    ''' <summary>The tree settings live in the registry (program settings); they are read again.</summary>
    Public Sub OpenEinstellungen()
        m_ArtikelBaum.LoadVorgabewerte()
        m_ArtikelBaum.LetzteSuchAuswahlAnzeigen()
    End Sub

#Region "Properties"
    Public ReadOnly Property ArtikelBaum As ArtikelBaum
        Get
            Return m_ArtikelBaum
        End Get
    End Property

    Public Property AnsichtStatus As ArtikeluebersichtStatus
        Get
            Return m_AnsichtStatus
        End Get
        Set(value As ArtikeluebersichtStatus)
            m_AnsichtStatus = value
        End Set
    End Property

    ''' <summary>The Artikel row of the shown article; bsArt is bound to its table.</summary>
    Public Property ArtikelSqlRe As SqlConnectResult
    Public Property ArtikelSQLReVerpackEinh As SqlConnectResult
    Public Property ArtikelSQLReStaffelrabatte As SqlConnectResult
    Public Property ArtikelSQLReSonstWährung As SqlConnectResult
    Public Property ArtikelSQLRePreisgruppen As SqlConnectResult
    Public Property ArtikelSQLReBundle As SqlConnectResult
    Public Property ArtikelCurrentArtikel As Artikel
    ''' <summary>Order process that orders from this window go into (0: none).</summary>
    Public Property DestBestVorgangNr As Long
    Public Property SucheAbbrechenClicked As Boolean
    Public Property UngenaueSuche As Boolean
#End Region

End Class
