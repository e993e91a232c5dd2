''' <summary>
''' Chooses whether a colour picker stores its value in hex or Win32 colour format.
''' </summary>
Public Enum VorgabeWpfColorPickerValueFormat
    HexColorFormat
    Win32ColorFormat
End Enum
