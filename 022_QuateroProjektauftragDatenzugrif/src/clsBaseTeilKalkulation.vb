''' <summary>
''' A partial calculation of an order: the calculation methods (PositionKalkulieren,
''' AuftragKalkulieren) take one as an optional parameter; no caller hands one in.
''' </summary>
Public Class clsBaseTeilKalkulation
End Class
