''' <summary>
''' Describes one grid column filter: which column it applies to, where the data comes from, and
''' which kind of filter is offered. The base class holds the column name, the column name in the
''' source, the source kind and ChildType. Each of the five subclasses adds a
''' ColumnFilterMöglichkeit of its own enum and records its own type in ChildType, so code holding
''' the base type can tell the kinds apart. All subclasses share one constructor chain: two
''' arguments default the source to Datatable, three arguments copy the column name into
''' TableColumnName, and four arguments assign everything.
''' </summary>
Public Class EvrovanColumnFilterBaseClass

    Public Property ColumnName As String
    ''' <summary>
    ''' The shorter constructors copy ColumnName here, so it differs only when the four-argument
    ''' form is used.
    ''' </summary>
    Public Property TableColumnName As String
    Public Property SourceType As EvrovanColumnFilterSourceTyp
    ''' <summary>
    ''' Only the subclass constructors fill this; a plain base instance leaves it Nothing. Because
    ''' it has a public setter, it can later disagree with the runtime type.
    ''' </summary>
    Public Property ChildType As System.Type

End Class

Public Class EvrovanColumnFilterStringClass
    Inherits EvrovanColumnFilterBaseClass

    Public Property ColumnFilterMöglichkeit As EvrovanColumnStringFilter

    ''' <summary>
    ''' Every shorter overload ends here; ChildType is set after the public values.
    ''' </summary>
    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnStringFilter, _SourceType As EvrovanColumnFilterSourceTyp, _TableColumnName As String)
        Me.ColumnName = _ColumnName
        Me.ColumnFilterMöglichkeit = _ColumnFilterMöglichkeit
        Me.SourceType = _SourceType
        Me.TableColumnName = _TableColumnName
        ChildType = GetType(EvrovanColumnFilterStringClass)
    End Sub

    ''' <summary>
    ''' E.g. ("Name", f, src) calls the full form with TableColumnName "Name".
    ''' </summary>
    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnStringFilter, _SourceType As EvrovanColumnFilterSourceTyp)
        Me.New(_ColumnName, _ColumnFilterMöglichkeit, _SourceType, _ColumnName)
    End Sub

    ''' <summary>
    ''' E.g. ("Name", f) passes Datatable on, and the next step copies "Name", giving SourceType
    ''' Datatable and TableColumnName "Name".
    ''' </summary>
    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnStringFilter)
        Me.New(_ColumnName, _ColumnFilterMöglichkeit, EvrovanColumnFilterSourceTyp.Datatable)
    End Sub

End Class

''' <summary>
''' Date variant; its constructors chain exactly like the string filter's.
''' </summary>
Public Class EvrovanColumnFilterDateClass
    Inherits EvrovanColumnFilterBaseClass

    Public Property ColumnFilterMöglichkeit As EvrovanColumnDateFilter

    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnDateFilter, _SourceType As EvrovanColumnFilterSourceTyp, _TableColumnName As String)
        Me.ColumnName = _ColumnName
        Me.ColumnFilterMöglichkeit = _ColumnFilterMöglichkeit
        Me.SourceType = _SourceType
        Me.TableColumnName = _TableColumnName
        ChildType = GetType(EvrovanColumnFilterDateClass)
    End Sub

    ''' <summary>
    ''' TableColumnName becomes the column name, as in every three-argument overload.
    ''' </summary>
    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnDateFilter, _SourceType As EvrovanColumnFilterSourceTyp)
        Me.New(_ColumnName, _ColumnFilterMöglichkeit, _SourceType, _ColumnName)
    End Sub

    ''' <summary>
    ''' The source kind defaults to Datatable.
    ''' </summary>
    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnDateFilter)
        Me.New(_ColumnName, _ColumnFilterMöglichkeit, EvrovanColumnFilterSourceTyp.Datatable)
    End Sub
End Class

