' Holds the code-behind class for the drag-and-drop target, which adds no members.
Imports System.Windows.Controls
Public Class EvrovanDragDropDest

End Class
