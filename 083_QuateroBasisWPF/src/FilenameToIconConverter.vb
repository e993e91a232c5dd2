' Converts a file or folder path plus a size selector into a WPF BitmapSource for display, and
' caches each result. Convert resolves the path and picks a pixel height. It then tries three
' sources in turn: a bundled folder icon for directories, the file itself loaded as a GDI+ Bitmap
' for files whose extension is not excluded, and finally the shell icon through the nested
' IconExtractor. The cache belongs to the converter instance, so every binding that uses that
' instance shares its entries. ConvertBack returns Nothing, so the binding is one-way.
Imports System
Imports System.Drawing
Imports System.IO
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Interop
Imports System.Windows.Media

Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen

Imports System.Windows.Media.Imaging
Imports System.Security.Policy
Imports System.Security.Permissions
Imports System.Runtime.InteropServices

Public Class FilenameToIconConverter
    Implements IMultiValueConverter
    Dim objColIconCache As New Collection
    Function Convert(ByVal values() As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object _
                                                    Implements System.Windows.Data.IMultiValueConverter.Convert
        ' values(0) is the path and values(1) is the size selector; both are read with ToString,
        ' so neither may be Nothing.
        Dim strFilename As String = values(0).ToString
        Dim blnDir As Boolean = False
        Dim objImage As BitmapSource = Nothing
        ' The "$Daten$" placeholder is replaced case-insensitively by the program's data path, so
        ' bindings can store paths relative to that folder.
        strFilename = Replace(strFilename, "$Daten$", App.ProgPfad.DatenPfad, , , CompareMethod.Text)
        Dim objFileInfo As FileSystemInfo = Nothing
        If IO.File.Exists(strFilename) Then
            objFileInfo = New IO.FileInfo(strFilename)
        ElseIf IO.Directory.Exists(strFilename) Then
            objFileInfo = New IO.DirectoryInfo(strFilename)
            blnDir = True
        End If
        ' A path that is neither an existing file nor an existing directory skips all work and
        ' returns Nothing without being cached.
        If objFileInfo IsNot Nothing Then
            ' The key combines path, size selector and last write time, so a changed file or a
            ' different size gets a new entry instead of the old image.
            If objColIconCache.Contains(strFilename & ";" & values(1).ToString & objFileInfo.LastWriteTime) Then Return objColIconCache(strFilename & ";" & values(1).ToString & objFileInfo.LastWriteTime)
            Dim intHeight, intWidth As Integer
            Dim blnBig As Boolean = False
            ' Selector 0 means 16 pixels and 1 means 32; any other value is taken directly as the
            ' pixel height, e.g. "48" gives 48.
            If CInt(values(1).ToString) = 0 Then
                intHeight = 16
            ElseIf CInt(values(1).ToString) = 1 Then
                intHeight = 32
            Else
                intHeight = values(1).ToString
            End If
            Try
                ' The folder image comes from an embedded .ico resource; it is encoded to BMP in
                ' memory only to obtain a System.Drawing.Bitmap that GDI+ can rescale.
                If blnDir Then
                    Dim objImageF As New BitmapImage
                    objImageF.BeginInit()
                    objImageF.UriSource = New Uri("pack://application:,,,/Quatero.Basis.WPF;component/Images/Allg/OrdnerZu.ico")
                    objImageF.EndInit()
                    Dim objBmp As Bitmap
                    Dim objEncoder As BitmapEncoder = New BmpBitmapEncoder
                    Using objStream As New MemoryStream
                        objEncoder.Frames.Add(BitmapFrame.Create(CType(objImageF, BitmapSource)))
                        objEncoder.Save(objStream)
                        objBmp = New Bitmap(objStream)
                    End Using
                    objEncoder = Nothing
                    ' Example at height 32: a 48x64 image gets width 32*48/64 = 24, while a 64x48
                    ' image keeps width 32 and gets height 32*48/64 = 24.
                    If objBmp.Height > objBmp.Width Then ' Seitenverhältnis beibehalten
                        intWidth = intHeight * (objBmp.Width / objBmp.Height)
                    Else
                        intWidth = intHeight
                        intHeight = intWidth * (objBmp.Height / objBmp.Width)
                    End If
                    Dim objNew = New Bitmap(intWidth, intHeight)
                    Dim objGr = Graphics.FromImage(objNew)
                    objBmp.MakeTransparent()
                    objGr.DrawImage(CType(objBmp, System.Drawing.Image), 0, 0, objNew.Width, objNew.Height)
                    objImage = Interop.Imaging.CreateBitmapSourceFromHBitmap(objNew.GetHbitmap(), IntPtr.Zero, Int32Rect.Empty, BitmapSizeOptions.FromEmptyOptions())
                    blnBig = True
                ElseIf InStr(".pdf.doc.xml.mdb.d94.p94.exe.com", Right(strFilename, 4), CompareMethod.Text) = 0 Then
                    Using objBmp = New Bitmap(strFilename)
                        If objBmp.Height > objBmp.Width Then
                            intWidth = intHeight * (objBmp.Width / objBmp.Height)
                        Else
                            intWidth = intHeight
                            intHeight = intWidth * (objBmp.Height / objBmp.Width)
                        End If
                        Dim objNew = New Bitmap(intWidth, intHeight)
                        Dim objGr = Graphics.FromImage(objNew)
                        objGr.DrawImage(CType(objBmp, System.Drawing.Image), 0, 0, objNew.Width, objNew.Height)
                        objImage = Interop.Imaging.CreateBitmapSourceFromHBitmap(objNew.GetHbitmap(), IntPtr.Zero, Int32Rect.Empty, BitmapSizeOptions.FromEmptyOptions())
                        blnBig = True
                    End Using
                End If
            Catch ex As Exception

            End Try
            ' blnBig is False when the image paths were skipped or failed, so the shell icon is
            ' used instead; it is requested as Large whatever the size selector says.
            If Not blnBig Then
                Dim objIconExtractor As New IconExtractor
                Using objIcon = objIconExtractor.Extract(strFilename, IconSize.Large, 1)
                    objImage = Interop.Imaging.CreateBitmapSourceFromHIcon(objIcon.Handle, System.Windows.Int32Rect.Empty, BitmapSizeOptions.FromEmptyOptions())
                End Using
            End If
            ' The key is built the same way as in the Contains check above, which keeps
            ' Collection.Add from meeting an existing key within one call.
            objColIconCache.Add(objImage, strFilename & ";" & values(1).ToString & objFileInfo.LastWriteTime)
        End If
        Return objImage
    End Function
    'values 0 = File
    'values 1 = Size (Small, Large oder eine Pixelzahl)

    Function ConvertBack(ByVal value As Object, ByVal targetTypes() As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object() _
                                    Implements System.Windows.Data.IMultiValueConverter.ConvertBack
        Return Nothing
    End Function
    ''' <summary>
    ''' Selects between the shell's small and large icon in IconExtractor.
    ''' </summary>
    Enum IconSize
        [Small]
        Large
    End Enum

    ''' <summary>
    ''' Wraps the shell's SHGetFileInfo call to obtain a file's icon as a System.Drawing.Icon.
    ''' </summary>
    Class IconExtractor
        ''' <summary>
        ''' Bound to the ANSI entry point, so the path is marshalled as an ANSI string; the
        ''' structure is passed by reference and filled by the shell.
        ''' </summary>
        Private Declare Function SHGetFileInfo Lib "shell32" _
                        Alias "SHGetFileInfoA" _
                        (ByVal pszPath As String, ByVal _
                        dwFileAttributes As Integer, _
                        ByRef psfi As SHFILEINFO, ByVal _
                        ByValcbFileInfo As Integer, _
                        ByVal uFlags As Integer) As Integer

        Private Const SHGFI_ICON As Integer = &H100
        Private Const SHGFI_SMALLICON As Integer = &H1
        Private Const SHGFI_LARGEICON As Integer = &H0
        ''' <summary>
        ''' With this flag the shell derives the icon from the name and the passed attributes (0
        ''' here) instead of opening the file.
        ''' </summary>
        Private Const SHGFI_USEFILEATTRIBUTES As Integer = &H10

        Private Structure SHFILEINFO
            Public hIcon As IntPtr ' : icon
            Public iIcon As Integer ' : icoIndex
            Public dwAttributes As Integer ' : SFGAO_ flags
            ''' <summary>
            ''' The fixed sizes make the marshalled structure match the native layout, and
            ''' Marshal.SizeOf reports that size as the buffer length passed to the call.
            ''' </summary>
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260), VBFixedString(260)> Public szDisplayName As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80), VBFixedString(80)> Public szTypeName As String
        End Structure

        ''' <summary>
        ''' Builds the flags from Size and UseFileAttributes, where any non-zero value adds the
        ''' attributes flag, then creates the Icon from the handle left in info.hIcon.
        ''' </summary>
        Public Function Extract(ByVal File As String, ByVal Size As IconSize, Optional ByVal UseFileAttributes As Integer = 1) As Icon
            Dim info As New SHFILEINFO
            Dim cbFileInfo As Integer
            Dim flags As Integer
            Select Case Size
                Case IconSize.Large
                    flags = SHGFI_ICON Or SHGFI_LARGEICON
                Case Else 'case Size.Small
                    flags = SHGFI_ICON Or SHGFI_SMALLICON
            End Select
            If UseFileAttributes Then
                flags = flags Or SHGFI_USEFILEATTRIBUTES
            End If
            cbFileInfo = Marshal.SizeOf(info)
            Dim r = SHGetFileInfo(File, 0, info, cbFileInfo, flags)
            Extract = System.Drawing.Icon.FromHandle(info.hIcon)
        End Function
        ''' <summary>
        ''' Short form that requests the small icon with file attributes.
        ''' </summary>
        Public Function Extract(ByVal File As String) As Icon
            Extract = Extract(File, IconSize.Small, 1)
        End Function
    End Class
End Class