''' <summary>
''' Check and image filters share the EvrovanColumnBilderUCheckFilter enum. Only the class and
''' ChildType tell them apart.
''' </summary>
Public Class EvrovanColumnFilterCheckClass
    Inherits EvrovanColumnFilterBaseClass

    Public Property ColumnFilterMöglichkeit As EvrovanColumnBilderUCheckFilter

    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnBilderUCheckFilter, _SourceType As EvrovanColumnFilterSourceTyp, _TableColumnName As String)
        Me.ColumnName = _ColumnName
        Me.ColumnFilterMöglichkeit = _ColumnFilterMöglichkeit
        Me.SourceType = _SourceType
        Me.TableColumnName = _TableColumnName
        ChildType = GetType(EvrovanColumnFilterCheckClass)
    End Sub

    ''' <summary>
    ''' Same defaults as the other filters: TableColumnName copies the column name.
    ''' </summary>
    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnBilderUCheckFilter, _SourceType As EvrovanColumnFilterSourceTyp)
        Me.New(_ColumnName, _ColumnFilterMöglichkeit, _SourceType, _ColumnName)
    End Sub

    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnBilderUCheckFilter)
        Me.New(_ColumnName, _ColumnFilterMöglichkeit, EvrovanColumnFilterSourceTyp.Datatable)
    End Sub
End Class

''' <summary>
''' Number variant with the same constructor chain and defaults.
''' </summary>
Public Class EvrovanColumnFilterZahlClass
    Inherits EvrovanColumnFilterBaseClass

    Public Property ColumnFilterMöglichkeit As EvrovanColumnZahlFilter

    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnZahlFilter, _SourceType As EvrovanColumnFilterSourceTyp, _TableColumnName As String)
        Me.ColumnName = _ColumnName
        Me.ColumnFilterMöglichkeit = _ColumnFilterMöglichkeit
        Me.SourceType = _SourceType
        Me.TableColumnName = _TableColumnName
        ChildType = GetType(EvrovanColumnFilterZahlClass)
    End Sub

    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnZahlFilter, _SourceType As EvrovanColumnFilterSourceTyp)
        Me.New(_ColumnName, _ColumnFilterMöglichkeit, _SourceType, _ColumnName)
    End Sub

    ''' <summary>
    ''' Defaults the source to Datatable and TableColumnName to the column name.
    ''' </summary>
    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnZahlFilter)
        Me.New(_ColumnName, _ColumnFilterMöglichkeit, EvrovanColumnFilterSourceTyp.Datatable)
    End Sub
End Class

''' <summary>
''' Built like the check filter but records EvrovanColumnFilterBildClass in ChildType.
''' </summary>
Public Class EvrovanColumnFilterBildClass
    Inherits EvrovanColumnFilterBaseClass

    Public Property ColumnFilterMöglichkeit As EvrovanColumnBilderUCheckFilter

    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnBilderUCheckFilter, _SourceType As EvrovanColumnFilterSourceTyp, _TableColumnName As String)
        Me.ColumnName = _ColumnName
        Me.ColumnFilterMöglichkeit = _ColumnFilterMöglichkeit
        Me.SourceType = _SourceType
        Me.TableColumnName = _TableColumnName
        ChildType = GetType(EvrovanColumnFilterBildClass)
    End Sub

    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnBilderUCheckFilter, _SourceType As EvrovanColumnFilterSourceTyp)
        Me.New(_ColumnName, _ColumnFilterMöglichkeit, _SourceType, _ColumnName)
    End Sub

    ''' <summary>
    ''' The two-argument form gives SourceType Datatable and TableColumnName equal to the column
    ''' name.
    ''' </summary>
    Public Sub New(_ColumnName As String, _ColumnFilterMöglichkeit As EvrovanColumnBilderUCheckFilter)
        Me.New(_ColumnName, _ColumnFilterMöglichkeit, EvrovanColumnFilterSourceTyp.Datatable)
    End Sub
End Class
