' A user-control row for choosing a printer and a paper source for the first page and for the
' following pages, plus a copy range. Setting DruckerListe fills both printer boxes, and picking
' or typing a printer name refills the matching tray box. Leaving any input field calls
' CheckOnLeave. While EmptyRow is set, entered data clears the flag and raises AddNewRow, so the
' host hears of it once until it sets EmptyRow again. The delete button hands Key back through
' DeleteRecord.
Option Compare Text
Imports Quatero.Basis.Controls
Imports Quatero.Basis.windows
Imports Quatero.Drucksteuerung.Interfaces

Public Class SchachteinstellungRow
    ''' <summary>
    ''' The setter rebuilds both printer lists at once, so the lists follow each new assignment;
    ''' assigning Nothing leaves only the "Standard" entries.
    ''' </summary>
    Public Property DruckerListe As clsPrinterCollection
        Get
            Return objDrucker
        End Get
        Set(ByVal Value As clsPrinterCollection)
            objDrucker = Value
            SetPrinterListen()
        End Set
    End Property
    ''' <summary>
    ''' Starts as an empty collection, so SetSchachtliste can query it even before DruckerListe has
    ''' been assigned.
    ''' </summary>
    Private objDrucker As New clsPrinterCollection
    ''' <summary>
    ''' Passed back unchanged with DeleteRecord so the host can tell which row asked to be removed.
    ''' </summary>
    Public Property Key As String
    Public Event DeleteRecord(ByVal Key As String)

    Public Event AddNewRow()
    ''' <summary>
    ''' True marks this row as the trailing blank row; CheckOnLeave sets it to False before raising
    ''' AddNewRow, which keeps the event from firing twice.
    ''' </summary>
    Public Property EmptyRow As Boolean

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    ''' <summary>
    ''' "Standard" always comes first in both lists, followed by each device name in the
    ''' collection's order.
    ''' </summary>
    Private Sub SetPrinterListen()
        DruckerErsteSeite.Items.Clear()
        DruckerFolgeseiten.Items.Clear()
        DruckerErsteSeite.Items.Add("Standard")
        DruckerFolgeseiten.Items.Add("Standard")
        If Not IsNothing(objDrucker) Then
            objDrucker.Reset()
            For Each objInfo As clsPrinterInfo In objDrucker
                DruckerErsteSeite.Items.Add(objInfo.DeviceName)
                DruckerFolgeseiten.Items.Add(objInfo.DeviceName)
            Next
        End If
    End Sub

    Private Sub DruckerErsteSeite_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckerErsteSeite.SelectedIndexChanged
        SetSchachtliste(DruckerErsteSeite.SelectedItem, SchachtErsteSeite)
    End Sub
    ''' <summary>
    ''' Under Option Compare Text the "Standard" test ignores case. Any other name lists every tray
    ''' of that printer and tries to preselect SchachtListe(1); if that throws, the error is ignored
    ''' and no tray is selected.
    ''' </summary>
    Private Sub SetSchachtliste(ByVal DruckerName As String, ByVal ZielComboBox As Quatero.Controls.EvrovanComboBox)
        Dim objPrinterTemp As clsPrinterInfo = objDrucker.Printer(DruckerName)
        ZielComboBox.Items.Clear()
        If DruckerName = "Standard" Then
            ZielComboBox.Items.Add("Standard")
            ZielComboBox.Text = "Standard"
        Else
            objPrinterTemp.SchachtListe.Reset()
            For Each objSource As clsPrinterInfo.clsPrinterPaperSource In objPrinterTemp.SchachtListe
                ZielComboBox.Items.Add(objSource)
            Next
            Try
                ZielComboBox.SelectedItem = objPrinterTemp.SchachtListe(1)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub DruckerFolgeseiten_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckerFolgeseiten.SelectedIndexChanged
        SetSchachtliste(DruckerFolgeseiten.SelectedItem, SchachtFolgeseiten)
    End Sub
    ''' <summary>
    ''' Typed printer names refill the tray list too, not only picks from the list.
    ''' </summary>
    Private Sub DruckerErsteSeite_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles DruckerErsteSeite.TextWurdeGeaendert
        SetSchachtliste(DruckerErsteSeite.Text, SchachtErsteSeite)
    End Sub

    Private Sub DruckerFolgeseiten_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles DruckerFolgeseiten.TextWurdeGeaendert
        SetSchachtliste(DruckerFolgeseiten.Text, SchachtFolgeseiten)
    End Sub
    Private Sub DruckerFolgeseiten_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles DruckerFolgeseiten.TextUpdate
        SetSchachtliste(DruckerFolgeseiten.Text, SchachtFolgeseiten)
    End Sub

    ''' <summary>
    ''' Only reports the Key; removing the row is left to the handler of DeleteRecord.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        RaiseEvent DeleteRecord(Key)
    End Sub


    Private Sub SchachteinstellungRow_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Debug.Print("Schacht LostFocus")
    End Sub

    Private Sub VonExemplar_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VonExemplar.Leave
        CheckOnLeave()
    End Sub
    ''' <summary>
    ''' Example: Von "2" and Bis "5" count as data, but Von "3" with Bis "0" does not (Val gives 0,
    ''' as it does for non-numeric text). Any non-empty printer text counts on its own, while tray
    ''' text is never tested.
    ''' </summary>
    Private Sub CheckOnLeave()
        If EmptyRow Then
            If (Val(VonExemplar.Text) > 0 AndAlso Val(BisExemplar.Text) > 0) OrElse DruckerErsteSeite.Text <> "" _
                OrElse DruckerFolgeseiten.Text <> "" Then
                EmptyRow = False
                RaiseEvent AddNewRow()
            End If
        End If
    End Sub

    Private Sub BisExemplar_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BisExemplar.Leave
        CheckOnLeave()
    End Sub

    Private Sub DruckerErsteSeite_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckerErsteSeite.Leave
        CheckOnLeave()
    End Sub

    Private Sub DruckerFolgeseiten_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckerFolgeseiten.Leave
        CheckOnLeave()
    End Sub

    Private Sub SchachtErsteSeite_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchachtErsteSeite.Leave
        CheckOnLeave()
    End Sub

    Private Sub SchachtFolgeseiten_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchachtFolgeseiten.Leave
        CheckOnLeave()
    End Sub
End Class
