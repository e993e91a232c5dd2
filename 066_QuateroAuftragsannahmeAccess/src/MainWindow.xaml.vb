Imports System.Windows
Imports Quatero.Auftragsannahme.Daten
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

''' <summary>
''' The order-intake window: the customer taken into the intake and the list of parked intakes
''' (KT_AuftragsAnnahme_Park). While it is open it serves IAuftragsannahmeService, the calls that
''' InteropStart hands on from the Access front end.
''' </summary>
Partial Public Class MainWindow

    Public Shared CurrentAuftragsannahmeMainWindow As MainWindow

    Private _Server As Server(Of IAuftragsannahmeService)

    Public ReadOnly Property Geparkt As New AuftragsannahmePark.KT_AuftragsAnnahme_ParkDataTable

    ''' <summary>The customer (address of group 1) of the intake; Nothing until one is taken in.</summary>
    Public Property Kunde As RechnungKunde.AdressenRow

    Private Sub MainWindow_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.Loaded
        DBConnect.SetDBConnectString(SqlConnect.GetConnectionString)
        GeparkteLaden()
        _Server = New Server(Of IAuftragsannahmeService)("AuftragsannahmeMainService", GetType(MainServiceProvider))
        If _Server.Start Then
            Debug.Print(String.Format("EvrovanWCFCommunication.Server running on '{0}{1}'", _Server.CurrentUri, _Server.ServiceName))
        End If
        CurrentAuftragsannahmeMainWindow = Me
    End Sub

    Private Sub MainWindow_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
        CurrentAuftragsannahmeMainWindow = Nothing
        If _Server IsNot Nothing Then _Server.Stop()
    End Sub

    Private Sub GeparkteLaden()
        Call New AuftragsannahmeParkTableAdapters.KT_AuftragsAnnahme_ParkTableAdapter().Fill(Geparkt)
        grdGeparkt.ItemsSource = Geparkt.DefaultView
    End Sub

    ''' <summary>Takes the customer with this number into the intake.</summary>
    Public Sub AdrNummerEinfuegen(ByVal AdrNr As Integer)
        Kunde = New RechnungKundeTableAdapters.AdressenTableAdapter().GetDataBySuchName(AdrNr).FirstOrDefault()
        lblKunde.Text = If(Kunde Is Nothing, "", Kunde.Nummer & " " & Kunde.SuchName)
    End Sub

    ''' <summary>Selects the parked intake with this ID; the list is read again first, as it may just have been parked.</summary>
    Public Sub SetGeparktinAuswahlByID(ByVal ID As Integer)
        GeparkteLaden()
        Dim Auftrag = Geparkt.FindByID(ID)
        grdGeparkt.SelectedItem = Geparkt.DefaultView.Cast(Of DataRowView).FirstOrDefault(Function(v) v.Row Is Auftrag)
        If grdGeparkt.SelectedItem IsNot Nothing Then grdGeparkt.ScrollIntoView(grdGeparkt.SelectedItem)
    End Sub

End Class
