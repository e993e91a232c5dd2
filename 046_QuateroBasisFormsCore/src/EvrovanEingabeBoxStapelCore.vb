' Shows the same kind of modal input box as the single version, but lets a batch of boxes that
' share one form key be confirmed at once. CreateFormKey builds a key from a form name plus the
' current date and time, and callers pass that key to Show or Show_ResultDetailed. Pressing
' OK-for-all records the key in a process-wide shared list. Any later box built with a recorded
' key confirms itself inside Init with its suggestion text, and Show calls ShowDialog only while
' the box is not disposed.
Imports Quatero.Basis.Datentypen

Public Class EvrovanEingabeBoxStapelCore
    Inherits EvrovanFormCore
    ''' <summary>
    ''' Shared across all instances for the lifetime of the process, and nothing here removes a key,
    ''' so once OK-for-all is pressed for a key, each later box with that key is answered
    ''' automatically.
    ''' </summary>
    Private Shared UsedFormKeys As New System.Collections.Specialized.StringCollection
    Private m_Result As Object

    Public Shared Function CreateFormKey(ByVal ParentForm As Form) As String
        If ParentForm Is Nothing Then
            ' Without a parent form the key is only the date plus the time, so keys made in
            ' different seconds differ; a batch shares a key only when the caller creates it once
            ' and passes the same string to each box.
            Return Date.Now.ToShortDateString & "|" & Date.Now.ToLongTimeString
        Else
            ' For a parent named frmImport the key reads frmImport, then the short date, a bar,
            ' then the long time, with no separator between the name and the date.
            Return ParentForm.Name & Date.Now.ToShortDateString & "|" & Date.Now.ToLongTimeString
        End If
    End Function

    Public Shared Function CreateFormKey(ByVal FormName As String) As String
        If FormName Is Nothing Then
            Return Date.Now.ToShortDateString & "|" & Date.Now.ToLongTimeString
        Else
            Return FormName & Date.Now.ToShortDateString & "|" & Date.Now.ToLongTimeString
        End If
    End Function

    'Rückgabe der einzelnen Eingabefeldinhalte
    Public Shared Function Show(ByVal FormKey As String, ByVal FeldBeschreibung As String, Optional ByVal Titel As String = "Bitte Wert eingeben", Optional vorschlagText As String = "") As Object
        Dim eibox As EvrovanEingabeBoxStapelCore
        eibox = New EvrovanEingabeBoxStapelCore(FormKey, FeldBeschreibung, Titel, vorschlagText)

        'wenn Formular nicht bereits durch Indexierung als Abgearbeitet gilt
        If eibox.IsDisposed = False Then
            eibox.ShowDialog()
        End If
        ' For an auto-confirmed box this is the suggestion text, which OK stored inside Init.
        Return eibox.Result
    End Function

    'Rückgabe als EvrovanEingabeBoxCoreResult
    Public Shared Function Show_ResultDetailed(ByVal FormKey As String, ByVal FeldBeschreibung As String, Optional ByVal Titel As String = "Bitte Wert eingeben", Optional vorschlagText As String = "") As EvrovanEingabeBoxCoreResult
        Dim eibox As EvrovanEingabeBoxStapelCore
        eibox = New EvrovanEingabeBoxStapelCore(FormKey, FeldBeschreibung, Titel, vorschlagText)

        'wenn Formular nicht bereits durch Indexierung als Abgearbeitet gilt
        If eibox.IsDisposed = False Then
            eibox.ShowDialog()
        End If
        Return New EvrovanEingabeBoxCoreResult(CStr(eibox.Result), eibox.DialogResult)
    End Function


    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Passes Nothing as the key; a box built this way auto-confirms only if an earlier
        ' default-constructed box stored Nothing through OK-for-all.
        Init(Nothing, "Feld", "bitte wert eingeben", "")
    End Sub

    Public Sub New(ByVal FormKey As String, ByVal feldbeschreibung As String, Optional ByVal titel As String = "bitte wert eingeben", Optional ByVal vorschlagText As String = "")
        MyBase.New()
        InitializeComponent()
        Init(FormKey, feldbeschreibung, titel, vorschlagText)
    End Sub
    Protected Sub Init(ByVal FormKey As String, ByVal feldbeschreibung As String, Optional ByVal titel As String = "bitte wert eingeben", Optional ByVal vorschlagText As String = "")
        Me.lblFeld.Text = feldbeschreibung
        Me.Text = titel
        Me.VorschlagText = vorschlagText
        Me.Feld.Focus()
        PictureBox1.Image = My.Resources.help
        ' Feld.Text must hold the suggestion before the key check below, because OK copies
        ' Feld.Text into the result.
        Feld.Text = Me.VorschlagText
        Me.FormKey = FormKey
        ' The parameter is checked rather than the property; on a match the box is closed with OK
        ' during construction, before it is ever shown.
        If UsedFormKeys.Contains(FormKey) = True Then
            Me.OK()
        Else
            'ZeigeForm
        End If
    End Sub

    Private Sub EvrovanEingabeBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If DialogResult <> System.Windows.Forms.DialogResult.OK Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.OK()
    End Sub

    Private Sub btnOKAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKAlle.Click
        ' Recorded before closing so that later boxes created with the same key skip the dialog;
        ' repeated entries make no difference because the list is only queried with Contains.
        UsedFormKeys.Add(Me.FormKey)
        Me.OK()
    End Sub

    ''' <summary>
    ''' Shared by both OK buttons and by the auto-confirm in Init; DialogResult is set before Close
    ''' so FormClosed keeps OK.
    ''' </summary>
    Private Sub OK()
        m_Result = Feld.Text
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Cancelling returns the suggestion and does not record the key, so later boxes of the
        ' batch are still shown.
        m_Result = Me.VorschlagText
        Me.Close()
    End Sub

    Private Property FormKey As String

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
