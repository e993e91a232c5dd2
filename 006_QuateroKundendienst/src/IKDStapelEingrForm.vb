Imports SK = Quatero.Kundendienst.Allgemein
''' <summary>
''' Beschreibt die Funktionalität für die Filter Eigenschaften im Stapel
''' </summary>
Public Interface IKDStapelEingrForm
    ''' <summary>
    ''' A separate ErrorColor lets implementers colour invalid entries differently from the normal
    ''' background.
    ''' </summary>
    Sub SetBackColor(ByVal color As Color, ErrorColor As Color)

    Function GetFilter() As Kundendienst.Allgemein.KDStapelProvider.KDEingrFilter
End Interface
