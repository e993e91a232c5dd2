Namespace Global.Belletra.Basis
    ''' <summary>Which reservation positions of an article are read (ArtikelBase.getReservierungen).</summary>
    Public Enum eGetReservierungenModus
        None
        Nur_Abos
        Offen_bestellt
        Offen_und_Zugewiesen
        Zugewiesen
    End Enum
End Namespace
