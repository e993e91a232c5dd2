' Shows a filtered list of receipts in a WPF DataGrid and reloads it whenever one of its filter
' dependency properties changes. Each filter's change callback leads into the shared
' DatenInGridAnzeigen, which reads AnzeigeDaten. That getter copies all current filter values into
' a new Daten.Abfragen and runs its query, so every reload goes to the data source again. When
' AktZeileMerken is set, the previously selected row is found again by its first two column
' values; otherwise the first row is selected. Reloads are skipped until the control reports
' IsInitialized, and EndInit performs the first load.
Imports System
Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows


Imports System.Diagnostics


Public Class AlleBelege
    Inherits UserControl
    Implements INotifyPropertyChanged

    Private AuchBelegDieGebuchtSindAnzeigen As Boolean


    ''' <summary>
    ''' Implements INotifyPropertyChanged.PropertyChanged under a private name, so outside code
    ''' subscribes through the interface and the PropertyChanged method below is the way to raise
    ''' it.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises the interface event with Name passed through unchanged; WPF already notifies bindings
    ''' of dependency property changes on its own.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub


    ''' <summary>
    ''' Registering with a PropertyChangedCallback means WPF calls the callback only when the
    ''' effective value actually changes, so assigning the same value again triggers no reload.
    ''' </summary>
    Public Shared ReadOnly NurHeuteProperty As DependencyProperty = DependencyProperty.Register("NurHeute",
                                                                GetType(Boolean), GetType(AlleBelege),
                                                                New PropertyMetadata(False, AddressOf NurHeutePropertyChangedCallBack))


    Public Shared ReadOnly AlleKassenProperty As DependencyProperty = DependencyProperty.Register("AlleKassen",
                                                                GetType(Boolean), GetType(AlleBelege),
                                                                New PropertyMetadata(False, AddressOf AlleKassenPropertyChangedCallBack))

    ''' <summary>
    ''' KassenNr defaults to 1, not 0, so a new control filters on register 1 until told otherwise.
    ''' </summary>
    Public Shared ReadOnly KassenNrProperty As DependencyProperty = DependencyProperty.Register("KassenNr",
                                                                GetType(Integer), GetType(AlleBelege),
                                                                New PropertyMetadata(1, AddressOf KassenNrPropertyChangedCallBack))


    Public Shared ReadOnly AuchStornoAnzeigenProperty As DependencyProperty = DependencyProperty.Register("AuchStornoAnzeigen",
                                                                GetType(Boolean), GetType(AlleBelege),
                                                                New PropertyMetadata(False, AddressOf AuchStornoAnzeigenPropertyChangedCallBack))
    Public Shared ReadOnly AuchGeparktAnzeigenProperty As DependencyProperty = DependencyProperty.Register("AuchGeparktAnzeigen",
                                                                GetType(Boolean), GetType(AlleBelege),
                                                                New PropertyMetadata(False, AddressOf AuchGeparktAnzeigenPropertyChangedCallBack))

    ''' <summary>
    ''' DatenAktualisieren is not passed to the query; changing it only forces a reload, and because
    ''' callbacks fire only on change it must alternate (True, False, True) to reload each time.
    ''' </summary>
    Public Shared ReadOnly DatenAktualisierenProperty As DependencyProperty = DependencyProperty.Register("DatenAktualisieren",
                                                                GetType(Boolean), GetType(AlleBelege),
                                                                New PropertyMetadata(False, AddressOf DatenAktualisierenPropertyChangedCallBack))
    ''' <summary>
    ''' Date.Today here is evaluated once, when the type's shared fields are initialized, so this
    ''' default stays at that day for the life of the process; Init assigns the current date per
    ''' instance.
    ''' </summary>
    Public Shared ReadOnly VonDatumProperty As DependencyProperty = DependencyProperty.Register("VonDatum",
                                                                GetType(Date), GetType(AlleBelege),
                                                                New PropertyMetadata(Date.Today, AddressOf VonDatumPropertyChangedCallBack))

    Public Shared ReadOnly BisDatumProperty As DependencyProperty = DependencyProperty.Register("BisDatum",
                                                                GetType(Date), GetType(AlleBelege),
                                                                New PropertyMetadata(Date.Today, AddressOf BisDatumPropertyChangedCallBack))

    Public Shared ReadOnly SuchBelegNrProperty As DependencyProperty = DependencyProperty.Register("SuchBelegNr",
                                                                GetType(Integer), GetType(AlleBelege),
                                                                New PropertyMetadata(0, AddressOf SuchBelegNrPropertyChangedCallBack))

    Public Shared ReadOnly AdrNrProperty As DependencyProperty = DependencyProperty.Register("AdrNr",
                                                            GetType(Integer), GetType(AlleBelege),
                                                            New PropertyMetadata(0, AddressOf AdrNrPropertyChangedCallBack))

    Public Shared ReadOnly AdrGrpProperty As DependencyProperty = DependencyProperty.Register("AdrGrp",
                                                        GetType(Integer), GetType(AlleBelege),
                                                        New PropertyMetadata(0, AddressOf AdrGrpPropertyChangedCallBack))

    ''' <summary>
    ''' The metadata default is False, but Init sets True, so instances built through New keep their
    ''' selection across reloads unless a binding turns it off.
    ''' </summary>
    Public Shared ReadOnly AktZeileMerkenProperty As DependencyProperty = DependencyProperty.Register("AktZeileMerken",
                                                                                               GetType(Boolean), GetType(AlleBelege),
                                                                                               New PropertyMetadata(False, AddressOf AktZeileMerkenPropertyChangedCallBack))

    Public Shared ReadOnly VorgangsArtEnthaltenProperty As DependencyProperty = DependencyProperty.Register("VorgangsArtEnthalten",
                                                            GetType(Integer), GetType(AlleBelege),
                                                            New PropertyMetadata(0, AddressOf VorgangsArtEnthaltenPropertyChangedCallBack))

    ''' <summary>
    ''' Runs once XAML initialization has finished and IsInitialized is True, which makes this the
    ''' first point where DatenInGridAnzeigen actually loads data.
    ''' </summary>
    Public Overrides Sub EndInit()
        MyBase.EndInit()
        AlleBelege.DatenInGridAnzeigen(Me)
    End Sub

    ''' <summary>
    ''' Common reload path for every filter change: remember the selected row if asked, rebind the
    ''' grid to a freshly queried table, then restore or default the selection. The callbacks pass
    ''' their DependencyObject straight in and rely on implicit conversion to AlleBelege.
    ''' </summary>
    Private Shared Sub DatenInGridAnzeigen(objH As AlleBelege)
        Dim DRVAkt As DataRowView
        Dim DRV As DataRowView

        Try
            ' Setters in Init and bindings applied during construction fire callbacks before
            ' initialization completes; skipping them here avoids querying with half-set filters.
            If objH.IsInitialized Then
                Debug.Print("AlleBele: DatenInGridAnzeigen")
                DRVAkt = Nothing
                ' The selection has to be captured before ItemsSource is replaced, since the new
                ' view holds different row views. Nothing is remembered on the first load
                ' (ItemsSource still Nothing) or when AktZeileMerken is False.
                If objH.AnzeigeGrid.ItemsSource IsNot Nothing AndAlso objH.AktZeileMerken Then
                    If objH.AnzeigeGrid.SelectedItem IsNot Nothing Then
                        DRVAkt = CType(objH.AnzeigeGrid.SelectedItem, DataRowView)
                    End If
                End If

                ' Reading AnzeigeDaten runs the query, so the grid is bound to a view over a new
                ' DataTable on every call.
                objH.AnzeigeGrid.ItemsSource = objH.AnzeigeDaten.DefaultView()
                If objH.AnzeigeGrid.ItemsSource IsNot Nothing Then
                    ' An empty result skips all selection handling.
                    If objH.AnzeigeGrid.Items.Count > 0 Then
                        If DRVAkt IsNot Nothing Then
                            ' Rows are matched on their first two column values only: a selected
                            ' row starting (3, 1205, …) is reselected if the new table has a row
                            ' starting with 3 and 1205. Each match is assigned in turn, so with
                            ' duplicates the last one stays selected, and with no match nothing is
                            ' reselected.
                            For Each DRV In objH.AnzeigeGrid.ItemsSource
                                ' Both rows must have at least three columns before the first two
                                ' are compared, so tables with fewer columns never reselect.
                                If DRVAkt.Row.ItemArray.Count > 2 AndAlso DRV.Row.ItemArray.Count > 2 AndAlso
                                    DRVAkt.Row.ItemArray(0) = DRV.Row.ItemArray(0) AndAlso
                                    DRVAkt.Row.ItemArray(1) = DRV.Row.ItemArray(1) Then

                                    objH.AnzeigeGrid.SelectedItem = DRV ' akt-Zeile aktivieren

                                End If
                            Next
                        Else
                            ' With no remembered row, the first row of the new result becomes the
                            ' selection.
                            objH.AnzeigeGrid.SelectedItem = objH.AnzeigeGrid.ItemsSource(0)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception, including one from the query or the CShort conversion, is shown in
            ' full and swallowed; if the query failed, the grid keeps its previous rows.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This and the following filter callbacks simply reload through DatenInGridAnzeigen with the
    ''' control whose value changed.
    ''' </summary>
    Private Shared Sub VorgangsArtEnthaltenPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        AlleBelege.DatenInGridAnzeigen(inDependencyObject)
    End Sub

    Private Shared Sub AktZeileMerkenPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        ' alles unten in der Routine DatenInGridAnzeigen bestimmt ?!
    End Sub


    Private Shared Sub AdrNrPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)

        AlleBelege.DatenInGridAnzeigen(inDependencyObject)
    End Sub

    Private Shared Sub AdrGrpPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)

        AlleBelege.DatenInGridAnzeigen(inDependencyObject)
    End Sub

    Private Shared Sub SuchBelegNrPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        AlleBelege.DatenInGridAnzeigen(inDependencyObject)
    End Sub

    Private Shared Sub DatenAktualisierenPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        AlleBelege.DatenInGridAnzeigen(inDependencyObject)

    End Sub


    Private Shared Sub AuchGeparktAnzeigenPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        AlleBelege.DatenInGridAnzeigen(inDependencyObject)
    End Sub

    Private Shared Sub AuchStornoAnzeigenPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        AlleBelege.DatenInGridAnzeigen(inDependencyObject)
    End Sub

    Private Shared Sub AlleKassenPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        AlleBelege.DatenInGridAnzeigen(inDependencyObject)
    End Sub

    Private Shared Sub NurHeutePropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)

        Dim objH As AlleBelege
        objH = TryCast(inDependencyObject, AlleBelege)
    End Sub

    Private Shared Sub KassenNrPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        AlleBelege.DatenInGridAnzeigen(inDependencyObject)
    End Sub

    Private Shared Sub VonDatumPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        AlleBelege.DatenInGridAnzeigen(inDependencyObject)
    End Sub

    Private Shared Sub BisDatumPropertyChangedCallBack(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        AlleBelege.DatenInGridAnzeigen(inDependencyObject)
    End Sub

#Region "Public Integer"

    ''' <summary>
    ''' CLR wrappers over the dependency properties; GetValue returns Object, which is converted
    ''' implicitly to the declared type. Bindings call SetValue directly and bypass these wrappers,
    ''' so logic placed in a setter would not run for bound values.
    ''' </summary>
    Public Property VorgangsArtEnthalten As Integer
        Get
            Return GetValue(AlleBelege.VorgangsArtEnthaltenProperty)
        End Get
        Set(value As Integer)
            SetValue(VorgangsArtEnthaltenProperty, value)
        End Set
    End Property

    Public Property AdrNr As Integer
        Get
            Return GetValue(AlleBelege.AdrNrProperty)
        End Get
        Set(value As Integer)
            SetValue(AlleBelege.AdrNrProperty, value)
        End Set
    End Property
    Public Property AdrGrp As Integer
        Get
            Return GetValue(AlleBelege.AdrGrpProperty)
        End Get
        Set(value As Integer)
            SetValue(AlleBelege.AdrGrpProperty, value)
        End Set
    End Property

    Public Property SuchBelegNr As Integer
        Get
            Return GetValue(AlleBelege.SuchBelegNrProperty)
        End Get
        Set(value As Integer)
            SetValue(AlleBelege.SuchBelegNrProperty, value)
        End Set
    End Property


#End Region

#Region "Public Boolean"

    Public Property AktZeileMerken As Boolean
        Get
            Return GetValue(AlleBelege.AktZeileMerkenProperty)
        End Get
        Set(value As Boolean)
            SetValue(AktZeileMerkenProperty, value)
        End Set
    End Property

    Public Property DatenAktualisieren As Boolean
        Get
            Return GetValue(AlleBelege.DatenAktualisierenProperty)
        End Get
        Set(value As Boolean)
            SetValue(AlleBelege.DatenAktualisierenProperty, value)
        End Set
    End Property
    Public Property AuchGeparktAnzeigen As Boolean
        Get
            Return GetValue(AlleBelege.AuchGeparktAnzeigenProperty)
        End Get
        Set(value As Boolean)
            SetValue(AlleBelege.AuchGeparktAnzeigenProperty, value)
        End Set
    End Property
    Public Property AuchStornoAnzeigen As Boolean
        Get
            Return GetValue(AlleBelege.AuchStornoAnzeigenProperty)
        End Get
        Set(value As Boolean)
            SetValue(AlleBelege.AuchStornoAnzeigenProperty, value)
        End Set
    End Property

    Public Property NurHeute As Boolean
        Get
            Return GetValue(AlleBelege.NurHeuteProperty)
        End Get
        Set(value As Boolean)
            SetValue(AlleBelege.NurHeuteProperty, value)
        End Set
    End Property

    Public Property AlleKassen As Boolean
        Get
            Return GetValue(AlleBelege.AlleKassenProperty)
        End Get
        Set(value As Boolean)
            SetValue(AlleBelege.AlleKassenProperty, value)
        End Set
    End Property

#End Region

#Region "Public integer, Date"
    Public Property KassenNr As Integer
        Get
            Return GetValue(AlleBelege.KassenNrProperty)
        End Get
        Set(value As Integer)
            SetValue(AlleBelege.KassenNrProperty, value)
        End Set
    End Property

    Public Property VonDatum As Date
        Get
            Return GetValue(AlleBelege.VonDatumProperty)
        End Get
        Set(value As Date)
            SetValue(AlleBelege.VonDatumProperty, value)
        End Set
    End Property

    Public Property BisDatum As Date
        Get
            Return GetValue(AlleBelege.BisDatumProperty)
        End Get
        Set(value As Date)
            SetValue(AlleBelege.BisDatumProperty, value)
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Builds a new query object on each read, copies every filter into it and returns its result
    ''' table, so reading this property twice runs the query twice.
    ''' </summary>
    Public ReadOnly Property AnzeigeDaten As System.Data.DataTable
        Get
            Dim Ab As New Daten.Abfragen
            Ab.KassenNr = Me.KassenNr
            Ab.VonDatum = Me.VonDatum
            Ab.BisDatum = Me.BisDatum
            Ab.AlleKassen = Me.AlleKassen
            Ab.AuchStornoAnzeigen = Me.AuchStornoAnzeigen
            Ab.AuchGeparktAnzeigen = Me.AuchGeparktAnzeigen
            ' The query flag is the inverse of NurHeute: NurHeute = True leaves
            ' AuchBereitsGebuchteAnzeigen False.
            Ab.AuchBereitsGebuchteAnzeigen = Not Me.NurHeute
            Ab.BelegNr = Me.SuchBelegNr
            Ab.VorgangsArtEnthalten = Me.VorgangsArtEnthalten

            Ab.AdrNr = Me.AdrNr
            ' Example: AdrNr 0 is sent as -1, AdrNr 57 is sent unchanged; only exactly 0 is
            ' remapped, so a negative AdrNr passes through as it is.
            If Ab.AdrNr = 0 Then
                Ab.AdrNr = -1 ' nicht 0 ergeben, das ist der Suchfilter
            End If
            ' CShort throws OverflowException for values outside -32768 to 32767; the exception
            ' ends up in the Catch of DatenInGridAnzeigen.
            Ab.AdrGrp = CShort(Me.AdrGrp)

            Dim DT As DataTable

            DT = Ab.GetAlleBelgeDT
            ' The table is returned as it is; the row count only goes to the debug output.
            Debug.Print("Gefunden:" & DT.Rows.Count.ToString)
            Return DT
        End Get
    End Property


    ''' <summary>
    ''' Sets the starting filters per instance; assignments that change a value fire their
    ''' callbacks, which do nothing while the control is not yet initialized.
    ''' </summary>
    Private Sub Init()
        VonDatum = Date.Today ' damit nicht der nachfolgende Aufruf aus grid bereits ins Leere läuft
        BisDatum = Date.Today ' damit nicht der nachfolgende Aufruf aus grid bereits ins Leere läuft
        AuchStornoAnzeigen = False
        AuchGeparktAnzeigen = False
        AktZeileMerken = True

    End Sub

    Public Sub New()
        '// Die Verknüpfung der Benutzeroberfläche ist im Codezugriff erforderlich. 
        InitializeComponent()
        ' Init runs after InitializeComponent, so named elements such as AnzeigeGrid already exist
        ' when its setters fire callbacks.
        Init()
    End Sub

End Class
