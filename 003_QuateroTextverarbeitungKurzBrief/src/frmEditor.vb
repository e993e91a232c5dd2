' A placeholder RTF text box fills the form beneath a toolbar docked at the top, and the toolbar
' is bound to that text box. The properties pass zoom, the changed flag and read-only mode through
' to the text box or the toolbar. The font, size and colour combos are found inside the toolbar by
' control name. A text change marks a frmKurzBrief parent as changed; any other parent gets no
' notice.
Imports Quatero.Controls

''' <summary>
''' The RTF editor that the letter, template and signature windows show in their SubFormHolder:
''' the placeholder text box RTBEditor under the shared RTF toolbar (EvrovanRTFToolLeiste).
''' </summary>
Public Class frmEditor
    Inherits Form

    Public WithEvents RTBEditor As New evrovanPlatzhalterBriefRTFTextBox
    Public ReadOnly ToolLeiste As New EvrovanRTFToolLeiste
    Private ReadOnly m_Parent As Form

    Public Sub New(ByVal frmParent As Form)
        m_Parent = frmParent
        RTBEditor.Dock = DockStyle.Fill
        ToolLeiste.Dock = DockStyle.Top
        ToolLeiste.EvrovanRichTextBox = RTBEditor
        ' The editor is added before the toolbar, so the top-docked toolbar is laid out first and
        ' the editor fills the space left below it.
        Controls.Add(RTBEditor)
        Controls.Add(ToolLeiste)
    End Sub

    ''' <summary>The editor's zoom, 1 being 100 %.</summary>
    Public Property ZoomFaktor As Double
        Get
            Return RTBEditor.ZoomFactor
        End Get
        Set(value As Double)
            ' RichTextBox takes a Single, so 1.25 shows 125 %. Values outside its allowed zoom
            ' range raise an exception.
            RTBEditor.ZoomFactor = CSng(value)
        End Set
    End Property

    Public ReadOnly Property ComboBoxFont As ComboBox
        Get
            Return ToolLeisteCombo("ComboBoxFont")
        End Get
    End Property

    Public ReadOnly Property ComboBoxSize As ComboBox
        Get
            Return ToolLeisteCombo("ComboBoxSize")
        End Get
    End Property

    Public ReadOnly Property ComboBoxColor As ComboBox
        Get
            Return ToolLeisteCombo("ComboBoxColor")
        End Get
    End Property

    Private Function ToolLeisteCombo(ByVal name As String) As ComboBox
        ' Searches the toolbar's nested controls too. Index 0 throws when no control of that name
        ' exists, and CType throws when the found control is not a ComboBox.
        Return CType(ToolLeiste.Controls.Find(name, True)(0), ComboBox)
    End Function

    Public Property propVerändert As Boolean
        Get
            ' The changed flag lives in the toolbar, so the editor and the toolbar share one
            ' value.
            Return ToolLeiste.propVerändert
        End Get
        Set(value As Boolean)
            ToolLeiste.propVerändert = value
        End Set
    End Property

    Public Sub RTBEditorReadOnly(ByVal RTBEReadOnly As Boolean)
        ToolLeiste.RTBEditorReadOnly(RTBEReadOnly)
    End Sub

    ''' <summary>A letter whose text is edited counts as changed.</summary>
    Private Sub RTBEditor_TextChanged(sender As Object, e As EventArgs) Handles RTBEditor.TextChanged
        If TypeOf m_Parent Is frmKurzBrief Then CType(m_Parent, frmKurzBrief).TextWurdeGeaendert = True
    End Sub
End Class
