' Shows a modal dialog that asks for one text value and remembers which dialog keys the user has
' confirmed with "OK für alle". Show or Show_ResultDetailed builds the box, and the constructor
' runs Init. Init fills the label, the title and the suggested text. If the key is already in the
' shared UsedFormKeys collection, Init confirms the box at once, and the Show methods call
' ShowDialog only if the box is not disposed. The OK button, the OK-all button and the cancel
' button each store a value in m_Result before closing, and FormClosed turns every result other
' than OK into Cancel.
Partial Public Class EvrovanEingabeBoxStapel
    Inherits EvrovanForm

#Region "Variablen"

#Region "Modul-Variablen"
    ''' <summary>
    ''' Holds the text from Feld after OK and VorschlagText after the cancel button. It stays
    ''' Nothing if the window is closed any other way.
    ''' </summary>
    Private m_Result As Object
#End Region

#End Region

#Region "Beziehungen"

#End Region


#Region "Funktionen"
    ''' <summary>
    ''' The key is the form name plus the short date, "|" and the long time, so two calls with the
    ''' same name in the same second give equal keys. A Nothing form gives just the date and time
    ''' part.
    ''' </summary>
    Public Shared Function CreateFormKey(ByVal ParentForm As Form) As String

        If ParentForm Is Nothing = True Then Return Date.Now.ToShortDateString + "|" + Date.Now.ToLongTimeString
        Return ParentForm.Name + Date.Now.ToShortDateString + "|" + Date.Now.ToLongTimeString

    End Function

    ''' <summary>
    ''' Works like the Form overload, with the name passed in directly; a Nothing name gives just
    ''' the date and time part.
    ''' </summary>
    Public Shared Function CreateFormKey(ByVal FormName As String) As String

        If FormName Is Nothing = True Then Return Date.Now.ToShortDateString + "|" + Date.Now.ToLongTimeString
        Return FormName + Date.Now.ToShortDateString + "|" + Date.Now.ToLongTimeString

    End Function

#Region "Ausgabe"
    ''' <summary>
    ''' The caller gets the Object from Result, which can be Nothing, so it should test for Nothing
    ''' before converting.
    ''' </summary>
    Public Shared Function Show(ByVal FormKey As String, ByVal FeldBeschreibung As String, Optional ByVal Titel As String = "Bitte Wert eingeben", Optional ByVal vorschlagText As String = "") As Object
        'Eingabe- box erzeugen und als Wert zurückgeben
        Dim _box As New EvrovanEingabeBoxStapel(FormKey, FeldBeschreibung, Titel, vorschlagText)
        'Initialisierung erfolgreich?
        If Not _box.IsDisposed Then
            _box.ShowDialog()
        End If
        'Rückgabe
        Return _box.Result
    End Function
    ''' <summary>
    ''' CStr of a Nothing Result gives Nothing, so ResultText is Nothing when the window was closed
    ''' without either button.
    ''' </summary>
    Public Shared Function Show_ResultDetailed(ByVal FormKey As String, ByVal FeldBeschreibung As String, Optional ByVal Titel As String = "Bitte Wert eingeben", Optional ByVal vorschlagText As String = "") As EvrovanEingabeBoxResult
        'Erzeugen und anzeigen
        Dim _box As New EvrovanEingabeBoxStapel(FormKey, FeldBeschreibung, Titel, vorschlagText)
        'Initialisierung erfolgreich?
        If Not _box.IsDisposed Then
            _box.ShowDialog()
        End If
        'Rückgabe
        Return New EvrovanEingabeBoxResult(CStr(_box.Result), _box.DialogResult)
    End Function

    Public Class EvrovanEingabeBoxResult
        Implements IEvrovanEingabeBoxResult

#Region "Parameterized Constructor"
        Public Sub New(ByVal nResultText As String, ByVal nDialogResult As DialogResult)
            Me.ResultText = nResultText
            Me.DialogResult = nDialogResult
        End Sub

#End Region

        Public Property ResultText As String _
        Implements IEvrovanEingabeBoxResult.ResultText

        Public Property DialogResult As System.Windows.Forms.DialogResult _
        Implements IEvrovanEingabeBoxResult.DialogResult

    End Class

#End Region

#End Region

#Region "Konstruktoren"
    ''' <summary>
    ''' Passes Nothing as the key, so the box only confirms itself at once if Nothing was stored in
    ''' UsedFormKeys.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.Init(Nothing, "Feld", "bitte wert eingeben", "")

    End Sub
    Sub New(ByVal FormKey As String, ByVal feldbeschreibung As String, Optional ByVal titel As String = "bitte wert eingeben", Optional ByVal vorschlagText As String = "")

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.Init(FormKey, feldbeschreibung, titel, vorschlagText)


    End Sub

    ''' <summary>
    ''' VorschlagText must be set before it is copied into Feld, and FormKey before the UsedFormKeys
    ''' test, because both steps read these properties.
    ''' </summary>
    Protected Sub Init(ByVal FormKey As String, ByVal feldbeschreibung As String, Optional ByVal titel As String = "bitte wert eingeben", Optional ByVal vorschlagText As String = "")

        Me.lblFeld.Text = feldbeschreibung
        Me.Text = titel
        Me.VorschlagText = vorschlagText
        Me.Feld.Focus()
        Me.PictureBox1.Image = My.Resources.help

        ' Feld Textbox Initialisierung
        Feld.Text = Me.VorschlagText

        'OKKey festlegen
        Me.FormKey = FormKey


        ' An earlier "OK für alle" with the same key confirms the box here with the suggested text
        ' before it is ever shown.
        If UsedFormKeys.Contains(FormKey) Then
            OK()
        End If

    End Sub

    ''' <summary>
    ''' Closing through the window frame leaves a result such as None, and this handler turns it
    ''' into Cancel, so callers only need to tell OK from Cancel.
    ''' </summary>
    Private Sub EvrovanEingabeBox_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Wenn Abbrechen
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then Me.DialogResult = Windows.Forms.DialogResult.Cancel


    End Sub
#End Region

#Region "Button-Ausgabe"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        OK()

    End Sub

    Private Sub btnOKAlle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOKAlle.Click

        ' The key is added before the box closes, so every later box built with an equal key
        ' confirms itself in Init.
        UsedFormKeys.Add(FormKey)
        Me.OK()

    End Sub

    Private Sub OK()

        m_Result = Feld.Text


        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' The cancel button returns the suggestion rather than Nothing, but DialogResult still
        ' ends up as Cancel through FormClosed.
        m_Result = VorschlagText
        Me.Close()
    End Sub

    ''' <summary>
    ''' This collection is shared by all instances for the life of the application, and no code here
    ''' removes a key.
    ''' </summary>
    Private Shared UsedFormKeys As New System.Collections.Specialized.StringCollection

    Private Property FormKey As String

#End Region


#Region "Eigenschaften"
    Public ReadOnly Property Result As Object
        Get
            Return m_Result
        End Get
    End Property

    Public Property EingabeFeld As TextBox
        Get
            Return Feld
        End Get
        Set(ByVal value As TextBox)
            ' Swapping the TextBox redirects the reads in Init and OK to the new control.
            Feld = value
        End Set
    End Property

    Public Property VorschlagText As String = ""
#End Region


End Class
