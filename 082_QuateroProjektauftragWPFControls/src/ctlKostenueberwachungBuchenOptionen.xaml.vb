' Lets the user choose a cost centre, a booking date and whether cost monitoring is booked, and
' copies these into a clsBuchungEingrenzung. SetConnection must run first. It fills two
' cost-centre combo boxes from the Kostenstellen table, one sorted by number and one by
' description. Each box's selection handler writes the matching value into the other box, so both
' show the same cost centre. GetEingrenzungen reads the controls directly rather than the object
' set through Eingrenzung, which only serves as DataContext.
Imports System.Windows.Controls

Partial Public Class ctlKostenueberwachungBuchenOptionen

    Private objEingrenzung As clsBuchungEingrenzung

    Public Sub New()
        InitializeComponent()
    End Sub
    Public Property Eingrenzung() As clsBuchungEingrenzung
        Get
            Return objEingrenzung
        End Get
        Set(ByVal value As clsBuchungEingrenzung)
            objEingrenzung = value
            DataContext = Eingrenzung
        End Set
    End Property


    Public Sub SetConnection(ByVal Con As System.Data.SqlClient.SqlConnection)
        Dim DS As DataSet = Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.OpenDataset(Con, "SELECT KostenStelle, Bezeichnung FROM Kostenstellen ORDER BY KostenStelle")
        ' WPF refuses to set ItemsSource while Items still holds entries, so both lists are
        ' emptied first.
        KST.Items.Clear()
        KSTBez.Items.Clear()
        KST.ItemsSource = DS.Tables(0).DefaultView
        ' A second query gives the description box its own table, sorted by description.
        DS = Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.OpenDataset(Con, "SELECT KostenStelle, Bezeichnung FROM Kostenstellen ORDER BY Bezeichnung")
        KSTBez.ItemsSource = DS.Tables(0).DefaultView

    End Sub

    Public Sub GetEingrenzungen(ByVal E As clsBuchungEingrenzung)
        ' Value throws if the check box is in its indeterminate (null) state.
        E.KostenüberwachungBuchen = KostenüberwachungBuchen.IsChecked.Value
        E.KostenüberwachungKST = KST.Text
        ' CDate throws if the date text is empty or cannot be parsed as a date in the current
        ' culture.
        E.KostenüberwachungBuchungsDatum = CDate(Buchungsdatum.Text)
    End Sub

    Private Sub KSTBez_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles KSTBez.SelectionChanged
        Dim DRV As System.Data.DataRowView = TryCast(KSTBez.SelectedItem, System.Data.DataRowView)
        If DRV Is Nothing = False Then
            KST.Text = CStr(DRV("Kostenstelle"))
        End If
    End Sub

    Private Sub KST_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles KST.SelectionChanged
        Dim DRV As System.Data.DataRowView = TryCast(KST.SelectedItem, System.Data.DataRowView)
        If DRV Is Nothing = False Then
            KSTBez.Text = DRV("Bezeichnung").ToString
        End If
    End Sub

End Class
