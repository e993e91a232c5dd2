Namespace My.Resources

    ''' <summary>
    ''' The images the customer service windows take from the resources. The image files are not
    ''' in the sources (nor are the base's image lists), so each is an empty image of its size.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property EvrovanKundendienst As Icon
            Get
                Return Icon.FromHandle(New Bitmap(32, 32).GetHicon())
            End Get
        End Property
        Friend ReadOnly Property Glocke As Bitmap
            Get
                Return New Bitmap(16, 16)
            End Get
        End Property
        Friend ReadOnly Property Haus_32 As Bitmap
            Get
                Return New Bitmap(32, 32)
            End Get
        End Property
        Friend ReadOnly Property Heizkörper_32 As Bitmap
            Get
                Return New Bitmap(32, 32)
            End Get
        End Property
        Friend ReadOnly Property Maennle_MitGabel_oRand_32 As Bitmap
            Get
                Return New Bitmap(32, 32)
            End Get
        End Property
        Friend ReadOnly Property Maennle_MitWecker_32 As Bitmap
            Get
                Return New Bitmap(32, 32)
            End Get
        End Property
        Friend ReadOnly Property Parkhaus As Bitmap
            Get
                Return New Bitmap(32, 32)
            End Get
        End Property

    End Module

End Namespace
