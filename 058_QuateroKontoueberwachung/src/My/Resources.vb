Namespace My.Resources

    ''' <summary>
    ''' The images of the account watch's menu: the base's menu image of the same name where it has
    ''' one, otherwise an empty 16x16 image.
    ''' </summary>
    Friend Module Resources

        Private Function Bild(ByVal Name As String) As Bitmap
            Dim img As Image = Quatero.Basis.App.Bilder.GetMenueImage(Name)
            If img Is Nothing Then Return New Bitmap(16, 16)
            Return New Bitmap(img)
        End Function

        Friend ReadOnly Property Formular As Bitmap
            Get
                Return Bild("Formular")
            End Get
        End Property

        Friend ReadOnly Property Tabelle As Bitmap
            Get
                Return Bild("Tabelle")
            End Get
        End Property

        Friend ReadOnly Property TabellePfeil As Bitmap
            Get
                Return Bild("TabellePfeil")
            End Get
        End Property

        Friend ReadOnly Property ListenDruckenMn As Bitmap
            Get
                Return Bild("ListenDrucken")
            End Get
        End Property

        Friend ReadOnly Property SäulenDiagr As Bitmap
            Get
                Return Bild("SäulenDiagr")
            End Get
        End Property

    End Module

End Namespace
