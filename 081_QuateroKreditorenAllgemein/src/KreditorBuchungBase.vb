''' <summary>
''' Base of a creditor booking. KreditorBuchung in the creditors' part holds its row and commands
''' itself, so nothing more is kept here.
''' </summary>
Public Class KreditorBuchungBase
End Class
