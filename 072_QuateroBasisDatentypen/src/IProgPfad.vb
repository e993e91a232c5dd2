''' <summary>
''' Path settings: the local and data paths are writable, and the application and Mde paths are
''' read-only, each with and without the file name.
''' </summary>
Public Interface IProgPfad
    Property LokalerPfad() As String
    Property DatenPfad() As String
    ReadOnly Property AnwendungsPfad() As String
    ReadOnly Property AnwendungsPfad_MitDateiName() As String
    ReadOnly Property ProgrammMdePfad() As String
    ReadOnly Property ProgrammMdePfad_MitDateiName() As String
End Interface
