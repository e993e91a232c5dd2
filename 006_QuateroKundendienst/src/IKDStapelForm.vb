''' <summary>
''' Beschreibt die Funktionalität für Kundendienst Main
''' </summary>
Public Interface IKDStapelForm
    ''' <summary>
    ''' Entweder Eingrenzung oder Stapel
    ''' </summary>
    Sub SetAnsicht(ByVal nKDStapelOption As KDStapelOption)

End Interface
