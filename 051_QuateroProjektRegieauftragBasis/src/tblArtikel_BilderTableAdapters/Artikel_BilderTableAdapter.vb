' Wraps one SqlDataAdapter whose select and insert commands share a single connection built from
' DBConnect. GetDataByHKZ_BestellNr sets the two select parameters and fills a new typed table,
' and Update writes rows through the insert command.
Imports System.Data.SqlClient

Namespace tblArtikel_BilderTableAdapters

    ''' <summary>
    ''' Reads the pictures of an article (by HKZ and order number) and adds new ones to Artikel_Bilder, on the connection of setting DBConnect.
    ''' </summary>
    Public Class Artikel_BilderTableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly m_Adapter As New SqlDataAdapter

        Public Sub New()
            ' The connection string is read here, at construction, so DBConnect has to be set
            ' before the adapter is created; a later change does not reach this instance.
            Dim con As New SqlConnection(My.MySettings.Default.DBConnect)
            m_Adapter.SelectCommand = New SqlCommand("SELECT ID, HKZ, BestellNummer, BildTyp, Dateiname FROM Artikel_Bilder WHERE HKZ = @HKZ AND BestellNummer = @BestellNummer", con)
            m_Adapter.SelectCommand.Parameters.Add("@HKZ", SqlDbType.VarChar)
            m_Adapter.SelectCommand.Parameters.Add("@BestellNummer", SqlDbType.VarChar)
            m_Adapter.InsertCommand = New SqlCommand("INSERT INTO Artikel_Bilder (HKZ, BestellNummer, BildTyp, Dateiname) VALUES (@HKZ, @BestellNummer, @BildTyp, @Dateiname)", con)
            ' Size 0 with a source column: when Update runs, each parameter takes its value from
            ' the row's column of that name.
            m_Adapter.InsertCommand.Parameters.Add("@HKZ", SqlDbType.VarChar, 0, "HKZ")
            m_Adapter.InsertCommand.Parameters.Add("@BestellNummer", SqlDbType.VarChar, 0, "BestellNummer")
            m_Adapter.InsertCommand.Parameters.Add("@BildTyp", SqlDbType.Int, 0, "BildTyp")
            m_Adapter.InsertCommand.Parameters.Add("@Dateiname", SqlDbType.NVarChar, 0, "Dateiname")
        End Sub

        Public Function GetDataByHKZ_BestellNr(ByVal HKZ As String, ByVal BestellNr As String) As tblArtikel_Bilder.Artikel_BilderDataTable
            ' A Nothing argument is sent as DBNull, and an equality test against NULL matches no
            ' row, so the result is then empty.
            m_Adapter.SelectCommand.Parameters("@HKZ").Value = If(HKZ, CObj(DBNull.Value))
            m_Adapter.SelectCommand.Parameters("@BestellNummer").Value = If(BestellNr, CObj(DBNull.Value))
            Dim table As New tblArtikel_Bilder.Artikel_BilderDataTable
            m_Adapter.Fill(table)
            Return table
        End Function

        Public Function Update(ByVal dataTable As tblArtikel_Bilder.Artikel_BilderDataTable) As Integer
            ' The adapter has an insert command only; DataAdapter.Update runs it for each added
            ' row and returns the number of rows affected.
            Return m_Adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then m_Adapter.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
