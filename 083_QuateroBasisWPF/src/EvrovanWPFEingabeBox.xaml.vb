' Shows a modal text-input dialog and turns the user's entry into a return value. Each shared Show
' method builds a window with its own view model and blocks in ShowDialog until the window closes.
' It then reads the outcome from that view model, so the result is only read after the dialog has
' ended. The nested result class carries the entered text together with the OK or Abort status,
' for callers that must tell an empty entry from a cancel.
Partial Public Class EvrovanWPFEingabeBox
    Inherits EvrovanWindow

    ''' <summary>
    ''' Returns the entered text on OK and an empty string otherwise, so a cancelled dialog and an
    ''' empty confirmed entry look the same to the caller.
    ''' </summary>
    Public Shared Function Show(ByVal FeldBeschreibung As String, Optional Titel As String = "Bitte Wert eingeben", Optional vorschlagText As String = "") As String
        Dim data_context = New EvrovanWPFEingabeBox(FeldBeschreibung, Titel, vorschlagText)
        data_context.ShowDialog()
        Return data_context.GetDialogResultString
    End Function

    ''' <summary>
    ''' Same flow as Show, but the view model is created in password mode, so the result comes from
    ''' the password box and not from the bound text.
    ''' </summary>
    Public Shared Function ShowPasswordEingabe(ByVal FeldBeschreibung As String, Optional Titel As String = "Bitte Wert eingeben", Optional vorschlagText As String = "") As String
        Dim data_context = New EvrovanWPFEingabeBox(FeldBeschreibung, Titel, vorschlagText, True)
        data_context.ShowDialog()
        Return data_context.GetDialogResultString
    End Function

    Public Class EvrovanWPFEingabeBoxResult
        Implements IEvrovanWpfEingabeBoxResult

        Public Sub New(ByVal nResultText As String, ByVal nDialogResult As System.Windows.Forms.DialogResult)
            ResultText = nResultText
            DialogResult = nDialogResult
        End Sub

        ''' <summary>
        ''' Ergebnis nach Dialog Ausgabe
        ''' </summary>
        Public Property ResultText As String Implements IEvrovanWpfEingabeBoxResult.ResultText
        ''' <summary>
        ''' DialogResult OK oder Abort
        ''' </summary>
        Public Property DialogResult As System.Windows.Forms.DialogResult Implements IEvrovanWpfEingabeBoxResult.DialogResult
    End Class

    ''' <summary>
    ''' ResultText is filled from the view model's Text whatever the outcome, so after a cancel it
    ''' can still hold the suggestion or the typed text; callers must check DialogResult.
    ''' </summary>
    Public Shared Function Show_ResultDetailed(ByVal FeldBeschreibung As String, Optional Titel As String = "Bitte Wert eingeben", Optional vorschlagText As String = "") As EvrovanWPFEingabeBoxResult
        Dim data_context = New EvrovanWPFEingabeBox(FeldBeschreibung, Titel, vorschlagText)
        data_context.ShowDialog()
        Return data_context.GetDialogResult
    End Function

    Public Sub New()
        Me.InitializeComponent()
        Me.DataContext = New EvrovanWPFEingabeBoxViewModel("Feld", "bitte wert eingeben")
    End Sub

    Sub New(ByVal feldbeschreibung As String, Optional titel As String = "bitte wert eingeben", Optional vorschlagText As String = "", Optional passwort As Boolean = False)
        Me.InitializeComponent()
        Me.DataContext = New EvrovanWPFEingabeBoxViewModel(feldbeschreibung, titel, vorschlagText, passwort)
    End Sub

    Public Function GetDialogResultString() As String
        Dim viewmodel = TryCast(Me.DataContext, EvrovanWPFEingabeBoxViewModel)
        If viewmodel IsNot Nothing AndAlso viewmodel.DialogResult = System.Windows.Forms.DialogResult.OK Then
            ' In password mode the value is taken straight from the txtPasswortBox control and not
            ' from the view model.
            If viewmodel.IsPasswort Then
                Return Me.txtPasswortBox.Password
            Else
                Return viewmodel.Text
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing only when DataContext is not an EvrovanWPFEingabeBoxViewModel.
    ''' </summary>
    Public Function GetDialogResult() As EvrovanWPFEingabeBoxResult
        Dim ret As EvrovanWPFEingabeBoxResult = Nothing
        Dim viewmodel = TryCast(Me.DataContext, EvrovanWPFEingabeBoxViewModel)
        If viewmodel IsNot Nothing Then
            ret = viewmodel.GetDialogResult()
        End If
        Return ret
    End Function

End Class
