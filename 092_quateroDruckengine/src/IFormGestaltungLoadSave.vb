''' <summary>
''' A page of the form designer (frmFormgestaltung): it loads and saves the settings of one template
''' of a form type and takes the data provider, the IntelliSense box and the tray settings of the
''' template shown.
''' </summary>
Public Interface IFormGestaltungLoadSave
    Inherits ILoadSave, IFormGestaltung
    Sub LoadDruckForm(ByVal RechnerName As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer)
    Sub SaveDruckForm()
    Sub RemoveEventHandler()
    Property IntellisenseBox As IntellisenseListBox
    Property SchachtEinstellungen As clsBaseDruckerSchacht
End Interface

''' <summary>Whether a designer page holds unsaved input, and whether it can be saved.</summary>
Public Interface ILoadSave
    Property Dirty As Boolean
    Function CanSave() As Boolean
End Interface

''' <summary>The data provider whose variables and fields a designer page offers.</summary>
Public Interface IFormGestaltung
    Property DatenProvider As clsBaseLLDatenProvider
End Interface
