' STAND-IN: the core job calls and the preview control of combit List & Label 25 (a report
' renderer that can't be had here), with only the members the code calls; see ListLabel.vb. A job
' (LlPrintStart ... LlPrintEnd) writes the variables at each LlPrint and the fields at each
' LlPrintFields to the same plain text file as ListLabel.Print. Nothing overflows a page. The
' project file is read as plain text at LlPrintStart: a variable or field is used when the text
' names it (LlGetUsedIdentifiers gives no list). Dialogs show nothing and return as if OK was
' pressed. The preview control is an empty control that keeps the file name and page it is given.
' A preview file (PreviewFile, LlStgsys*) is the plain text file a job wrote: one page, and
' ConvertTo copies it to the target file whatever the format asked for.
Imports System.Text

Namespace Global.combit.ListLabel25

    Public Class NotifyProgressEventArgs
        Inherits EventArgs
        Public Property Percentage As Integer
    End Class

    Public Enum LlStgsysOption
        None = 0
    End Enum

    Public Class PreviewFile
        Implements IDisposable
        Public ReadOnly Property FileName As String

        Public Sub New(ByVal FileName As String)
            Me.FileName = FileName
        End Sub

        Public Sub ConvertTo(ByVal TargetFile As String, ByVal Format As String)
            IO.File.Copy(FileName, TargetFile, True)
        End Sub

        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Partial Public Class LlCore
        Private Shared ReadOnly s_Storages As New Dictionary(Of IntPtr, String)
        Private Shared s_LastStorage As Integer

        ''' <summary>Opens a preview file; IntPtr.Zero when there is none.</summary>
        Public Shared Function LlStgsysStorageOpen(ByVal FileName As String, ByVal TempPath As String, ByVal [ReadOnly] As Boolean, ByVal OneJobTranslation As Boolean) As IntPtr
            If Not IO.File.Exists(FileName) Then Return IntPtr.Zero
            SyncLock s_Storages
                s_LastStorage += 1
                s_Storages(New IntPtr(s_LastStorage)) = FileName
                Return New IntPtr(s_LastStorage)
            End SyncLock
        End Function

        Public Shared Function LlStgsysGetPageCount(ByVal Storage As IntPtr) As Integer
            SyncLock s_Storages
                Return If(s_Storages.ContainsKey(Storage), 1, 0)
            End SyncLock
        End Function

        ''' <summary>No page carries options here.</summary>
        Public Shared Function LlStgsysGetPageOptionValue(ByVal Storage As IntPtr, ByVal Page As Integer, ByVal [Option] As LlStgsysOption) As Integer
            Return 0
        End Function

        Public Shared Sub LlStgsysStorageClose(ByVal Storage As IntPtr)
            SyncLock s_Storages
                s_Storages.Remove(Storage)
            End SyncLock
        End Sub

        Friend TempPath As String = IO.Path.GetTempPath()
        Friend Owner As ListLabel
        Private ReadOnly m_Options As New Dictionary(Of String, String)
        Private m_Job As StringBuilder
        Private m_Page As Integer
        Private m_Row As Integer
        Private m_Project As String = ""

        Public Sub LlPreviewSetTempPath(ByVal TempPath As String)
            If TempPath <> "" Then Me.TempPath = TempPath
        End Sub

        Public Sub LlSetPrinterDefaultsDir(ByVal Dir As String)
        End Sub

        Public Sub LlSetPrinterInPrinterFile(ByVal ProjectType As LlProject, ByVal ProjectFile As String, ByVal PrinterIndex As LlPrinterIndex, ByVal PrinterName As String, ByVal Mode As LlSetPrinterInPrinterFileModes)
        End Sub

        Public Function LlGetUsedIdentifiers(ByVal ProjectFile As String, Optional ByVal Type As LlIdentifierType = LlIdentifierType.Variables Or LlIdentifierType.Fields) As List(Of String)
            Return New List(Of String)
        End Function

        ''' <summary>Whether the project of the running job names the variable.</summary>
        Public Function LlPrintIsVariableUsed(ByVal Name As String) As Boolean
            Return ProjectNames(Name)
        End Function

        ''' <summary>Whether the project of the running job names the field; a trailing * stands for any rest.</summary>
        Public Function LlPrintIsFieldUsed(ByVal Name As String) As Boolean
            Return ProjectNames(Name)
        End Function

        Private Function ProjectNames(ByVal Name As String) As Boolean
            Dim muster As String = "(?<![\w.])" & RegularExpressions.Regex.Escape(Name).Replace("\*", "[\w.]*") & "(?![\w.])"
            Return RegularExpressions.Regex.IsMatch(m_Project, muster, If(Owner.VarsCaseSensitive, RegularExpressions.RegexOptions.None, RegularExpressions.RegexOptions.IgnoreCase))
        End Function

        Public Sub LlSetOption(ByVal [Option] As LlOption, ByVal Value As Integer)
            m_Options("O" & CInt([Option])) = CStr(Value)
        End Sub

        Public Sub LlSetOptionString(ByVal [Option] As LlOptionString, ByVal Value As String)
            m_Options("S" & CInt([Option])) = Value
        End Sub

        Public Sub LlPrintSetOptionString(ByVal [Option] As LlPrintOptionString, ByVal Value As String)
            If [Option] = LlPrintOptionString.ExportTarget Then Owner.ExportOptions.Add(LlExportOption.ExportTarget, Value) Else m_Options("P" & CInt([Option])) = Value
        End Sub

        Public Function LlPrintGetOptionString(ByVal [Option] As LlPrintOptionString) As String
            If [Option] = LlPrintOptionString.ExportTarget Then Return Owner.ExportOptions(LlExportOption.ExportTarget)
            Dim v As String = Nothing
            Return If(m_Options.TryGetValue("P" & CInt([Option]), v), v, "")
        End Function

        ''' <summary>Export.File and Export.Path choose the target file of an export.</summary>
        Public Sub LlXSetParameter(ByVal Type As LlExtensionType, ByVal ExportName As String, ByVal Key As String, ByVal Value As String)
            Select Case Key
                Case "Export.File" : Owner.ExportOptions.Add(LlExportOption.ExportFile, Value)
                Case "Export.Path" : Owner.ExportOptions.Add(LlExportOption.ExportPath, Value)
                Case Else : m_Options(ExportName & ":" & Key) = Value
            End Select
        End Sub

        Public Sub LlDefineVariableStart()
            Owner.Variables.Clear()
        End Sub

        Public Sub LlDefineFieldStart()
            Owner.Fields.Clear()
        End Sub

        Public Sub LlDefineFieldExt(ByVal Name As String, ByVal Value As String, ByVal FieldType As LlFieldType)
            Owner.Fields.Add(Name, Value, FieldType)
        End Sub

        ''' <summary>The designer: opens nothing and returns 0, as when it is closed.</summary>
        Public Function LlDefineLayout(ByVal ParentHandle As IntPtr, ByVal Title As String, ByVal ProjectType As LlProject, ByVal ProjectFile As String) As Integer
            Return 0
        End Function

        Public Function LlPrintOptionsDialog(ByVal ParentHandle As IntPtr, ByVal Text As String) As Integer
            Return 0
        End Function

        Public Sub LlPrintWithBoxStart(ByVal ProjectType As LlProject, ByVal ProjectFile As String, ByVal Mode As LlPrintMode, ByVal Box As LlBoxType, ByVal ParentHandle As IntPtr, ByVal Title As String)
            LlPrintStart(ProjectType, ProjectFile, Mode)
        End Sub

        Public Sub LlPrintStart(ByVal ProjectType As LlProject, ByVal ProjectFile As String, ByVal Mode As LlPrintMode)
            Owner.AutoProjectType = ProjectType
            Owner.AutoProjectFile = ProjectFile
            Owner.AutoDestination = If(Mode = LlPrintMode.Export, LlPrintMode.Export, LlPrintMode.Preview)
            m_Job = Owner.StartOutput()
            Dim f As String = ListLabel.LocalPath(ProjectFile)
            m_Project = If(IO.File.Exists(f), IO.File.ReadAllText(f), "")
            m_Page = 0
            m_Row = 0
        End Sub

        ''' <summary>Starts a page with the variables defined now; 0: nothing overflows.</summary>
        Public Function LlPrint() As Integer
            If m_Job Is Nothing Then Return 0
            m_Page += 1
            m_Job.AppendLine("[Page " & m_Page & "]")
            ListLabel.WriteElements(m_Job, Owner.Variables)
            Return 0
        End Function

        ''' <summary>Writes one row of the fields defined now; 0: no row needs repeating.</summary>
        Public Function LlPrintFields() As Integer
            If m_Job Is Nothing Then Return 0
            If m_Page = 0 Then LlPrint()
            m_Row += 1
            m_Job.AppendLine("[Row " & m_Row & "]")
            ListLabel.WriteElements(m_Job, Owner.Fields)
            Return 0
        End Function

        Public Function LlPrintGetCurrentPage() As Integer
            Return Math.Max(m_Page, 1)
        End Function

        ''' <summary>No layout, so no table with room left.</summary>
        Public Function LlPrintGetRemainingSpacePerTable(ByVal TableName As String, ByVal Unit As Integer) As Integer
            Return 0
        End Function

        Public Function LlPrintGetItemsPerPage() As Integer
            Return 1
        End Function

        Public Sub LlPrintEnableObject(ByVal ObjectName As String, ByVal Enable As Boolean)
        End Sub

        Public Sub LlPrintDeclareChartRow(ByVal Mode As LlDeclareChartRow)
        End Sub

        ''' <summary>Ends a job: its pages and rows go to the output file.</summary>
        Public Sub LlPrintEnd()
            If m_Job Is Nothing Then Return
            Owner.WriteOutput(m_Job)
            m_Job = Nothing
        End Sub
    End Class

    Public Class ListLabelPreviewControl
        Inherits UserControl

        Public Class PageChangedEventArgs
            Inherits EventArgs
            Public Property NewIndex As Integer
        End Class

        Public Class ToolbarButtonStates
            Public Property [Exit] As LlButtonState
            Public Property GotoFirst As LlButtonState
            Public Property GotoLast As LlButtonState
            Public Property GotoNext As LlButtonState
            Public Property GotoPrev As LlButtonState
            Public Property MouseModeMove As LlButtonState
            Public Property MouseModeZoom As LlButtonState
            Public Property NextFile As LlButtonState
            Public Property PageRange As LlButtonState
            Public Property PreviousFile As LlButtonState
            Public Property PrintAllPages As LlButtonState
            Public Property PrintCurrentPage As LlButtonState
            Public Property PrintToFax As LlButtonState
            Public Property SaveAs As LlButtonState
            Public Property SearchNext As LlButtonState
            Public Property SearchOptions As LlButtonState
            Public Property SearchStart As LlButtonState
            Public Property SearchText As LlButtonState
            Public Property SendTo As LlButtonState
            Public Property SlideshowMode As LlButtonState
            Public Property ZoomCombo As LlButtonState
            Public Property ZoomReset As LlButtonState
            Public Property ZoomRevert As LlButtonState
            Public Property ZoomTimes2 As LlButtonState
        End Class

        Private m_Page As Integer
        Private m_Zoom As Integer = 100
        Public Event PageChanged(ByVal sender As Object, ByVal e As PageChangedEventArgs)
        Public Property FileName As String
        Public Property SaveAsFileName As String
        Public Property ShowToolbar As Boolean
        Public Property SlideshowMode As Boolean
        Public Property ForceReadOnly As Boolean
        Public Property AllowRbuttonUsage As Boolean
        Public ReadOnly Property ToolbarButtons As New ToolbarButtonStates

        ''' <summary>The stand-in shows no pages: the file is one page.</summary>
        Public ReadOnly Property PageCount As Integer
            Get
                Return If(String.IsNullOrEmpty(FileName), 0, 1)
            End Get
        End Property

        Public Property CurrentPage As Integer
            Get
                Return m_Page
            End Get
            Set(ByVal value As Integer)
                m_Page = Math.Max(0, Math.Min(value, PageCount - 1))
                RaiseEvent PageChanged(Me, New PageChangedEventArgs With {.NewIndex = m_Page})
            End Set
        End Property

        Public Sub GotoFirst()
            CurrentPage = 0
        End Sub

        Public Sub GotoLast()
            CurrentPage = PageCount - 1
        End Sub

        Public Sub GotoNext()
            CurrentPage = m_Page + 1
        End Sub

        Public Sub GotoPrevious()
            CurrentPage = m_Page - 1
        End Sub

        Public Function GetZoom(ByVal Mode As LlZoomMode) As Integer
            Return m_Zoom
        End Function

        Public Sub SetZoom(ByVal Mode As LlZoomMode, ByVal Value As Integer)
            m_Zoom = Value
        End Sub

        Public Sub ZoomTimes2()
            m_Zoom *= 2
        End Sub

        Public Sub ZoomRevert()
            m_Zoom = 100
        End Sub

        Public Sub ZoomReset()
            m_Zoom = 100
        End Sub

        ''' <summary>Saves the shown file under SaveAsFileName.</summary>
        Public Sub SaveAs()
            If IO.File.Exists(FileName) AndAlso SaveAsFileName <> "" Then IO.File.Copy(FileName, SaveAsFileName, True)
        End Sub
    End Class

End Namespace
