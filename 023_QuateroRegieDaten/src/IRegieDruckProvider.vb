''' <summary>
''' What the customer service sets and calls on the order print of a Regie operation, which it
''' loads by name from the online order part.
''' </summary>
Public Interface IRegieDruckProvider
    Property DruckVorlage As Integer
    Property GedruckteDrucken As Boolean
    Property MitBuchung As Boolean
    Property PreiseAnzeigen As Boolean
    Property RechnungsAdresseDrucken As Boolean
    Property DruckSpezialVariablen As Global.quatero.Druckengine.Interfaces.clsRegieSpezialDruckvariablen
    Sub KleinteileDrucken()
End Interface
