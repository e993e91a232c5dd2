' A hand-built typed DataSet for the table Artikel_VerpackEinh_Artikel, plus an adapter that fills
' it for one packaging-unit article. The DataSet holds a single table whose four columns are
' declared in its constructor. The table creates its rows as Artikel_VerpackEinh_ArtikelRow
' through NewRowFromBuilder, so the typed properties read and write those columns by name.
' GetDataByArtikelident_Verpack opens its own connection from the LiBraSVVA connection string for
' each call and releases it when the fill is done.
Imports System.Data.SqlClient

''' <summary>
''' Typed DataSet of Artikel_VerpackEinh_Artikel: an article sold as a packaging unit (Artikelident_Verpack) of VerpackEinh pieces of a base article, per supplier.
''' </summary>
Partial Public Class tblArtikel_VerpackEinh_Artikel
    Inherits DataSet

    Public Sub New()
        Tables.Add(New Artikel_VerpackEinh_ArtikelDataTable)
    End Sub

    Partial Public Class Artikel_VerpackEinh_ArtikelDataTable
        Inherits TypedTableBase(Of Artikel_VerpackEinh_ArtikelRow)

        ''' <summary>
        ''' The columns carry no constraints or primary key, so DBNull and duplicate values are
        ''' accepted; their names must match the adapter's select list, since Fill maps result
        ''' columns to table columns by name.
        ''' </summary>
        Public Sub New()
            TableName = "Artikel_VerpackEinh_Artikel"
            Columns.Add("Artikelident_Basis", GetType(Integer))
            Columns.Add("Artikelident_Verpack", GetType(Integer))
            Columns.Add("LieferantNr", GetType(Integer))
            Columns.Add("VerpackEinh", GetType(Double))
        End Sub

        Public Function NewArtikel_VerpackEinh_ArtikelRow() As Artikel_VerpackEinh_ArtikelRow
            Return CType(NewRow(), Artikel_VerpackEinh_ArtikelRow)
        End Function

        Public Sub AddArtikel_VerpackEinh_ArtikelRow(row As Artikel_VerpackEinh_ArtikelRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Without this override the table would create plain DataRow objects, and the CType in
        ''' NewArtikel_VerpackEinh_ArtikelRow would fail.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New Artikel_VerpackEinh_ArtikelRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Artikel_VerpackEinh_ArtikelRow)
        End Function
    End Class

    Partial Public Class Artikel_VerpackEinh_ArtikelRow
        Inherits DataRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Artikelident_Basis As Integer
            Get
                ' The getter casts directly, so a DBNull in the column raises an
                ' InvalidCastException instead of returning 0; the same holds for the other three
                ' properties.
                Return CInt(Me("Artikelident_Basis"))
            End Get
            Set(value As Integer)
                Me("Artikelident_Basis") = value
            End Set
        End Property

        Public Property Artikelident_Verpack As Integer
            Get
                Return CInt(Me("Artikelident_Verpack"))
            End Get
            Set(value As Integer)
                Me("Artikelident_Verpack") = value
            End Set
        End Property

        Public Property LieferantNr As Integer
            Get
                Return CInt(Me("LieferantNr"))
            End Get
            Set(value As Integer)
                Me("LieferantNr") = value
            End Set
        End Property

        Public Property VerpackEinh As Double
            Get
                Return CDbl(Me("VerpackEinh"))
            End Get
            Set(value As Double)
                Me("VerpackEinh") = value
            End Set
        End Property
    End Class
End Class

Namespace tblArtikel_VerpackEinh_ArtikelTableAdapters
    ''' <summary>Reads Artikel_VerpackEinh_Artikel.</summary>
    Partial Public Class Artikel_VerpackEinh_ArtikelTableAdapter
        Inherits System.ComponentModel.Component

        Public Function GetDataByArtikelident_Verpack(Artikelident_Verpack As Integer) As tblArtikel_VerpackEinh_Artikel.Artikel_VerpackEinh_ArtikelDataTable
            Dim dt As New tblArtikel_VerpackEinh_Artikel.Artikel_VerpackEinh_ArtikelDataTable
            ' The Using block disposes the adapter and the connection even when Fill throws.
            Using con As New SqlConnection(My.MySettings.Default.LiBraSVVAConnectionString), da As New SqlDataAdapter("SELECT Artikelident_Basis, Artikelident_Verpack, LieferantNr, VerpackEinh FROM Artikel_VerpackEinh_Artikel WHERE Artikelident_Verpack=@Artikelident_Verpack", con)
                da.SelectCommand.Parameters.AddWithValue("@Artikelident_Verpack", Artikelident_Verpack)
                da.Fill(dt)
            End Using
            Return dt
        End Function
    End Class
End Namespace
