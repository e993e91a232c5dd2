' A position with a number string, a link to the next position and its owning collection.
Imports System.Windows.Forms

Public Interface IDropablePosition
    Property LfdNummer() As String
    Property NextPosition() As IDropablePosition
    Property ParentPositionCollection() As clsBasePositionCollection
End Interface
