' Shows a modal single-line input dialog and returns what was typed. Each static Show variant
' builds a fresh box, lets Init fill the label, title and prefilled suggestion, blocks in
' ShowDialog and then reads Result. The button handlers decide Result: OK stores the field text
' and Abbrechen stores the suggestion text. The FormClosed handler turns every close other than OK
' into Cancel, so callers see only OK or Cancel.
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen


Public Class EvrovanEingabeBoxCore
    Inherits EvrovanFormCore
    ''' <summary>
    ''' Holds the field text after OK or the suggestion after Abbrechen; it stays Nothing if the box
    ''' is closed another way, e.g. with the window close button.
    ''' </summary>
    Private m_Result As Object

    'Rückgabe der einzelnen Eingabefeldinhalte
    Public Shared Function Show(ByVal FeldBeschreibung As String, Optional ByVal Titel As String = "Bitte Wert eingeben", Optional vorschlagText As String = "") As Object
        Dim eibox As EvrovanEingabeBoxCore
        eibox = New EvrovanEingabeBoxCore(FeldBeschreibung, Titel, vorschlagText)
        eibox.ShowDialog()
        Return eibox.Result
    End Function

    Public Shared Function ShowPasswordEingabe(ByVal FeldBeschreibung As String, Optional ByVal Titel As String = "Bitte Wert eingeben", Optional vorschlagText As String = "") As Object
        Dim eibox As EvrovanEingabeBoxCore
        eibox = New EvrovanEingabeBoxCore(FeldBeschreibung, Titel, vorschlagText)
        ' Set before ShowDialog, which blocks until the box closes, so the masking is active while
        ' the user types.
        eibox.EingabeFeld.UseSystemPasswordChar = True
        eibox.ShowDialog()
        Return eibox.Result
    End Function

    'Rückgabe als EvrovanEingabeBoxCoreResult
    Public Shared Function Show_ResultDetailed(ByVal FeldBeschreibung As String, Optional ByVal Titel As String = "Bitte Wert eingeben", Optional vorschlagText As String = "") As EvrovanEingabeBoxCoreResult
        Dim eibox As EvrovanEingabeBoxCore
        eibox = New EvrovanEingabeBoxCore(FeldBeschreibung, Titel, vorschlagText)
        eibox.ShowDialog()
        ' Result is typed Object, so CStr converts it; DialogResult is read after closing and is
        ' OK or Cancel because of the FormClosed handler.
        Return New EvrovanEingabeBoxCoreResult(CStr(eibox.Result), eibox.DialogResult)
    End Function
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Init("Feld", "bitte wert eingeben", "")
    End Sub

    Public Sub New(ByVal feldbeschreibung As String, Optional ByVal titel As String = "bitte wert eingeben", Optional ByVal vorschlagText As String = "")
        MyBase.New()
        InitializeComponent()
        Init(feldbeschreibung, titel, vorschlagText)
    End Sub
    Protected Sub Init(ByVal feldbeschreibung As String, Optional ByVal titel As String = "bitte wert eingeben", Optional ByVal vorschlagText As String = "")
        Me.lblFeld.Text = feldbeschreibung
        Me.Text = titel
        ' The suggestion is stored first because both Feld.Text below and the Abbrechen handler
        ' read it back from this property.
        Me.VorschlagText = vorschlagText
        Me.Feld.Focus()
        PictureBox1.Image = My.Resources.help
        Feld.Text = Me.VorschlagText
    End Sub

    Private Sub EvrovanEingabeBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Abbrechen and the window close button leave DialogResult unset, so it is normalised to
        ' Cancel here.
        If DialogResult <> System.Windows.Forms.DialogResult.OK Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        m_Result = Feld.Text
        ' Set before Close so the FormClosed handler sees OK and leaves it unchanged.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()        
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Cancelling returns the original suggestion rather than the edited text; DialogResult is
        ' left for FormClosed to set to Cancel.
        m_Result = Me.VorschlagText
        Me.Close()
    End Sub

    Public ReadOnly Property Result() As Object
        Get
            Return m_Result
        End Get
    End Property

    Public Property EingabeFeld() As TextBox
        Get
            Return Me.Feld
        End Get
        Set(ByVal value As TextBox)
            Me.Feld = value
        End Set
    End Property

    Public Property VorschlagText() As String = ""

    'Rückgabeoption als EvrovanEingabeBoxCoreResult
    Public Class EvrovanEingabeBoxCoreResult
        Implements IEvrovanEingabeBoxCoreResult

        Public Sub New(ByVal nResultText As String, ByVal nDialogResult As DialogResult)
            Me.ResultText = nResultText
            Me.DialogResult = nDialogResult
        End Sub

        ''' <summary>
        ''' Gibt den Formularinhalt zurück, wenn die Form mit OK beendet wurde,
        ''' andernfalls den Vorschlagtext (Abbrechen) bzw. eine leere Zeichenfolge
        ''' </summary>
        Public Property ResultText As String Implements IEvrovanEingabeBoxCoreResult.ResultText

        ''' <summary>
        ''' Gibt zurück auf welchem weg die Form geschlossen wurde (OK oder Abbruch)
        ''' </summary>
        Public Property DialogResult As System.Windows.Forms.DialogResult Implements IEvrovanEingabeBoxCoreResult.DialogResult
    End Class

End Class
