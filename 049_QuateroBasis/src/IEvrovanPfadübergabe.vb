''' <summary>
''' Takes the program's folders from ProgPfad.SetPfade.
''' </summary>
Public Interface IEvrovanPfadübergabe
    Property LokalerPfad As String
    Property DatenPfad As String
End Interface
