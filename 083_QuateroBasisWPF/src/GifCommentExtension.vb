Imports System.IO
Imports System.Text

Friend Class GifCommentExtension
    Inherits GifExtension
    Friend Const ExtensionLabel As Integer = &HFE

    Public Property Text As String

    Friend Overrides ReadOnly Property Kind() As GifBlockKind
        Get
            Return GifBlockKind.SpecialPurpose
        End Get
    End Property

    Private Sub New()
    End Sub

    ''' <summary>
    ''' ReadExtension has already consumed the introducer and label, so the stream starts at the
    ''' first data sub-block.
    ''' </summary>
    Friend Shared Function ReadComment(stream As Stream) As GifCommentExtension
        Dim ext As New GifCommentExtension()
        ext.Read(stream)
        Return ext
    End Function

    ''' <summary>
    ''' Text stays Nothing when ReadDataBlocks returns Nothing.
    ''' </summary>
    Private Sub Read(stream As Stream)
        ' Read data blocks.
        Dim blocks As Byte() = GifHelpers.ReadDataBlocks(stream, False)

        ' Interpret block bytes.  We do not expose the bytes, we only
        ' expose the string.
        If blocks IsNot Nothing Then
            ' ASCII decoding turns every byte above 127 into "?".
            Me.Text = Encoding.ASCII.GetString(blocks)
        End If
    End Sub

End Class
