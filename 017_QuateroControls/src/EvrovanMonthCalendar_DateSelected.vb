''' <summary>
''' Signature matches the DateSelected handler of MonthCalendar, which receives the selected range.
''' </summary>
Public Delegate Sub EvrovanMonthCalendar_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs)
