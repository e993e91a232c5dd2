Namespace My.Resources

    ''' <summary>
    ''' The pictures of this assembly's forms. The project ships no image files: each picture is
    ''' the system's own icon of the same meaning.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property help As Bitmap
            Get
                Return SystemIcons.Question.ToBitmap
            End Get
        End Property

        Friend ReadOnly Property info As Bitmap
            Get
                Return SystemIcons.Information.ToBitmap
            End Get
        End Property

        Friend ReadOnly Property Warning As Bitmap
            Get
                Return SystemIcons.Warning.ToBitmap
            End Get
        End Property

        Friend ReadOnly Property Fehler As Bitmap
            Get
                Return SystemIcons.Error.ToBitmap
            End Get
        End Property

        Friend ReadOnly Property EvrovanIcon As Icon
            Get
                Return SystemIcons.Application
            End Get
        End Property

        Friend ReadOnly Property QuavetixIcon As Icon
            Get
                Return SystemIcons.Application
            End Get
        End Property

    End Module

End Namespace
