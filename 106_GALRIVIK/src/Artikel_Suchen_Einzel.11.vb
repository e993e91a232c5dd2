' Adds to this partial form class a delegate type describing a method that loads article data.
Imports System.IO.TextWriter
Imports System.Web
Imports Quatero.Artikel
Imports Quatero.Basis

Partial Public Class Artikel_Suchen_Einzel
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' The article is passed ByRef, so a target method can replace the caller's instance, not just
    ''' modify it.
    ''' </summary>
    Public Delegate Sub Delegate_LoadArtikelData(ByRef artikel As clsBaseArtikel, rabattAnzeigen As Boolean, forceUpdate As Boolean)

End Class
