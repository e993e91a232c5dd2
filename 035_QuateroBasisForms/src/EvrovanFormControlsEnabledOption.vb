' Designer-editable option object that holds an enabled flag for a form's controls and a list of
' controls to leave out. Setting ControlsEnabled stores the flag and then calls
' EvrovanForm_SetControlEnabled on the form given to the constructor. ControlInDoNotEnabledSetzen
' lets code check whether a control is on the exclusion list.
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.ComponentModel


<Serializable()> _
<TypeConverterAttribute(GetType(EvrovanFormControlsEnabledOptionConverter))> _
Public Class EvrovanFormControlsEnabledOption

#Region " Private Member "
    Private m_ControlsDoNotEnabledSetzen As List(Of Control) = New List(Of Control)
    Private m_ControlsEnabled As Boolean = True
    Private m_EvrovanForm As EvrovanForm
#End Region

#Region "  Konstruktor/Destrukor "

    Public Sub New(ByVal EvrovanFrm As EvrovanForm)
        Me.m_EvrovanForm = EvrovanFrm
    End Sub

#End Region '"  Konstruktor/Destrukor "

#Region " Controls Enabled "

    ''' <summary>
    ''' Linear search comparing with Equals; it returns True on the first match and False for an
    ''' empty list. The list must not be Nothing, since the loop would throw.
    ''' </summary>
    Public Function ControlInDoNotEnabledSetzen(ByVal ctl As Control) As Boolean

        Dim ctlLoop As Control
        For Each ctlLoop In Me.m_ControlsDoNotEnabledSetzen
            If (ctlLoop.Equals(ctl)) Then
                Return True
            End If
        Next

        Return False
    End Function

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public Property ControlsDoNotEnabledSetzen() As List(Of Control)
        Get
            Return Me.m_ControlsDoNotEnabledSetzen
        End Get
        Set(ByVal value As List(Of Control))
            Me.m_ControlsDoNotEnabledSetzen = value
        End Set
    End Property

    <RefreshPropertiesAttribute(RefreshProperties.Repaint), _
     NotifyParentPropertyAttribute(True), _
     DefaultValueAttribute(GetType(Boolean), "True")> _
    Public Property ControlsEnabled() As Boolean
        Get
            Return Me.m_ControlsEnabled
        End Get
        Set(ByVal value As Boolean)
            Me.m_ControlsEnabled = value
            ' With no form passed to the constructor, only the flag is stored. Otherwise the form
            ' is called on every set, even when the value is unchanged.
            If ((Not Me.m_EvrovanForm Is Nothing)) Then
                Me.m_EvrovanForm.EvrovanForm_SetControlEnabled()
            End If
        End Set
    End Property

#End Region

End Class

Public Class EvrovanFormControlsEnabledOptionConverter
    Inherits ExpandableObjectConverter
End Class
