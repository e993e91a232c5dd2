' Header label that applies a fixed look when its control is created: black text, a
' registry-configurable background colour with a built-in default, middle-left alignment and a
' 12-point font.
Imports Quatero.Basis.Registry

Public Class KDHeaderLabel
    Inherits System.Windows.Forms.Label

#Region " Constructors "

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' These assignments run at control creation, so they override the same properties set earlier.
    ''' </summary>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        Me.ForeColor = Color.Black
        Me.BackColor = ColorTranslator.FromWin32(RegistryInt.GetSetting(RegistrySection.Kundendienst, "KDHintergrundFarbe", &HF4C7A8))
        Me.TextAlign = ContentAlignment.MiddleLeft
        Me.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular, GraphicsUnit.Point)
    End Sub

#End Region

End Class
