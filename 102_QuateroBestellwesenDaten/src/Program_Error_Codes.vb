''' <summary>The error codes that ea_ErrorEventArgs carries.</summary>
Public Enum Program_Error_Codes
    Keiner = 0
End Enum
