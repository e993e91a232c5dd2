' A node in a tree of selectable variables, whose children are held in an ObservableCollection
' created on first access. Setters of IsExpanded and Children call the overridable PropertyChanged
' hook, which does nothing here. InsertChild keeps nodes with children ahead of leaf nodes, each
' group sorted by name. Option Compare Text makes the name comparisons in InsertChild and
' SearchVariablenname case-insensitive.
Option Compare Text
Imports Quatero.Basis.Datentypen

Public Class clsVariableChildrenNode
    Private blnIsExpanded As Boolean

    Public Property IsExpanded As Boolean
        Get
            Return Me.blnIsExpanded
        End Get
        Set(ByVal value As Boolean)
            blnIsExpanded = value
            PropertyChanged("IsExpanded")
        End Set
    End Property

    Public Property Value As String
    Public Property FürTextWählbar As Boolean = True
    Public Property FürDateiname As Boolean = False
    Public Property VariablenName As String
    Public Property PlatzhalterFuerText As String


    Private objChildren As ObjectModel.ObservableCollection(Of clsVariableChildrenNode)
    ''' <summary>
    ''' The getter creates the collection when it is Nothing, so callers never receive Nothing, even
    ''' after Nothing has been assigned.
    ''' </summary>
    Public Property Children As ObjectModel.ObservableCollection(Of clsVariableChildrenNode)

        Get
            If objChildren Is Nothing Then
                objChildren = New ObjectModel.ObservableCollection(Of clsVariableChildrenNode)
            End If
            Return Me.objChildren
        End Get
        Set(ByVal value As ObjectModel.ObservableCollection(Of clsVariableChildrenNode))
            objChildren = value
            PropertyChanged("Children")
        End Set
    End Property

    ''' <summary>
    ''' HatChildren is the caller's statement about N, not N's own child count. Example: inserting
    ''' group "B" into [A(group), C(leaf)] skips A, then stops at C because a group goes before any
    ''' leaf, giving [A, B, C]. A leaf is placed before the first leaf with a greater name, and at
    ''' the end if there is none.
    ''' </summary>
    Public Sub InsertChild(ByVal N As clsVariableChildrenNode, ByVal HatChildren As Boolean)
        Dim MeinChild As clsVariableChildrenNode
        Dim i As Integer
        Dim blnDiesenEinfügen As Boolean

        For i = 0 To Children.Count - 1
            MeinChild = Children(i)
            ' AndAlso binds tighter than OrElse, so the last two conditions form the third
            ' alternative: a group goes before any leaf, whatever the names.
            blnDiesenEinfügen = ((MeinChild.VariablenName > N.VariablenName) AndAlso (HatChildren = True)) OrElse _
                                    ((MeinChild.VariablenName > N.VariablenName) AndAlso _
                                    (HatChildren = False) AndAlso _
                                    (MeinChild.Children.Count = 0)) OrElse _
                                    (HatChildren = True) AndAlso _
                                    (MeinChild.Children.Count = 0)
            If blnDiesenEinfügen Then
                Children.Insert(i, N)
                Exit Sub
            End If
        Next

        Children.Add(N)

    End Sub

    Public Sub New(ByVal Name As String, _
                ByVal AnzeigeText As String, _
                ByVal Wert As String, _
                ByVal FürTextWählbar As Boolean, _
                ByVal FürDateinameErzeugung As Boolean)
        ' Chains to the full constructor with an empty text placeholder.
        Me.New(Name, AnzeigeText, "", Wert, FürTextWählbar, FürDateinameErzeugung)
    End Sub
    Public Sub New(ByVal Name As String, _
                ByVal AnzeigeText As String, _
                ByVal PlatzhalterFuerText As String, _
                ByVal Wert As String, _
                ByVal FürTextWählbar As Boolean, _
                ByVal FürDateinameErzeugung As Boolean)
        MyBase.New()
        VariablenName = Name
        Value = Wert
        Me.FürTextWählbar = FürTextWählbar
        FürDateiname = FürDateinameErzeugung

        Me.PlatzhalterFuerText = PlatzhalterFuerText
    End Sub

    ''' <summary>
    ''' Searches only the direct children, case-insensitively. It returns the first match, or
    ''' Nothing if there is none.
    ''' </summary>
    Public Function SearchVariablenname(ByVal Name As String) As clsVariableChildrenNode
        Dim objC As clsVariableChildrenNode
        For Each objC In Children
            If objC.VariablenName = Name Then
                Return objc
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Empty hook called by the property setters. Derived classes can override it to react to the
    ''' named property.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String)

    End Sub

    ''' <summary>
    ''' Leaves the name, value and placeholder as Nothing. FürTextWählbar stays True and
    ''' FürDateiname False from their initializers.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
