' Carries order lines filed per ProgID and reads and writes them with SQL built in this file. The
' DataSet creates one table with an ID column plus twenty-one data columns and no primary key, and
' its typed row properties turn DBNull into empty strings, zeros or False. Unlike the other
' adapters here, the table adapter derives from Component rather than TypedTableAdapterBasis.
' GetDataByProgID loads the lines of one ProgID together with their ID, and Update inserts added
' rows and deletes removed ones by the ID loaded earlier. A caller therefore loads by ProgID, adds
' or deletes rows, and passes that same table to Update.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_FilialBest_Weiterleitung (order lines handed on from the article screens to the order
    ''' entry of the front end, filed under the session's ProgID), with the columns its callers use.
    ''' </summary>
    Partial Public Class tbl_Artikel_FilialBest_Weiterleitung
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Artikel_FilialBest_WeiterleitungDataTable)
        End Sub

        Partial Public Class Artikel_FilialBest_WeiterleitungDataTable
            Inherits TypedTableBase(Of Artikel_FilialBest_WeiterleitungRow)

            Public Sub New()
                ' No primary key is set, so the table has no Find method and accepts duplicate
                ' rows as well as rows whose ID is DBNull, as newly added rows are.
                TableName = "Artikel_FilialBest_Weiterleitung"
                ' ID has no typed property; in this file it is filled by GetDataByProgID and used
                ' only as the key of the delete in Update.
                Columns.Add("ID", GetType(Integer))
                Columns.Add("ProgID", GetType(String))
                Columns.Add("KundenNr", GetType(Integer))
                Columns.Add("Artikelident", GetType(Integer))
                Columns.Add("Menge", GetType(Double))
                Columns.Add("Partie", GetType(Double))
                Columns.Add("MengeVerlag", GetType(Double))
                Columns.Add("LieferantNr", GetType(Integer))
                Columns.Add("JetztBestellen", GetType(Boolean))
                Columns.Add("VerlagBest", GetType(Boolean))
                Columns.Add("Vormerken", GetType(Boolean))
                Columns.Add("Löschen", GetType(Boolean))
                Columns.Add("FilialBestellung", GetType(Boolean))
                Columns.Add("Abholername", GetType(String))
                Columns.Add("UrLieferantNr", GetType(Integer))
                Columns.Add("UrBest_VorgangNr", GetType(Integer))
                Columns.Add("UrBest_AnfrageNr", GetType(Integer))
                Columns.Add("UrBest_LfdNr", GetType(Integer))
                Columns.Add("Adressat", GetType(Integer))
                Columns.Add("VersandArt", GetType(String))
                Columns.Add("UnserZeichen", GetType(String))
                Columns.Add("Bemerkung", GetType(String))
            End Sub

            ''' <summary>
            ''' Returns a detached typed row whose columns start as DBNull, so its getters report
            ''' empty strings, 0 and False until values are set.
            ''' </summary>
            Public Function NewArtikel_FilialBest_WeiterleitungRow() As Artikel_FilialBest_WeiterleitungRow
                Return CType(NewRow(), Artikel_FilialBest_WeiterleitungRow)
            End Function

            Public Sub AddArtikel_FilialBest_WeiterleitungRow(row As Artikel_FilialBest_WeiterleitungRow)
                ' Adding marks the row as Added, and that state is what makes Update insert it.
                Rows.Add(row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Artikel_FilialBest_WeiterleitungRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_FilialBest_WeiterleitungRow)
            End Function
        End Class

        Partial Public Class Artikel_FilialBest_WeiterleitungRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property ProgID As String
                Get
                    ' A DBNull ProgID reads as an empty string, unlike the String getters of the
                    ' other typed tables, which return a null reference; the other String getters
                    ' here follow this rule.
                    Return If(IsDBNull(Me("ProgID")), "", CStr(Me("ProgID")))
                End Get
                Set(value As String)
                    Me("ProgID") = value
                End Set
            End Property

            Public Property KundenNr As Integer
                Get
                    ' A DBNull number reads as 0, so a missing KundenNr and a stored 0 look the
                    ' same through this property; the other Integer and Double getters work the
                    ' same way.
                    Return If(IsDBNull(Me("KundenNr")), 0, CInt(Me("KundenNr")))
                End Get
                Set(value As Integer)
                    Me("KundenNr") = value
                End Set
            End Property

            Public Property Artikelident As Integer
                Get
                    Return If(IsDBNull(Me("Artikelident")), 0, CInt(Me("Artikelident")))
                End Get
                Set(value As Integer)
                    Me("Artikelident") = value
                End Set
            End Property

            Public Property Menge As Double
                Get
                    Return If(IsDBNull(Me("Menge")), 0.0, CDbl(Me("Menge")))
                End Get
                Set(value As Double)
                    Me("Menge") = value
                End Set
            End Property

            Public Property Partie As Double
                Get
                    Return If(IsDBNull(Me("Partie")), 0.0, CDbl(Me("Partie")))
                End Get
                Set(value As Double)
                    Me("Partie") = value
                End Set
            End Property

            Public Property MengeVerlag As Double
                Get
                    Return If(IsDBNull(Me("MengeVerlag")), 0.0, CDbl(Me("MengeVerlag")))
                End Get
                Set(value As Double)
                    Me("MengeVerlag") = value
                End Set
            End Property

            Public Property LieferantNr As Integer
                Get
                    Return If(IsDBNull(Me("LieferantNr")), 0, CInt(Me("LieferantNr")))
                End Get
                Set(value As Integer)
                    Me("LieferantNr") = value
                End Set
            End Property

            Public Property JetztBestellen As Boolean
                Get
                    ' A DBNull flag reads as False, the same as a stored False; the other Boolean
                    ' getters behave alike.
                    Return If(IsDBNull(Me("JetztBestellen")), False, CBool(Me("JetztBestellen")))
                End Get
                Set(value As Boolean)
                    Me("JetztBestellen") = value
                End Set
            End Property

            Public Property VerlagBest As Boolean
                Get
                    Return If(IsDBNull(Me("VerlagBest")), False, CBool(Me("VerlagBest")))
                End Get
                Set(value As Boolean)
                    Me("VerlagBest") = value
                End Set
            End Property

            Public Property Vormerken As Boolean
                Get
                    Return If(IsDBNull(Me("Vormerken")), False, CBool(Me("Vormerken")))
                End Get
                Set(value As Boolean)
                    Me("Vormerken") = value
                End Set
            End Property

            Public Property Löschen As Boolean
                Get
                    Return If(IsDBNull(Me("Löschen")), False, CBool(Me("Löschen")))
                End Get
                Set(value As Boolean)
                    Me("Löschen") = value
                End Set
            End Property

            Public Property FilialBestellung As Boolean
                Get
                    Return If(IsDBNull(Me("FilialBestellung")), False, CBool(Me("FilialBestellung")))
                End Get
                Set(value As Boolean)
                    Me("FilialBestellung") = value
                End Set
            End Property

            Public Property Abholername As String
                Get
                    Return If(IsDBNull(Me("Abholername")), "", CStr(Me("Abholername")))
                End Get
                Set(value As String)
                    Me("Abholername") = value
                End Set
            End Property

            Public Property UrLieferantNr As Integer
                Get
                    Return If(IsDBNull(Me("UrLieferantNr")), 0, CInt(Me("UrLieferantNr")))
                End Get
                Set(value As Integer)
                    Me("UrLieferantNr") = value
                End Set
            End Property

            Public Property UrBest_VorgangNr As Integer
                Get
                    Return If(IsDBNull(Me("UrBest_VorgangNr")), 0, CInt(Me("UrBest_VorgangNr")))
                End Get
                Set(value As Integer)
                    Me("UrBest_VorgangNr") = value
                End Set
            End Property

            Public Property UrBest_AnfrageNr As Integer
                Get
                    Return If(IsDBNull(Me("UrBest_AnfrageNr")), 0, CInt(Me("UrBest_AnfrageNr")))
                End Get
                Set(value As Integer)
                    Me("UrBest_AnfrageNr") = value
                End Set
            End Property

            Public Property UrBest_LfdNr As Integer
                Get
                    Return If(IsDBNull(Me("UrBest_LfdNr")), 0, CInt(Me("UrBest_LfdNr")))
                End Get
                Set(value As Integer)
                    Me("UrBest_LfdNr") = value
                End Set
            End Property

            Public Property Adressat As Integer
                Get
                    Return If(IsDBNull(Me("Adressat")), 0, CInt(Me("Adressat")))
                End Get
                Set(value As Integer)
                    Me("Adressat") = value
                End Set
            End Property

            Public Property VersandArt As String
                Get
                    Return If(IsDBNull(Me("VersandArt")), "", CStr(Me("VersandArt")))
                End Get
                Set(value As String)
                    Me("VersandArt") = value
                End Set
            End Property

            Public Property UnserZeichen As String
                Get
                    Return If(IsDBNull(Me("UnserZeichen")), "", CStr(Me("UnserZeichen")))
                End Get
                Set(value As String)
                    Me("UnserZeichen") = value
                End Set
            End Property

            Public Property Bemerkung As String
                Get
                    Return If(IsDBNull(Me("Bemerkung")), "", CStr(Me("Bemerkung")))
                End Get
                Set(value As String)
                    Me("Bemerkung") = value
                End Set
            End Property

        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tbl_Artikel_FilialBest_WeiterleitungTableAdapters
    ''' <summary>
    ''' Reads the rows of one ProgID and writes added and deleted rows back, through the program's
    ''' connection (SqlConnect).
    ''' </summary>
    Partial Public Class Artikel_FilialBest_WeiterleitungTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' Shared by the SELECT and the INSERT, so both name the same twenty-one columns in the
        ''' same order; ID is left out because the INSERT does not supply it. A column added to the
        ''' table must appear here and also as a placeholder in the VALUES list of Update.
        ''' </summary>
        Private Const Spalten As String = "[ProgID], [KundenNr], [Artikelident], [Menge], [Partie], [MengeVerlag], [LieferantNr], [JetztBestellen], [VerlagBest], [Vormerken], [Löschen], [FilialBestellung], [Abholername], [UrLieferantNr], [UrBest_VorgangNr], [UrBest_AnfrageNr], [UrBest_LfdNr], [Adressat], [VersandArt], [UnserZeichen], [Bemerkung]"

        Public Function GetDataByProgID(ProgID As String) As tbl_Artikel_FilialBest_Weiterleitung.Artikel_FilialBest_WeiterleitungDataTable
            ' The command uses the program's connection from SqlConnect.GetSqlCon;
            ' SqlDataAdapter.Fill opens it if it is closed and closes it again afterwards, and
            ' leaves it open if it was already open.
            Dim cmd As New SqlCommand("SELECT [ID], " & Spalten & " FROM [Artikel_FilialBest_Weiterleitung] WHERE ProgID=@ProgID", Quatero.Basis.Datenbank.SqlConnect.GetSqlCon)
            ' The ProgID goes in as a parameter, so its text never becomes part of the SQL;
            ' AddWithValue takes the parameter type from the String value.
            cmd.Parameters.AddWithValue("@ProgID", ProgID)
            Dim dt As New tbl_Artikel_FilialBest_Weiterleitung.Artikel_FilialBest_WeiterleitungDataTable
            Using da As New SqlDataAdapter(cmd)
                ' Fill matches result columns to the table's columns by name, so [ID] and each
                ' name in Spalten land in the like-named column; filled rows are Unchanged, so a
                ' later Update writes them only if they are deleted.
                da.Fill(dt)
            End Using
            Return dt
        End Function

        Public Function Update(dataTable As tbl_Artikel_FilialBest_Weiterleitung.Artikel_FilialBest_WeiterleitungDataTable) As Integer
            ' Both commands share this one connection; SqlDataAdapter.Update opens it for the call
            ' when it is closed.
            Dim con As SqlConnection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon
            Using da As New SqlDataAdapter
                da.InsertCommand = New SqlCommand("INSERT INTO [Artikel_FilialBest_Weiterleitung] (" & Spalten & ") VALUES (@ProgID, @KundenNr, @Artikelident, @Menge, @Partie, @MengeVerlag, @LieferantNr, @JetztBestellen, @VerlagBest, @Vormerken, @Löschen, @FilialBestellung, @Abholername, @UrLieferantNr, @UrBest_VorgangNr, @UrBest_AnfrageNr, @UrBest_LfdNr, @Adressat, @VersandArt, @UnserZeichen, @Bemerkung)", con)
                For Each Col As DataColumn In dataTable.Columns
                    ' Adds one parameter per table column except ID, named @ plus the column name
                    ' and bound to that column, so each added row supplies its own values. The SQL
                    ' type follows the column type: String becomes NVarChar, Boolean becomes Bit,
                    ' Double becomes Float and any other type becomes Int, so Menge becomes a
                    ' Float parameter and Artikelident an Int parameter. Size 0 lets each value's
                    ' own length decide.
                    If Col.ColumnName <> "ID" Then da.InsertCommand.Parameters.Add("@" & Col.ColumnName, If(Col.DataType Is GetType(String), SqlDbType.NVarChar, If(Col.DataType Is GetType(Boolean), SqlDbType.Bit, If(Col.DataType Is GetType(Double), SqlDbType.Float, SqlDbType.Int))), 0, Col.ColumnName)
                Next
                ' No UpdateCommand is set, so only added and deleted rows can be saved; if the
                ' table holds a modified row, da.Update throws an InvalidOperationException.
                da.DeleteCommand = New SqlCommand("DELETE FROM [Artikel_FilialBest_Weiterleitung] WHERE [ID]=@ID", con)
                ' SourceVersion Original is needed because a deleted row has no current values;
                ' the ID read at load time identifies the database row. If the DELETE affects no
                ' row, the adapter raises a DBConcurrencyException.
                da.DeleteCommand.Parameters.Add("@ID", SqlDbType.Int, 0, "ID").SourceVersion = DataRowVersion.Original
                ' Returns the number of rows inserted or deleted; after success, added rows become
                ' Unchanged and deleted rows leave the table. No ID is read back, so an inserted
                ' row keeps a DBNull ID in this table until the ProgID is loaded again.
                Return da.Update(dataTable)
            End Using
        End Function
    End Class
End Namespace
