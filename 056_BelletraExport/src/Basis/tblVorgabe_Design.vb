' Mirrors the Vorgabe_Design table as a typed DataSet, one row per ID with a name, a Standard
' flag, a font name, three Boolean font flags and ten Integer values. An adapter loads all rows or
' one by ID and writes changes back. Each adapter getter creates a new Vorgabe_DesignDataTable and
' fills it through FillWhere from TypedTableAdapterBasis; callers read the typed row properties,
' look up rows with FindByID and return the table to Update. The NewRowFromBuilder override makes
' the table produce Vorgabe_DesignRow objects, which the casts in NewVorgabe_DesignRow and
' FindByID depend on. Each column name appears in the constructor, its Column property, its row
' property and the adapter's column string.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Vorgabe_Design (the program designs, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblVorgabe_Design
        Inherits DataSet

        ''' <summary>
        ''' Adds the only table of this DataSet, reachable as Tables("Vorgabe_Design").
        ''' </summary>
        Public Sub New()
            Tables.Add(New Vorgabe_DesignDataTable)
        End Sub

        Partial Public Class Vorgabe_DesignDataTable
            Inherits TypedTableBase(Of Vorgabe_DesignRow)

            ''' <summary>
            ''' Seventeen columns are added here. Every accessor below finds its column by this
            ''' exact name string, so a rename has to be repeated in the Column property, the row
            ''' property and the adapter's column list; otherwise it fails only at run time.
            ''' </summary>
            Public Sub New()
                TableName = "Vorgabe_Design"
                Columns.Add("ID", GetType(Integer))
                Columns.Add("Name", GetType(String))
                ' Nothing in this class keeps Standard unique; several rows may hold True at once.
                Columns.Add("Standard", GetType(Boolean))
                Columns.Add("Schriftart", GetType(String))
                ' Fett, Kursiv and Unterstrichen are separate Boolean columns, so any combination
                ' of the three can be stored.
                Columns.Add("Fett", GetType(Boolean))
                Columns.Add("Kursiv", GetType(Boolean))
                Columns.Add("Unterstrichen", GetType(Boolean))
                ' The ten Integer columns from Schriftfarbe to ButtonSchrift carry plain numbers;
                ' this class checks no range or format on them.
                Columns.Add("Schriftfarbe", GetType(Integer))
                Columns.Add("Hintergrund", GetType(Integer))
                Columns.Add("HintergrundLabel", GetType(Integer))
                Columns.Add("ButtonfarbeVon", GetType(Integer))
                Columns.Add("ButtonfarbeBis", GetType(Integer))
                Columns.Add("ButtonAuswahlVon", GetType(Integer))
                Columns.Add("ButtonAuswahlBis", GetType(Integer))
                Columns.Add("ButtonRahmen", GetType(Integer))
                Columns.Add("ButtonFocus", GetType(Integer))
                Columns.Add("ButtonSchrift", GetType(Integer))
                ' With ID as PrimaryKey, ID rejects DBNull and duplicates, and Rows.Find in
                ' FindByID becomes usable; without a key, Find would raise
                ' MissingPrimaryKeyException.
                PrimaryKey = {Columns("ID")}
            End Sub

            ''' <summary>
            ''' The Column properties return the live DataColumn of this table, looked up by name on
            ''' each call.
            ''' </summary>
            Public ReadOnly Property IDColumn As DataColumn
                Get
                    Return Columns("ID")
                End Get
            End Property

            Public ReadOnly Property NameColumn As DataColumn
                Get
                    Return Columns("Name")
                End Get
            End Property

            Public ReadOnly Property StandardColumn As DataColumn
                Get
                    Return Columns("Standard")
                End Get
            End Property

            Public ReadOnly Property SchriftartColumn As DataColumn
                Get
                    Return Columns("Schriftart")
                End Get
            End Property

            Public ReadOnly Property FettColumn As DataColumn
                Get
                    Return Columns("Fett")
                End Get
            End Property

            Public ReadOnly Property KursivColumn As DataColumn
                Get
                    Return Columns("Kursiv")
                End Get
            End Property

            Public ReadOnly Property UnterstrichenColumn As DataColumn
                Get
                    Return Columns("Unterstrichen")
                End Get
            End Property

            Public ReadOnly Property SchriftfarbeColumn As DataColumn
                Get
                    Return Columns("Schriftfarbe")
                End Get
            End Property

            Public ReadOnly Property HintergrundColumn As DataColumn
                Get
                    Return Columns("Hintergrund")
                End Get
            End Property

            Public ReadOnly Property HintergrundLabelColumn As DataColumn
                Get
                    Return Columns("HintergrundLabel")
                End Get
            End Property

            Public ReadOnly Property ButtonfarbeVonColumn As DataColumn
                Get
                    Return Columns("ButtonfarbeVon")
                End Get
            End Property

            Public ReadOnly Property ButtonfarbeBisColumn As DataColumn
                Get
                    Return Columns("ButtonfarbeBis")
                End Get
            End Property

            Public ReadOnly Property ButtonAuswahlVonColumn As DataColumn
                Get
                    Return Columns("ButtonAuswahlVon")
                End Get
            End Property

            Public ReadOnly Property ButtonAuswahlBisColumn As DataColumn
                Get
                    Return Columns("ButtonAuswahlBis")
                End Get
            End Property

            Public ReadOnly Property ButtonRahmenColumn As DataColumn
                Get
                    Return Columns("ButtonRahmen")
                End Get
            End Property

            Public ReadOnly Property ButtonFocusColumn As DataColumn
                Get
                    Return Columns("ButtonFocus")
                End Get
            End Property

            Public ReadOnly Property ButtonSchriftColumn As DataColumn
                Get
                    Return Columns("ButtonSchrift")
                End Get
            End Property

            ''' <summary>
            ''' The cast holds because NewRow goes through the NewRowFromBuilder override. The new
            ''' row stays detached with DBNull in every column until AddVorgabe_DesignRow adds it,
            ''' so ID must be set first, or Rows.Add raises NoNullAllowedException.
            ''' </summary>
            Public Function NewVorgabe_DesignRow() As Vorgabe_DesignRow
                Return CType(NewRow(), Vorgabe_DesignRow)
            End Function

            Public Sub AddVorgabe_DesignRow(row As Vorgabe_DesignRow)
                Rows.Add(row)
            End Sub

            ''' <summary>
            ''' Returns Nothing when no row carries this ID.
            ''' </summary>
            Public Function FindByID(ID As Integer) As Vorgabe_DesignRow
                Return CType(Rows.Find(New Object() {ID}), Vorgabe_DesignRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Vorgabe_DesignRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Vorgabe_DesignRow)
            End Function
        End Class

        Partial Public Class Vorgabe_DesignRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            ''' <summary>
            ''' Each getter maps DBNull to the property type's default through If(..., Nothing,
            ''' ...): ID and every Integer property read 0, each Boolean reads False, and Name and
            ''' Schriftart read Nothing. Call IsNull with the column name to tell a missing value
            ''' from a stored 0 or False.
            ''' </summary>
            Public Property ID As Integer
                Get
                    Return If(IsNull("ID"), Nothing, CType(Me("ID"), Integer))
                End Get
                Set(value As Integer)
                    Me("ID") = value
                End Set
            End Property

            Public Property Name As String
                Get
                    Return If(IsNull("Name"), Nothing, CType(Me("Name"), String))
                End Get
                Set(value As String)
                    Me("Name") = value
                End Set
            End Property

            ''' <summary>
            ''' A DBNull Standard reads False, so a row without a stored flag looks the same as one
            ''' stored as False.
            ''' </summary>
            Public Property Standard As Boolean
                Get
                    Return If(IsNull("Standard"), Nothing, CType(Me("Standard"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("Standard") = value
                End Set
            End Property

            Public Property Schriftart As String
                Get
                    Return If(IsNull("Schriftart"), Nothing, CType(Me("Schriftart"), String))
                End Get
                Set(value As String)
                    Me("Schriftart") = value
                End Set
            End Property

            Public Property Fett As Boolean
                Get
                    Return If(IsNull("Fett"), Nothing, CType(Me("Fett"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("Fett") = value
                End Set
            End Property

            Public Property Kursiv As Boolean
                Get
                    Return If(IsNull("Kursiv"), Nothing, CType(Me("Kursiv"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("Kursiv") = value
                End Set
            End Property

            Public Property Unterstrichen As Boolean
                Get
                    Return If(IsNull("Unterstrichen"), Nothing, CType(Me("Unterstrichen"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("Unterstrichen") = value
                End Set
            End Property

            ''' <summary>
            ''' Writing back a value read from a DBNull column stores 0 here, which replaces the
            ''' DBNull; the same holds for the other Integer and Boolean setters.
            ''' </summary>
            Public Property Schriftfarbe As Integer
                Get
                    Return If(IsNull("Schriftfarbe"), Nothing, CType(Me("Schriftfarbe"), Integer))
                End Get
                Set(value As Integer)
                    Me("Schriftfarbe") = value
                End Set
            End Property

            Public Property Hintergrund As Integer
                Get
                    Return If(IsNull("Hintergrund"), Nothing, CType(Me("Hintergrund"), Integer))
                End Get
                Set(value As Integer)
                    Me("Hintergrund") = value
                End Set
            End Property

            Public Property HintergrundLabel As Integer
                Get
                    Return If(IsNull("HintergrundLabel"), Nothing, CType(Me("HintergrundLabel"), Integer))
                End Get
                Set(value As Integer)
                    Me("HintergrundLabel") = value
                End Set
            End Property

            ''' <summary>
            ''' ButtonfarbeVon and ButtonfarbeBis are independent columns, and nothing here ties one
            ''' value to the other; the same holds for ButtonAuswahlVon and ButtonAuswahlBis.
            ''' </summary>
            Public Property ButtonfarbeVon As Integer
                Get
                    Return If(IsNull("ButtonfarbeVon"), Nothing, CType(Me("ButtonfarbeVon"), Integer))
                End Get
                Set(value As Integer)
                    Me("ButtonfarbeVon") = value
                End Set
            End Property

            Public Property ButtonfarbeBis As Integer
                Get
                    Return If(IsNull("ButtonfarbeBis"), Nothing, CType(Me("ButtonfarbeBis"), Integer))
                End Get
                Set(value As Integer)
                    Me("ButtonfarbeBis") = value
                End Set
            End Property

            Public Property ButtonAuswahlVon As Integer
                Get
                    Return If(IsNull("ButtonAuswahlVon"), Nothing, CType(Me("ButtonAuswahlVon"), Integer))
                End Get
                Set(value As Integer)
                    Me("ButtonAuswahlVon") = value
                End Set
            End Property

            Public Property ButtonAuswahlBis As Integer
                Get
                    Return If(IsNull("ButtonAuswahlBis"), Nothing, CType(Me("ButtonAuswahlBis"), Integer))
                End Get
                Set(value As Integer)
                    Me("ButtonAuswahlBis") = value
                End Set
            End Property

            Public Property ButtonRahmen As Integer
                Get
                    Return If(IsNull("ButtonRahmen"), Nothing, CType(Me("ButtonRahmen"), Integer))
                End Get
                Set(value As Integer)
                    Me("ButtonRahmen") = value
                End Set
            End Property

            Public Property ButtonFocus As Integer
                Get
                    Return If(IsNull("ButtonFocus"), Nothing, CType(Me("ButtonFocus"), Integer))
                End Get
                Set(value As Integer)
                    Me("ButtonFocus") = value
                End Set
            End Property

            ''' <summary>
            ''' This is the last of the seventeen row properties; a column added to the table needs
            ''' a property like this one, using the same name string in getter and setter.
            ''' </summary>
            Public Property ButtonSchrift As Integer
                Get
                    Return If(IsNull("ButtonSchrift"), Nothing, CType(Me("ButtonSchrift"), Integer))
                End Get
                Set(value As Integer)
                    Me("ButtonSchrift") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblVorgabe_DesignTableAdapters
    ''' <summary>Reads and writes Vorgabe_Design through the program's connection (SqlConnect).</summary>
    Partial Public Class Vorgabe_DesignTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The column string lists the seventeen columns in the order the DataTable constructor
            ' adds them, and ID matches its PrimaryKey; a column added to one place must be added
            ' to the other.
            MyBase.New("Vorgabe_Design", "ID,Name,Standard,Schriftart,Fett,Kursiv,Unterstrichen,Schriftfarbe,Hintergrund,HintergrundLabel,ButtonfarbeVon,ButtonfarbeBis,ButtonAuswahlVon,ButtonAuswahlBis,ButtonRahmen,ButtonFocus,ButtonSchrift", "ID")
        End Sub

        Public Function GetDataByID(ID As Integer) As tblVorgabe_Design.Vorgabe_DesignDataTable
            Dim dt As New tblVorgabe_Design.Vorgabe_DesignDataTable
            FillWhere(dt, "[ID]=@ID", "@ID", ID)
            Return dt
        End Function

        Public Function GetData() As tblVorgabe_Design.Vorgabe_DesignDataTable
            Dim dt As New tblVorgabe_Design.Vorgabe_DesignDataTable
            FillWhere(dt, "")
            Return dt
        End Function

        ''' <summary>
        ''' Returns the result of UpdateTable unchanged.
        ''' </summary>
        Public Overloads Function Update(dataTable As tblVorgabe_Design.Vorgabe_DesignDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
