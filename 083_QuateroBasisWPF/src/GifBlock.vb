' Reads one GIF block by its leading byte. 0x21 hands over to the extension reader, 0x2C (image
' separator) to the frame reader and 0x3B (trailer) ends the stream; any other byte throws.
' GifColor holds one palette entry.
Imports System.Collections.Generic
Imports System.IO

Friend MustInherit Class GifBlock
    Friend MustOverride ReadOnly Property Kind() As GifBlockKind

    Protected Sub New()
    End Sub

    ''' <summary>
    ''' The result is typed Object because the blocks are of different kinds. controlExtensions and
    ''' metadataOnly are passed through unchanged.
    ''' </summary>
    Friend Shared Function ReadBlock(stream As Stream, controlExtensions As IEnumerable(Of GifExtension), metadataOnly As Boolean) As Object
        Dim label As Integer = stream.ReadByte()
        ' ReadByte returns -1 at the end of the stream.
        If label < 0 Then
            Throw GifHelpers.UnexpectedEndOfStreamException()
        End If

        Select Case label
            Case GifExtension.ExtensionIntroducer
                Return GifExtension.ReadExtension(stream, controlExtensions, metadataOnly)
            Case &H2C
                Return GifFrame.ReadFrame(stream, controlExtensions, metadataOnly)
            Case &H3B
                Return GifTrailer.ReadTrailer()
            Case Else
                Throw GifHelpers.UnknownBlockTypeException(label)
        End Select
    End Function
End Class

''' <summary>
''' Wraps RGB values, allowing them to be treated as a color.
''' </summary>
Friend Structure GifColor
    Private ReadOnly _r As Byte
    Private ReadOnly _g As Byte
    Private ReadOnly _b As Byte

    Friend Sub New(ByVal r As Byte, ByVal g As Byte, ByVal b As Byte)
        Me._r = r
        Me._g = g
        Me._b = b
    End Sub

    ''' <summary>
    ''' Declared without a type, so R, G and B return the byte boxed as Object.
    ''' </summary>
    Public ReadOnly Property R()
        Get
            Return Me._r
        End Get
    End Property

    Public ReadOnly Property G()
        Get
            Return Me._g
        End Get
    End Property

    Public ReadOnly Property B()
        Get
            Return Me._b
        End Get
    End Property

    Public Overrides Function ToString() As String
        ' Produces lowercase hex, for example (255, 128, 0) gives "#ff8000".
        Return [String].Format("#{0:x2}{1:x2}{2:x2}", Me._r, Me._g, Me._b)
    End Function
End Structure
