' Holds a collection of text elements, a root element and a RichTextBox whose events the class can
' handle, and UpdateRTFText iterates over the stored elements.
Imports System.Windows.Forms


Public Class clsPlatzhalterText
    Private objColElemente As New Collection
    Private objRootText As clsTextElement

    Private WithEvents RTFTextBox As RichTextBox

    Public Sub UpdateRTFText()
        Dim objTextElement As clsTextElement

        For Each objTextElement In objColElemente

        Next
    End Sub
End Class
