' Makes a window flash through the user32 FlashWindowEx call: FlashWindow fills a FLASHWINFO
' structure from its arguments and passes it by reference.
Imports System.Runtime.InteropServices

Public Class FormBlinkProvider

    Private Structure FLASHWINFO

        Public cbSize As UShort
        Public hwnd As IntPtr
        Public dwFlags As UInteger
        Public uCount As UInt16
        Public dwTimeout As UInteger

    End Structure

    Public Const FLASHW_STOP As Integer = 0

    Public Const FLASHW_CAPTION As Integer = 1

    Public Const FLASHW_TRAY As Integer = 2

    Public Const FLASHW_ALL As Integer = 3

    Public Enum FLASHMODE As Integer

        FLASHW_STOP = 0
        FLASHW_CAPTION = 1
        FLASHW_TRAY = 2
        FLASHW_ALL = 3

    End Enum

    Private Declare Auto Function FlashWindowEx Lib "user32" (ByRef FWI As FLASHWINFO) As Boolean

    Public Shared Sub FlashWindow(ByVal Handle As Integer, ByVal FlashMode As FLASHMODE, ByVal FlashCount As Integer, Optional ByVal Speed As Integer = Nothing)

        Dim FWI As FLASHWINFO = Nothing
        ' The structure's own marshaled size is written into cbSize.
        FWI.cbSize = Marshal.SizeOf(FWI)
        ' The enum value becomes the flag bits directly, so FLASHW_ALL (3) combines caption (1)
        ' and tray (2).
        FWI.dwFlags = FlashMode
        ' Speed defaults to Nothing, which is 0 here.
        FWI.dwTimeout = Speed
        FWI.hwnd = Handle
        FWI.uCount = FlashCount

        FlashWindowEx(FWI)

    End Sub

End Class
