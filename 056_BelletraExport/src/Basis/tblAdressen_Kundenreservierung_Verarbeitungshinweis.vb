' Keeps the Text entries of Adressen_Kundenreservierung_Verarbeitungshinweis, each under an
' integer ID, in a DataSet whose single table is keyed on ID and builds typed rows. The adapter in
' the second namespace gives TypedTableAdapterBasis the table name, the columns ID and Text, and
' the key ID. GetData loads through FillWhere without a condition, and Update returns what
' UpdateTable does with the edited table. Rows made by
' NewAdressen_Kundenreservierung_VerarbeitungshinweisRow stay detached until passed to
' AddAdressen_Kundenreservierung_VerarbeitungshinweisRow, so only attached rows are in the table
' Update receives.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Adressen_Kundenreservierung_Verarbeitungshinweis (the handling notes for customer reservations, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblAdressen_Kundenreservierung_Verarbeitungshinweis
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Adressen_Kundenreservierung_VerarbeitungshinweisDataTable)
        End Sub

        Partial Public Class Adressen_Kundenreservierung_VerarbeitungshinweisDataTable
            Inherits TypedTableBase(Of Adressen_Kundenreservierung_VerarbeitungshinweisRow)

            Public Sub New()
                TableName = "Adressen_Kundenreservierung_Verarbeitungshinweis"
                Columns.Add("ID", GetType(Integer))
                Columns.Add("Text", GetType(String))
                ' The key makes ID unique and non-null. A second row with ID 3 throws a
                ' ConstraintException when added, and a row whose ID was never set fails the
                ' non-null rule.
                PrimaryKey = {Columns("ID")}
            End Sub

            Public ReadOnly Property IDColumn As DataColumn
                Get
                    Return Columns("ID")
                End Get
            End Property

            Public ReadOnly Property TextColumn As DataColumn
                Get
                    Return Columns("Text")
                End Get
            End Property

            Public Function NewAdressen_Kundenreservierung_VerarbeitungshinweisRow() As Adressen_Kundenreservierung_VerarbeitungshinweisRow
                Return CType(NewRow(), Adressen_Kundenreservierung_VerarbeitungshinweisRow)
            End Function

            Public Sub AddAdressen_Kundenreservierung_VerarbeitungshinweisRow(row As Adressen_Kundenreservierung_VerarbeitungshinweisRow)
                Rows.Add(row)
            End Sub

            Public Function FindByID(ID As Integer) As Adressen_Kundenreservierung_VerarbeitungshinweisRow
                ' Rows.Find goes through the key index and gives Nothing when no row carries the
                ' ID.
                Return CType(Rows.Find(New Object() {ID}), Adressen_Kundenreservierung_VerarbeitungshinweisRow)
            End Function

            ''' <summary>
            ''' NewRow, Fill and Rows.Add all build rows through this override, which is why the
            ''' casts to the typed row succeed.
            ''' </summary>
            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Adressen_Kundenreservierung_VerarbeitungshinweisRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Adressen_Kundenreservierung_VerarbeitungshinweisRow)
            End Function
        End Class

        Partial Public Class Adressen_Kundenreservierung_VerarbeitungshinweisRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property ID As Integer
                Get
                    ' A NULL ID comes back as 0, because Nothing converts to the Integer default.
                    Return If(IsNull("ID"), Nothing, CType(Me("ID"), Integer))
                End Get
                Set(value As Integer)
                    Me("ID") = value
                End Set
            End Property

            Public Property Text As String
                Get
                    ' NULL comes back as Nothing rather than as an empty string.
                    Return If(IsNull("Text"), Nothing, CType(Me("Text"), String))
                End Get
                Set(value As String)
                    Me("Text") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblAdressen_Kundenreservierung_VerarbeitungshinweisTableAdapters
    ''' <summary>Reads and writes Adressen_Kundenreservierung_Verarbeitungshinweis through the program's connection (SqlConnect).</summary>
    Partial Public Class Adressen_Kundenreservierung_VerarbeitungshinweisTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The second and third arguments name the columns and the key as the DataTable defines
            ' them, comma-separated without spaces.
            MyBase.New("Adressen_Kundenreservierung_Verarbeitungshinweis", "ID,Text", "ID")
        End Sub

        Public Function GetData() As tblAdressen_Kundenreservierung_Verarbeitungshinweis.Adressen_Kundenreservierung_VerarbeitungshinweisDataTable
            Dim dt As New tblAdressen_Kundenreservierung_Verarbeitungshinweis.Adressen_Kundenreservierung_VerarbeitungshinweisDataTable
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblAdressen_Kundenreservierung_Verarbeitungshinweis.Adressen_Kundenreservierung_VerarbeitungshinweisDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
