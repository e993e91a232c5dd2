Option Strict On
Option Explicit On

' The pictures the wait dialog shows, looked up in this part's resources (My/Resources/Resources.resx).
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Quatero.Zeiterfassung.Velbefen.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Evrovan_Load() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Evrovan_Load", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EvrovanStartScreenMLogoOben() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EvrovanStartScreenMLogoOben", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UPload_00() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("UPload_00", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property download_FTP_00() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("download_FTP_00", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DOWNLOAD_00() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DOWNLOAD_00", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FINDFILE16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FINDFILE16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
