' Shrinks stored image bytes, after asking the user, by re-encoding them as JPEG at falling
' quality until they fit a size limit. ImageSizeConverter drives the loop and calls
' ImageCompression, which decodes the bytes with ByteArrayToImage and encodes them with the
' encoder found by GetEncoderInfo. Option Compare Text makes the MIME type match in GetEncoderInfo
' case-insensitive.
Option Compare Text

#Region "Using Directives"

Imports System
Imports System.Configuration
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Windows.Media

#End Region

Public Class ImageHelper
    ''' <summary>
    ''' Größe des Bild-Arrays anpassen
    ''' </summary>
    ''' <param name="_Bild"></param>
    ''' <param name="_Size">Größe in Bytes</param>
    ''' <param name="_KompStufenSchritt"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ImageSizeConverter(_Bild As Byte(), _Size As Double, Optional ByVal _KompStufenSchritt As Long = 5) As Byte()

        If Not _Bild Is Nothing Then
            ' The limit is compared with the length divided by 1000, so a 250000-byte image with
            ' _Size 200 gives 250 > 200 and triggers the prompt; Nothing, a small image or a No
            ' answer returns the input unchanged.
            If _Bild.Length / 1000 > _Size Then
                If EvrovanWpfMsgBox.Show("ImageHelper", "BildzuGross", "Das gewählte Bild ist sehr Groß!" & vbNewLine & "Bitte beachten Sie, dass sich dies direkt auf die Datenbank auswirkt." & _
                                        "Soll versucht werden, das Bild zu komprimieren?", "Bildergröße", "Ja", "Nein", Nothing, Nothing, Nothing, Nothing, Nothing, _
                                        EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.NurJaSpeichernAlleMöglichkeiten) = MsgBoxResult.Yes Then
                    ' Starting from the input makes the first loop test true, since the size check
                    ' above already failed.
                    Dim CompressedImage As Byte() = _Bild
                    Try
                        ' Wait cursor while encoding; Finally resets it even if decoding throws.
                        Mouse.OverrideCursor = Cursors.Wait
                        ' Quality starts at 100 and falls by _KompStufenSchritt; with the default
                        ' 5 that is at most 21 tries (100, 95, ... 0). Each try encodes the
                        ' original bytes, not the previous result, so losses do not stack; if even
                        ' quality 0 is too large, that last result is returned anyway.
                        Dim Stufe As Long = 100
                        While CompressedImage.Length / 1000 > _Size And Stufe >= 0
                            If Stufe < 0 Then Stufe = 0
                            CompressedImage = ImageCompression(_Bild, Stufe)
                            Stufe -= _KompStufenSchritt
                        End While
                    Finally
                        Mouse.OverrideCursor = Nothing
                    End Try

                    Return CompressedImage
                Else
                    Return _Bild
                End If
            Else
                Return _Bild
            End If

        Else
            Return _Bild
        End If
    End Function

    ''' <summary>
    ''' Bild einer stufenlosen Komprimierung unterziehen
    ''' </summary>
    ''' <param name="_Bild"></param>
    ''' <param name="_Stufe"></param>
    ''' <returns></returns>
    ''' <remarks>Grundlage: http://www.vbforums.com/showthread.php?263173-Jpeg-Compression-and-Quality-Setting</remarks>
    Public Shared Function ImageCompression(_Bild As Byte(), _Stufe As Long) As Byte()
        Dim CompressedImage As Byte() = Nothing
        Dim oimage As System.Drawing.Image = ByteArrayToImage(_Bild)

        ' Copies the decoded image into a Bitmap and saves it with one Quality parameter taken
        ' from _Stufe, so the output is JPEG whatever the input format.
        Dim bitmap As New Bitmap(oimage)
        Dim myEncoderParams As New EncoderParameters(1)
        myEncoderParams.Param.SetValue(New EncoderParameter(Encoder.Quality, _Stufe), 0)
        Dim jgpEncoder As ImageCodecInfo = GetEncoderInfo("image/jpeg")
        Using outputStream As New MemoryStream()
            bitmap.Save(outputStream, jgpEncoder, myEncoderParams)
            CompressedImage = outputStream.ToArray
        End Using

        Return CompressedImage
    End Function

    ''' <summary>
    ''' Konvertierung von Array zu Bild
    ''' </summary>
    ''' <param name="_Bild"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ByteArrayToImage(_Bild As Byte()) As System.Drawing.Image
        'https://www.aspsnippets.com/questions/134042/Save-Load-and-Convert-Image-using-byte-array-in-Visual-Basic/
        Using mstream As New MemoryStream(_Bild)
            Return System.Drawing.Image.FromStream(mstream)
        End Using
    End Function

    ''' <summary>
    ''' Jpeg encoder für die Images bestimmen
    ''' </summary>
    ''' <param name="mime_type"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetEncoderInfo(mime_type As String) As ImageCodecInfo
        'http://www.vbforums.com/showthread.php?263173-Jpeg-Compression-and-Quality-Setting
        Dim j As Integer
        Dim encoders As ImageCodecInfo()
        encoders = ImageCodecInfo.GetImageEncoders()
        ' Returns the first installed encoder whose MimeType matches, or Nothing when none does.
        For j = 0 To encoders.Length - 1
            If encoders(j).MimeType = mime_type Then
                Return encoders(j)
            End If
        Next j
        Return Nothing
    End Function
End Class
