Imports System.Runtime.CompilerServices

''' <summary>
''' Extensions that the windows call on controls: the product type picture of a picture box.
''' </summary>
Public Module ExtensionMethods

    <Extension()>
    Public Sub setLocalPicture(ByVal picBox As PictureBox, ByVal art As IconArt)
        clsBaseFunctions.setLocalPicture(picBox, art)
    End Sub

End Module
