Imports System.Windows
Imports System.Windows.Controls

Partial Public Class BelegeTools_ListeDrucken : Inherits UserControl

End Class
