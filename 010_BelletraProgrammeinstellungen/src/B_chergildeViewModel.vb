' Keeps the host and online path for the Büchergilde connection as bindable strings and offers one
' command that resets both to fixed defaults.
Imports Quatero.Basis.WPF

Public Class BüchergildeViewModel
    Inherits ViewModelNotifyPropertyChanged

    Private _Host As String

    Public Property Host As String
        Get
            Return _Host
        End Get
        Set(ByVal value As String)
            If _Host Is value Then Exit Property
            SetAndNotify(_Host, value)
        End Set
    End Property
    Private _PfadOnline As String

    Public Property PfadOnline As String
        Get
            Return _PfadOnline
        End Get
        Set(ByVal value As String)
            If _PfadOnline Is value Then Exit Property
            SetAndNotify(_PfadOnline, value)
        End Set
    End Property
    Private _CmdStandardwerteSetzen As UiDelegateCommand

    ''' <summary>
    ''' Built lazily on first access and reused afterwards.
    ''' </summary>
    Public ReadOnly Property CmdStandardwerteSetzen As System.Windows.Input.ICommand
        Get
            If _CmdStandardwerteSetzen Is Nothing Then
                _CmdStandardwerteSetzen = New UiDelegateCommand(AddressOf StandardwerteSetzen)
            End If

            Return _CmdStandardwerteSetzen
        End Get
    End Property

    ''' <summary>
    ''' Assigns through the properties so the view is notified; Host gets the fixed server name and
    ''' PfadOnline the empty string.
    ''' </summary>
    Private Sub StandardwerteSetzen()
        Host = "bgo3.buechergilde.de"
        PfadOnline = ""

    End Sub
End Class
