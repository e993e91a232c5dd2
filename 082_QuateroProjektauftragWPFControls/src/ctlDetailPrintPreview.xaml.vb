Imports System.Windows
''' <summary>
''' Defines a WpfFrame for the DetailPrintPreview functions.
''' </summary>
Partial Public Class ctlDetailPrintPreview
    Inherits System.Windows.Controls.UserControl
End Class
