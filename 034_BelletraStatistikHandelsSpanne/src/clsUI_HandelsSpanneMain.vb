Imports System.Collections.ObjectModel
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Belletra.Statistik.Daten

''' <summary>
''' View model of the trade-margin window: the purchases (EK) or sales (VK) of the period from
''' clsDaten_HandelsSpanne, those kept whose margin in percent compares with the entered value as
''' the chosen operator says (all, without a value).
''' </summary>
Public Class clsUI_HandelsSpanneMain

    Public Class VergleichOperator
        Public Property OperatorLable As String
        Public Property OperatorSign As String
    End Class

    Private ReadOnly _Window As HandelsSpanneMain
    Private ReadOnly _Daten As New clsDaten_HandelsSpanne

    Public Property bIsEinkauf As Boolean = True
    Public Property bIsVerkauf As Boolean
    Public Property VergleichOperatorListe As New List(Of VergleichOperator) From {
        New VergleichOperator With {.OperatorLable = "<", .OperatorSign = "<"},
        New VergleichOperator With {.OperatorLable = "<=", .OperatorSign = "<="},
        New VergleichOperator With {.OperatorLable = "=", .OperatorSign = "="},
        New VergleichOperator With {.OperatorLable = ">=", .OperatorSign = ">="},
        New VergleichOperator With {.OperatorLable = ">", .OperatorSign = ">"}}
    Public Property SelectedOperateur As String = "<"
    Public Property TextBoxWert As String = ""
    Public ReadOnly Property StatistikListHandelsSpanneListe As New ObservableCollection(Of clsDaten_HandelsSpanne_Row)
    Public ReadOnly Property doDatenSuchen As ICommand

    Public Sub New(window As HandelsSpanneMain)
        _Window = window
        doDatenSuchen = New UiDelegateCommand(Sub() DatenSuchen())
    End Sub

    Public Sub DatenSuchen()
        _Daten.Lesen(If(bIsVerkauf, Storeds.eDatenHerkunft.Verkauf, Storeds.eDatenHerkunft.Einkauf))
        StatistikListHandelsSpanneListe.Clear()
        For Each row In _Daten.Rows
            If Passt(row.SpanneProzent) Then StatistikListHandelsSpanneListe.Add(row)
        Next
    End Sub

    Public Function Passt(spanneProzent As Double) As Boolean
        Dim wert As Double
        If Not Double.TryParse(TextBoxWert, wert) Then Return True
        Select Case SelectedOperateur
            Case "<" : Return spanneProzent < wert
            Case "<=" : Return spanneProzent <= wert
            Case "=" : Return spanneProzent = wert
            Case ">=" : Return spanneProzent >= wert
            Case Else : Return spanneProzent > wert
        End Select
    End Function

    ''' <summary>
    ''' Shows the article of the chosen row in the article window of the book-trade article part,
    ''' found by name so that this window runs without it.
    ''' </summary>
    Public Sub doArtikelAnzeigen()
        Dim row = TryCast(_Window.grdStatistikGrid_Handel.SelectedItem, clsDaten_HandelsSpanne_Row)
        Dim artikelConnect = Type.GetType("BelleTra.Artikel.ArtikelConnect, BelleTra.Artikel")
        If row Is Nothing OrElse artikelConnect Is Nothing Then Exit Sub
        artikelConnect.GetMethod("ShowArtikelModal").Invoke(Nothing, New Object() {CLng(row.ArtikelIdent)})
    End Sub
End Class
