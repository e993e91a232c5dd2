Partial Class tpDrucken

    ''' <summary>
    ''' Gives the navigation tree the menu images, whose keys the nodes name.
    ''' </summary>
    Private Sub MakeStyle(ByVal trv As TreeView)
        trv.ImageList = CType(Quatero.Basis.App.Bilder, Quatero.Basis.FormsCore.BilderCore).ImageListMenueImage
    End Sub

End Class
