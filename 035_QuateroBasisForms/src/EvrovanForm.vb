Imports Quatero.Basis.Datentypen
Imports System.Windows.Forms

''' <summary>
''' Common base window for the dialogs; its designer part centers it over the parent window.
''' </summary>
Public Class EvrovanForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
