' STAND-IN: the report part of combit List & Label 25 (a report renderer that can't be had here),
' with only the members the code calls. It renders no layout: Print raises the definition events
' as the real engine does (new page, one new line per data row, each variable and field) and then
' writes the variables and the rows of fields it was handed (each followed by the rows of the tables
' related to it), as plain text, to one file: for an
' export to ExportPath\ExportFile, for a print or preview to <temp path>\<project name>.txt. The
' designer opens nothing: Design raises the definition events in design mode and returns as the
' real one does when closed. The job calls of the core (LlPrintStart, LlPrint, LlPrintFields,
' LlPrintEnd) write the same file: the variables at each LlPrint, the fields at each LlPrintFields.
' The preview control only keeps what it is given. Printer and option settings are kept and do
' nothing else.
Imports System.IO
Imports System.Text

Namespace Global.combit.ListLabel25

    Public Enum LlProject
        Label = 1
        List = 2
        Card = 3
    End Enum

    Public Enum LlFieldType
        Text = 1
        Numeric = 2
        [Date] = 3
        [Boolean] = 4
        Drawing = 5
        Barcode = 6
        RTF = 7
        HTML = 8
        Numeric_Integer = 9
        Date_OLE = 10
        Unknown = 0
    End Enum

    Public Enum LlParamType
        All = 0
        [Double] = 1
        [Date] = 2
        [String] = 3
        Bool = 4
        [Boolean] = 4
        Numeric = 5
    End Enum

    Public Enum LlExportOption
        ExportTarget
        ExportFile
        ExportPath
        ExportQuiet
    End Enum

    Public Enum LlPrintMode
        Normal
        Preview
        Export
    End Enum

    Public Enum LlAutoMasterMode
        None
        AsFields
        AsVariables
    End Enum

    Public Enum LlUnits
        Millimeter_1_100
    End Enum

    Public Enum LlIdentifierType
        Variables = 1
        Fields = 2
    End Enum

    Public Enum LlExtensionType
        Export
    End Enum

    Public Enum LlBoxType
        None = 0
    End Enum

    ''' <summary>Numbers as the callers pass them; 2 is the export target of a running job.</summary>
    Public Enum LlPrintOptionString
        ExportTarget = 2
    End Enum

    Public Enum LlOptionString
        None = 0
    End Enum

    Public Enum LlOption
        None = 0
    End Enum

    Public Enum LlDeclareChartRow
        None = 0
    End Enum

    Public Enum LlZoomMode
        Prozent
    End Enum

    Public Enum LlButtonState
        [Default]
        Show
        Hide
    End Enum

    Public Enum LlPrinterIndex
        LL_PRINTER_INDEX_DEFAULT = -1
    End Enum

    Public Enum LlSetPrinterInPrinterFileModes
        LL_SETPRN_FLAG_PRINTERNAME = 0
    End Enum

    ''' <summary>Variables or fields by name, in the order they were added.</summary>
    Public Class ElementCollection
        Implements IEnumerable
        Private ReadOnly m_Items As New List(Of KeyValuePair(Of String, Object))

        ''' <summary>
        ''' The field type is dropped here, so every element is kept as a bare name and value; the
        ''' real collection keeps it as the element's type.
        ''' </summary>
        Public Sub Add(ByVal Name As String, ByVal Value As Object, Optional ByVal FieldType As LlFieldType = LlFieldType.Text)
            Item(Name) = Value
        End Sub

        Default Public Property Item(ByVal Name As String) As Object
            Get
                Dim i As Integer = m_Items.FindIndex(Function(p) p.Key = Name)
                Return If(i < 0, Nothing, m_Items(i).Value)
            End Get
            Set(ByVal value As Object)
                Dim i As Integer = m_Items.FindIndex(Function(p) p.Key = Name)
                If i < 0 Then m_Items.Add(New KeyValuePair(Of String, Object)(Name, value)) Else m_Items(i) = New KeyValuePair(Of String, Object)(Name, value)
            End Set
        End Property

        Public Function Contains(ByVal Name As String) As Boolean
            Return m_Items.Exists(Function(p) p.Key = Name)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Public Sub Clear()
            m_Items.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.ToList().GetEnumerator()
        End Function
    End Class

    Public Class VariableCollection
        Inherits ElementCollection
    End Class

    Public Class FieldCollection
        Inherits ElementCollection
    End Class

    Public Enum LlDialogMode
        None = 0
    End Enum

    ''' <summary>Numbers as the callers pass them (22 to 25: the form element values of a project).</summary>
    Public Enum LlProjectParameter
        None = 0
    End Enum

    Public Class ProjectParameter
        Public Property Value As String
    End Class

    ''' <summary>Project parameters by number; a parameter asked for is made and kept.</summary>
    Public Class ProjectParameterCollection
        Private ReadOnly m_Items As New Dictionary(Of LlProjectParameter, ProjectParameter)

        Default Public ReadOnly Property Item(ByVal Parameter As LlProjectParameter) As ProjectParameter
            Get
                If Not m_Items.ContainsKey(Parameter) Then m_Items(Parameter) = New ProjectParameter
                Return m_Items(Parameter)
            End Get
        End Property
    End Class

    Public Class ExportOptionCollection
        Private ReadOnly m_Options As New Dictionary(Of LlExportOption, String)

        Public Sub Add(ByVal [Option] As LlExportOption, ByVal Value As String)
            m_Options([Option]) = Value
        End Sub

        Public Function Contains(ByVal [Option] As LlExportOption) As Boolean
            Return m_Options.ContainsKey([Option])
        End Function

        Default Public ReadOnly Property Item(ByVal [Option] As LlExportOption) As String
            Get
                Return If(m_Options.ContainsKey([Option]), m_Options([Option]), "")
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_Options.Count
            End Get
        End Property
    End Class

    Public Class DesignerFunctionParameter
        Public Property Description As String
        Public Property Type As LlParamType

        Public Sub New(ByVal Description As String)
            Me.Description = Description
        End Sub
    End Class

    Public Class EvaluateFunctionEventArgs
        Inherits EventArgs
        Public Property Parameter1 As Object
        Public Property Parameter2 As Object
        Public Property Parameter3 As Object
        Public Property Parameter4 As Object
        Public Property ResultType As LlParamType
        Public Property ResultValue As Object
    End Class

    ''' <summary>A function offered in the designer; no layout evaluates it here.</summary>
    Public Class DesignerFunction
        Implements IDisposable
        Public Property FunctionName As String
        Public Property GroupName As String
        Public Property Description As String
        Public Property MinimalParameters As Integer
        Public Property MaximumParameters As Integer
        Public Property ResultType As LlParamType
        Public Property Parameter1 As DesignerFunctionParameter
        Public Property Parameter2 As DesignerFunctionParameter
        Public Property Parameter3 As DesignerFunctionParameter
        Public Property Parameter4 As DesignerFunctionParameter
        Public Event EvaluateFunction(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs)

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class AutoDefineNewPageEventArgs
        Inherits EventArgs
        Public ReadOnly Property IsDesignMode As Boolean
        Public Sub New(ByVal IsDesignMode As Boolean)
            Me.IsDesignMode = IsDesignMode
        End Sub
    End Class

    Public Class AutoDefineNewLineEventArgs
        Inherits EventArgs
        Public ReadOnly Property IsDesignMode As Boolean
        Public Sub New(ByVal IsDesignMode As Boolean)
            Me.IsDesignMode = IsDesignMode
        End Sub
    End Class

    Public Class AutoDefineElementEventArgs
        Inherits EventArgs
        Public Property Name As String
        Public Property Value As Object
        Public Property Suppress As Boolean
        Public Sub New(ByVal Name As String, ByVal Value As Object)
            Me.Name = Name
            Me.Value = Value
        End Sub
    End Class

    Public Class VariableHelpTextEventArgs
        Inherits EventArgs
        Public ReadOnly Property Name As String
        Public Property HelpText As String
        Public Sub New(ByVal Name As String)
            Me.Name = Name
        End Sub
    End Class


    Public Class ListLabel
        Implements IDisposable

        Public Property LicensingInfo As String
        Public Property AutoShowPrintOptions As Boolean
        Public Property AutoShowSelectFile As Boolean
        Public Property AutoMasterMode As LlAutoMasterMode
        Public Property AutoProjectType As LlProject
        Public Property AutoProjectFile As String
        Public Property AutoDestination As LlPrintMode
        Public Property CompressStorage As Boolean
        Public Property MaxRTFVersion As Integer
        Public Property PreviewControl As Object
        Public Property Unit As LlUnits
        Public Property DataSource As Object
        Public Property DataMember As String
        Public Property Language As LlLanguage
        Public Property IncrementalPreview As Boolean
        Public Property AutoBoxType As LlBoxType
        Public Property AutoDesignerPreview As Boolean
        Public Property ConvertCRLF As Boolean
        Public Property DelayTableHeader As Boolean
        Public Property DialogMode As LlDialogMode
        Public Property IncludeFontDescent As Boolean
        Public Property NoParameterCheck As Boolean
        Public Property VarsCaseSensitive As Boolean
        Public ReadOnly Property ProjectParameters As New ProjectParameterCollection
        Public ReadOnly Property Core As New LlCore With {.Owner = Me}
        Public ReadOnly Property Variables As New VariableCollection
        Public ReadOnly Property Fields As New FieldCollection
        Public ReadOnly Property ExportOptions As New ExportOptionCollection
        Public ReadOnly Property DesignerFunctions As New List(Of DesignerFunction)

        Public Event AutoDefineNewPage(ByVal sender As Object, ByVal e As AutoDefineNewPageEventArgs)
        Public Event AutoDefineNewLine(ByVal sender As Object, ByVal e As AutoDefineNewLineEventArgs)
        Public Event AutoDefineVariable(ByVal sender As Object, ByVal e As AutoDefineElementEventArgs)
        Public Event AutoDefineField(ByVal sender As Object, ByVal e As AutoDefineElementEventArgs)
        Public Event VariableHelpText(ByVal sender As Object, ByVal e As VariableHelpTextEventArgs)
        Public Event NotifyProgress(ByVal sender As Object, ByVal e As NotifyProgressEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(ByVal Language As LlLanguage)
            Me.Language = Language
        End Sub

        Public Sub SetDataBinding(ByVal DataSource As Object, ByVal DataMember As String)
            Me.DataSource = DataSource
            Me.DataMember = DataMember
        End Sub

        ''' <summary>The file a print writes to: the export target, or the project's name in the temp path.</summary>
        Public ReadOnly Property OutputFile As String
            Get
                If AutoDestination = LlPrintMode.Export Then Return Path.Combine(LocalPath(ExportOptions(LlExportOption.ExportPath)), ExportOptions(LlExportOption.ExportFile))
                Return Path.Combine(LocalPath(Core.TempPath), Path.GetFileNameWithoutExtension(LocalPath(If(AutoProjectFile, "ListLabel"))) & ".txt")
            End Get
        End Property

        ''' <summary>A path as the program writes it (Windows separators) in this system's form.</summary>
        Friend Shared Function LocalPath(ByVal p As String) As String
            Return If(p, "").Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        ''' <summary>The rows of the bound data: the table named by DataMember, else the first one.</summary>
        Private Function DataRows() As DataRow()
            Dim ds As DataSet = TryCast(DataSource, DataSet)
            Dim dt As DataTable = TryCast(DataSource, DataTable)
            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
                dt = If(DataMember <> "" AndAlso ds.Tables.Contains(DataMember), ds.Tables(DataMember), ds.Tables(0))
            End If
            If dt Is Nothing Then Return Nothing
            Return dt.Select()
        End Function

        Private Sub DefineElements(ByVal Elements As ElementCollection, ByVal AsField As Boolean)
            For Each p As KeyValuePair(Of String, Object) In Elements
                ' No handler change is read back: not Suppress, and not a new Name or Value. Each
                ' element is still written by WriteElements as it stood. In the real engine,
                ' Suppress keeps the element from being defined.
                Dim e As New AutoDefineElementEventArgs(p.Key, p.Value)
                If AsField Then RaiseEvent AutoDefineField(Me, e) Else RaiseEvent AutoDefineVariable(Me, e)
            Next
        End Sub

        Friend Shared Sub WriteElements(ByVal sb As StringBuilder, ByVal Elements As ElementCollection)
            For Each p As KeyValuePair(Of String, Object) In Elements
                sb.AppendLine(p.Key & "=" & Convert.ToString(p.Value))
            Next
        End Sub

        Friend Function StartOutput() As StringBuilder
            Dim sb As New StringBuilder
            sb.AppendLine("List & Label stand-in: " & AutoProjectType.ToString() & " " & AutoProjectFile)
            Return sb
        End Function

        Friend Sub WriteOutput(ByVal sb As StringBuilder)
            Dim f As String = OutputFile
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(f)))
            File.WriteAllText(f, sb.ToString(), Encoding.UTF8)
            RaiseEvent NotifyProgress(Me, New NotifyProgressEventArgs With {.Percentage = 100})
        End Sub

        Public Sub Print()
            Dim sb As StringBuilder = StartOutput()
            RaiseEvent AutoDefineNewPage(Me, New AutoDefineNewPageEventArgs(False))
            DefineElements(Variables, False)
            sb.AppendLine("[Variables]")
            WriteElements(sb, Variables)
            Dim rows As DataRow() = DataRows()
            Dim n As Integer = If(rows Is Nothing, 1, rows.Length)
            For i As Integer = 0 To n - 1
                If rows IsNot Nothing Then
                    Fields.Clear()
                    For Each col As DataColumn In rows(i).Table.Columns
                        Fields.Add(rows(i).Table.TableName & "." & col.ColumnName, rows(i)(col))
                    Next
                End If
                DefineElements(Fields, True)
                RaiseEvent AutoDefineNewLine(Me, New AutoDefineNewLineEventArgs(False))
                sb.AppendLine("[Row " & (i + 1) & "]")
                WriteElements(sb, Fields)
                If rows IsNot Nothing Then WriteChildRows(sb, rows(i), "Row " & (i + 1))
            Next
            WriteOutput(sb)
        End Sub

        ''' <summary>The rows of each table related to the row (first relation per table), as a list in the report prints them.</summary>
        Private Shared Sub WriteChildRows(ByVal sb As StringBuilder, ByVal row As DataRow, ByVal Titel As String)
            Dim gedruckt As New List(Of DataTable)
            For Each rel As DataRelation In row.Table.ChildRelations
                If gedruckt.Contains(rel.ChildTable) Then Continue For
                gedruckt.Add(rel.ChildTable)
                Dim n As Integer = 0
                For Each child As DataRow In row.GetChildRows(rel)
                    n += 1
                    sb.AppendLine("[" & Titel & "." & rel.ChildTable.TableName & " " & n & "]")
                    For Each col As DataColumn In rel.ChildTable.Columns
                        sb.AppendLine(rel.ChildTable.TableName & "." & col.ColumnName & "=" & Convert.ToString(child(col)))
                    Next
                Next
            Next
        End Sub

        ''' <summary>
        ''' Unlike Print, no AutoDefineVariable or AutoDefineField is raised here, and the HelpText
        ''' a handler sets goes nowhere. The real designer defines each element and shows that help
        ''' text.
        ''' </summary>
        Public Sub Design()
            RaiseEvent AutoDefineNewPage(Me, New AutoDefineNewPageEventArgs(True))
            RaiseEvent AutoDefineNewLine(Me, New AutoDefineNewLineEventArgs(True))
            For Each p As KeyValuePair(Of String, Object) In Variables
                RaiseEvent VariableHelpText(Me, New VariableHelpTextEventArgs(p.Key))
            Next
        End Sub

        ''' <summary>
        ''' Empty here; the real component frees the native engine it holds.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
