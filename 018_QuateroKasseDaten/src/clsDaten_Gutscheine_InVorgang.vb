' Lists the vouchers belonging to one sale, identified by the register and receipt numbers given
' to the constructor. GutscheineAnzeigen is the only public way to load. It calls colSetzen, which
' ensures the adapter, queries Get_GutscheineInVorgang, then clears and refills Rows with
' clsDaten_Gutscheine_Historie_Row wrappers.
Imports Belletra.Basis.Variables

''' <summary>
''' Die Gutscheine im momentanen Verkauf
''' </summary>
Public Class clsDaten_Gutscheine_InVorgang
    Public Property KassenNr As Integer
    Public Property BelegNr As Integer

    Private Property GutscheinHandlerGesetzt As Boolean

    Private dtGutscheine As Kasse_Gutschriften.Kasse_GutschriftenDataTable
    Private objColGutscheine As New ObjectModel.ObservableCollection(Of clsDaten_Gutscheine_Historie_Row)

    Public objGutscheineTableAdapter As Kasse_GutschriftenTableAdapters.Kasse_GutschriftenTableAdapter

    ''' <summary>
    ''' Rows vom Typ clsDaten_Gutscheine_Historie_Row
    ''' </summary>
    Public ReadOnly Property Rows() As Collections.ObjectModel.ObservableCollection(Of clsDaten_Gutscheine_Historie_Row)
        Get
            Return objColGutscheine
        End Get
    End Property

    Private Sub TableAdapterSetzen_Gutscheine()
        If objGutscheineTableAdapter Is Nothing Then
            objGutscheineTableAdapter = New Kasse_GutschriftenTableAdapters.Kasse_GutschriftenTableAdapter
        End If
    End Sub

    ''' <summary>
    ''' Gutscheine des Verkaufs aus der Serverdatei erfassen
    ''' </summary>
    Private Sub colSetzen()
        TableAdapterSetzen_Gutscheine()

        dtGutscheine = Nothing
        Dim Aktualisieren As Boolean = False

        ' Both branches query the same adapter method and differ only in the last argument: empty
        ' offline, GetProgId online. No GutscheinOnline load runs before the query here.
        If GlobalVar.Filialmodul_Gutschein_Offline Then
            dtGutscheine = objGutscheineTableAdapter.Get_GutscheineInVorgang(Me.KassenNr, Me.BelegNr, "")
        Else
            dtGutscheine = objGutscheineTableAdapter.Get_GutscheineInVorgang(Me.KassenNr, Me.BelegNr, DiverseFunktionen.GetProgId)
        End If

        objColGutscheine.Clear()
        For Each Gut As Kasse_Gutschriften.Kasse_GutschriftenRow In dtGutscheine.Rows
            objColGutscheine.Add(New clsDaten_Gutscheine_Historie_Row(Gut))
        Next
        ' The flag keeps repeated GutscheineAnzeigen calls from subscribing the handler again.
        If Not GutscheinHandlerGesetzt Then
            AddHandler objColGutscheine.CollectionChanged, AddressOf ItemsCollectionChanged
            GutscheinHandlerGesetzt = True
        End If
    End Sub

    Private Sub ItemsCollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)

    End Sub

    Public Sub GutscheineAnzeigen()
        colSetzen()
    End Sub

    ''' <summary>
    ''' Nothing is loaded here; Rows stays empty until GutscheineAnzeigen is called.
    ''' </summary>
    Public Sub New(KassenNr As Integer, BelegNr As Integer)
        Me.KassenNr = KassenNr
        Me.BelegNr = BelegNr
    End Sub

End Class
