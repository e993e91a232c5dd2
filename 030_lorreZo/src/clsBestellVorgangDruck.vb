Imports System.Data.SqlClient
Imports combit.ListLabel25

''' <summary>
''' The order to a supplier (Artikel_LieferantBestellungen): the order as "Vorgang", its positions
''' as "Details" in the order the caller sorts them by (a column of the positions), and the print
''' options of orders (clsBestDruckOptionen) as variables. Its template file comes from the form
''' setup (form ArtikelBestellungDruck); the designer shows the newest order.
''' </summary>
Friend Class clsBestellVorgangDruck
    Inherits clsDruckvorlage

    Private ReadOnly VorgangNr As Long
    Private ReadOnly Sortierung As String

    Public Sub New(ByVal VorgangNr As Long, ByVal VorlageNr As Integer, ByVal Sortierung As String)
        MyBase.New(RegistrierteDruckvorlagen.DruckFormnummern.ArtikelBestellungDruck, VorlageNr, "Bestellung", "$Daten$Formular\Bestellung.LST", LlProject.List)
        Me.VorgangNr = VorgangNr
        Me.Sortierung = Sortierung
    End Sub

    Public Overrides Function GetDataSet() As DataSet
        Return LoadDaten(VorgangNr)
    End Function

    Public Overrides Function GetDesignDataSet() As DataSet
        Dim cmd As SqlCommand = createSQLCommand()
        cmd.CommandText = "SELECT MAX(VorgangNr) FROM Artikel_LieferantBestellungen"
        Dim neueste = cmd.ExecuteScalar()
        Return LoadDaten(If(IsDBNull(neueste) OrElse neueste Is Nothing, 0, CLng(neueste)))
    End Function

    Private Function LoadDaten(ByVal Nr As Long) As DataSet
        DataMember = "Vorgang"
        Dim ds As New DataSet
        For Each t In {"Vorgang", "Details"}
            Dim cmd As SqlCommand = createSQLCommand()
            cmd.CommandText = "SELECT * FROM " & If(t = "Vorgang", "Artikel_LieferantBestellungen", "Artikel_LieferantBestellungen_Details") & " WHERE VorgangNr = @VorgangNr"
            cmd.Parameters.Add("@VorgangNr", SqlDbType.Int).Value = Nr
            Dim dt As New DataTable(t)
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            If t = "Details" AndAlso Not String.IsNullOrEmpty(Sortierung) AndAlso dt.Columns.Contains(Sortierung) Then
                dt.DefaultView.Sort = Sortierung
                dt = dt.DefaultView.ToTable(t)
            End If
            ds.Tables.Add(dt)
        Next
        ds.Relations.Add("VorgangDetails", ds.Tables("Vorgang").Columns("VorgangNr"), ds.Tables("Details").Columns("VorgangNr"), False)
        Dim optionen As New clsBestDruckOptionen
        optionen.LoadVariablen()
        objLL.Variables.Add("Optionen.PreiseDrucken", optionen.PreiseDrucken)
        objLL.Variables.Add("Optionen.BestellNrDrucken", optionen.BestellNrDrucken)
        objLL.Variables.Add("Optionen.RabattDrucken", optionen.RabattDrucken)
        objLL.Variables.Add("Optionen.AbsenderDrucken", optionen.AbsenderBeiBestellung)
        InsertFirmenDatenAsVariables(Belletra.Basis.Variables.GlobalVar.getFirmierung())
        Return ds
    End Function

End Class
