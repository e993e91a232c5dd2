Namespace My.Resources

    ''' <summary>
    ''' This assembly's resources: the page template of the address map, embedded from
    ''' My/MapsTemplate.html.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property MapsTemplate As String
            Get
                Using s As New System.IO.StreamReader(GetType(Resources).Assembly.GetManifestResourceStream("MapsTemplate.html"))
                    Return s.ReadToEnd()
                End Using
            End Get
        End Property

    End Module

End Namespace
