' Detail form of the customer info system that shows one letter (KISBrief): its address, reference
' data and an RTF preview. The constructor stores an optional main form and tree provider, and
' routes mouse-downs to a right-click menu. ShowBrief stores the letter that both the button and
' the popup's "Brief anzeigen" item act on. Until ShowBrief has accepted a letter, those actions
' do nothing.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.KundenInfoSystem.Allgemein


Public Class KISDetailBrief
    Inherits EvrovanForm
    Implements IKISDetailForm

    Private _Brief As KISBrief
    Public Property Brief() As Quatero.KundenInfoSystem.KISBrief
        Get
            Return _Brief
        End Get
        Set(ByVal value As Quatero.KundenInfoSystem.KISBrief)
            _Brief = value
        End Set
    End Property
    Private _MainForm As IBaumKISMainForm
    Public Property MainForm() As Quatero.KundenInfoSystem.Allgemein.IBaumKISMainForm
        Get
            Return _MainForm
        End Get
        Set(ByVal value As Quatero.KundenInfoSystem.Allgemein.IBaumKISMainForm)
            _MainForm = value
        End Set
    End Property
    Private _KISBaum As KISBaumProvider
    Public Property KISBaum() As KISBaumProvider
        Get
            Return _KISBaum
        End Get
        Set(ByVal value As KISBaumProvider)
            _KISBaum = value
        End Set
    End Property

    Public Sub New()
        ' Passes Nothing for both arguments, so no help context is set, and the context menu and
        ' letter display stay inactive because both check KISBaum.
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal MainForm As IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.MainForm = MainForm
        If Me.MainForm IsNot Nothing Then
            Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KIS
        End If

        Me.KISBaum = KISBaum

        EvrovanFormMouseDownEnabled = True
        ' Sends mouse-downs on the form to Form_MouseDown, which builds the context menu.
        EvrovanFormMouseDownOption.MouseDownEvent = New System.Windows.Forms.MouseEventHandler(AddressOf Form_MouseDown)

    End Sub

    Public Sub ShowBrief(ByVal Brief As KISBrief)
        ' A Nothing letter or a BriefID of 0 or less is ignored, and any letter shown before stays
        ' on screen.
        If Not Brief Is Nothing AndAlso Brief.BriefID > 0 Then
            Me.Brief = Brief
            ' Nachlesen runs before any field is copied, so the controls show the object's state
            ' as it leaves it.
            Me.Brief.Nachlesen()

            ' Brief here is the parameter, the same object just stored in Me.Brief.
            KisHeaderLabel1.Text = "          " & "Brief " & Me.Brief.BriefID & " vom " & Brief.Datum.ToShortDateString

            txtAnrede.Text = Me.Brief.Anrede
            txtName1.Text = Me.Brief.Name1
            txtName2.Text = Me.Brief.Name2
            txtName3.Text = Me.Brief.Name3
            txtzuHänden.Text = Me.Brief.zuHänden
            txtStraße.Text = Me.Brief.Straße
            txtLand.Text = Me.Brief.Land
            txtPLZ.Text = Me.Brief.PLZ
            txtOrt.Text = Me.Brief.Ort
            txtTel.Text = Me.Brief.Tel
            txtFax.Text = Me.Brief.Fax
            txteMail.Text = Me.Brief.eMail

            txtRegieVorgang.Text = Me.Brief.RegieVorgang
            txtBestellVorgang.Text = Me.Brief.BestellVorgang
            txtProjektVorgang.Text = Me.Brief.ProjektVorgang

            txtDatum.Text = Me.Brief.GetDatumFormatted
            txtBetreff.Text = Me.Brief.Betreff
            txtSachbearbeiter.Text = Me.Brief.Sachbearbeiter
            txtUnsereNachricht.Text = Me.Brief.GetUnsereNachrichtVomFormatted
            txtIhreNachricht.Text = Me.Brief.GetIhreNachrichtVomFormatted
            txtUZeichen.Text = Me.Brief.UnserZeichen
            txtIZeichen.Text = Me.Brief.IhrZeichen

            txtVorschauRTF.Rtf = Me.Brief.RTF

        End If
    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only the right button opens the menu. The provider adds its own entries after the
        ' letter's item.
        If e.Button = MouseButtons.Right AndAlso Not KISBaum Is Nothing Then
            Dim popUpMenue As New PopUp(Me)
            popUpMenue.AddItem("Brief anzeigen", "Brief", AddressOf popUp_BriefAnzeigen_Click)
            KISBaum.CreatePopUpMenue(popUpMenue)
        End If
    End Sub

    ''' <summary>
    ''' Wired to btnBriefAnzeigen despite its name, and shares BriefAnzeigen with the popup item.
    ''' </summary>
    Private Sub btnTerminAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBriefAnzeigen.Click
        BriefAnzeigen()
    End Sub

    Private Sub BriefAnzeigen()
        ' Opening the letter requires KundenNr > 0, not BriefID, so a letter with no customer
        ' number is never opened.
        If Not KISBaum Is Nothing AndAlso Not Brief Is Nothing AndAlso Brief.KundenNr > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Brief.ShowBrief()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Protected Sub popUp_BriefAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        BriefAnzeigen()
    End Sub

End Class
