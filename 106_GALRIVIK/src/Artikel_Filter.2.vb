' Exposes the filter form's search-string object as a read-write property that stores the value in
' objSuchString.
Option Explicit On

Imports Quatero.Basis.DB
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Global
Imports GALRIVIK.clsCurrentItemControler

Partial Public Class Artikel_Filter
    Inherits Quatero.Basis.Forms.EvrovanForm

    Public Property suchString() As clsSuchString
        Get
            suchString = objSuchString
        End Get
        Set(ByVal value As clsSuchString)
            ' The setter does no check, so Nothing is stored as given and the getter then returns
            ' Nothing.
            objSuchString = value
        End Set
    End Property

End Class
