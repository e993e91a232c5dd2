''' <summary>
''' Accepts a dropped file, inserted before a given object; CanComputeFile tests whether a file can
''' be handled.
''' </summary>
Public Interface IDropFile
    Overloads Sub DropFile(ByVal FileName As String, ByVal EinfügenVor As Object)
    Overloads Function CanComputeFile(ByVal FileName As String) As Boolean
End Interface
