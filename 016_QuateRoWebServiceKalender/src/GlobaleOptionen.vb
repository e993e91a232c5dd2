''' <summary>
''' Options shared by the service clients of this part.
''' </summary>
Friend Module GlobaleOptionen

    ''' <summary>
    ''' In milliseconds: 180000 is 3 minutes per call.
    ''' </summary>
    Public Const EvrovanService_Timeout As Integer = 180000

End Module
