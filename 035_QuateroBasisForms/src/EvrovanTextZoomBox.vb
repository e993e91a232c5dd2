''' <summary>
''' A modal text box for showing or editing a string. The shared Show method builds the form, waits
''' for it to close and returns Result. OK returns the edited text. Cancel or closing the window
''' returns the text the box was opened with, because FormClosed replaces a missing result with the
''' stored original.
''' </summary>
Public Class EvrovanTextZoomBox

    Private m_Result As String
    Private m_Text As String

    ''' <summary>
    ''' Blocks until the dialog closes. The caller always gets a string back and never has to check
    ''' how the box was closed.
    ''' </summary>
    Public Shared Function Show(ByVal nText As String, Optional ByVal nTitel As String = vbNullString, Optional ByVal nReadOnly As Boolean = False) As String
        Dim MyBox As EvrovanTextZoomBox = New EvrovanTextZoomBox(nText, nTitel, nReadOnly)
        MyBox.ShowDialog()
        Return MyBox.Result
    End Function

    Public Sub New(ByVal nText As String, Optional ByVal nTitel As String = vbNullString, Optional ByVal nReadOnly As Boolean = False)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        If Not nTitel Is Nothing Then
            Me.Text = nTitel
        End If

        m_Text = nText
        txtEingabetext.ReadOnly = nReadOnly
        txtEingabetext.Text = nText

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        txtEingabetext.Focus()
    End Sub

    ''' <summary>
    ''' Runs after every way of closing. A result still Nothing, left that way by Cancel or the
    ''' window's close button, falls back to the original text.
    ''' </summary>
    Private Sub EvrovanTextZoomBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If m_Result Is Nothing Then
            m_Result = m_Text
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        m_Result = txtEingabetext.Text
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Clearing the result here leaves FormClosed to put back the original text.
        m_Result = Nothing
        Me.Close()
    End Sub

    Public ReadOnly Property Result As String
        Get
            Return m_Result
        End Get
    End Property
End Class
