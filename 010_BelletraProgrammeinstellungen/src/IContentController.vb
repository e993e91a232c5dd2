''' <summary>
''' What shows a settings page: the navigator and the main window's model each hold the page that
''' is shown now.
''' </summary>
Public Interface IContentController
    Property CurrentContentView As Object
End Interface
