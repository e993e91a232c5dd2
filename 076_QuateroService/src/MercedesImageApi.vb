' Fetches the exterior picture of a vehicle by its VIN from a REST image service, saves it as
' MainPic.png in a given folder and returns the image as a byte array. The nested data contract
' classes mirror the JSON reply that JsonHelper deserializes. Any failure along the way ends in a
' Nothing result.
Imports System.IO
Imports System.Net
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Json

Public Class MercedesImageAPI
    Const Key As String = "YOUR_API_KEY"

    ''' <summary>
    ''' _werkzVerzeichnis is joined to the file name by plain concatenation, so it must end with a
    ''' separator, e.g. "C:\Bilder\" gives "C:\Bilder\MainPic.png". The download only happens when
    ''' the reply carries a non-empty EXT020 url.
    ''' </summary>
    Function GetImages(_intFahrzNr As Integer, _VIN As String, _werkzVerzeichnis As String) As Byte()
        Dim wc As New Net.WebClient
        Try
            Dim response As String = wc.DownloadString("https://api.mercedes-benz.com/image/v1/vehicles/" & _VIN & "/vehicle?apikey=" & Key)
            Dim json As JsonVehicleItem = JsonHelper.JsonDeserialize(Of JsonVehicleItem)(response)
            If Not System.IO.Directory.Exists(_werkzVerzeichnis) Then
                System.IO.Directory.CreateDirectory(_werkzVerzeichnis)
            End If
            ' The AndAlso chain stops at the first missing level, so a reply without vehicle or
            ' EXT020 cannot throw here.
            If json IsNot Nothing AndAlso json.vehicle IsNot Nothing AndAlso json.vehicle.EXT020 IsNot Nothing AndAlso json.vehicle.EXT020.url <> "" Then
                wc.DownloadFile(json.vehicle.EXT020.url, _werkzVerzeichnis & "MainPic.png")
                ' Using releases the lock on the file after conversion, even though Return leaves
                ' from inside the block.
                Using downloadImage As Image = Image.FromFile(_werkzVerzeichnis & "MainPic.png")
                    Dim Image_Converter As New System.Drawing.ImageConverter
                    Dim imageByte() As Byte = Image_Converter.ConvertTo(downloadImage, GetType(Byte()))
                    Return imageByte
                End Using
            Else
                MsgBox("Test")
            End If
        Catch ex As Exception

        Finally
            ' Runs on every path, including the early Return and any caught exception.
            wc.Dispose()
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' DataMember sets no Name, so each property name is also the JSON member name it binds to.
    ''' </summary>
    <DataContract>
    Public Class JsonVehicleItem
        <DataMember> _
        Public Property vehicle As JSONVehicle

    End Class

    <DataContract>
    Public Class JSONVehicle
        <DataMember> _
        Public Property EXT020 As JsonVehicleImages

        <DataMember> _
        Public Property INT1 As JsonVehicleImages

    End Class

    <DataContract>
    Public Class JsonVehicleImages
        <DataMember> _
        Public Property imageSize As String
        <DataMember> _
        Public Property url As String
    End Class

End Class
