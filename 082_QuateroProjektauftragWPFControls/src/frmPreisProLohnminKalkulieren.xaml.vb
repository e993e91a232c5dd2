' Window for calculating a price per wage minute. Its grid is bound to a model created with or
' without a given SQL connection, and the model receives the selection ListView. Button1 closes
' without saving, and Button2 saves the model's changes before closing.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis.WPF

''' <summary>
''' Interaktionslogik für frmPreisProLohnminKalkulieren.xaml
''' </summary>
Partial Public Class frmPreisProLohnminKalkulieren
    Inherits EvrovanWindow

    Private objMinutenModel As clsPreisProLohnminKalkModel

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        objMinutenModel = New clsPreisProLohnminKalkModel
        objMinutenModel.AuswahlListView = AuswahlListView
        AnzeigeGrid.DataContext = objMinutenModel
    End Sub


    Public Sub New(ByVal Con As SqlConnection)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        objMinutenModel = New clsPreisProLohnminKalkModel(Con)
        objMinutenModel.AuswahlListView = AuswahlListView
        AnzeigeGrid.DataContext = objMinutenModel
    End Sub

    Private Sub frmPreisProLohnminKalkulieren_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' A class handler acts on every TextBox in the application, not only this window, so
        ' focusing any text box selects its entire content.
        EventManager.RegisterClassHandler(GetType(TextBox), TextBox.GotFocusEvent, New RoutedEventHandler(AddressOf TextBox_GotFocus))
    End Sub

    Private Sub TextBox_GotFocus(sender As Object, e As RoutedEventArgs)
        Dim TB As TextBox = TryCast(sender, TextBox)
        If TB IsNot Nothing Then
            TB.SelectAll()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As RoutedEventArgs) Handles Button2.Click
        If objMinutenModel IsNot Nothing Then
            ' Saving happens before Close, so the changes are written while the window and its
            ' bindings still exist.
            objMinutenModel.Exec_cmdSaveChanges()
            Close()
        End If
    End Sub

End Class
