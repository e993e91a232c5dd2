Imports System.Collections.Generic
Imports System.IO

' Represents a GIF extension. All extensions are considered special
' purpose blocks.
Friend MustInherit Class GifExtension
    Inherits GifBlock
    ''' <summary>
    ''' GIF extension introducer byte. GifBlock.ReadBlock matches this value and then calls
    ''' ReadExtension.
    ''' </summary>
    Friend Const ExtensionIntroducer As Integer = &H21

    Protected Sub New()
    End Sub

    ''' <summary>
    ''' Called after the introducer has been consumed. The next byte is the label that names the
    ''' extension kind.
    ''' </summary>
    Friend Shared Function ReadExtension(stream As Stream, controlExtensions As IEnumerable(Of GifExtension), metadataOnly As Boolean) As Object
        Dim label As Integer = stream.ReadByte()
        If label < 0 Then
            Throw GifHelpers.UnexpectedEndOfStreamException()
        End If

        Select Case label
            ' &HF9 is the graphic control extension label.
            Case &HF9
                ' Do not cache control extensions.  Each graphic stream
                ' will be preceeded by one, and will apply to it in a
                ' cumulative manner along with the standard state data.
                Return GifGraphicControlExtension.ReadGraphicsControl(stream)

            Case GifCommentExtension.ExtensionLabel
                ' Comment extensions apply to the overall stream
                ' independently of graphics.  Hence, their placement is
                ' irrelevant and gets lost in the mass of other data.
                Return GifCommentExtension.ReadComment(stream)

            ' &H1 is the plain text extension label. Like a frame, it receives
            ' controlExtensions and metadataOnly.
            Case &H1
                ' Plain text extensions are used to render text into the
                ' background of the graphics area.

                Return GIFPlainTextExtension.ReadPlainText(stream, controlExtensions, metadataOnly)

            ' &HFF is the application extension label.
            Case &HFF
                ' Application extensions are used to embed application
                ' specific data into a GIF stream.
                Return GifApplictionExtension.ReadApplication(stream)

            ' An unknown label ends decoding, because its data cannot be interpreted.
            Case Else
                ' Throw an exception if we encounter an unknown extension
                ' type.
                Throw GifHelpers.UnknownExtensionTypeException(label)
        End Select
    End Function
End Class
