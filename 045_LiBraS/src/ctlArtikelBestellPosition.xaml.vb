Imports System.Windows.Controls

Public Class ctlArtikelBestellPosition

    ''' <summary>
    ''' Named fields such as Menge stay Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

    End Sub


End Class
