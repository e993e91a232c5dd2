' Holds the Artikel_ELS_Filialen table in memory and moves it between the database and that
' memory. The DataSet constructor creates and registers one Artikel_ELS_FilialenDataTable. That
' table's constructor defines seven columns and a three-column key, and it produces
' Artikel_ELS_FilialenRow objects through NewRowFromBuilder. The table adapter reads into a new
' table of that type with GetData and writes changes back with Update, both through
' TypedTableAdapterBasis. The adapter's column and key strings repeat the DataTable's column
' names, so a column that is added or renamed has to change in both places.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_ELS_Filialen (the branches that take part in the ELS exchange, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblArtikel_ELS_Filialen
        Inherits DataSet

        Public Sub New()
            ' The DataSet exposes no typed property for this table, so callers reach it through
            ' Tables, either by index 0 or by the name set below.
            Tables.Add(New Artikel_ELS_FilialenDataTable)
        End Sub

        Partial Public Class Artikel_ELS_FilialenDataTable
            Inherits TypedTableBase(Of Artikel_ELS_FilialenRow)

            Public Sub New()
                TableName = "Artikel_ELS_Filialen"
                Columns.Add("AdrGruppe", GetType(Integer))
                Columns.Add("AdrNummer", GetType(Integer))
                Columns.Add("ELS_FileName", GetType(String))
                Columns.Add("Bestell_FileName", GetType(String))
                Columns.Add("NeueAdrGruppe1Übermitteln", GetType(Boolean))
                Columns.Add("NeueAdrGruppe3Übermitteln", GetType(Boolean))
                Columns.Add("NeueAdrGruppe4Übermitteln", GetType(Boolean))
                ' Setting PrimaryKey makes the three columns non-nullable and adds a unique
                ' constraint. Adding a second row with the same AdrGruppe, AdrNummer and
                ' ELS_FileName throws a ConstraintException. Because CaseSensitive keeps its
                ' default of False, ELS_FileName values such as "A.txt" and "a.txt" count as the
                ' same key.
                PrimaryKey = {Columns("AdrGruppe"), Columns("AdrNummer"), Columns("ELS_FileName")}
            End Sub

            Public ReadOnly Property AdrGruppeColumn As DataColumn
                Get
                    Return Columns("AdrGruppe")
                End Get
            End Property

            Public ReadOnly Property AdrNummerColumn As DataColumn
                Get
                    Return Columns("AdrNummer")
                End Get
            End Property

            Public ReadOnly Property ELS_FileNameColumn As DataColumn
                Get
                    Return Columns("ELS_FileName")
                End Get
            End Property

            Public ReadOnly Property Bestell_FileNameColumn As DataColumn
                Get
                    Return Columns("Bestell_FileName")
                End Get
            End Property

            Public ReadOnly Property NeueAdrGruppe1ÜbermittelnColumn As DataColumn
                Get
                    Return Columns("NeueAdrGruppe1Übermitteln")
                End Get
            End Property

            Public ReadOnly Property NeueAdrGruppe3ÜbermittelnColumn As DataColumn
                Get
                    Return Columns("NeueAdrGruppe3Übermitteln")
                End Get
            End Property

            Public ReadOnly Property NeueAdrGruppe4ÜbermittelnColumn As DataColumn
                Get
                    Return Columns("NeueAdrGruppe4Übermitteln")
                End Get
            End Property

            Public Function NewArtikel_ELS_FilialenRow() As Artikel_ELS_FilialenRow
                ' NewRow creates its row through NewRowFromBuilder below, so this cast always
                ' succeeds. The row stays detached until it is passed to
                ' AddArtikel_ELS_FilialenRow.
                Return CType(NewRow(), Artikel_ELS_FilialenRow)
            End Function

            Public Sub AddArtikel_ELS_FilialenRow(row As Artikel_ELS_FilialenRow)
                Rows.Add(row)
            End Sub

            Public Function FindByAdrGruppeAdrNummerELS_FileName(AdrGruppe As Integer, AdrNummer As Integer, ELS_FileName As String) As Artikel_ELS_FilialenRow
                ' The key values must come in PrimaryKey order: AdrGruppe, then AdrNummer, then
                ' ELS_FileName. Find returns Nothing when no row matches, so a lookup on an empty
                ' table gives Nothing rather than an exception.
                Return CType(Rows.Find(New Object() {AdrGruppe, AdrNummer, ELS_FileName}), Artikel_ELS_FilialenRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                ' Every row this table creates is built here as the typed row, including rows
                ' added while the adapter fills the table.
                Return New Artikel_ELS_FilialenRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_ELS_FilialenRow)
            End Function
        End Class

        Partial Public Class Artikel_ELS_FilialenRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property AdrGruppe As Integer
                Get
                    Return If(IsNull("AdrGruppe"), Nothing, CType(Me("AdrGruppe"), Integer))
                End Get
                Set(value As Integer)
                    Me("AdrGruppe") = value
                End Set
            End Property

            Public Property AdrNummer As Integer
                Get
                    Return If(IsNull("AdrNummer"), Nothing, CType(Me("AdrNummer"), Integer))
                End Get
                Set(value As Integer)
                    Me("AdrNummer") = value
                End Set
            End Property

            Public Property ELS_FileName As String
                Get
                    Return If(IsNull("ELS_FileName"), Nothing, CType(Me("ELS_FileName"), String))
                End Get
                Set(value As String)
                    Me("ELS_FileName") = value
                End Set
            End Property

            Public Property Bestell_FileName As String
                Get
                    ' A null Bestell_FileName comes back as Nothing, not as an empty string, so
                    ' callers that concatenate or compare it need to allow for that.
                    Return If(IsNull("Bestell_FileName"), Nothing, CType(Me("Bestell_FileName"), String))
                End Get
                Set(value As String)
                    Me("Bestell_FileName") = value
                End Set
            End Property

            Public Property NeueAdrGruppe1Übermitteln As Boolean
                Get
                    ' A null flag is read as Nothing converted to Boolean, which is False, the
                    ' same as a stored False. IsNull("NeueAdrGruppe1Übermitteln") tells the two
                    ' apart. The Gruppe3 and Gruppe4 flags below behave the same way.
                    Return If(IsNull("NeueAdrGruppe1Übermitteln"), Nothing, CType(Me("NeueAdrGruppe1Übermitteln"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("NeueAdrGruppe1Übermitteln") = value
                End Set
            End Property

            Public Property NeueAdrGruppe3Übermitteln As Boolean
                Get
                    Return If(IsNull("NeueAdrGruppe3Übermitteln"), Nothing, CType(Me("NeueAdrGruppe3Übermitteln"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("NeueAdrGruppe3Übermitteln") = value
                End Set
            End Property

            Public Property NeueAdrGruppe4Übermitteln As Boolean
                Get
                    Return If(IsNull("NeueAdrGruppe4Übermitteln"), Nothing, CType(Me("NeueAdrGruppe4Übermitteln"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("NeueAdrGruppe4Übermitteln") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblArtikel_ELS_FilialenTableAdapters
    ''' <summary>Reads and writes Artikel_ELS_Filialen through the program's connection (SqlConnect).</summary>
    Partial Public Class Artikel_ELS_FilialenTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The second string names the same seven columns as the DataTable constructor, and the
            ' third the same three columns as its PrimaryKey. The base class works from these
            ' strings, so they must be kept in step with the table definition.
            MyBase.New("Artikel_ELS_Filialen", "AdrGruppe,AdrNummer,ELS_FileName,Bestell_FileName,NeueAdrGruppe1Übermitteln,NeueAdrGruppe3Übermitteln,NeueAdrGruppe4Übermitteln", "AdrGruppe,AdrNummer,ELS_FileName")
        End Sub

        Public Function GetData() As tblArtikel_ELS_Filialen.Artikel_ELS_FilialenDataTable
            Dim dt As New tblArtikel_ELS_Filialen.Artikel_ELS_FilialenDataTable
            ' Each call fills a newly created table, so the caller owns the result and edits to it
            ' do not affect tables returned earlier.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblArtikel_ELS_Filialen.Artikel_ELS_FilialenDataTable) As Integer
            ' Overloads adds this typed signature alongside the base class members. The write
            ' itself is done by UpdateTable, and the Integer returned is whatever UpdateTable
            ' returns.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
