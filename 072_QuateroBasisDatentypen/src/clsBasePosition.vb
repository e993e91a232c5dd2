Imports System.Xml

''' <summary>
''' One position of a clsBasePositionCollection: a record (objRow) chained to its neighbours
''' through PrevPosition and NextPosition and numbered by LfdNummer.
''' </summary>
Public MustInherit Class clsBasePosition
    Inherits clsBaseDatenhandling
    Implements IDropablePosition

    Public objRow As DataRow

    ''' <summary>Backing field of Selected1; derived classes write it directly to set a child without its setter.</summary>
    Protected Friend blnSelected1 As Boolean
    Public Overridable Property Selected1 As Boolean
        Get
            Return blnSelected1
        End Get
        Set(ByVal value As Boolean)
            blnSelected1 = value
        End Set
    End Property

    Public Overridable Property Selected As Boolean
    ''' <summary>Free slot for the caller's own data about the position (options, a link to its copy).</summary>
    Public Overridable Property Tag As Object
    ''' <summary>The position is the one being edited; the WPF controls offer their edit helpers only then.</summary>
    Public Overridable Property PositionGewaehlt As Boolean

    Public Overridable ReadOnly Property IsHierarchiestufe As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable Property LfdNummer As String Implements IDropablePosition.LfdNummer
    Public Overridable Property PrevPosition As clsBasePosition
    Public Overridable Property ParentPositionCollection As clsBasePositionCollection Implements IDropablePosition.ParentPositionCollection

    Private objNextPosition As clsBasePosition
    Public Overridable Property NextPosition As clsBasePosition
        Get
            Return objNextPosition
        End Get
        Set(ByVal value As clsBasePosition)
            objNextPosition = value
        End Set
    End Property

    Public Overridable Property NextPosition1 As IDropablePosition Implements IDropablePosition.NextPosition
        Get
            Return NextPosition
        End Get
        Set(ByVal value As IDropablePosition)
            NextPosition = CType(value, clsBasePosition)
        End Set
    End Property

    ''' <summary>Marks a position that is moved: it is deleted once its copy stands.</summary>
    Public Overridable Property TempDelete As Boolean

    Public Overrides Sub ReadFromDataRow(ByVal Row As DataRow)
        objRow = Row
    End Sub

    Public Overridable Function CanCopyFrom(ByVal Src As clsBasePosition) As Boolean
        Return Src IsNot Nothing AndAlso Src.GetType Is Me.GetType
    End Function

    Public Overridable Function CanCopyTo(ByVal Dest As clsBasePosition) As Boolean
        Return Dest IsNot Nothing AndAlso Dest.CanCopyFrom(Me)
    End Function

    ''' <summary>Copies the values of the export definition into Ziel.</summary>
    Public Overridable Overloads Sub CopyTo(ByVal Ziel As clsBasePosition)
        Ziel.CopyFrom(Me)
    End Sub

    Public Overridable Overloads Sub CopyFrom(ByVal P As clsBasePosition)
        Dim objDoc As New XmlDocument
        Dim objNode As XmlNode = objDoc.AppendChild(objDoc.CreateElement("Position"))
        P.CopyTo(objNode)
        Me.CopyFrom(objNode)
    End Sub

End Class
