''' <summary>
''' Display-side row wrapper that adds only constructors over the shared column definitions; the
''' parameterless form leaves Row as Nothing.
''' </summary>
Public Class clsDaten_BestellElementeAuswahlTMP_Anzeige_Row
    Inherits clsDaten_BestellElementeAuswahlTMP_Row_Definition

    Sub New(ByVal R As BestellElementeAuswahlTMP.BestellElementeAuswahlTMPRow)
        MyBase.New(R)
        Me.Row = R
    End Sub
    Sub New()
        MyClass.New(Nothing)
    End Sub

End Class
