' Loads the cost-centre bookings for one project or order, wraps each row as a booking object in
' an observable item list and totals quantity and net amount per cost type. The constructor picks
' the query by Art, fills the list through the overridable factories and then starts the totals on
' a separate thread. Callers learn of the results through PropertyChanged and PositionenChanged.
' Edits to the loaded rows are written back through SaveChanges using the same table adapter and
' data table.
Option Compare Text
Imports Quatero.Basis.DataSets

Public Class clsProjekt_KostenstellenCollection
    Implements ComponentModel.INotifyPropertyChanged
    Public Event PositionenChanged(sender As Object)
    ''' <summary>
    ''' The adapter fills objBuchungenDT in the constructor and later writes it back in SaveChanges,
    ''' so both must keep referring to the same table.
    ''' </summary>
    Friend objBuchungenDA As New tblProjekt_KostenstellenTableAdapters.Projekt_KostenstellenTableAdapter
    Friend objBuchungenDT As tblProjekt_Kostenstellen.Projekt_KostenstellenDataTable

    ''' <summary>
    ''' This runs before the constructor body, so an override of CreateItemsCollection decides the
    ''' list type that the constructor fills. Items is typed Object, so Add and Count are resolved
    ''' late at run time.
    ''' </summary>
    Protected objItems As Object = CreateItemsCollection()
    ReadOnly Property Items As Object
        Get
            Return objItems
        End Get
    End Property
    ReadOnly Property Count As Integer
        Get
            ' This returns 0 when no list exists or when the object has no usable Count member.
            If objItems Is Nothing Then
                Return 0
            Else
                Try
                    Return objItems.Count
                Catch ex As Exception
                    Return 0
                End Try
            End If
        End Get
    End Property
    Overridable Function CreateItemsCollection()
        Return New ObjectModel.ObservableCollection(Of clsProjekt_KostenstellenBuchung)
    End Function

    Private strArt As String
    Property Art As String
        Get
            Return strArt
        End Get
        Set(value As String)
            strArt = value
            PropertyChanged("Art")
        End Set
    End Property
    Private strProjektNr As String
    Property ProjektNr As String
        Get
            Return strProjektNr
        End Get
        Set(value As String)
            strProjektNr = value
            PropertyChanged("ProjektNr")
        End Set
    End Property
    Private dblAnzahlLohn As Double
    Property AnzahlLohn As Double
        Get
            ' A value typed in through EingabeAnzahlLohn takes precedence over the computed total.
            ' The setter below only changes the computed value, so it has no visible effect once
            ' an entry exists.
            If dblEingabeAnzahlLohn Is Nothing Then
                Return dblAnzahlLohn
            Else
                Return dblEingabeAnzahlLohn
            End If
        End Get
        Set(value As Double)
            dblAnzahlLohn = value
            PropertyChanged("AnzahlLohn")
        End Set
    End Property
    ''' <summary>
    ''' Nothing means no manual entry. StatistikAktualisieren never resets it, so a manual entry
    ''' outlasts every recalculation.
    ''' </summary>
    Private dblEingabeAnzahlLohn As Nullable(Of Double) = Nothing
    Property EingabeAnzahlLohn As Double
        Get
            If dblEingabeAnzahlLohn Is Nothing Then
                Return dblAnzahlLohn
            Else
                Return dblEingabeAnzahlLohn
            End If
        End Get
        Set(value As Double)
            ' Because both property names are raised, bindings to the entered value and to the
            ' effective AnzahlLohn refresh together. PositionenChanged tells listeners that the
            ' totals changed.
            dblEingabeAnzahlLohn = value
            PropertyChanged("EingabeAnzahlLohn")
            PropertyChanged("AnzahlLohn")
            RaiseEvent PositionenChanged(Me)
        End Set
    End Property
    Private dblSummeLohn As Double
    ReadOnly Property SummeLohn As Double
        Get
            Return dblSummeLohn
        End Get
    End Property

    Private dblAnzahlMaterial As Double
    ReadOnly Property AnzahlMaterial As Double
        Get
            Return dblAnzahlMaterial
        End Get
    End Property
    Private dblSummeMaterial As Double
    ReadOnly Property SummeMaterial As Double
        Get
            Return dblSummeMaterial
        End Get
    End Property
    Private dblAnzahlSonder As Double
    ReadOnly Property AnzahlSonder As Double
        Get
            Return dblAnzahlSonder
        End Get
    End Property
    Private dblSummeSonder As Double
    ReadOnly Property SummeSonder As Double
        Get
            Return dblSummeSonder
        End Get
    End Property
    Private dblAnzahlAbschlag As Double
    ReadOnly Property AnzahlAbschlag As Double
        Get
            Return dblAnzahlAbschlag
        End Get
    End Property
    Private dblSummeAbschlag As Double
    ReadOnly Property SummeAbschlag As Double
        Get
            Return dblSummeAbschlag
        End Get
    End Property

    Overridable Function CreateProjekt_KostenstellenBuchung(R As tblProjekt_Kostenstellen.Projekt_KostenstellenRow) As clsProjekt_KostenstellenBuchung
        Return New clsProjekt_KostenstellenBuchung(Me, R)
    End Function
    ReadOnly Property BuchungenDataTable As tblProjekt_Kostenstellen.Projekt_KostenstellenDataTable
        Get
            Return objBuchungenDT
        End Get
    End Property
    Function SaveChanges() As Boolean
        ' This returns True only if the adapter reported at least one affected row, so saving with
        ' no pending changes gives False.
        Return objBuchungenDA.Update(objBuchungenDT) > 0
    End Function
    ''' <summary>
    ''' Each total is recalculated from zero over all items. For example, a booking with Kostenart
    ''' 1, Menge 3 and Einzelpreis 2.5 adds 3 to AnzahlMaterial and 7.5 to SummeMaterial.
    ''' </summary>
    Sub StatistikAktualisieren()
        dblAnzahlLohn = 0
        dblSummeLohn = 0
        dblAnzahlMaterial = 0
        dblSummeMaterial = 0
        dblAnzahlAbschlag = 0
        dblSummeAbschlag = 0
        dblAnzahlSonder = 0
        dblSummeSonder = 0
        For Each B As clsProjekt_KostenstellenBuchung In Items
            ' Only the codes 0 (Lohn), 1 (Material), 2 (Abschlag) and 5 (Sonder) are counted.
            ' Bookings with any other Kostenart are left out of every total.
            Select Case B.Kostenart
                Case 0
                    dblAnzahlLohn += B.Menge
                    dblSummeLohn += B.Einzelpreis * B.Menge
                Case 1
                    dblAnzahlMaterial += B.Menge
                    dblSummeMaterial += B.Einzelpreis * B.Menge
                Case 2
                    dblAnzahlAbschlag += B.Menge
                    dblSummeAbschlag += B.Einzelpreis * B.Menge
                Case 5
                    dblAnzahlSonder += B.Menge
                    dblSummeSonder += B.Einzelpreis * B.Menge
            End Select
        Next

        ' Only the Anzahl properties are announced here. The Summe values change as well but raise
        ' no notification of their own.
        PropertyChanged("AnzahlLohn")
        PropertyChanged("AnzahlMaterial")
        PropertyChanged("AnzahlSonder")
        PropertyChanged("AnzahlAbschlag")
        RaiseEvent PositionenChanged(Me)
    End Sub

    Sub StatistikImHintergrundAktualisieren()
        ' Because the totals run on this new thread, PropertyChanged and PositionenChanged are
        ' raised off the caller's thread. The totals may also still be zero right after
        ' construction returns.
        Dim thUpdate As New Threading.Thread(AddressOf StatistikAktualisieren)
        thUpdate.Name = "Auftrag Statistikdaten ermitteln " & ProjektNr
        thUpdate.TrySetApartmentState(Threading.ApartmentState.MTA)
        thUpdate.Start()
    End Sub

    ''' <summary>
    ''' The interface event is implemented under a private name, so the public method
    ''' PropertyChanged can be the single place that raises it.
    ''' </summary>
    Private Event CallPropertyChanged As ComponentModel.PropertyChangedEventHandler Implements ComponentModel.INotifyPropertyChanged.PropertyChanged
    Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    Sub New(Art As String, ProjektNr As String)
        ' Under Option Compare Text this comparison ignores case, so "p" also selects the project
        ' query.
        If Art = "P" Then
            'Wenn eine Projektnummer eingegeben wurde, sind standardmässig die Lohnbuchungen auf den Kopfvorgang gebucht
            objBuchungenDT = objBuchungenDA.GetDataByProjektauftrag_AuftragNr(ProjektNr)
        Else
            objBuchungenDT = objBuchungenDA.GetDataByArt_ProjektNr(Art, ProjektNr)
        End If
        strArt = Art
        strProjektNr = ProjektNr
        ' Each row goes through the overridable factory, so subclasses can supply their own
        ' booking type before the background totals start.
        For Each R As tblProjekt_Kostenstellen.Projekt_KostenstellenRow In objBuchungenDT.Rows
            Items.Add(CreateProjekt_KostenstellenBuchung(R))
        Next
        StatistikImHintergrundAktualisieren()
    End Sub
End Class
