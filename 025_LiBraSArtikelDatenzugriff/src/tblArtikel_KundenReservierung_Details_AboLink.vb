' Defines a small typed DataSet for the link from reservation positions to subscription positions,
' together with an adapter that reads and saves it. The table declares its four columns in code.
' Through NewRowFromBuilder and GetRowType it makes NewRow return the typed row, whose properties
' cast the column values. The adapter builds a fresh SqlDataAdapter on a fresh connection for each
' call, so no connection or command lives past a single read or save.
Imports System.Data.SqlClient

''' <summary>
''' Typed DataSet of Artikel_KundenReservierung_Details_AboLink: the subscription position
''' (AboVorgangNr, AboVorgangLfdNr) a reservation position (ResVorgangNr, ResLfdNr) was made for.
''' </summary>
Partial Public Class tblArtikel_KundenReservierung_Details_AboLink
    Inherits DataSet

    Public Sub New()
        ' The table starts empty; its rows come from the adapter's Fill or from
        ' NewArtikel_KundenReservierung_Details_AboLinkRow.
        Tables.Add(New Artikel_KundenReservierung_Details_AboLinkDataTable)
    End Sub

    Partial Public Class Artikel_KundenReservierung_Details_AboLinkDataTable
        Inherits TypedTableBase(Of Artikel_KundenReservierung_Details_AboLinkRow)

        Public Sub New()
            TableName = "Artikel_KundenReservierung_Details_AboLink"
            ' ResVorgangNr is the only text column; the other three hold Integer values.
            Columns.Add("ResVorgangNr", GetType(String))
            Columns.Add("ResLfdNr", GetType(Integer))
            Columns.Add("AboVorgangNr", GetType(Integer))
            Columns.Add("AboVorgangLfdNr", GetType(Integer))
        End Sub

        Public Function NewArtikel_KundenReservierung_Details_AboLinkRow() As Artikel_KundenReservierung_Details_AboLinkRow
            ' NewRow creates a detached row, which must be added to Rows before Update can save
            ' it.
            Return CType(NewRow(), Artikel_KundenReservierung_Details_AboLinkRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            ' This override makes NewRow and Fill build typed rows instead of plain DataRows.
            Return New Artikel_KundenReservierung_Details_AboLinkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Artikel_KundenReservierung_Details_AboLinkRow)
        End Function
    End Class

    Partial Public Class Artikel_KundenReservierung_Details_AboLinkRow
        Inherits DataRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property ResVorgangNr As String
            Get
                ' CStr and CInt throw an InvalidCastException on DBNull, so each getter needs a
                ' value in its column.
                Return CStr(Me("ResVorgangNr"))
            End Get
            Set(value As String)
                Me("ResVorgangNr") = value
            End Set
        End Property

        Public Property ResLfdNr As Integer
            Get
                Return CInt(Me("ResLfdNr"))
            End Get
            Set(value As Integer)
                Me("ResLfdNr") = value
            End Set
        End Property

        Public Property AboVorgangNr As Integer
            Get
                Return CInt(Me("AboVorgangNr"))
            End Get
            Set(value As Integer)
                Me("AboVorgangNr") = value
            End Set
        End Property

        Public Property AboVorgangLfdNr As Integer
            Get
                Return CInt(Me("AboVorgangLfdNr"))
            End Get
            Set(value As Integer)
                Me("AboVorgangLfdNr") = value
            End Set
        End Property
    End Class
End Class

Namespace tblArtikel_KundenReservierung_Details_AboLinkTableAdapters
    ''' <summary>Reads and saves Artikel_KundenReservierung_Details_AboLink (one row per reservation position).</summary>
    Partial Public Class Artikel_KundenReservierung_Details_AboLinkTableAdapter
        Inherits System.ComponentModel.Component

        Private Function Adapter(con As SqlConnection) As SqlDataAdapter
            ' Each call builds a new adapter bound to the given connection. Its select returns the
            ' rows of one reservation position, named by ResVorgangNr and ResLfdNr.
            Dim da As New SqlDataAdapter("SELECT ResVorgangNr, ResLfdNr, AboVorgangNr, AboVorgangLfdNr FROM Artikel_KundenReservierung_Details_AboLink WHERE ResVorgangNr=@ResVorgangNr AND ResLfdNr=@ResLfdNr", con)
            da.InsertCommand = New SqlCommand("INSERT INTO Artikel_KundenReservierung_Details_AboLink (ResVorgangNr, ResLfdNr, AboVorgangNr, AboVorgangLfdNr) VALUES (@ResVorgangNr, @ResLfdNr, @AboVorgangNr, @AboVorgangLfdNr)", con)
            ' The update finds the row by its current ResVorgangNr and ResLfdNr and changes only
            ' the subscription pair.
            da.UpdateCommand = New SqlCommand("UPDATE Artikel_KundenReservierung_Details_AboLink SET AboVorgangNr=@AboVorgangNr, AboVorgangLfdNr=@AboVorgangLfdNr WHERE ResVorgangNr=@ResVorgangNr AND ResLfdNr=@ResLfdNr", con)
            ' The insert and update commands get the same four parameters, each mapped to the
            ' source column of the same name. ResVorgangNr is declared as VarChar of size 8.
            For Each cmd In {da.InsertCommand, da.UpdateCommand}
                cmd.Parameters.Add("@ResVorgangNr", SqlDbType.VarChar, 8, "ResVorgangNr")
                cmd.Parameters.Add("@ResLfdNr", SqlDbType.Int, 0, "ResLfdNr")
                cmd.Parameters.Add("@AboVorgangNr", SqlDbType.Int, 0, "AboVorgangNr")
                cmd.Parameters.Add("@AboVorgangLfdNr", SqlDbType.Int, 0, "AboVorgangLfdNr")
            Next
            Return da
        End Function

        Public Function GetDataByResVorgangLfdNr(ResVorgangNr As String, ResLfdNr As Integer) As tblArtikel_KundenReservierung_Details_AboLink.Artikel_KundenReservierung_Details_AboLinkDataTable
            Dim dt As New tblArtikel_KundenReservierung_Details_AboLink.Artikel_KundenReservierung_Details_AboLinkDataTable
            ' The connection and the adapter exist only for this call; Fill opens the closed
            ' connection and closes it again.
            Using con As New SqlConnection(My.MySettings.Default.LiBraSVVAConnectionString), da = Adapter(con)
                ' The select parameters are added here, because Adapter creates the select command
                ' without them.
                da.SelectCommand.Parameters.AddWithValue("@ResVorgangNr", ResVorgangNr)
                da.SelectCommand.Parameters.AddWithValue("@ResLfdNr", ResLfdNr)
                da.Fill(dt)
            End Using
            Return dt
        End Function

        Public Function Update(dataTable As tblArtikel_KundenReservierung_Details_AboLink.Artikel_KundenReservierung_Details_AboLinkDataTable) As Integer
            Using con As New SqlConnection(My.MySettings.Default.LiBraSVVAConnectionString), da = Adapter(con)
                ' Return inside Using still disposes the adapter and the connection once the row
                ' count is taken.
                Return da.Update(dataTable)
            End Using
        End Function

        Public Function Update(dataRow As DataRow) As Integer
            Using con As New SqlConnection(My.MySettings.Default.LiBraSVVAConnectionString), da = Adapter(con)
                ' The single row goes into a one-element array for the row-array overload of
                ' Update.
                Return da.Update({dataRow})
            End Using
        End Function
    End Class
End Namespace
