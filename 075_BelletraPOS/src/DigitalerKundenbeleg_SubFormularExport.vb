''' <summary>
''' Declares an empty class with no members, fields or behavior.
''' </summary>
Public Class DigitalerKundenbeleg_SubFormularExport

End Class
