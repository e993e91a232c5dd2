Option Compare Text

''' <summary>
''' A node of the placeholder tree built by clsVariablenParentChild and shown in the placeholder
''' choices (frmPlatzhalterWahl, EvrovanPlatzhalterTextBox): AnzeigeText is shown, Children are the
''' nodes below, and a leaf carries the text it inserts (PlatzhalterFuerText).
''' </summary>
Public Class clsVariableChildrenNode

    Public Property VariablenName As String
    Public Property AnzeigeText As String
    Public Property PlatzhalterFuerText As String
    Public Property Value As String
    Public Property FürTextWählbar As Boolean
    Public Property FürDateiname As Boolean
    Public Property HilfeText As String
    Public ReadOnly Property Children As New ObjectModel.ObservableCollection(Of clsVariableChildrenNode)

    Public Sub New(ByVal Name As String, ByVal AnzeigeText As String, ByVal PlatzhalterFuerText As String, ByVal Wert As String, ByVal FürTextWählbar As Boolean, ByVal FürDateinameErzeugung As Boolean)
        VariablenName = Name
        Me.AnzeigeText = AnzeigeText
        Me.PlatzhalterFuerText = PlatzhalterFuerText
        Value = Wert
        Me.FürTextWählbar = FürTextWählbar
        FürDateiname = FürDateinameErzeugung
    End Sub

    ''' <summary>
    ''' Keeps the children sorted: nodes with children of their own first, each group by name.
    ''' </summary>
    Public Sub InsertChild(ByVal N As clsVariableChildrenNode, ByVal HatChildren As Boolean)
        For i As Integer = 0 To Children.Count - 1
            Dim Child As clsVariableChildrenNode = Children(i)
            Dim ChildHatChildren As Boolean = Child.Children.Count > 0
            If (HatChildren AndAlso Not ChildHatChildren) OrElse (HatChildren = ChildHatChildren AndAlso Child.VariablenName > N.VariablenName) Then
                Children.Insert(i, N)
                Return
            End If
        Next
        Children.Add(N)
    End Sub

    ''' <summary>The direct child of that name (case ignored), or Nothing.</summary>
    Public Function SearchVariablenname(ByVal Name As String) As clsVariableChildrenNode
        Return Children.FirstOrDefault(Function(c) c.VariablenName = Name)
    End Function

End Class
