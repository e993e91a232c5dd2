''' <summary>
''' Page numbers start at 1, so the default value 0 has no name.
''' </summary>
Public Enum CustomePageNumber
    PageOne = 1
    PageTwo = 2
    PageThree = 3
End Enum
