' Shared process-wide state for the forms layer: a path provider assigned from outside, one lazily
' created image component, the MDI parent form and a debug switch read from the registry.
#Region " FormsCoreApp "

Public Class FormsCoreApp
    Private Shared s_ProgPfad As Datentypen.IProgPfad
    Public Shared Property ProgPfad() As Datentypen.IProgPfad
        Get
            Return s_ProgPfad
        End Get
        Set(ByVal value As Datentypen.IProgPfad)
            s_ProgPfad = value
        End Set
    End Property
    Private Shared s_Bilder As BilderCore
    Public Shared ReadOnly Property Bilder() As BilderCore
        Get
            ' The first access creates the component, and later calls reuse it, so all callers
            ' share the same image lists.
            If s_Bilder Is Nothing Then
                s_Bilder = New BilderCore
            End If
            Return s_Bilder
        End Get
    End Property


    Public Shared Function IsDebug() As Boolean
        ' Reads the setting on every call without caching it, and passes False as the default.
        Return Registry.RegistryBool.GetSetting(Registry.RegistrySection.EXEFiles, "EntwicklungsPC_IsDebug", False)
    End Function

    ''' <summary>
    ''' Stays Nothing until some caller assigns it.
    ''' </summary>
    Public Shared Property MdiParent() As System.Windows.Forms.Form

End Class

#End Region
