' Decodes a Base64 image, saves it as a JPEG named after the ISBN, and returns that path, or an
' empty string when the image cannot be loaded or saved.
Imports Bildverarbeitung = System.Drawing
Imports System.IO

Public Class util

  Public Function Base64ToImage_Bratavan(base64String As String, Speicherpfad As String, ISBN As String) As String
    ' Invalid Base64 throws here, outside the Try, so the exception reaches the caller.
    Dim imageBytes As Byte() = Convert.FromBase64String(base64String)
    Dim memoryStream As New MemoryStream(imageBytes, 0, imageBytes.Length)
    Dim uriDateiname As String
    Dim oImage As Bildverarbeitung.Image

    Try
      ' No separator is added, so Speicherpfad must end with one: "cover\" and "123" give
      ' "cover\123.jpg".
      uriDateiname = Speicherpfad & ISBN & ".jpg"
      memoryStream.Write(imageBytes, 0, imageBytes.Length)
      oImage = Bildverarbeitung.Image.FromStream(memoryStream, True)
      oImage.Save(uriDateiname, Bildverarbeitung.Imaging.ImageFormat.Jpeg)
    Catch ex As Exception
      Return ""
    End Try

    If File.Exists(uriDateiname) Then
      Return uriDateiname
    Else
      Return ""
    End If

  End Function

End Class
