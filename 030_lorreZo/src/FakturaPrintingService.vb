Imports System.Data.SqlClient
Imports combit.ListLabel25

''' <summary>
''' Prints or shows an invoice process of the invoicing (KleinteilKopf with its positions
''' KleinteilElemente as "Details") in the invoice template (form Rechnung), as the article
''' screens ask for it by process number.
''' </summary>
Public Class FakturaPrintingService

    ''' <summary>Shows the process in the preview (Vorschau) or prints it; the window handle is the caller's.</summary>
    Public Sub VorschauVorgang(ByVal Vorschau As Boolean, ByVal VorgangNr As String, ByVal Handle As IntPtr)
        Dim Engine As FormAusdrucke = FormAusdrucke.getDruckengineObject()
        If Vorschau Then Engine.Preview(New clsFakturaVorgangDruck(CLng(VorgangNr))) Else Engine.Print(New clsFakturaVorgangDruck(CLng(VorgangNr)))
    End Sub

    ''' <summary>Prints the process; AnzahlKopien 0 = one print, 1 = two, ...</summary>
    Public Sub DruckeVorgang(ByVal VorgangNr As String, ByVal AnzahlKopien As Integer)
        FormAusdrucke.getDruckengineObject().Print(New clsFakturaVorgangDruck(CLng(VorgangNr)), AnzahlKopien)
    End Sub

    Private Class clsFakturaVorgangDruck
        Inherits clsDruckvorlage

        Private ReadOnly VorgangNr As Long

        Public Sub New(ByVal VorgangNr As Long)
            MyBase.New(RegistrierteDruckvorlagen.DruckFormnummern.Rechnung, "Rechnung", "$Daten$Formular\Rechnung.LST", LlProject.List)
            Me.VorgangNr = VorgangNr
        End Sub

        Public Overrides Function GetDataSet() As DataSet
            Return LoadDaten(VorgangNr)
        End Function

        Public Overrides Function GetDesignDataSet() As DataSet
            Dim cmd As SqlCommand = createSQLCommand()
            cmd.CommandText = "SELECT MAX(Nummer) FROM KleinteilKopf"
            Dim neueste = cmd.ExecuteScalar()
            Return LoadDaten(If(IsDBNull(neueste) OrElse neueste Is Nothing, 0, CLng(neueste)))
        End Function

        Private Function LoadDaten(ByVal Nr As Long) As DataSet
            DataMember = "Vorgang"
            Dim ds As New DataSet
            For Each t In {"Vorgang", "Details"}
                Dim cmd As SqlCommand = createSQLCommand()
                cmd.CommandText = If(t = "Vorgang", "SELECT * FROM KleinteilKopf WHERE Nummer = @Nr", "SELECT * FROM KleinteilElemente WHERE KopfNummer = @Nr ORDER BY LaufendeNummer")
                cmd.Parameters.Add("@Nr", SqlDbType.Int).Value = Nr
                Dim dt As New DataTable(t)
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
                ds.Tables.Add(dt)
            Next
            ds.Relations.Add("VorgangDetails", ds.Tables("Vorgang").Columns("Nummer"), ds.Tables("Details").Columns("KopfNummer"), False)
            InsertFirmenDatenAsVariables(Belletra.Basis.Variables.GlobalVar.getFirmierung())
            Return ds
        End Function
    End Class

End Class
