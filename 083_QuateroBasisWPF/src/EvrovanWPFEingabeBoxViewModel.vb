' Holds the state behind the input dialog: label, title, entered text, password flag and the
' outcome. The window binds to these properties and to the two commands. The OK command records OK
' and then closes the window passed to it, while the cancel command only closes it, so the outcome
' stays Abort unless OK was executed.
Imports System.Windows
Imports System.Windows.Input

Public Class EvrovanWPFEingabeBoxViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Starts as Abort and is set to OK only by Exec_CmdOK, so closing the window any other way
    ''' reports Abort.
    ''' </summary>
    Public DialogResult As System.Windows.Forms.DialogResult = System.Windows.Forms.DialogResult.Abort

    Sub New(ByVal _feldbeschreibung As String, Optional _titel As String = "bitte wert eingeben", Optional _vorschlagText As String = "", Optional _passwort As Boolean = False)
        Me.Feldbeschreibung = _feldbeschreibung
        Me.Titel = _titel
        Me.Text = _vorschlagText
        Me.IsPasswort = _passwort
    End Sub

    Public Function GetDialogResult() As EvrovanWPFEingabeBox.EvrovanWPFEingabeBoxResult
        Return New EvrovanWPFEingabeBox.EvrovanWPFEingabeBoxResult(Me.Text, Me.DialogResult)
    End Function

#Region "View Bindings"
    Public Property Feldbeschreibung As String
        Get
            Return m_Feldbeschreibung
        End Get
        Set(value As String)
            ' Equal values return early, so no change notification is raised when a binding writes
            ' back the same value.
            If object.Equals(m_Feldbeschreibung, value) Then Return
            SetAndNotify(m_Feldbeschreibung, value, Function() Feldbeschreibung)
        End Set
    End Property
    Private m_Feldbeschreibung As String

    Public Property Titel As String
        Get
            Return m_Titel
        End Get
        Set(value As String)
            If object.Equals(m_Titel, value) Then Return
            SetAndNotify(m_Titel, value, Function() Titel)
        End Set
    End Property
    Private m_Titel As String

    Public Property Text As String
        Get
            Return m_Text
        End Get
        Set(value As String)
            If object.Equals(m_Text, value) Then Return
            SetAndNotify(m_Text, value, Function() Text)
        End Set
    End Property
    Private m_Text As String

    Public Property IsPasswort As Boolean
        Get
            Return m_IsPasswort
        End Get
        Set(value As Boolean)
            If object.Equals(m_IsPasswort, value) Then Return
            SetAndNotify(m_IsPasswort, value, Function() IsPasswort)
        End Set
    End Property
    Private m_IsPasswort As Boolean

#End Region

#Region "Befehle"

    Public ReadOnly Property CmdOK As ICommand
        Get
            ' Created once on first access and reused, so every binding gets the same command
            ' instance.
            If Me.m_CmdOK Is Nothing Then
                Me.m_CmdOK = New UiDelegateCommand(AddressOf Exec_CmdOK)
            End If
            Return Me.m_CmdOK
        End Get
    End Property
    Private m_CmdOK As ICommand

    Public ReadOnly Property CmdAbbrechen As ICommand
        Get
            If Me.m_CmdAbbrechen Is Nothing Then
                Me.m_CmdAbbrechen = New UiDelegateCommand(AddressOf Exec_CmdAbbrechen)
            End If
            Return Me.m_CmdAbbrechen
        End Get
    End Property
    Private m_CmdAbbrechen As ICommand

    ''' <summary>
    ''' The parameter is typed as the dialog window, so the command must be given that window as its
    ''' parameter. The result is set before Close so it is already OK when ShowDialog returns to the
    ''' caller.
    ''' </summary>
    Private Sub Exec_CmdOK(ByVal _MainWindow As EvrovanWPFEingabeBox)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        _MainWindow.Close()
    End Sub

    Private Sub Exec_CmdAbbrechen(ByVal _MainWindow As EvrovanWPFEingabeBox)
        _MainWindow.Close()
    End Sub

#End Region

End Class
