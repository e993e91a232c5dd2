''' <summary>
''' Marks the forms that KISBaumProvider shows in the main form's detail holder. The provider
''' creates and calls each form by its own type, so the interface carries no members.
''' </summary>
Public Interface IKISDetailForm
End Interface
