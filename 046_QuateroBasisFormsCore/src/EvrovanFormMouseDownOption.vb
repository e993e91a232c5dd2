Imports System.Collections.Generic

Imports System.Windows.Forms

''' -----------------------------------------------------------------------------
''' <summary>
''' Options beim MouseDown auf die Form
''' </summary>
''' <remarks>"Alle" controls auf der Form mit der 
''' MouseDown eingebunden. Wird eine spezial Control abgewiesen.
''' Die Controlliste in "DoNotTriggerControls"
''' </remarks>
''' -----------------------------------------------------------------------------
<Serializable(), System.ComponentModel.TypeConverter(GetType(EvrovanFormMouseDownOptionConverter))> _
Public Class EvrovanFormMouseDownOption
        ''' <summary>
        ''' Wenn TRUE dann wird über Form-Click aufgerufen und kann somit als
        ''' Auslöser dienen.
        ''' </summary>
        Private m_TriggerForm As Boolean = True
        ''' <summary>
        ''' Auslöser auf SubForm MDI-Child
        ''' </summary>
        Private m_TriggerSubForm As Boolean = True
        ''' <summary>
        ''' Auslöser auf DataGridView
        ''' </summary>
        Private m_TriggerDataGridView As Boolean = False
        ''' <summary>
        ''' Auslöser auf Label
        ''' </summary>
        Private m_TriggerLabel As Boolean = True
        ''' <summary>
        ''' Auslöser auf Panel
        ''' </summary>
        Private m_TriggerPanel As Boolean = True
        ''' <summary>
        ''' Auslöser auf SplitterPanel
        ''' </summary>
        Private m_TriggerSplitterPanel As Boolean = True
        ''' <summary>
        ''' Auslöser auf TabPage
        ''' </summary>
        Private m_TriggerTabPage As Boolean = True
        ''' <summary>
        ''' Auslöser auf GroupBox
        ''' </summary>
        Private m_TriggerGroupBox As Boolean = True
        ''' <summary>
        ''' Auslöser auf TreeView
        ''' </summary>
        Private m_TriggerTreeView As Boolean = False
        ''' <summary>
        ''' Coll. von Controls bei denen kein Trigger auftreten darf.
        ''' </summary>
        ''' <remarks>"Alle" controls auf der Form mit der 
        ''' MouseDown eingebunden. Wird eine spezial Control abgewiesen.
        ''' Die Controlliste in "DoNotTriggerControls"</remarks>
        Private m_DoNotTriggerControls As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
        ''' <summary>
        ''' Capturieren vom Form-MouseDown-Event
        ''' </summary>
        Private m_MouseDownEvent As System.Windows.Forms.MouseEventHandler

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Wenn TRUE dann Control in 
        ''' 'm_DoNotTriggerControls' gefunden wird.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function ControlInDoNotTrgger(ByVal ctl As System.Windows.Forms.Control) As Boolean
                ' The list must not be Nothing here. The DoNotTriggerControls setter
                ' accepts Nothing, and For Each over Nothing throws
                ' NullReferenceException. An empty list skips the loop and falls through
                ' to False.
                For Each item As System.Windows.Forms.Control In m_DoNotTriggerControls
                        ' Equals is called on the list entry, so a Nothing entry throws
                        ' before any later entry is checked. A ctl of Nothing matches no
                        ' entry that is not Nothing. The first match returns at once, so
                        ' duplicates in the list change nothing. The search is linear in
                        ' the list length.
                        If item.Equals(ctl) Then Return True
                Next

                ' Nothing converted to Boolean is False, so an empty list, or a control
                ' not in the list, yields False. If the return type changes, this
                ' conversion no longer gives that meaning.
                Return Nothing
        End Function

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Wenn TRUE dann wird über Form-Click aufgerufen und kann somit als
        ''' Auslöser dienen.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.Repaint), System.ComponentModel.NotifyParentProperty(True), _
        System.ComponentModel.DefaultValue(GetType(Boolean), "True")> _
        Public Property TriggerForm() As Boolean
                Get
                        ' The DefaultValue attribute above says True, matching the
                        ' initializer of m_TriggerForm. The designer writes this property
                        ' only when it differs from that value. Both must therefore change
                        ' together, or a form would load with a setting other than the one
                        ' shown. The same pairing holds for every Trigger property in this
                        ' class.
                        Return m_TriggerForm
                End Get
                Set(ByVal Value As Boolean)
                        ' NotifyParentProperty makes the property grid treat a change here
                        ' as a change of the owning property. This matters because the
                        ' object is shown expanded through
                        ' EvrovanFormMouseDownOptionConverter. RefreshProperties.Repaint
                        ' redraws the grid after the value is set.
                        m_TriggerForm = Value
                End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Auslöser auf SubFormMDIChild
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.Repaint), System.ComponentModel.NotifyParentProperty(True), _
        System.ComponentModel.DefaultValue(GetType(Boolean), "True")> _
        Public Property TriggerSubForm() As Boolean
                Get
                        Return m_TriggerSubForm
                End Get
                Set(ByVal Value As Boolean)
                        m_TriggerSubForm = Value
                End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Auslöser auf DataGridView
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.Repaint), System.ComponentModel.NotifyParentProperty(True), _
        System.ComponentModel.DefaultValue(GetType(Boolean), "False")> _
        Public Property TriggerDataGridView() As Boolean
                Get
                        ' False in both the attribute and the field initializer, unlike
                        ' most kinds here. TriggerTreeView is the only other kind that
                        ' starts as False.
                        Return m_TriggerDataGridView
                End Get
                Set(ByVal Value As Boolean)
                        m_TriggerDataGridView = Value
                End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Auslöser auf Label
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.Repaint), System.ComponentModel.NotifyParentProperty(True), _
        System.ComponentModel.DefaultValue(GetType(Boolean), "True")> _
        Public Property TriggerLabel() As Boolean
                Get
                        Return m_TriggerLabel
                End Get
                Set(ByVal Value As Boolean)
                        m_TriggerLabel = Value
                End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Auslöser auf Panel
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.Repaint), System.ComponentModel.NotifyParentProperty(True), _
        System.ComponentModel.DefaultValue(GetType(Boolean), "True")> _
        Public Property TriggerPanel() As Boolean
                Get
                        Return m_TriggerPanel
                End Get
                Set(ByVal Value As Boolean)
                        m_TriggerPanel = Value
                End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Auslöser auf SplitterPanel
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.Repaint), System.ComponentModel.NotifyParentProperty(True), _
        System.ComponentModel.DefaultValue(GetType(Boolean), "True")> _
        Public Property TriggerSplitterPanel() As Boolean
                Get
                        Return m_TriggerSplitterPanel
                End Get
                Set(ByVal Value As Boolean)
                        m_TriggerSplitterPanel = Value
                End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Auslöser auf TabPage
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.Repaint), System.ComponentModel.NotifyParentProperty(True), _
        System.ComponentModel.DefaultValue(GetType(Boolean), "True")> _
        Public Property TriggerTabPage() As Boolean
                Get
                        Return m_TriggerTabPage
                End Get
                Set(ByVal Value As Boolean)
                        m_TriggerTabPage = Value
                End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Auslöser auf GroupBox
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.Repaint), System.ComponentModel.NotifyParentProperty(True), _
        System.ComponentModel.DefaultValue(GetType(Boolean), "True")> _
        Public Property TriggerGroupBox() As Boolean
                Get
                        Return m_TriggerGroupBox
                End Get
                Set(ByVal Value As Boolean)
                        m_TriggerGroupBox = Value
                End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Auslöser auf TreeView
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.Repaint), System.ComponentModel.NotifyParentProperty(True), _
        System.ComponentModel.DefaultValue(GetType(Boolean), "False")> _
        Public Property TriggerTreeView() As Boolean
                Get
                        Return m_TriggerTreeView
                End Get
                Set(ByVal Value As Boolean)
                        m_TriggerTreeView = Value
                End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Liste mit Controls bei denen kein Trigger anschlagen soll.
        ''' z.B: Button,ComboBox .....
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public Property DoNotTriggerControls() As System.Collections.Generic.List(Of System.Windows.Forms.Control)
                Get
                        ' The live list is returned, not a copy, so callers add and remove
                        ' controls on it directly. Its serialization is Hidden, so the
                        ' designer writes no code for it; entries have to be added in code
                        ' at run time.
                        Return m_DoNotTriggerControls
                End Get
                Set(ByVal Value As System.Collections.Generic.List(Of System.Windows.Forms.Control))
                        ' The whole list is replaced with no check for Nothing.
                        ' ControlInDoNotTrgger then throws on its next call.
                        m_DoNotTriggerControls = Value
                End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Capturieren vom Form-MouseDown-Event
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public Property MouseDownEvent() As System.Windows.Forms.MouseEventHandler
                Get
                        ' This is hidden from designer serialization too, so the handler
                        ' has to be assigned in code. It stays Nothing until then, and a
                        ' caller has to check for Nothing before invoking it.
                        Return m_MouseDownEvent
                End Get
                Set(ByVal Value As System.Windows.Forms.MouseEventHandler)
                        m_MouseDownEvent = Value
                End Set
        End Property

End Class

''' -----------------------------------------------------------------------------
''' <summary>
''' Name: EvrovanFormMouseDownOptionConverter
''' Datum: 12.07.2007
''' Kurzbeschreibung: TypeConverter der evrovanFormMouseDownOption
''' </summary>
''' -----------------------------------------------------------------------------
Public Class EvrovanFormMouseDownOptionConverter
        Inherits System.ComponentModel.ExpandableObjectConverter

End Class
