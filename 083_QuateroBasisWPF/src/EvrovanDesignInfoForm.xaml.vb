' Creates the design info window and loads its XAML layout.
Imports System.Windows.Controls

Partial Public Class EvrovanDesignInfoForm

    Public Sub New()

        InitializeComponent()

    End Sub

End Class
