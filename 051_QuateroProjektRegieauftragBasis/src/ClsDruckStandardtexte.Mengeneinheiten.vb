''' <summary>
''' Units that a position gets when it becomes an hourly-wage or a work-value line: the stored
''' texts 140 and 141 of the print formats, "Std" and "AW" while none is stored.
''' </summary>
Partial Public Class ClsDruckStandardtexte

    Public ReadOnly Property MengeneinheitStundenlohn As String
        Get
            Return GetTextRaw(GetKey("140"), "Std")
        End Get
    End Property

    Public ReadOnly Property MengeneinheitArbeitswert As String
        Get
            Return GetTextRaw(GetKey("141"), "AW")
        End Get
    End Property
End Class
