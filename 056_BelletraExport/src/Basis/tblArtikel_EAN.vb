' Reads the extra EANs of an article from Artikel_EAN into a DataSet whose single table holds
' Artikelident, EAN, VE, VE_VK and VE_Bezeichnung without a key. The adapter builds one
' parameterised SELECT on the connection from SqlConnect.GetSqlCon, binds article and EAN, and
' fills a new table with a SqlDataAdapter. The row properties are read-only and turn NULL into
' fixed defaults, so callers get a value for every column without checking DBNull.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_EAN (further EANs of an article, each with its packaging unit VE,
    ''' the unit's price VE_VK and label), with the columns its callers read.
    ''' </summary>
    Partial Public Class tblArtikel_EAN
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Artikel_EANDataTable)
        End Sub

        Partial Public Class Artikel_EANDataTable
            Inherits TypedTableBase(Of Artikel_EANRow)

            Public Sub New()
                TableName = "Artikel_EAN"
                Columns.Add("Artikelident", GetType(Integer))
                Columns.Add("EAN", GetType(String))
                Columns.Add("VE", GetType(Double))
                Columns.Add("VE_VK", GetType(Double))
                Columns.Add("VE_Bezeichnung", GetType(String))
            End Sub

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Artikel_EANRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_EANRow)
            End Function
        End Class

        Partial Public Class Artikel_EANRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public ReadOnly Property Artikelident As Integer
                Get
                    ' CInt throws on DBNull, but rows from GetDataByArtikelident_EAN always have a
                    ' value here because the WHERE equality drops NULL.
                    Return CInt(Me("Artikelident"))
                End Get
            End Property

            Public ReadOnly Property EAN As String
                Get
                    ' NULL reads as an empty string, unlike the other typed tables of this
                    ' namespace, which give Nothing.
                    Return If(IsDBNull(Me("EAN")), "", CStr(Me("EAN")))
                End Get
            End Property

            ''' <summary>Pieces in the unit; a row without a value counts as 1.</summary>
            Public ReadOnly Property VE As Double
                Get
                    Return If(IsDBNull(Me("VE")), 1.0, CDbl(Me("VE")))
                End Get
            End Property

            Public ReadOnly Property VE_VK As Double
                Get
                    ' NULL reads as 0.0. A row with VE 6 and VE_VK NULL therefore reads as 6.0 and
                    ' 0.0, so a missing unit price looks like a price of zero.
                    Return If(IsDBNull(Me("VE_VK")), 0.0, CDbl(Me("VE_VK")))
                End Get
            End Property

            Public ReadOnly Property VE_Bezeichnung As String
                Get
                    Return If(IsDBNull(Me("VE_Bezeichnung")), "", CStr(Me("VE_Bezeichnung")))
                End Get
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblArtikel_EANTableAdapters
    ''' <summary>Reads Artikel_EAN through the program's connection (SqlConnect).</summary>
    Partial Public Class Artikel_EANTableAdapter
        Inherits System.ComponentModel.Component

        Public Function GetDataByArtikelident_EAN(Artikelident As Integer, EAN As String) As tblArtikel_EAN.Artikel_EANDataTable
            Dim cmd As New SqlCommand("SELECT Artikelident, EAN, VE, VE_VK, VE_Bezeichnung FROM Artikel_EAN WHERE Artikelident=@Artikelident AND EAN=@EAN", Quatero.Basis.Datenbank.SqlConnect.GetSqlCon)
            cmd.Parameters.AddWithValue("@Artikelident", Artikelident)
            ' A String argument goes out as nvarchar. An EAN of Nothing leaves the parameter
            ' without a value and the command fails as not supplied, so callers pass a string.
            cmd.Parameters.AddWithValue("@EAN", EAN)
            Dim dt As New tblArtikel_EAN.Artikel_EANDataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Function
    End Class
End Namespace
