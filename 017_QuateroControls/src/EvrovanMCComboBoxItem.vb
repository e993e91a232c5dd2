Imports System.Windows.Forms

''' <summary>
''' Combobox Items in Melds, Kanji usw. um Sortieren erweiterer Typ ListViewItem
''' </summary>
Public Class EvrovanMCComboBoxItem
    Inherits ListViewItem
    Implements IComparable
    Public Col1 As String
    Public Col2 As String
    Public Col3 As String
    Public Col4 As String
    Public Sub New(ByVal C1 As String, Optional ByVal C2 As String = "", Optional ByVal C3 As String = "", Optional ByVal C4 As String = "")
        MyBase.New()
        Col1 = C1
        Col2 = C2
        Col3 = C3
        Col4 = C4
        MyBase.Text = C1
    End Sub

    ''' <summary>
    ''' The first column, so a combo box whose DisplayMember names no property still shows it.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Col1
    End Function

    Private Overloads Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        ' A null argument returns 1, so an item always sorts after Nothing. Anything that is not
        ' an EvrovanMCComboBoxItem fails the cast below.
        If obj Is Nothing Then
            Return 1
        Else
            Dim otherContent As EvrovanMCComboBoxItem = CType(obj, EvrovanMCComboBoxItem)
            ' Compares only the first column and ignores case, so "apple" vs "Apple" gives 0 and
            ' "a" vs "B" gives -1.
            Return StrComp(Col1, otherContent.Col1, CompareMethod.Text)
        End If
    End Function
End Class
