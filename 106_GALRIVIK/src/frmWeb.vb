''' <summary>
''' Shows a page in the embedded web browser, titled with its address, and can add a terms checkbox
''' and button. The button stays disabled until the box is checked. Clicking it copies the checkbox
''' state into AGBOK and closes the form, so a caller reads AGBOK after the form closes.
''' </summary>
Public Class frmWeb

    Private blnMitAGB As Boolean

    Private blnAGBOK As Boolean
    Public Property AGBOK As Boolean
        Get
            Return blnAGBOK
        End Get
        Set(ByVal value As Boolean)
            blnAGBOK = value
        End Set
    End Property

    Public Sub New(ByVal uri As Uri, Optional ByVal mitAGB As Boolean = False)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        webbrowser.Url = uri

        Me.Text = uri.OriginalString()
        webbrowser.Refresh()

        If mitAGB = True Then
            'AGB anzeigen
            ActivateAGB()
        Else
            'AGB nicht anzeigen
            DeactivateAGB()
        End If

    End Sub

    ''' <summary>
    ''' Same as the Uri constructor, but New Uri parses the string first and throws for text that is
    ''' not a valid absolute address.
    ''' </summary>
    Public Sub New(ByVal uriString As String, Optional ByVal mitAGB As Boolean = False)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Dim uri As New Uri(uriString)
        webbrowser.Url = uri

        Me.Text = uriString
        webbrowser.Refresh()

        If mitAGB = True Then
            'AGB anzeigen
            ActivateAGB()
        Else
            'AGB nicht anzeigen
            DeactivateAGB()
        End If
    End Sub

    Private Sub cmd_AGB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_AGB.Click
        AGBOK = check_AGBAccepted.Checked
        Me.Close()
    End Sub

    Private Sub ActivateAGB()
        blnMitAGB = True
        cmd_AGB.Visible = True
        check_AGBAccepted.Visible = True
        ' Height is 452 here versus 421 in DeactivateAGB. The button starts disabled until
        ' check_AGBAccepted_CheckedChanged enables it.
        webbrowser.Size = New Size(798, 452)
        cmd_AGB.Enabled = False
    End Sub

    Private Sub DeactivateAGB()
        blnMitAGB = False
        cmd_AGB.Visible = False
        check_AGBAccepted.Visible = False
        webbrowser.Size = New Size(798, 421)
    End Sub

    Private Sub check_AGBAccepted_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles check_AGBAccepted.CheckedChanged
        cmd_AGB.Enabled = check_AGBAccepted.Checked
    End Sub

    Private Sub btn_close_Click(ByVal sender As Object, ByVal e As EventArgs)
        check_AGBAccepted.Checked = False
    End Sub
End Class
