''' <summary>
''' Loads all DEL notice rows once in the constructor and wraps each one; SaveChanges writes edited
''' rows back through the table adapter, while adding items to or removing items from the collection
''' leaves the table unchanged.
''' </summary>
Public Class clsVorgabeDELNotierungenCollection
    Inherits ObjectModel.ObservableCollection(Of clsVorgabeDELNotierung)

#Region "Instanzvariable"
    Dim objDTDEL As tblArtikel_Rohstoffe_DELNotiz.Artikel_Rohstoffe_DELNotizDataTable
#End Region

    Public Sub SaveChanges()
        Dim TA As New tblArtikel_Rohstoffe_DELNotizTableAdapters.Artikel_Rohstoffe_DELNotizTableAdapter
        TA.Update(objDTDEL)
    End Sub

    Sub New()
        Dim TA As New tblArtikel_Rohstoffe_DELNotizTableAdapters.Artikel_Rohstoffe_DELNotizTableAdapter
        objDTDEL = TA.GetData

        For Each xRow As tblArtikel_Rohstoffe_DELNotiz.Artikel_Rohstoffe_DELNotizRow In objDTDEL.Rows
            Me.Add(New clsVorgabeDELNotierung(xRow))
        Next
    End Sub
End Class
