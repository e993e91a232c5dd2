' Designer-editable option object that stores which kinds of controls should react to a
' mouse-down, a list of controls to exclude, and the handler to use. This class only stores these
' settings: it neither reads the flags nor attaches or raises the handler, so that work lies with
' the code that holds the object. The TypeConverter makes the property grid show the object as an
' expandable node, with the flags as child entries.
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.ComponentModel

<Serializable()> _
<TypeConverterAttribute(GetType(EvrovanFormMouseDownOptionConverter))> _
Public Class EvrovanFormMouseDownOption

#Region " Private Member "
    ''' <summary>
    ''' Each field initializer must match the DefaultValue attribute on its property, because the
    ''' designer writes a property into generated code only when its value differs from that
    ''' default; a mismatch would silently drop or add settings. Form, subform, label, panel,
    ''' splitter panel, tab page and group box start enabled, while DataGridView and TreeView start
    ''' disabled.
    ''' </summary>
    Private m_TriggerForm As Boolean = True
    Private m_TriggerSubForm As Boolean = True
    Private m_TriggerDataGridView As Boolean = False
    Private m_TriggerLabel As Boolean = True
    Private m_TriggerPanel As Boolean = True
    Private m_TriggerSplitterPanel As Boolean = True
    Private m_TriggerTabPage As Boolean = True
    Private m_TriggerGroupBox As Boolean = True
    Private m_TriggerTreeView As Boolean = False
    ''' <summary>
    ''' Holds live Control references, so the list only has meaning for controls of the running
    ''' form.
    ''' </summary>
    Private m_DoNotTriggerControls As List(Of Control) = New List(Of Control)
    ''' <summary>
    ''' Stored as a delegate; because its property is hidden from designer serialization, it has to
    ''' be assigned in code at run time.
    ''' </summary>
    Private m_MouseDownEvent As MouseEventHandler
#End Region '" Private Member "

#Region "  Konstruktor/Destrukor "

    Public Sub New()

    End Sub

#End Region '"  Konstruktor/Destrukor "

    ''' <summary>
    ''' Same linear Equals search as ControlInDoNotEnabledSetzen: True on the first match, False on
    ''' an empty list, and the list must not be Nothing.
    ''' </summary>
    Public Function ControlInDoNotTrgger(ByVal ctl As Control) As Boolean

        Dim ctlLoop As Control
        For Each ctlLoop In Me.m_DoNotTriggerControls
            If (ctlLoop.Equals(ctl)) Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' RefreshProperties.Repaint makes the property grid redraw after a change, and
    ''' NotifyParentProperty lets the parent property entry see changes to this flag.
    ''' </summary>
    <RefreshPropertiesAttribute(RefreshProperties.Repaint), _
    NotifyParentPropertyAttribute(True), _
    DefaultValueAttribute(GetType(Boolean), "True")> _
    Public Property TriggerForm() As Boolean
        Get
            Return Me.m_TriggerForm
        End Get
        Set(ByVal value As Boolean)
            Me.m_TriggerForm = value
        End Set
    End Property

    <RefreshPropertiesAttribute(RefreshProperties.Repaint), _
     NotifyParentPropertyAttribute(True), _
     DefaultValueAttribute(GetType(Boolean), "True")> _
    Public Property TriggerSubForm() As Boolean
        Get
            Return Me.m_TriggerSubForm
        End Get
        Set(ByVal value As Boolean)
            Me.m_TriggerSubForm = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike most flags, this one defaults to False in both the field and the attribute, so the
    ''' designer writes it only when it is set to True.
    ''' </summary>
    <RefreshPropertiesAttribute(RefreshProperties.Repaint), _
     NotifyParentPropertyAttribute(True), _
     DefaultValueAttribute(GetType(Boolean), "False")> _
    Public Property TriggerDataGridView() As Boolean
        Get
            Return Me.m_TriggerDataGridView
        End Get
        Set(ByVal value As Boolean)
            Me.m_TriggerDataGridView = value
        End Set
    End Property

    <RefreshPropertiesAttribute(RefreshProperties.Repaint), _
     NotifyParentPropertyAttribute(True), _
     DefaultValueAttribute(GetType(Boolean), "True")> _
    Public Property TriggerLabel() As Boolean
        Get
            Return Me.m_TriggerLabel
        End Get
        Set(ByVal value As Boolean)
            Me.m_TriggerLabel = value
        End Set
    End Property

    <RefreshPropertiesAttribute(RefreshProperties.Repaint), _
     NotifyParentPropertyAttribute(True), _
     DefaultValueAttribute(GetType(Boolean), "True")> _
    Public Property TriggerPanel() As Boolean
        Get
            Return Me.m_TriggerPanel
        End Get
        Set(ByVal value As Boolean)
            Me.m_TriggerPanel = value
        End Set
    End Property

    <RefreshPropertiesAttribute(RefreshProperties.Repaint), _
     NotifyParentPropertyAttribute(True), _
     DefaultValueAttribute(GetType(Boolean), "True")> _
    Public Property TriggerSplitterPanel() As Boolean
        Get
            Return Me.m_TriggerSplitterPanel
        End Get
        Set(ByVal value As Boolean)
            Me.m_TriggerSplitterPanel = value
        End Set
    End Property

    <RefreshPropertiesAttribute(RefreshProperties.Repaint), _
     NotifyParentPropertyAttribute(True), _
     DefaultValueAttribute(GetType(Boolean), "True")> _
    Public Property TriggerTabPage() As Boolean
        Get
            Return Me.m_TriggerTabPage
        End Get
        Set(ByVal value As Boolean)
            Me.m_TriggerTabPage = value
        End Set
    End Property

    <RefreshPropertiesAttribute(RefreshProperties.Repaint), _
     NotifyParentPropertyAttribute(True), _
     DefaultValueAttribute(GetType(Boolean), "True")> _
    Public Property TriggerGroupBox() As Boolean
        Get
            Return Me.m_TriggerGroupBox
        End Get
        Set(ByVal value As Boolean)
            Me.m_TriggerGroupBox = value
        End Set
    End Property

    <RefreshPropertiesAttribute(RefreshProperties.Repaint), _
    NotifyParentPropertyAttribute(True), _
    DefaultValueAttribute(GetType(Boolean), "False")> _
    Public Property TriggerTreeView() As Boolean
        Get
            Return Me.m_TriggerTreeView
        End Get
        Set(ByVal value As Boolean)
            Me.m_TriggerTreeView = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from designer serialization, so exclusions are never written into generated code and
    ''' must be added at run time.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public Property DoNotTriggerControls() As List(Of Control)
        Get
            Return Me.m_DoNotTriggerControls
        End Get
        Set(ByVal value As List(Of Control))
            Me.m_DoNotTriggerControls = value
        End Set
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public Property MouseDownEvent() As MouseEventHandler
        Get
            Return Me.m_MouseDownEvent
        End Get
        Set(ByVal value As MouseEventHandler)
            Me.m_MouseDownEvent = value
        End Set
    End Property

End Class

Public Class EvrovanFormMouseDownOptionConverter
    Inherits ExpandableObjectConverter
End Class
