Public Class MainWindow


    ''' <summary>
    ''' InitializeComponent creates the DockingManager and sets _layoutRoot; use them only
    ''' afterwards.
    ''' </summary>
    Public Sub New()


        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()


    End Sub


End Class
