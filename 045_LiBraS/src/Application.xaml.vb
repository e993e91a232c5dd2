''' <summary>
''' Exposes metadata of the executing assembly through Info, building a fresh AssemblyInfo on every
''' read rather than caching one.
''' </summary>
Class Application

    Friend ReadOnly Property Info() As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
        <DebuggerHidden()>
        Get
            Dim informationAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
            Return New Global.Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(informationAssembly)
        End Get
    End Property

End Class
