' Lets the user pick letterhead and letter-footer files and keeps the chosen paths as bindable
' properties. The view sets a new KopfFußViewModel as its own data context. A control bound to
' CmdDateiWaehlen passes "Briefkopf" or "Brieffuss" as the command parameter, and fw opens a file
' dialog and writes the selected path into the matching property, which notifies the UI.
Imports Quatero.Basis

Public Class KopfFußView

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.DataContext = New KopfFußViewModel()
    End Sub
End Class

Public Class KopfFußViewModel
    Inherits WPF.ViewModelNotifyPropertyChanged

    Private _CmdDateiWaehlen As WPF.UiDelegateCommand
    Public ReadOnly Property CmdDateiWaehlen As Windows.Input.ICommand
        Get
            ' Created on first read and then reused, so every binding gets the same command
            ' instance.
            If _CmdDateiWaehlen Is Nothing Then _CmdDateiWaehlen = New WPF.UiDelegateCommand(
                AddressOf fw
            )
            Return _CmdDateiWaehlen
        End Get
    End Property
    Private Sub fw(parameter As String)
        Dim ofd As New System.Windows.Forms.OpenFileDialog With {.Title = parameter & " Datei auswählen", .Filter = "*.wmf | *.wmf"}

        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim datei As String = ofd.FileName
            ' Any other parameter still opens the dialog but stores nothing, and cancelling the
            ' dialog leaves both paths unchanged.
            Select Case parameter
                Case "Briefkopf"
                    txtBriefKopfPfad = datei
                Case "Brieffuss"
                    txtBriefFussPfad = datei
            End Select
        End If
    End Sub

    Private _txtBriefFussPfad As String
    Public Property txtBriefFussPfad As String
        Get
            Return _txtBriefFussPfad
        End Get
        Set(value As String)
            ' The VB string = operator treats Nothing and "" as equal, so switching between them
            ' raises no notification.
            If _txtBriefFussPfad = value Then Return
            SetAndNotify(_txtBriefFussPfad, value, Function() txtBriefFussPfad)
        End Set
    End Property

    Private _txtBriefKopfPfad As String

    Public Property txtBriefKopfPfad As String
        Get
            Return _txtBriefKopfPfad
        End Get
        Set(value As String)
            If _txtBriefKopfPfad = value Then Return
            SetAndNotify(_txtBriefKopfPfad, value, Function() txtBriefKopfPfad)
        End Set
    End Property

End Class
