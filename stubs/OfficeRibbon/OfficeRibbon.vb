' STAND-IN: the ribbon of an Office add-in (Visual Studio Tools for Office can't be had here).
' The code only hands a ribbon on (PinForm.PinFormOfficeRibbon, UtilForm.SetAccessMDI), and calls
' none of its members, so the type is all that stands here.
Namespace Global.Microsoft.Office.Tools.Ribbon

    Public Class OfficeRibbon
    End Class

End Namespace
