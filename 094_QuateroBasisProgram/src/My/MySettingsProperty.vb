Namespace My

    ''' <summary>My.Settings of the main program (what Settings.Designer.vb holds in Visual Studio).</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Quatero.Basis.Program.My.MySettings
            Get
                Return Global.Quatero.Basis.Program.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
