''' <summary>
''' Loads the whole KT_ErteiltNamen table through its table adapter when constructed and exposes it
''' read-only; a load error is swallowed and leaves Table as Nothing.
''' </summary>
Public Class clsKT_ErteiltNamen

    Private objTable As tblKT_ErteiltNamen.KT_ErteiltNamenDataTable
    Public ReadOnly Property Table As tblKT_ErteiltNamen.KT_ErteiltNamenDataTable
        Get
            Return objTable
        End Get
    End Property

    Public Sub New()
        Try
            Dim X As New tblKT_ErteiltNamenTableAdapters.KT_ErteiltNamenTableAdapter
            objTable = X.GetData
            X = Nothing
        Catch ex As Exception

        End Try

    End Sub

End Class
