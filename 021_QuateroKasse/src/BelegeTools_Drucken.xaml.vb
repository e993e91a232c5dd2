Imports System.Windows
Imports System.Windows.Controls

Partial Public Class BelegeTools_Drucken : Inherits UserControl

End Class
