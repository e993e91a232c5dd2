''' <summary>
''' Values shared by the LiBraS parts.
''' </summary>
Public Module modGlobals
    ''' <summary>The earliest date the program uses; it stands for "no date" in comparisons.</summary>
    Public ReadOnly datMindestdatum As Date = #1/1/1900#
End Module

Namespace Business
    ''' <summary>The software houses a part can run for (App.Softwarehaus).</summary>
    Public Enum Haus As Byte
        Evrovan = 0
        QuaveTix = 1
        BelleTra = 2
    End Enum
End Namespace
