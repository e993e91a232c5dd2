' Tree view that serves as the drop-down content of a combo for choosing statuses by check boxes.
' The combo shows GetDisplayText, a comma-separated list of checked nodes grouped under their
' parents. GetGewählteStatusTags returns the Tags of the checked nodes for use as filter values.
' Double-clicking calls the close delegate set by the combo, so that delegate must be assigned
' before the tree is shown. A right-click menu checks or unchecks the selected node's children by
' comparing their text with the selected node's text.
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms

Public Class evrovanTreeView4Combo
    Inherits System.Windows.Forms.TreeView
    Implements IEvrovanUserCtrlCombo

    Private delCloseComboBoxHandler As CloseComboBoxHandler

    Public Function GetGewählteStatusTags() As String
        Return SubGetGewählteStatusTags(Me.Nodes)
    End Function
    ''' <summary>
    ''' Walks the tree depth first and adds each checked node's Tag followed by ";". A parent and
    ''' its children are all included, parent first; for example, checked tags "1" then "2" give
    ''' "1;2;".
    ''' </summary>
    Private Function SubGetGewählteStatusTags(ByVal N As TreeNodeCollection) As String
        Dim strReturn As String = ""
        Dim i As Integer

        If N.Count <> 0 Then
            For i = 0 To N.Count - 1
                If N(i).Checked Then
                    strReturn = strReturn & N(i).Tag & ";"
                End If
                If N(i).Nodes.Count > 0 Then
                    strReturn = strReturn & SubGetGewählteStatusTags(N(i).Nodes)
                End If
            Next
        End If

        Return strReturn
    End Function

    Public Sub SetDesignUserInterface() Implements IEvrovanUserCtrlCombo.SetDesignUserInterface
        Me.BorderStyle = Windows.Forms.BorderStyle.None
        Me.HideSelection = False
        Me.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
    End Sub

    ''' <summary>
    ''' The combo closes before the base double-click handling runs.
    ''' </summary>
    Protected Overrides Sub OnDoubleClick(e As EventArgs)
        delCloseComboBoxHandler.Invoke()
        MyBase.OnDoubleClick(e)
    End Sub

    Public ReadOnly Property GetDisplayText() As String Implements IEvrovanUserCtrlCombo.GetDisplayText
        Get
            Return GetGewählteStatus()
        End Get
    End Property

    Private Function GetGewählteStatus() As String
        Dim strRückgabe As String
        Dim strStatusListe As String

        strStatusListe = SubGetGewählteStatus(Nodes)
        ' Removes the trailing ", " that SubGetGewählteStatus leaves; an empty result, with
        ' nothing checked, stays "".
        If Len(strStatusListe) > 2 Then
            strRückgabe = Microsoft.VisualBasic.Strings.Left(strStatusListe, Len(strStatusListe) - 2)
        Else
            strRückgabe = ""
        End If
        Return strRückgabe
    End Function
    ''' <summary>
    ''' A node with checked descendants is written as "Text (children)", and its own check box is
    ''' then ignored. Without such descendants it appears only if it is checked. For example,
    ''' checked A plus B with checked B1 and B2 gives "A, B (B1, B2), ".
    ''' </summary>
    Private Function SubGetGewählteStatus(ByVal N As TreeNodeCollection) As String
        Dim strRück As String = ""
        Dim i As Integer
        Dim strSubData As String

        If N.Count <> 0 Then
            For i = 0 To N.Count - 1
                strSubData = ""
                If N(i).Nodes.Count > 0 Then
                    strSubData = SubGetGewählteStatus(N(i).Nodes)
                End If
                If strSubData <> "" Then
                    ' strSubData always ends with ", " here, so removing its last two characters
                    ' is safe.
                    strRück = strRück & N(i).Text & " (" & Microsoft.VisualBasic.Strings.Left(strSubData, Len(strSubData) - 2) & "), "
                Else
                    If N(i).Checked Then
                        strRück = strRück & N(i).Text & ", "
                    End If
                End If
            Next
        End If

        Return strRück
    End Function

    Public Property CloseComboBoxDelegate() As CloseComboBoxHandler Implements IEvrovanUserCtrlCombo.CloseComboBoxDelegate
        Get
            Return delCloseComboBoxHandler
        End Get
        Set(value As CloseComboBoxHandler)
            delCloseComboBoxHandler = value
        End Set
    End Property

#Region "TreeView Context Value Picker"

    Private Sub GrößerGleichMarkieren()
        SetCheckedGrößerGleich(True)
    End Sub

    Private Sub GrößerGleichDeMarkieren()
        SetCheckedGrößerGleich(False)
    End Sub

    Private Sub KleinerGleichMarkieren()
        SetCheckedKleinerGleich(True)
    End Sub

    Private Sub KleinerGleichDeMarkieren()
        SetCheckedKleinerGleich(False)
    End Sub

    ''' <summary>
    ''' The menu acts on SelectedNode, the node that was selected before the right-click, not
    ''' necessarily the node under the mouse.
    ''' </summary>
    Private Sub TreeViewMouseDown(Sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MyClass.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            With New PopUp(Me)
                .AddItem("Elemente >= Markieren", Sub() GrößerGleichMarkieren())
                .AddItem("Elemente >= Demarkieren", Sub() GrößerGleichDeMarkieren())
                .AddItem("Elemente <= Markieren", Sub() KleinerGleichMarkieren())
                .AddItem("Elemente <= Demarkieren", Sub() KleinerGleichDeMarkieren())
                .Show()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Only direct children of the selected node are changed, and the selected node itself is left
    ''' as it is.
    ''' </summary>
    Private Sub SetCheckedGrößerGleich(Checked As Boolean)
        Dim oSelectedNode As TreeNode = Me.SelectedNode
        If oSelectedNode IsNot Nothing Then
            For Each n As TreeNode In oSelectedNode.Nodes
                ' Text is compared as strings, so "10" sorts before "3"; with the selected node
                ' "3" and children "2", "3" and "4", the >= entries change "3" and "4".
                If n.Text >= oSelectedNode.Text Then
                    n.Checked = Checked
                End If
            Next
        End If
    End Sub
    Private Sub SetCheckedKleinerGleich(Checked As Boolean)
        Dim oSelectedNode As TreeNode = Me.SelectedNode
        If oSelectedNode IsNot Nothing Then
            For Each n As TreeNode In oSelectedNode.Nodes
                If n.Text <= oSelectedNode.Text Then
                    n.Checked = Checked
                End If
            Next
        End If
    End Sub
#End Region

End Class
