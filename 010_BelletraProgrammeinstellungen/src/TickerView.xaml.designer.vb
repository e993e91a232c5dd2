Public Class TickerView

End Class
