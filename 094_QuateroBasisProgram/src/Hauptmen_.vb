' Main menu form that fills its fixed set of placeholder buttons from a menu configuration, shows
' how many web service messages exist and starts a WCF server on load, then stops it on close.
' Each filled button keeps its configuration entry in Tag, and the shared click handler passes
' that entry on to the module opener. The shared CurrentEvrovanBasisProgMain points at this form
' while the server runs and is cleared again when the form closes.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF

Public Class Hauptmenü
    Inherits EvrovanForm

    ''' <summary>
    ''' Stays Nothing when the parameterless constructor is used, and button clicks then open
    ''' nothing.
    ''' </summary>
    Private m_ModulAufrufe As ModulAufrufe

    Private m_Server As EvrovanWCFCommunication.Server(Of IEvrovanBasisProgService)

    ''' <summary>
    ''' Set in StartEvrovanBasisProgServer and cleared in StopEvrovanBasisProgServer.
    ''' </summary>
    Public Shared CurrentEvrovanBasisProgMain As Hauptmenü

    Public Sub New()
        ' Chains to the main constructor with no module opener.
        Me.New(Nothing)
    End Sub

    Public Sub New(nModulAufrufe As ModulAufrufe)
        InitializeComponent()
        m_ModulAufrufe = nModulAufrufe
    End Sub

    Private Sub Hauptmenü_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFormOptions()
        RefreshLinkInformation()
        StartEvrovanBasisProgServer()
    End Sub

    Private Sub Hauptmenü_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        StopEvrovanBasisProgServer()
    End Sub

    Public Sub LoadFormOptions()
        ' The fixed position is applied only to an MDI child still at the origin, so a position
        ' that was already set is kept.
        If Me.MdiParent IsNot Nothing AndAlso Me.Location.X = 0 AndAlso Me.Location.Y = 0 Then Me.Location = New Point(303, 121)
        ' The registry value is read as a Win32 color integer, and the default applies when the
        ' setting is missing.
        Me.BackColor = System.Drawing.ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.EvrovanBasisProg, "Hauptmenüfarbe", 5913900))

        Dim tHauptmenüVerwaltung As New HauptmenüVerwaltung
        Dim lButtons As List(Of HauptmenüButton) = tHauptmenüVerwaltung.GetHauptmenüButtons

        ' i advances only when a Button takes an entry, so other controls in the panel use none.
        ' For example, 35 buttons and 30 entries fill the first 30 buttons in panel order and hide
        ' the other 5. Entries beyond the number of buttons are not used.
        Dim i As Integer
        For Each tControl As Control In FlowLayoutPanelButtons.Controls
            Dim tButton As Button = TryCast(tControl, Button)
            If tButton IsNot Nothing Then
                If i < lButtons.Count Then
                    Dim tHauptmenüButton As HauptmenüButton = lButtons(i)
                    tButton.Text = tHauptmenüButton.ButtonText
                    tButton.Image = App.Bilder.GetButtonImage(tHauptmenüButton.ButtonImageKey)
                    FlowLayoutPanelButtons.SetFlowBreak(tButton, tHauptmenüButton.Umbruch)
                    ' Both flags must be true for the button to show.
                    tButton.Visible = tHauptmenüButton.Visible AndAlso tHauptmenüButton.VisibleEinstellungen
                    ' The click handler reads this entry back from Tag.
                    tButton.Tag = tHauptmenüButton
                    i += 1
                Else
                    tButton.Visible = False
                End If
            End If
        Next
    End Sub

    Private Sub btnPosition_Click(sender As Object, e As EventArgs) Handles btnPosition35.Click, btnPosition34.Click, btnPosition33.Click, btnPosition32.Click, btnPosition31.Click, btnPosition30.Click, btnPosition9.Click, btnPosition8.Click, btnPosition7.Click, btnPosition6.Click, btnPosition5.Click, btnPosition4.Click, btnPosition3.Click, btnPosition2.Click, btnPosition29.Click, btnPosition28.Click, btnPosition27.Click, btnPosition26.Click, btnPosition25.Click, btnPosition24.Click, btnPosition23.Click, btnPosition22.Click, btnPosition21.Click, btnPosition20.Click, btnPosition19.Click, btnPosition18.Click, btnPosition16.Click, btnPosition15.Click, btnPosition17.Click, btnPosition14.Click, btnPosition13.Click, btnPosition12.Click, btnPosition11.Click, btnPosition10.Click, btnPosition1.Click
        Dim tButton As Button = TryCast(sender, Button)
        If tButton IsNot Nothing AndAlso m_ModulAufrufe IsNot Nothing Then
            ' Tag is cast back to the entry stored by LoadFormOptions.
            m_ModulAufrufe.OpenModul(CType(tButton.Tag, HauptmenüButton))
        End If
    End Sub

    'Link Wartungsvertrag/Informationen
    Private Sub LinkInformationen_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkInformationen.LinkClicked
        Dim tWebserviceMeldungen As New Quatero.Service.WebserviceMeldungen
        'einfach unterm Mauszeiger
        tWebserviceMeldungen.Left = MousePosition.X
        tWebserviceMeldungen.Top = MousePosition.Y
        tWebserviceMeldungen.ShowDialog()
        ' The counts are read again after the dialog closes, because they may have changed while
        ' it was open.
        RefreshLinkInformation()
    End Sub

    Private Sub RefreshLinkInformation()
        ' With no messages, the link and the warning are hidden. With messages but none unread,
        ' the link shows plain text. With unread messages, the count is appended, so 3 unread
        ' gives "Informationen (3)", and the warning shows only when the newest unread warning
        ' text is not empty.
        Dim i As Integer = Quatero.Service.WebserviceManagerProvider.GetAnzahlMeldungen
        If i > 0 Then
            Me.LinkInformationen.Visible = True
            Dim iUngelesen As Integer = Quatero.Service.WebserviceManagerProvider.GetAnzahlUngelesenMeldungen
            If iUngelesen > 0 Then

                Me.LinkInformationen.Text = "Informationen (" & iUngelesen & ")"

                'Wenn Ungelesene Meldung mit Warnung
                Dim lNeusteUngeleseneWarnung As String = Quatero.Service.WebserviceManagerProvider.GetNeusteUngeleseneWarnung()
                If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(lNeusteUngeleseneWarnung) Then
                    BildMeldung.Visible = True
                    lblMeldung.Visible = True
                    Me.lblMeldung.Text = lNeusteUngeleseneWarnung
                Else
                    BildMeldung.Visible = False
                    lblMeldung.Visible = False
                End If
            Else
                Me.LinkInformationen.Text = "Informationen"
                BildMeldung.Visible = False
                lblMeldung.Visible = False
            End If
        Else
            Me.LinkInformationen.Visible = False
            BildMeldung.Visible = False
            lblMeldung.Visible = False
        End If
    End Sub

    'Server für die Vermittlung von Kommunikation zwischen AppService und Clients wie App
    Private Sub StartEvrovanBasisProgServer()
        ' MainServiceProvider is passed as the type that implements the service.
        m_Server = New EvrovanWCFCommunication.Server(Of IEvrovanBasisProgService)("EvrovanBasisProgMainService", GetType(MainServiceProvider))
        If m_Server.Start() Then
            Debug.Print(String.Format("EvrovanWCFCommunication.Server running on '{0}{1}'", m_Server.CurrentUri.ToString, m_Server.ServiceName))
        End If
        ' Assigned whether or not Start succeeded.
        CurrentEvrovanBasisProgMain = Me
    End Sub

    Private Sub StopEvrovanBasisProgServer()
        ' The guard covers a form that closes while m_Server is still unset.
        If m_Server IsNot Nothing Then
            If m_Server.Stop() Then
                Debug.Print(String.Format("EvrovanWCFCommunication.Server stopped '{0}{1}'", m_Server.CurrentUri.ToString, m_Server.ServiceName))
            End If
        End If
        CurrentEvrovanBasisProgMain = Nothing
    End Sub
End Class
