''' <summary>
''' Enumerates three grouping keys, KdNr, VorgNr and RechNr, valued 0 to 2.
''' </summary>
Public Enum DebiGruppierung
    KdNr
    VorgNr
    RechNr
End Enum
