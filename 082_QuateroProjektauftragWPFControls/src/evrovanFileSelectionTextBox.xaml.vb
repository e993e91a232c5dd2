' A WPF user control that pairs a text box with a button that opens a file dialog. Dateiname,
' Filter and ShowSaveDialog are dependency properties. The click handler reads ShowSaveDialog to
' choose a save or an open dialog and passes Filter to it. On confirmation it writes the chosen
' path through the Dateiname setter, which also copies it into TextBoxDateiname. The constructor
' makes the control its own DataContext so its XAML can bind to these properties.
Imports Microsoft.Win32
 
Partial Public Class evrovanFileSelectionTextBox

    Public Shared ReadOnly DateinameProperty As DependencyProperty = DependencyProperty.Register("Dateiname", GetType(String), GetType(evrovanFileSelectionTextBox))


    Public Shared ReadOnly FilterProperty As DependencyProperty = DependencyProperty.Register("Filter", GetType(String), GetType(evrovanFileSelectionTextBox))

    Public Shared ReadOnly ShowSaveDialogProperty As DependencyProperty = DependencyProperty.Register("ShowSaveDialog", GetType(Boolean), GetType(evrovanFileSelectionTextBox))


    Public Property Dateiname() As String
        Get
            Return DirectCast(Me.GetValue(DateinameProperty), String)
        End Get
        Set(ByVal value As String)
            ' WPF bindings write through SetValue and skip this setter, so the text box copy below
            ' only happens for code assignments such as the dialog result.
            Me.SetValue(DateinameProperty, value)
            Try
                Me.TextBoxDateiname.Text = value
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property Filter() As String
        Get
            Return DirectCast(Me.GetValue(FilterProperty), String)
        End Get
        Set(ByVal value As String)
            Me.SetValue(FilterProperty, value)
        End Set
    End Property

    Public Property ShowSaveDialog() As Boolean
        Get
            Return DirectCast(Me.GetValue(ShowSaveDialogProperty), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me.SetValue(ShowSaveDialogProperty, value)
        End Set
    End Property


    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnSelectFile.Click
        If Me.ShowSaveDialog Then
            Dim dlg As New Microsoft.Win32.SaveFileDialog

            dlg.Filter = Me.Filter
            ' ShowDialog returns a nullable Boolean. Cancelling gives False and leaves Dateiname
            ' unchanged.
            If dlg.ShowDialog Then
                Me.Dateiname = dlg.FileName
            End If
        Else
            Dim dlg As New Microsoft.Win32.OpenFileDialog

            dlg.Filter = Me.Filter
            If dlg.ShowDialog Then
                Me.Dateiname = dlg.FileName
            End If

        End If

    End Sub


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.DataContext = Me
    End Sub

End Class
