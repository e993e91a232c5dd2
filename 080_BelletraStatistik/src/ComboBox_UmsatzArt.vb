' Turns enums into lists for display. Each collection fills itself on construction and adds one
' entry per value of Daten.Storeds.eAnzeigeArt or eUmsatzArt: the value goes into Nummer and its
' name, with underscores shown as spaces, into Art. The combo box binds a fresh turnover-kind
' list, showing Art and returning Nummer as its selected value.
Imports Quatero.Basis.WPF
Imports System.ComponentModel
Imports System.Windows

Public Class clsAnzeigeArten
    Inherits ObjectModel.ObservableCollection(Of Belletra.Statistik.clsAnzeigeArten_Stru)

    Sub Laden()
        ' Clearing first lets Laden run again without adding the entries twice.
        MyBase.Clear()

        Dim arten = [Enum].GetValues(GetType(Daten.Storeds.eAnzeigeArt))
        For Each art In arten
            Dim infobase As New clsAnzeigeArten_Stru
            With infobase
                ' Assigning the enum value to an Integer relies on implicit conversion, so Nummer
                ' holds the value's number.
                .Nummer = art
                ' A member named A_B is shown as "A B".
                .Art = art.ToString.Replace("_", " ")
                MyBase.Add(infobase)
            End With
        Next
    End Sub

    Sub New()
        MyBase.New()

        Laden()
    End Sub

End Class
Public Class ComboBox_UmsatzArt
    Inherits EvrovanComboBox

    Sub New()
        MyBase.New()

        Call LoadData()
    End Sub
    Private Sub LoadData()

        ' In the designer no list is bound, so the box stays empty there.
        If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Exit Sub

        MyBase.ItemsSource = New clsUmsatzArten
        MyBase.DisplayMemberPath = "Art"
        MyBase.SelectedValuePath = "Nummer"
    End Sub
End Class
Public Class clsAnzeigeArten_Stru
    Property Art As String
    Property Nummer As Integer
End Class
Public Class clsUmsatzArten_Stru
    Property Art As String
    Property Nummer As Integer
End Class
Public Class clsUmsatzArten
    Inherits ObjectModel.ObservableCollection(Of Belletra.Statistik.clsUmsatzArten_Stru)

    Sub Laden()
        MyBase.Clear()

        Dim arten = [Enum].GetValues(GetType(Daten.Storeds.eUmsatzArt))
        For Each art In arten
            Dim infobase As New clsUmsatzArten_Stru
            With infobase
                .Nummer = art
                .Art = art.ToString.Replace("_", " ")
                MyBase.Add(infobase)
            End With
        Next
    End Sub

    Sub New()
        MyBase.New()

        Laden()
    End Sub

End Class
