' Builds the dealer list for a combo box: a VB Collection of name/number pairs whose first entry
' is "Alle" with number "*", followed by one entry per dealer row in the order
' GetData_MitSortierung returns.
Imports Quatero.Basis.DataSets

Public Class clsHändler_Combo_Strukt
    Public Property Nummer As String
    Public Property Name As String
    Public Sub New()

    End Sub
End Class
Public Class clsHändler
    Public Function GetCollection_ComboBox() As Collection
        Dim colResult As New Collection
        Dim da As New tblHaendlerTableAdapters.HändlerTableAdapter
        Dim dt As tblHaendler.HändlerDataTable = da.GetData_MitSortierung
        Dim Eintrag As clsHändler_Combo_Strukt
        colResult.Clear()
        '---------------------------
        ' Erster Eintrag: Alle (bedeutet nicht entscheiden)
        '---------------------------
        Eintrag = New clsHändler_Combo_Strukt
        Eintrag.Name = "Alle"
        Eintrag.Nummer = "*"
        colResult.Add(Eintrag)

        ' With two dealer rows the result has Count 3, index 1 being "Alle", since VB Collections
        ' start at 1.
        For Each R As tblHaendler.HändlerRow In dt.Rows
            Eintrag = New clsHändler_Combo_Strukt
            Eintrag.Name = R.Name
            Eintrag.Nummer = R.Nummer
            colResult.Add(Eintrag)

        Next
        Return colResult
    End Function
    Public Sub New()

    End Sub
End Class
