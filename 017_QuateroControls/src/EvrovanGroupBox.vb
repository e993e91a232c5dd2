Public Class EvrovanGroupBox
    Inherits System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Only direct children whose type name is exactly EvrovanRadioButton count, so subclasses are
    ''' skipped. The first button with the value wins, and if no value matches nothing changes.
    ''' </summary>
    Public Sub SetSelectedValue(ByVal value As Integer)
        For Each ctl As Control In Me.Controls
            If TypeName(ctl) = "EvrovanRadioButton" Then
                Dim ctlTmp As EvrovanRadioButton = ctl
                If ctlTmp.EvrovanRadionButtonValue = value Then
                    ctlTmp.Checked = True
                    Exit Sub
                End If
            End If
        Next ctl

    End Sub

    Public Function GetSelectedValue() As Integer
        For Each ctl As Control In Me.Controls
            If TypeName(ctl) = "EvrovanRadioButton" Then
                Dim ctlTmp As EvrovanRadioButton = ctl
                If ctlTmp.Checked Then
                    Return ctlTmp.EvrovanRadionButtonValue
                End If
            End If
        Next ctl
        ' -1 means no button is checked, so it cannot be told apart from a button valued -1.
        Return -1
    End Function

    ''' <summary>
    ''' Das Verhindert das Skalieren der Inhalte einer Groupbox
    ''' d.h. die in der Groupbox enthaltenen Controls werden nicht skaliert
    ''' </summary>
    Protected Overrides ReadOnly Property ScaleChildren() As Boolean
        Get
            If Not Me.EvrovanScalingEnabled Then
                Return False
            Else
                Return MyBase.ScaleChildren
            End If
        End Get
    End Property

    ''' <summary>
    ''' Property, um die Skalierung mit der Property zuzulassen
    ''' </summary>
    Public Property EvrovanScalingEnabled() As Boolean = True

    Public Sub New()

    End Sub

End Class
