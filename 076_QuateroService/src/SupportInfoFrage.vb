''' <summary>
''' Modal dialog offering a yes, ask-tomorrow or no answer. Show builds it with an optional caption
''' for the No button, blocks until it closes and returns the button chosen.
''' </summary>
Public Class SupportInfoFrage

    Public Enum AntwortResultOption
        Ja
        MorgenFragen
        Nein
    End Enum

    ''' <summary>
    ''' Stays MorgenFragen when the dialog is closed without a button, for example through the
    ''' window's close box.
    ''' </summary>
    Public Property AntwortResult As AntwortResultOption = AntwortResultOption.MorgenFragen

    Public Shared Function Show(nButtonNeinText As String) As AntwortResultOption
        Dim F As New SupportInfoFrage(nButtonNeinText)
        F.ShowDialog()
        Return F.AntwortResult
    End Function

    Public Sub New()
        Me.New(Nothing)
    End Sub

    Public Sub New(nButtonNeinText As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Nothing keeps the designer's caption for the No button.
        If nButtonNeinText IsNot Nothing Then btnNein.Text = nButtonNeinText

    End Sub

    Private Sub SupportInfoFrage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub btnJa_Click(sender As Object, e As EventArgs) Handles btnJa.Click
        AntwortResult = AntwortResultOption.Ja
        Me.Close()
    End Sub

    Private Sub btnMorgenFragen_Click(sender As Object, e As EventArgs) Handles btnMorgenFragen.Click
        AntwortResult = AntwortResultOption.MorgenFragen
        Me.Close()
    End Sub

    Private Sub btnNein_Click(sender As Object, e As EventArgs) Handles btnNein.Click
        AntwortResult = AntwortResultOption.Nein
        Me.Close()
    End Sub

End Class
