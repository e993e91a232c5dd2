' Provides the paper tray settings page of the print form editor by handing loading, saving, the
' can-save check and handler removal to the embedded tray settings panel. After the panel has
' loaded its rows, the code places the column header labels above the matching controls of the
' panel's first row. The panel holds all tray state; this form only forwards calls to it and
' arranges its own labels.
Imports quatero.Basis.Datenbank
Imports Quatero.Basis

Friend Class ufrmFormSchachteinstellungen
    Implements IFormGestaltungLoadSave
#Region "Attribute"
    Private intFormNummer As Integer
    Private intVorlageNr As Integer
    Private strRechnerName As String
    Private objColRows As New Collection
#End Region

    Public Function CanSave() As Boolean Implements IFormGestaltungLoadSave.CanSave
        Return Me.SchachteinstellungTableLayoutPanel1.CanSave
    End Function

    Private Sub SetDirty(ByVal sender As Object, ByVal e As EventArgs)
        Me.Dirty = True
    End Sub

#Region " Implementierung Interface IFormGestaltungLoadSave "

    Public Property DatenProvider As clsBaseLLDatenProvider Implements IFormGestaltungLoadSave.DatenProvider

    Public Property Dirty As Boolean Implements IFormGestaltungLoadSave.Dirty


    Public Sub LoadDruckForm(ByVal RechnerName As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer) Implements IFormGestaltungLoadSave.LoadDruckForm

        Me.SchachteinstellungTableLayoutPanel1.LoadDruckForm(RechnerName, FormNummer, VorlageNr)

        ' Requires that the panel's first control is a SchachteinstellungRow after loading;
        ' otherwise c is Nothing and the following lines throw.
        Dim c As SchachteinstellungRow = TryCast(Me.SchachteinstellungTableLayoutPanel1.Controls.Item(0), SchachteinstellungRow)

        ' The offset is half the space left in the span from VonExemplar.Left to BisExemplar.Right
        ' once the label's width is taken out, e.g. span 100 and label 40 give c.Left + 30; the
        ' fraction is rounded into the Integer Left.
        Me.LabelExemplar.Left = c.Left + (c.BisExemplar.Right - c.VonExemplar.Left - Me.LabelExemplar.Width) / 2
        ' Adds the row's own Left to the child's Left, so each label starts where that column
        ' starts.
        Me.LabelErsteSeite.Left = c.Left + c.DruckerErsteSeite.Left
        Me.LabelFolgeseiten.Left = c.Left + c.DruckerFolgeseiten.Left

    End Sub


    Public Sub SaveDruckForm() Implements IFormGestaltungLoadSave.SaveDruckForm
        Me.SchachteinstellungTableLayoutPanel1.SaveDruckForm()
    End Sub

    Private Sub RemoveEventHandler() Implements IFormGestaltungLoadSave.RemoveEventHandler
        Me.SchachteinstellungTableLayoutPanel1.RemoveEventHandler()
    End Sub


    Public Property IntellisenseBox As IntellisenseListBox = Nothing Implements IFormGestaltungLoadSave.IntellisenseBox

    Public Property SchachtEinstellungen As clsBaseDruckerSchacht Implements IFormGestaltungLoadSave.SchachtEinstellungen

#End Region

End Class
