' Loads the stock table once in the constructor; Table returns that same instance every time, with
' no later refresh.
Imports Quatero.Basis.DataSets
Public Class clsLagerliste
    Private objTable As tblLager.LagerDataTable
    Public ReadOnly Property Table As tblLager.LagerDataTable
        Get
            Return objTable
        End Get
    End Property

    Public Sub New()
        Dim da As New tblLagerTableAdapters.LagerTableAdapter
        objTable = da.GetData
        da = Nothing
    End Sub
End Class
