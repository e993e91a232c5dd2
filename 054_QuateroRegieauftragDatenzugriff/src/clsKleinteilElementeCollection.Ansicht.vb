Partial Public Class clsKleinteilElementeCollection

    ''' <summary>
    ''' Set once a line with its own colour changes its surcharge suppression, so that the window
    ''' showing the lines redraws their colours.
    ''' </summary>
    Public Property ArtikelZuschlagFarbeChanged As Boolean

    ''' <summary>
    ''' The view manager of the window that shows this order's lines (its schema under ShemaName);
    ''' the window hands it in, Nothing while no window shows them.
    ''' </summary>
    Public Property GetViewManagerFromRegieauftrag As Object

End Class
