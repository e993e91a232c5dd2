''' <summary>
''' Same shape as EventHandler, so standard ValueChanged handlers fit this signature.
''' </summary>
Public Delegate Sub EvrovanDateTimePicker_ValueChanged(sender As Object, e As System.EventArgs)
