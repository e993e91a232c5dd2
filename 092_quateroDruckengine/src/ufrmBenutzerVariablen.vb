' User control that lets the form-design host load and save user variables through
' IFormGestaltungLoadSave. Load and save calls are forwarded to the embedded grid. The other
' interface members are only stored or return fixed values.
Imports Quatero.Basis.App
Imports Quatero.Basis.Datenbank
Imports quatero.Druckengine.Interfaces

Public Class ufrmBenutzerVariablen
    Implements IFormGestaltungLoadSave


    ''' <summary>
    ''' Always reports True, so the host never skips saving for this control.
    ''' </summary>
    Public Function CanSave() As Boolean Implements IFormGestaltungLoadSave.CanSave
        Return True
    End Function

    Dim objDatenProvider As clsBaseLLDatenProvider
	
    Public Property DatenProvider() As clsBaseLLDatenProvider Implements IFormGestaltungLoadSave.DatenProvider
        Get
            Return objDatenProvider
        End Get
        Set(ByVal Value As clsBaseLLDatenProvider)
            objDatenProvider = Value

        End Set
    End Property
    Public Property Dirty As Boolean Implements IFormGestaltungLoadSave.Dirty

    ''' <summary>
    ''' Forwards the host's computer name, form and template numbers unchanged to the grid.
    ''' </summary>
    Public Sub LoadDruckForm(RechnerName As String, FormNummer As Integer, VorlageNr As Integer) Implements IFormGestaltungLoadSave.LoadDruckForm
		EvrovanBenutzerVarsGridView1.LoadDruckForm(RechnerName, FormNummer, VorlageNr)
    End Sub

    ''' <summary>
    ''' Empty body: the control registers no handlers of its own to remove.
    ''' </summary>
    Public Sub RemoveEventHandler() Implements IFormGestaltungLoadSave.RemoveEventHandler

    End Sub

    Public Sub SaveDruckForm() Implements IFormGestaltungLoadSave.SaveDruckForm
		EvrovanBenutzerVarsGridView1.SaveDruckForm()
    End Sub


    ''' <summary>
    ''' Starts as Nothing and is only stored. No code in this control reads it or
    ''' SchachtEinstellungen.
    ''' </summary>
    Public Property IntellisenseBox As IntellisenseListBox = Nothing Implements IFormGestaltungLoadSave.IntellisenseBox
    Public Property SchachtEinstellungen As clsBaseDruckerSchacht Implements IFormGestaltungLoadSave.SchachtEinstellungen

End Class
