' Code-behind that loads the Warengruppen table once in the constructor and binds it to the WarGr7
' and WarGr19 selectors. It also has the Alt+C shortcut found in the other FTP views, which flips
' PasswortSichtbar on the FTP_AnabelViewModel in DataContext and then focuses the other of psw and
' pswtxt.
Imports System.Windows.Input

''' <summary>
''' Interaktionslogik für FTP_BridaVioView.xaml
''' </summary>
Partial Public Class FTP_BridaVioView
    Inherits Schnittstellen.VorgabeViewControl
    ''' <summary>
    ''' Keeps the query result whose DataTable backs both selectors.
    ''' </summary>
    Private objBridaVio As Quatero.Basis.Datenbank.SqlConnectResult

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        objBridaVio = Quatero.Basis.Datenbank.SQLConnect.GetDataEdit("SELECT Warengruppen.Warengruppe, Warengruppen.Bezeichnung, Warengruppen.Maskenart FROM Warengruppen ORDER BY Warengruppen.Warengruppe;")
        ' If the query returns Nothing, both selectors are left without items.
        If Not objBridaVio Is Nothing Then
            WarGr7.ItemsSource = objBridaVio.DataTable.DefaultView
            WarGr7.DisplayMemberPath = "Bezeichnung"
            WarGr7.SelectedValuePath = "Warengruppe"

            ' Both selectors share one DefaultView, so a sort or filter set on it shows in both.
            ' Each selector displays Bezeichnung and yields Warengruppe as its SelectedValue.
            WarGr19.ItemsSource = objBridaVio.DataTable.DefaultView
            WarGr19.DisplayMemberPath = "Bezeichnung"
            WarGr19.SelectedValuePath = "Warengruppe"
        End If

    End Sub

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar
                Me.pswtxt.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar
                Me.psw.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
