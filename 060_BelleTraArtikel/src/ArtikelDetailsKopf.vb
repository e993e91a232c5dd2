''' <summary>
''' The header of the article window: ISBN, article number, match code and title of the Artikel
''' row. Enter in the last field moves on to NextFocusControl, the first field of the open panel.
''' </summary>
Public Class ArtikelDetailsKopf
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "ISBN", "Artikelnummer", "Matchcode", "Bezeichnung")
        AddHandler Feld("Bezeichnung").KeyDown, AddressOf Bezeichnung_KeyDown
    End Sub

    ''' <summary>The first control of the detail panel below.</summary>
    Public Property NextFocusControl As Control

    Public ReadOnly Property txtISBN As TextBox
        Get
            Return CType(Feld("ISBN"), TextBox)
        End Get
    End Property

    Public ReadOnly Property txtMatchcode As TextBox
        Get
            Return CType(Feld("Matchcode"), TextBox)
        End Get
    End Property

    ''' <summary>
    ''' Takes an ISBN typed or handed in into the row; an ISBN-10 is stored as its EAN, and an empty
    ''' match code takes the ISBN.
    ''' </summary>
    Public Sub ISBNChangedTrigger()
        Dim ISBN As String = txtISBN.Text.Replace("-", "").Trim
        If LiBraSBiblio.modArtikel.WhichKey(ISBN, False) = LiBraSBiblio.WhichKeyType.ISBN Then ISBN = LiBraSBiblio.modString.ISBN_to_EAN(ISBN)
        txtISBN.Text = ISBN
        If txtMatchcode.Text = "" Then txtMatchcode.Text = ISBN
        For Each Ctl In {txtISBN, txtMatchcode}
            If Ctl.DataBindings.Count > 0 Then Ctl.DataBindings(0).WriteValue()
        Next
    End Sub

    Private Sub Bezeichnung_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter AndAlso NextFocusControl IsNot Nothing Then
            e.SuppressKeyPress = True
            NextFocusControl.Focus()
        End If
    End Sub

End Class
