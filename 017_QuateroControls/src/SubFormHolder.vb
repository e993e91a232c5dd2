Imports System.ComponentModel

''' <summary>
''' Panel that embeds one Form as a borderless child window.
''' </summary>
Public Class SubFormHolder
    Inherits Panel
    Private m_SubForm As Form        ' Reference to your app's current subform


    Public Sub SubFormRefresh()
        'Neues Form anzeigen
        If m_SubForm IsNot Nothing Then
            'We want our sub-form to be a child-window, not a top-level window, and we want to set its size and other properties
            With Me.m_SubForm
                ' Must be cleared before Controls.Add; a top-level form cannot become a child
                ' control.
                .TopLevel = False
                .FormBorderStyle = FormBorderStyle.None   'turn off the borders
                ' Read only here, so a later change to SubFormDockStyle takes effect only after
                ' SubFormRefresh.
                .Dock = Me.SubFormDockStyle
                'Open the subForm as a child of the panel.
                Me.Controls.Add(m_SubForm)
                .Visible = True
            End With
        End If
    End Sub

    <Browsable(False)> _
    Public Property SubForm() As Form
        Get
            Return Me.m_SubForm
        End Get
        Set(ByVal Value As Form)

            'close & dispose of the prior form.
            'it's possible that there was no prior form
            If Me.m_SubForm IsNot Nothing Then Me.m_SubForm.Close()
            Me.m_SubForm = Value
            Me.SubFormRefresh()
        End Set
    End Property

    <Browsable(False)> _
    Public Property SubFormOhneClose() As Form
        Get
            Return Me.m_SubForm
        End Get
        Set(ByVal Value As Form)
            ' Unlike SubForm, the previous form is neither closed nor removed from Controls here.
            Me.m_SubForm = Value
            Me.SubFormRefresh()
        End Set
    End Property
    Public Property SubFormDockStyle() As DockStyle
    Public Sub New()
        Me.SubFormDockStyle = DockStyle.Fill
    End Sub

End Class
