' Mirrors the VorgabewerteBestellExport table as a one-table typed DataSet keyed by the string
' ZielFormat. An adapter loads all rows, only those with a given FormatAktiv value, or those of
' one ZielFormat, and writes changes back. Every adapter getter builds a new
' VorgabewerteBestellExportDataTable and fills it through FillWhere from TypedTableAdapterBasis;
' callers read the typed row properties, find a row with FindByZielFormat, and hand the table to
' Update. The NewRowFromBuilder override makes the table create VorgabewerteBestellExportRow
' objects, on which the casts in NewVorgabewerteBestellExportRow and FindByZielFormat rely.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of VorgabewerteBestellExport (the order export profiles, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblVorgabewerteBestellExport
        Inherits DataSet

        ''' <summary>
        ''' Adds the only table of this DataSet, reachable as Tables("VorgabewerteBestellExport").
        ''' </summary>
        Public Sub New()
            Tables.Add(New VorgabewerteBestellExportDataTable)
        End Sub

        Partial Public Class VorgabewerteBestellExportDataTable
            Inherits TypedTableBase(Of VorgabewerteBestellExportRow)

            ''' <summary>
            ''' Fifteen columns are added, and all but FormatAktiv, EtikettenDrucken and
            ''' EtikettenFuerReservierteArtikel hold strings. Every accessor finds its column by
            ''' these exact names, umlauts in Übermittlung and VN_Empfänger included, so a rename
            ''' must be repeated in the Column property, the row property and the adapter's column
            ''' list.
            ''' </summary>
            Public Sub New()
                TableName = "VorgabewerteBestellExport"
                Columns.Add("ZielFormat", GetType(String))
                ' FormatAktiv is an ordinary column here; nothing in this class stops rows with
                ' False from being read or found, and only GetDataByFormatAktiv filters on it.
                Columns.Add("FormatAktiv", GetType(Boolean))
                Columns.Add("BestellDatei", GetType(String))
                Columns.Add("Dateifilter", GetType(String))
                Columns.Add("Übermittlung", GetType(String))
                Columns.Add("Station", GetType(String))
                Columns.Add("TelefonNr", GetType(String))
                Columns.Add("BenutzerKennung", GetType(String))
                Columns.Add("Passwort", GetType(String))
                Columns.Add("MailboxPasswort", GetType(String))
                Columns.Add("VN_Eigen", GetType(String))
                Columns.Add("VN_Empfänger", GetType(String))
                Columns.Add("VN_Empf_VerlagBest", GetType(String))
                Columns.Add("EtikettenDrucken", GetType(Boolean))
                Columns.Add("EtikettenFuerReservierteArtikel", GetType(Boolean))
                ' With ZielFormat as PrimaryKey, the column rejects DBNull and duplicates. String
                ' matching in it, both for uniqueness and for Rows.Find, follows the table's
                ' CaseSensitive setting.
                PrimaryKey = {Columns("ZielFormat")}
            End Sub

            ''' <summary>
            ''' The Column properties return the live DataColumn of this table, looked up by name on
            ''' each call.
            ''' </summary>
            Public ReadOnly Property ZielFormatColumn As DataColumn
                Get
                    Return Columns("ZielFormat")
                End Get
            End Property

            Public ReadOnly Property FormatAktivColumn As DataColumn
                Get
                    Return Columns("FormatAktiv")
                End Get
            End Property

            Public ReadOnly Property BestellDateiColumn As DataColumn
                Get
                    Return Columns("BestellDatei")
                End Get
            End Property

            Public ReadOnly Property DateifilterColumn As DataColumn
                Get
                    Return Columns("Dateifilter")
                End Get
            End Property

            Public ReadOnly Property ÜbermittlungColumn As DataColumn
                Get
                    Return Columns("Übermittlung")
                End Get
            End Property

            Public ReadOnly Property StationColumn As DataColumn
                Get
                    Return Columns("Station")
                End Get
            End Property

            Public ReadOnly Property TelefonNrColumn As DataColumn
                Get
                    Return Columns("TelefonNr")
                End Get
            End Property

            Public ReadOnly Property BenutzerKennungColumn As DataColumn
                Get
                    Return Columns("BenutzerKennung")
                End Get
            End Property

            Public ReadOnly Property PasswortColumn As DataColumn
                Get
                    Return Columns("Passwort")
                End Get
            End Property

            Public ReadOnly Property MailboxPasswortColumn As DataColumn
                Get
                    Return Columns("MailboxPasswort")
                End Get
            End Property

            Public ReadOnly Property VN_EigenColumn As DataColumn
                Get
                    Return Columns("VN_Eigen")
                End Get
            End Property

            Public ReadOnly Property VN_EmpfängerColumn As DataColumn
                Get
                    Return Columns("VN_Empfänger")
                End Get
            End Property

            Public ReadOnly Property VN_Empf_VerlagBestColumn As DataColumn
                Get
                    Return Columns("VN_Empf_VerlagBest")
                End Get
            End Property

            Public ReadOnly Property EtikettenDruckenColumn As DataColumn
                Get
                    Return Columns("EtikettenDrucken")
                End Get
            End Property

            Public ReadOnly Property EtikettenFuerReservierteArtikelColumn As DataColumn
                Get
                    Return Columns("EtikettenFuerReservierteArtikel")
                End Get
            End Property

            ''' <summary>
            ''' The cast holds because NewRow goes through the NewRowFromBuilder override. The new
            ''' row is detached with DBNull everywhere, so ZielFormat must be set before
            ''' AddVorgabewerteBestellExportRow, or Rows.Add raises NoNullAllowedException.
            ''' </summary>
            Public Function NewVorgabewerteBestellExportRow() As VorgabewerteBestellExportRow
                Return CType(NewRow(), VorgabewerteBestellExportRow)
            End Function

            ''' <summary>
            ''' Rows.Add raises ConstraintException when another row already has the same
            ''' ZielFormat.
            ''' </summary>
            Public Sub AddVorgabewerteBestellExportRow(row As VorgabewerteBestellExportRow)
                Rows.Add(row)
            End Sub

            ''' <summary>
            ''' Returns Nothing when no row has this ZielFormat.
            ''' </summary>
            Public Function FindByZielFormat(ZielFormat As String) As VorgabewerteBestellExportRow
                Return CType(Rows.Find(New Object() {ZielFormat}), VorgabewerteBestellExportRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New VorgabewerteBestellExportRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(VorgabewerteBestellExportRow)
            End Function
        End Class

        Partial Public Class VorgabewerteBestellExportRow
            Inherits DataRow

            ''' <summary>
            ''' Because the constructor is Friend, code outside this assembly cannot construct rows
            ''' directly; inside, the table makes them through NewRowFromBuilder.
            ''' </summary>
            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            ''' <summary>
            ''' This getter and the eleven other String getters turn DBNull into Nothing, so a
            ''' missing value reads as Nothing.
            ''' </summary>
            Public Property ZielFormat As String
                Get
                    Return If(IsNull("ZielFormat"), Nothing, CType(Me("ZielFormat"), String))
                End Get
                Set(value As String)
                    Me("ZielFormat") = value
                End Set
            End Property

            ''' <summary>
            ''' The three Boolean getters, FormatAktiv, EtikettenDrucken and
            ''' EtikettenFuerReservierteArtikel, read DBNull as False, which cannot be told apart
            ''' from a stored False without IsNull.
            ''' </summary>
            Public Property FormatAktiv As Boolean
                Get
                    Return If(IsNull("FormatAktiv"), Nothing, CType(Me("FormatAktiv"), Boolean))
                End Get
                Set(value As Boolean)
                    ' Writing back a value read from DBNull stores False, which replaces the
                    ' DBNull; the other Boolean setters behave alike.
                    Me("FormatAktiv") = value
                End Set
            End Property

            Public Property BestellDatei As String
                Get
                    Return If(IsNull("BestellDatei"), Nothing, CType(Me("BestellDatei"), String))
                End Get
                Set(value As String)
                    Me("BestellDatei") = value
                End Set
            End Property

            Public Property Dateifilter As String
                Get
                    Return If(IsNull("Dateifilter"), Nothing, CType(Me("Dateifilter"), String))
                End Get
                Set(value As String)
                    Me("Dateifilter") = value
                End Set
            End Property

            ''' <summary>
            ''' Property names keep the umlauts of their columns, which VB allows in identifiers.
            ''' </summary>
            Public Property Übermittlung As String
                Get
                    Return If(IsNull("Übermittlung"), Nothing, CType(Me("Übermittlung"), String))
                End Get
                Set(value As String)
                    Me("Übermittlung") = value
                End Set
            End Property

            Public Property Station As String
                Get
                    Return If(IsNull("Station"), Nothing, CType(Me("Station"), String))
                End Get
                Set(value As String)
                    Me("Station") = value
                End Set
            End Property

            Public Property TelefonNr As String
                Get
                    Return If(IsNull("TelefonNr"), Nothing, CType(Me("TelefonNr"), String))
                End Get
                Set(value As String)
                    Me("TelefonNr") = value
                End Set
            End Property

            Public Property BenutzerKennung As String
                Get
                    Return If(IsNull("BenutzerKennung"), Nothing, CType(Me("BenutzerKennung"), String))
                End Get
                Set(value As String)
                    Me("BenutzerKennung") = value
                End Set
            End Property

            Public Property Passwort As String
                Get
                    Return If(IsNull("Passwort"), Nothing, CType(Me("Passwort"), String))
                End Get
                Set(value As String)
                    Me("Passwort") = value
                End Set
            End Property

            Public Property MailboxPasswort As String
                Get
                    Return If(IsNull("MailboxPasswort"), Nothing, CType(Me("MailboxPasswort"), String))
                End Get
                Set(value As String)
                    Me("MailboxPasswort") = value
                End Set
            End Property

            Public Property VN_Eigen As String
                Get
                    Return If(IsNull("VN_Eigen"), Nothing, CType(Me("VN_Eigen"), String))
                End Get
                Set(value As String)
                    Me("VN_Eigen") = value
                End Set
            End Property

            Public Property VN_Empfänger As String
                Get
                    Return If(IsNull("VN_Empfänger"), Nothing, CType(Me("VN_Empfänger"), String))
                End Get
                Set(value As String)
                    Me("VN_Empfänger") = value
                End Set
            End Property

            Public Property VN_Empf_VerlagBest As String
                Get
                    Return If(IsNull("VN_Empf_VerlagBest"), Nothing, CType(Me("VN_Empf_VerlagBest"), String))
                End Get
                Set(value As String)
                    Me("VN_Empf_VerlagBest") = value
                End Set
            End Property

            ''' <summary>
            ''' EtikettenDrucken and EtikettenFuerReservierteArtikel are independent flags; nothing
            ''' here requires one when the other is set.
            ''' </summary>
            Public Property EtikettenDrucken As Boolean
                Get
                    Return If(IsNull("EtikettenDrucken"), Nothing, CType(Me("EtikettenDrucken"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("EtikettenDrucken") = value
                End Set
            End Property

            ''' <summary>
            ''' This is the last of the fifteen row properties; a new column needs one like it, with
            ''' the same name string in getter and setter.
            ''' </summary>
            Public Property EtikettenFuerReservierteArtikel As Boolean
                Get
                    Return If(IsNull("EtikettenFuerReservierteArtikel"), Nothing, CType(Me("EtikettenFuerReservierteArtikel"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("EtikettenFuerReservierteArtikel") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblVorgabewerteBestellExportTableAdapters
    ''' <summary>Reads and writes VorgabewerteBestellExport through the program's connection (SqlConnect).</summary>
    Partial Public Class VorgabewerteBestellExportTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The column string lists the fifteen columns in the order of the DataTable
            ' constructor, spelled with the same umlauts, and ZielFormat matches its PrimaryKey.
            MyBase.New("VorgabewerteBestellExport", "ZielFormat,FormatAktiv,BestellDatei,Dateifilter,Übermittlung,Station,TelefonNr,BenutzerKennung,Passwort,MailboxPasswort,VN_Eigen,VN_Empfänger,VN_Empf_VerlagBest,EtikettenDrucken,EtikettenFuerReservierteArtikel", "ZielFormat")
        End Sub

        Public Function GetDataByFormatAktiv(FormatAktiv As Boolean) As tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable
            Dim dt As New tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable
            FillWhere(dt, "[FormatAktiv]=@FormatAktiv", "@FormatAktiv", FormatAktiv)
            Return dt
        End Function

        ''' <summary>
        ''' Filters on the key column, so the resulting table can be searched with FindByZielFormat.
        ''' It is never Nothing, so test its row count to detect an unknown ZielFormat.
        ''' </summary>
        Public Function GetDataByZielFormat(ZielFormat As String) As tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable
            Dim dt As New tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable
            FillWhere(dt, "[ZielFormat]=@ZielFormat", "@ZielFormat", ZielFormat)
            Return dt
        End Function

        ''' <summary>
        ''' Passes an empty condition where the two getters above pass a comparison; each call again
        ''' returns a new table.
        ''' </summary>
        Public Function GetData() As tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable
            Dim dt As New tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable
            FillWhere(dt, "")
            Return dt
        End Function

        ''' <summary>
        ''' Returns the result of UpdateTable unchanged.
        ''' </summary>
        Public Overloads Function Update(dataTable As tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
