''' <summary>
''' Signature matches the DateChanged handler of MonthCalendar, which receives DateRangeEventArgs.
''' </summary>
Public Delegate Sub EvrovanMonthCalendar_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs)
