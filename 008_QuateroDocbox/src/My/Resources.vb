Namespace My.Resources

    ''' <summary>
    ''' This assembly's resources: the archive job file template (My/FileTemplate.xml) whose
    ''' [placeholders] FileGenerator fills.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property FileTemplate As String
            Get
                Using s As New System.IO.StreamReader(GetType(Resources).Assembly.GetManifestResourceStream("FileTemplate.xml"))
                    Return s.ReadToEnd()
                End Using
            End Get
        End Property

    End Module

End Namespace
