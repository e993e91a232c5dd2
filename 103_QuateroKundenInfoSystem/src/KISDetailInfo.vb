' A customer info detail form that keeps an address, the main tree form and a tree provider, both
' passed in at construction. The constructor sets the main form's help context when a main form is
' given. It also routes the base form's mouse-down handling to Form_MouseDown. ShowAdresse stores
' only a non-null address. A right click passes a new popup to the tree provider when one is set.
Imports Quatero.KundenInfoSystem.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Forms

Public Class KISDetailInfo
    Inherits EvrovanForm
    Implements IKISDetailForm

    Private _Adresse As Adresse
    Private _MainForm As Quatero.KundenInfoSystem.Allgemein.IBaumKISMainForm
    Private _KISBaum As KISBaumProvider
    Private _CurrentAnzeigeAdressForm As Object

    Public Property Adresse As Adresse
        Get
            Return _Adresse
        End Get
        Set(ByVal value As Adresse)
            _Adresse = value
        End Set
    End Property

    Public Property MainForm As Quatero.KundenInfoSystem.Allgemein.IBaumKISMainForm
        Get
            Return _MainForm
        End Get
        Set(ByVal value As Quatero.KundenInfoSystem.Allgemein.IBaumKISMainForm)
            _MainForm = value
        End Set
    End Property

    Public Property KISBaum As KISBaumProvider
        Get
            Return _KISBaum
        End Get
        Set(ByVal value As KISBaumProvider)
            _KISBaum = value
        End Set
    End Property


    Public Sub New()
        ' With both references empty, no help context is set and right clicks produce no popup.
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal MainForm As Quatero.KundenInfoSystem.Allgemein.IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)
        MyBase.New()

        InitializeComponent()
        Me.MainForm = MainForm
        If Me.MainForm IsNot Nothing Then
            Me.MainForm.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        End If
        Me.KISBaum = KISBaum

        '===== MouseDown =====
        MyBase.EvrovanFormMouseDownEnabled = True
        ' Every mouse-down reaches Form_MouseDown, which reacts only to the right button.
        MyBase.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown
    End Sub

    Private Sub KISDetailInfo_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub


    Public Sub ShowAdresse(ByVal Adr As Adresse)
        ' A Nothing argument keeps the previously stored address.
        If Adr Is Nothing Then Exit Sub

        Me.Adresse = Adr

    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right Then
            If KISBaum IsNot Nothing Then
                ' The popup is created for this form and then handed to the provider's
                ' CreatePopUpMenue.
                Dim myPopUp As New Basis.Forms.PopUp(Me)
                KISBaum.CreatePopUpMenue(myPopUp)
            End If

        End If
    End Sub


End Class
