' Wraps a single ArtikelMakros row together with the table adapter that its base class uses to
' save changes.
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar

Public Class clsDaten_ArtikelMakros_Row
    Inherits clsDaten_ArtikelMakros_Row_Definition

    Public Sub New(ByVal R As ArtikelMakros.ArtikelMakrosRow, ByVal objTableAdapter As Quatero.Artikel.Daten.ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter)
        MyBase.New(R, objTableAdapter)
        Me.Row = R
        Me.objTableAdapter = objTableAdapter
    End Sub
    Public Sub New()
        MyClass.New(Nothing, Nothing)
    End Sub


End Class
