' Loads and saves the rows of Artikel_ELS_Verzeichnisse as typed rows. Each row pairs a Pfad with
' a Filter string as its key, and carries an Integer ELSTyp and three Boolean options. The DataSet
' constructor registers the DataTable, and the DataTable builds Artikel_ELS_VerzeichnisseRow
' objects through NewRowFromBuilder. GetData on the adapter returns a new filled table, and Update
' sends a changed table back through UpdateTable. The adapter's column strings repeat the table's
' six column names and two key names.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_ELS_Verzeichnisse (the folders the ELS import reads, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblArtikel_ELS_Verzeichnisse
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Artikel_ELS_VerzeichnisseDataTable)
        End Sub

        Partial Public Class Artikel_ELS_VerzeichnisseDataTable
            Inherits TypedTableBase(Of Artikel_ELS_VerzeichnisseRow)

            Public Sub New()
                TableName = "Artikel_ELS_Verzeichnisse"
                Columns.Add("Pfad", GetType(String))
                Columns.Add("Filter", GetType(String))
                Columns.Add("ELSTyp", GetType(Integer))
                Columns.Add("BeiStdELSVerarbeitungIgnorieren", GetType(Boolean))
                Columns.Add("NachRefNrGruppieren", GetType(Boolean))
                Columns.Add("NichtZusammenfassen", GetType(Boolean))
                ' Both key columns become non-nullable and jointly unique. Because string
                ' comparison in a DataTable is case-insensitive by default, a Pfad that differs
                ' from another only in letter case, combined with the same Filter, is a duplicate
                ' and throws a ConstraintException.
                PrimaryKey = {Columns("Pfad"), Columns("Filter")}
            End Sub

            Public ReadOnly Property PfadColumn As DataColumn
                Get
                    Return Columns("Pfad")
                End Get
            End Property

            Public ReadOnly Property FilterColumn As DataColumn
                Get
                    Return Columns("Filter")
                End Get
            End Property

            Public ReadOnly Property ELSTypColumn As DataColumn
                Get
                    Return Columns("ELSTyp")
                End Get
            End Property

            Public ReadOnly Property BeiStdELSVerarbeitungIgnorierenColumn As DataColumn
                Get
                    Return Columns("BeiStdELSVerarbeitungIgnorieren")
                End Get
            End Property

            Public ReadOnly Property NachRefNrGruppierenColumn As DataColumn
                Get
                    Return Columns("NachRefNrGruppieren")
                End Get
            End Property

            Public ReadOnly Property NichtZusammenfassenColumn As DataColumn
                Get
                    Return Columns("NichtZusammenfassen")
                End Get
            End Property

            Public Function NewArtikel_ELS_VerzeichnisseRow() As Artikel_ELS_VerzeichnisseRow
                Return CType(NewRow(), Artikel_ELS_VerzeichnisseRow)
            End Function

            Public Sub AddArtikel_ELS_VerzeichnisseRow(row As Artikel_ELS_VerzeichnisseRow)
                Rows.Add(row)
            End Sub

            Public Function FindByPfadFilter(Pfad As String, Filter As String) As Artikel_ELS_VerzeichnisseRow
                ' The lookup follows the same case-insensitive comparison as the key.
                ' Find("C:\IN", "*.txt") therefore also finds a row stored as "c:\in" with
                ' "*.TXT", and it returns Nothing when neither string pair matches.
                Return CType(Rows.Find(New Object() {Pfad, Filter}), Artikel_ELS_VerzeichnisseRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                ' Every row the table makes is created here, so the casts in
                ' NewArtikel_ELS_VerzeichnisseRow and FindByPfadFilter hold.
                Return New Artikel_ELS_VerzeichnisseRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_ELS_VerzeichnisseRow)
            End Function
        End Class

        Partial Public Class Artikel_ELS_VerzeichnisseRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property Pfad As String
                Get
                    Return If(IsNull("Pfad"), Nothing, CType(Me("Pfad"), String))
                End Get
                Set(value As String)
                    Me("Pfad") = value
                End Set
            End Property

            Public Property Filter As String
                Get
                    Return If(IsNull("Filter"), Nothing, CType(Me("Filter"), String))
                End Get
                Set(value As String)
                    Me("Filter") = value
                End Set
            End Property

            Public Property ELSTyp As Integer
                Get
                    ' A null ELSTyp reads as 0, which cannot be told apart from a stored 0 through
                    ' this property.
                    Return If(IsNull("ELSTyp"), Nothing, CType(Me("ELSTyp"), Integer))
                End Get
                Set(value As Integer)
                    Me("ELSTyp") = value
                End Set
            End Property

            Public Property BeiStdELSVerarbeitungIgnorieren As Boolean
                Get
                    ' A null flag reads as False. The same applies to NachRefNrGruppieren and
                    ' NichtZusammenfassen below, so a caller that needs to detect a missing value
                    ' has to call IsNull with the column name.
                    Return If(IsNull("BeiStdELSVerarbeitungIgnorieren"), Nothing, CType(Me("BeiStdELSVerarbeitungIgnorieren"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("BeiStdELSVerarbeitungIgnorieren") = value
                End Set
            End Property

            Public Property NachRefNrGruppieren As Boolean
                Get
                    Return If(IsNull("NachRefNrGruppieren"), Nothing, CType(Me("NachRefNrGruppieren"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("NachRefNrGruppieren") = value
                End Set
            End Property

            Public Property NichtZusammenfassen As Boolean
                Get
                    Return If(IsNull("NichtZusammenfassen"), Nothing, CType(Me("NichtZusammenfassen"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("NichtZusammenfassen") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblArtikel_ELS_VerzeichnisseTableAdapters
    ''' <summary>Reads and writes Artikel_ELS_Verzeichnisse through the program's connection (SqlConnect).</summary>
    Partial Public Class Artikel_ELS_VerzeichnisseTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' These strings must list the same names as the DataTable: six columns in the second
            ' argument and the two PrimaryKey columns in the third.
            MyBase.New("Artikel_ELS_Verzeichnisse", "Pfad,Filter,ELSTyp,BeiStdELSVerarbeitungIgnorieren,NachRefNrGruppieren,NichtZusammenfassen", "Pfad,Filter")
        End Sub

        Public Function GetData() As tblArtikel_ELS_Verzeichnisse.Artikel_ELS_VerzeichnisseDataTable
            Dim dt As New tblArtikel_ELS_Verzeichnisse.Artikel_ELS_VerzeichnisseDataTable
            ' No ProgID or other condition is added here, unlike the filtered readers of the
            ' Biblio tables. Each call still returns a separate, newly filled table.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblArtikel_ELS_Verzeichnisse.Artikel_ELS_VerzeichnisseDataTable) As Integer
            ' The Integer result is passed through unchanged from UpdateTable.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
