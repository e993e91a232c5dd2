' Modal input dialog that asks for a single text value under a caption and title, optionally
' prefilled with a suggestion. The shared Show helpers build a dialog, run it with ShowDialog and
' read its outcome after it closes. The constructors call InitializeComponent before Init, because
' Init writes into the designer-created label and text box. The OK button stores the typed text,
' the cancel button stores the suggestion, and the FormClosed handler turns every outcome other
' than OK into Cancel. Callers therefore see three cases: OK with the typed text, Cancel with the
' suggestion, or Cancel with an unset Result when the window is closed without either button.
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Public Class EvrovanEingabeBox

    Private m_Result As Object

#Region "Eingabe falls ein Technisches Sprachziel"

    Public Shared Function Show(ByVal FeldBeschreibung As String,
                                Optional ByVal Titel As String = "Bitte Wert eingeben",
                                Optional ByVal vorschlagText As String = "") _
        As Object

        Dim neueDlg As New EvrovanEingabeBox(FeldBeschreibung, Titel, vorschlagText)
        neueDlg.ShowDialog()

        ' Result is Nothing when the window was closed without either button, so callers must
        ' handle Nothing as well as text.
        Return neueDlg.Result()

    End Function

    Public Shared Function ShowPasswordEingabe(ByVal FeldBeschreibung As String,
                                Optional ByVal Titel As String = "Bitte Wert eingeben",
                                Optional ByVal vorschlagText As String = "") _
        As Object

        Dim neueDlg As New EvrovanEingabeBox(FeldBeschreibung, Titel, vorschlagText)
        ' Only the display is masked; Result still returns the plain typed text.
        neueDlg.EingabeFeld.UseSystemPasswordChar = True
        neueDlg.ShowDialog()

        Return neueDlg.Result()

    End Function


    Public Shared Function Show_ResultDetailed(ByVal FeldBeschreibung As String,
                                Optional ByVal Titel As String = "Bitte Wert eingeben",
                                Optional ByVal vorschlagText As String = "") _
            As EvrovanEingabeBoxResult

        Dim neueDlg As New EvrovanEingabeBox(FeldBeschreibung, Titel, vorschlagText)

        neueDlg.ShowDialog()

        ' Pairs the text with the final DialogResult, so a caller can tell a cancelled suggestion
        ' from an accepted one even when both texts are equal. For example, the suggestion "abc"
        ' returned through cancel gives ResultText "abc" with DialogResult Cancel.
        Return New EvrovanEingabeBoxResult(CStr(neueDlg.Result()), neueDlg.DialogResult)

    End Function

#End Region '"Eingabe falls ein Technisches Sprachziel"

#Region " Konstruktoren, Destruktoren "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Init("Feld", "bitte wert eingeben", "")

    End Sub

    Public Sub New(ByVal feldbeschreibung As String,
           Optional ByVal titel As String = "bitte wert eingeben",
           Optional ByVal vorschlagText As String = "")

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Init(feldbeschreibung, titel, vorschlagText)

    End Sub

#End Region '" Konstruktoren, Destruktoren "

    Protected Sub Init(ByVal feldbeschreibung As String,
                       Optional ByVal titel As String = "bitte wert eingeben",
                       Optional ByVal vorschlagText As String = "")

        lblFeld.Text = feldbeschreibung
        Me.Text = titel

        ' VorschlagText is set before the text box is filled from it, so the prefilled text and
        ' the value returned on cancel are the same string.
        Me.VorschlagText = vorschlagText

        Feld.Focus()

        Me.PictureBox1.Image = My.Resources.help
        Me.Feld.Text = Me.VorschlagText

    End Sub

    Private Sub EvrovanEingabeBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If (Me.DialogResult <> System.Windows.Forms.DialogResult.OK) Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        m_Result = Feld.Text

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click

        ' Cancel returns the original suggestion rather than whatever the user typed, so the
        ' caller gets back the value it passed in.
        m_Result = Me.VorschlagText
        Me.Close()

    End Sub

    Public ReadOnly Property Result() As Object
        Get
            Result = m_Result
        End Get
    End Property

    Public Property EingabeFeld() As TextBox
        Get
            Return Feld
        End Get
        Set(ByVal EingabeFeld As TextBox)
            Feld = EingabeFeld
        End Set
    End Property

    Public Property VorschlagText As String = ""

#Region "  EvrovanEingabeBoxResult "

    Public Class EvrovanEingabeBoxResult
        Implements IEvrovanEingabeBoxResult

        Public Sub New(ByVal nResultText As String, ByVal nDialogResult As System.Windows.Forms.DialogResult)
            ResultText = nResultText
            DialogResult = nDialogResult
        End Sub

        Public Property ResultText As String Implements IEvrovanEingabeBoxResult.ResultText
        Public Property DialogResult As System.Windows.Forms.DialogResult Implements IEvrovanEingabeBoxResult.DialogResult

    End Class

#End Region

End Class
