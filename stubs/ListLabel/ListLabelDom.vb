' STAND-IN (part of the List & Label stand-in): the project object model that the print engine
' (092) walks to add a line to a project's first table, a preview control built into a designer
' container, and designer functions created with their parameters. Called members only. The stand-in's project files are the plain text files
' it writes and hold no layout objects: Open finds none, Save leaves the file as it is.
Imports System.ComponentModel

Namespace Global.combit.ListLabel25

    Partial Public Class DesignerFunction
        ''' <summary>A new function has its four parameter descriptions, to be filled by the caller.</summary>
        Public Sub New()
            Parameter1 = New DesignerFunctionParameter("")
            Parameter2 = New DesignerFunctionParameter("")
            Parameter3 = New DesignerFunctionParameter("")
            Parameter4 = New DesignerFunctionParameter("")
        End Sub
    End Class

    Partial Public Class ListLabelPreviewControl
        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub
    End Class

End Namespace

Namespace Global.combit.ListLabel25.Dom

    Public Enum LlDomFileMode
        Open = 0
    End Enum

    Public Class ProjectList
        Private ReadOnly objLL As ListLabel
        Public ReadOnly Property Objects As New List(Of ObjectBase)
        Public Property FileName As String

        Public Sub New(ByVal LL As ListLabel)
            objLL = LL
        End Sub

        Public Sub Open(ByVal FileName As String, ByVal Mode As LlDomFileMode)
            If Not IO.File.Exists(FileName) Then Throw New IO.FileNotFoundException(FileName)
            Me.FileName = FileName
        End Sub

        Public Sub Save()
        End Sub

        Public Sub Close()
            Objects.Clear()
        End Sub
    End Class

    Public Class ObjectBase
    End Class

    Public Class ObjectReportContainer
        Inherits ObjectBase
        Public ReadOnly Property SubItems As New List(Of SubItemBase)
    End Class

    Public Class SubItemBase
    End Class

    Public Class SubItemTable
        Inherits SubItemBase
        Public ReadOnly Property Lines As New TableLines
    End Class

    Public Class TableLines
        Public ReadOnly Property Data As New List(Of TableLineData)
    End Class

    Public Class TableLineData
        Public Property Name As String = ""
        Public Property Condition As String = ""
        Public ReadOnly Property Fields As New List(Of TableField)

        ''' <summary>A new line is added to the end of the given lines.</summary>
        Public Sub New(ByVal Lines As List(Of TableLineData))
            Lines.Add(Me)
        End Sub
    End Class

    Public Class DomLine
        Public Property Visible As String = "True"
    End Class

    Public Class DomFrameSide
        Public ReadOnly Property Line As New DomLine
    End Class

    Public Class DomFrame
        Public Property [Default] As String = "True"
        Public ReadOnly Property Top As New DomFrameSide
        Public ReadOnly Property Left As New DomFrameSide
        Public ReadOnly Property Right As New DomFrameSide
        Public ReadOnly Property Bottom As New DomFrameSide
    End Class

    Public Class DomFilling
        Public Property Style As String = "0"
    End Class

    Public Class DomFont
        Public Property [Default] As String = "True"
        Public Property FaceName As String = ""
        Public Property Size As String = ""
    End Class

    Public Class TableField
        Public Property Contents As String = ""
        Public Property Width As String = ""
        Public Property Height As String = ""
        Public ReadOnly Property Frame As New DomFrame
        Public ReadOnly Property Filling As New DomFilling

        ''' <summary>A new field is added to the end of the line's fields.</summary>
        Public Sub New(ByVal Fields As List(Of TableField))
            Fields.Add(Me)
        End Sub
    End Class

    Public Class TableFieldDrawing
        Inherits TableField
        Public Sub New(ByVal Fields As List(Of TableField))
            MyBase.New(Fields)
        End Sub
    End Class

    Public Class TableFieldBarcode
        Inherits TableField
        Public Property WithText As String = "True"
        Public Sub New(ByVal Fields As List(Of TableField))
            MyBase.New(Fields)
        End Sub
    End Class

    Public Class TableFieldText
        Inherits TableField
        Public Property OptimizeSpaces As String = "True"
        Public ReadOnly Property Font As New DomFont
        Public Sub New(ByVal Fields As List(Of TableField))
            MyBase.New(Fields)
        End Sub
    End Class

End Namespace
