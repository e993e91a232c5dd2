Imports System.ComponentModel
Imports System.Windows.Forms

Partial Public Class EvrovanWebBrowser

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Member-Variablen"
    ''' <summary>
    ''' WebBrowser has no AutoScaleMode, so this gives the assignment in InitializeComponent a
    ''' target.
    ''' </summary>
    Private Property AutoScaleMode As System.Windows.Forms.AutoScaleMode

#End Region

End Class
