' Holds a form's switch for enabling its controls, together with a list of controls exempt from
' that switch. Changing ControlsEnabled calls back into the owning form's
' EvrovanForm_SetControlEnabled, and ControlInDoNotEnabledSetzen answers whether a given control
' is on the exempt list. The type converter makes the object expand into nested properties in the
' designer's property grid.
Imports System.ComponentModel

<Serializable(), TypeConverter(GetType(EvrovanFormControlsEnabledOptionConverter))> _
Public Class EvrovanFormControlsEnabledOption

    Public Sub New(ByVal EvrovanFrm As EvrovanFormCore)
        m_EvrovanForm = EvrovanFrm
    End Sub

    Public Function ControlInDoNotEnabledSetzen(ByVal ctl As System.Windows.Forms.Control) As Boolean

        ' Linear search through the list; an empty list yields False.
        For Each CtlGespeichert As Control In m_ControlsDoNotEnabledSetzen
            If CtlGespeichert.Equals(ctl) = True Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Hidden from designer serialization, so the list is not written into designer-generated code
    ''' and is filled only by code at run time.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ControlsDoNotEnabledSetzen() As List(Of Windows.Forms.Control)
        Get
            Return m_ControlsDoNotEnabledSetzen
        End Get
        Set(ByVal value As List(Of Windows.Forms.Control))
            m_ControlsDoNotEnabledSetzen = value
        End Set
    End Property

    <DefaultValue(True), RefreshProperties(RefreshProperties.Repaint), NotifyParentProperty(True)> _
    Public Property ControlsEnabled() As Boolean
        Get
            Return m_ControlsEnabled
        End Get
        Set(ByVal value As Boolean)
            m_ControlsEnabled = value
            ' The owning form is Nothing only if Nothing was passed to the constructor; in that
            ' case the flag is stored without being applied.
            If m_EvrovanForm IsNot Nothing Then
                m_EvrovanForm.EvrovanForm_SetControlEnabled()
            End If
        End Set
    End Property

    Private m_ControlsDoNotEnabledSetzen As New List(Of Windows.Forms.Control)
    Private m_ControlsEnabled As Boolean = True
    Private m_EvrovanForm As EvrovanFormCore
End Class

Public Class EvrovanFormControlsEnabledOptionConverter
    Inherits ExpandableObjectConverter
End Class
