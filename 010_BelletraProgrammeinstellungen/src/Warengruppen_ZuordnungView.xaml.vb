' Edits the table WarGrZuordnung_LiBraS_KNO, which maps a delivered product group (WarGr_KNO) and
' an optional index range to the group that is written into Artikel.Warengruppe. Before loading
' the mapping table and three further tables, the view model's constructor inserts placeholder
' rows with WarGr_LiBraS '0000' into the database for every Warengruppen_Buchhandelssystem group
' not yet mapped. The view shows or hides the index columns when IstAktiv changes and duplicates a
' row on double-click in either WarGrKNO combo column. On unload, the view model deletes
' incomplete or still-placeholder rows and writes the table back through its table adapter.
' DoWarengruppenÜbernehmen applies the mapping to the articles in the database by SQL.
Option Strict On
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports Quatero.Basis
Imports Belletra.Basis.Allgemein.Objekt
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class Warengruppen_ZuordnungView
    Private objVerzeichnisse As SqlConnectResult

    Public Sub New()
        InitializeComponent()
        AddHandler Loaded, AddressOf OnViewLoaded
    End Sub

    Private Sub OnViewLoaded(sender As Object, e As RoutedEventArgs)
        If DataContext IsNot Nothing Then
            Dim viewModel As Warengruppen_ZuordnungViewModel = TryCast(DataContext, Warengruppen_ZuordnungViewModel)
            If viewModel IsNot Nothing Then
                ' After this subscription, the index columns follow later IstAktiv notifications.
                ' The call below applies the current value once, because no notification has
                ' arrived yet.
                AddHandler viewModel.PropertyChanged, AddressOf OnViewModelPropertyChanged

                ' Initial die Sichtbarkeit basierend auf dem aktuellen Wert einrichten
                UpdateColumnVisibility(viewModel.IstAktiv)
            End If
        End If
    End Sub

    Private Sub OnViewModelPropertyChanged(sender As Object, e As PropertyChangedEventArgs)
        If e.PropertyName = "IstAktiv" Then
            Dim vm As Warengruppen_ZuordnungViewModel = TryCast(sender, Warengruppen_ZuordnungViewModel)
            If vm IsNot Nothing Then
                UpdateColumnVisibility(vm.IstAktiv)
            End If
        End If
    End Sub

    Private Sub UpdateColumnVisibility(IstAktiv As Boolean)
        ' Setze die Sichtbarkeit basierend auf dem Wert von IstAktiv
        Dim newVisibility = If(IstAktiv, Visibility.Visible, Visibility.Collapsed)

        ' Durchlaufe alle Spalten in der DataGrid und passe die Sichtbarkeit dynamisch an
        For Each column In dgWarengruppen.Columns
            ' Columns are identified by their header text, so these three strings must match the
            ' headers exactly. All other columns keep whatever visibility they already have.
            Select Case column.Header.ToString()
                Case "WarGrIndex Libras", "VonWarGrIndex_KNO", "BisWarGrIndex_KNO"
                    column.Visibility = newVisibility
            End Select
        Next
    End Sub

    Private Sub dgWarengruppen_MouseDoubleClick(sender As Object, e As Input.MouseButtonEventArgs)
        ' Walks up the visual tree from the clicked element to the enclosing cell. For a
        ' double-click outside any cell, d ends as Nothing and nothing happens.
        Dim d As DependencyObject = TryCast(e.OriginalSource, DependencyObject)

        While d IsNot Nothing AndAlso Not TypeOf d Is DataGridCell
            d = VisualTreeHelper.GetParent(d)
        End While

        If d IsNot Nothing Then
            Dim cell As DataGridCell = CType(d, DataGridCell)
            ' Sicherstellen, dass die Zelle zur DataGridComboBoxColumn gehört und es sich um die korrekte Spalte handelt
            If TypeOf cell.Column Is DataGridComboBoxColumn Then
                ' A column without a header gives Nothing here, so neither comparison matches.
                ' Trimming lets headers with surrounding spaces still match.
                Dim columnHeader = cell.Column.Header?.ToString().Trim()
                If columnHeader = "WarGrKNO" OrElse columnHeader = "WarGrKNO-Bezeichnung" Then
                    Dim vm As Warengruppen_ZuordnungViewModel = TryCast(DataContext, Warengruppen_ZuordnungViewModel)
                    Dim rowView As DataRowView = TryCast(cell.DataContext, DataRowView)
                    If vm IsNot Nothing AndAlso rowView IsNot Nothing Then
                        ' Commit und Cancel Edit zuerst durchführen
                        dgWarengruppen.CommitEdit(DataGridEditingUnit.Row, True)
                        ' Committing first writes pending edits into the row. Cancelling then ends
                        ' any remaining edit mode, so the grid is not mid-edit when its
                        ' ItemsSource is reset further down.
                        dgWarengruppen.CancelEdit(DataGridEditingUnit.Row)

                        ' Zeilen duplizieren
                        vm.ZeilenDuplizieren(rowView)

                        ' DataGrid aktualisieren, um die Änderungen sichtbar zu machen
                        dgWarengruppen.Dispatcher.BeginInvoke(Sub()
                                                                  ' This runs at Background priority, after the
                                                                  ' current input has been processed. Setting
                                                                  ' ItemsSource to Nothing and back forces the grid to
                                                                  ' rebuild its rows from the table. It then selects
                                                                  ' and scrolls to item 0, which without a sort is the
                                                                  ' duplicate that ZeilenDuplizieren inserted at
                                                                  ' position 0.
                                                                  Try
                                                                      ' DataGrid aktualisieren, um Änderungen zu übernehmen
                                                                      Dim oldItemsSource = dgWarengruppen.ItemsSource
                                                                      dgWarengruppen.ItemsSource = Nothing
                                                                      dgWarengruppen.ItemsSource = oldItemsSource

                                                                      If dgWarengruppen.Items.Count > 0 Then
                                                                          dgWarengruppen.SelectedIndex = 0
                                                                          dgWarengruppen.ScrollIntoView(dgWarengruppen.Items(0))
                                                                          dgWarengruppen.Focus()
                                                                      End If
                                                                  Catch ex As Exception
                                                                  End Try
                                                              End Sub, System.Windows.Threading.DispatcherPriority.Background)
                    End If
                    ' The event is marked handled whenever one of the two combo columns was
                    ' double-clicked, even if no view model or row was found.
                    e.Handled = True
                End If
            End If
        End If

    End Sub

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)
        If Not HandleSaveValues() Then
            If Not Me.DataContext Is Nothing Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when VorgabeViewSaveValues is off or no Warengruppen_ZuordnungViewModel is
    ''' bound. Otherwise it passes on the view model's result, which Unload_VorgabewerteSaveValues
    ''' always sets to True.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If MyBase.VorgabeViewSaveValues Then
            If MyBase.DataContext IsNot Nothing Then
                Dim datenModel As Warengruppen_ZuordnungViewModel = TryCast(MyBase.DataContext, Warengruppen_ZuordnungViewModel)
                If datenModel IsNot Nothing Then
                    Return datenModel.Unload_VorgabewerteSaveValues(dgWarengruppen)
                End If
            End If
        End If
        Return True
    End Function
End Class

''' <summary>
''' Holds the editable mapping table and three further tables, each exposed through a property that
''' notifies bindings. It also provides the command that writes the mapping into Artikel.
''' </summary>
Public Class Warengruppen_ZuordnungViewModel
    Inherits ViewModelNotifyPropertyChanged

    ' Benötigte Eigenschaften für den Wrapper
    Public Property IstAktiv As Boolean = True

    ' Der Command
    Private cmdDoWarengruppenÜbernehmen As UiDelegateCommand

    ' Datenzugriffskomponenten
    Private daWarGrZuordnung As New tblWarGrZuordnung_LiBraS_KNOTableAdapters.WarGrZuordnung_LiBraS_KNOTableAdapter
    ''' <summary>
    ''' ZeilenDuplizieren writes this field directly in order to re-raise the property notification.
    ''' Everything else goes through dtWarGrZuordnung.
    ''' </summary>
    Private _dtWarGrZuordnung As tblWarGrZuordnung_LiBraS_KNO.WarGrZuordnung_LiBraS_KNODataTable

    Private Property daWarengruppen As New tblWarengruppenTableAdapters.WarengruppenTableAdapter
    Private _dtWarengruppen As tblWarengruppen.WarengruppenDataTable

    Private Property daWarGrIndex As New tbl_Artikel_WarGrIndexTableAdapters.Artikel_WarGrIndexTableAdapter
    Private _dtWarGrIndex As tbl_Artikel_WarGrIndex.Artikel_WarGrIndexDataTable

    Private Property daBuchhandelssystem As New tblWarengruppen_BuchhandelssystemTableAdapters.Warengruppen_BuchhandelssystemTableAdapter
    Private _dtBuchhandelssystem As tblWarengruppen_Buchhandelssystem.Warengruppen_BuchhandelssystemDataTable

    ' Funktion zum Duplizieren der Zeile
    Public Sub ZeilenDuplizieren(rowView As DataRowView)
        ' Does nothing before the mapping table is loaded or when no row is given.
        If rowView Is Nothing OrElse _dtWarGrZuordnung Is Nothing Then Return

        Try
            ' DataRowView zu DataRow umwandeln
            Dim selectedRow = CType(rowView.Row, tblWarGrZuordnung_LiBraS_KNO.WarGrZuordnung_LiBraS_KNORow)
            Dim newRow = _dtWarGrZuordnung.NewWarGrZuordnung_LiBraS_KNORow()

            ' Werte von der aktuellen Zeile auf die neue Zeile kopieren
            For Each col As DataColumn In _dtWarGrZuordnung.Columns
                ' Auto-increment and read-only columns are skipped, so the copy gets its own key.
                ' Null source columns are not copied and keep the new row's defaults.
                If col.AutoIncrement OrElse col.ReadOnly Then Continue For
                If Not selectedRow.IsNull(col) Then
                    newRow(col.ColumnName) = selectedRow(col.ColumnName)
                End If
            Next

            ' Den Wert in WarGr_LiBraS leeren (oder den spezifischen Wert setzen, falls notwendig)
            newRow.WarGr_LiBraS = "TEMP"

            ' Neue Zeile hinzufügen
            _dtWarGrZuordnung.Rows.InsertAt(newRow, 0)
            ' The field is cleared directly, and the same table is then passed through the
            ' property setter. This way SetAndNotify receives a value that differs from the
            ' current field, and the binding is told about the table again even though the
            ' instance is unchanged.
            Dim aktuelleTabelle = _dtWarGrZuordnung
            _dtWarGrZuordnung = Nothing
            dtWarGrZuordnung = aktuelleTabelle

        Catch ex As ConstraintException
            ' Spezifische Behandlung der ConstraintException
            MessageBox.Show("Diese Kombination aus Warengruppe und Index existiert bereits und kann nicht dupliziert werden.", "Duplizieren fehlgeschlagen")
            ' InsertAt throws ConstraintException when the copied values break a key or unique
            ' constraint of the typed table. In that case the row is not added and the user sees a
            ' message. Other exceptions are caught without any message.
            Return
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Before saving, it deletes rows with no WarGr_KNO and rows still carrying the '0000'
    ''' placeholder from the constructor. For example, an unmapped group inserted as ('0000', '0',
    ''' 'Z', '', X) and left unchanged is deleted in the database by the following Update. The
    ''' result is always True.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As Quatero.Basis.WPF.EvrovanDataGrid) As Boolean
        ' Löschen der Zeilen, die die Bedingungen erfüllen
        For Each row In dtWarGrZuordnung
            If String.IsNullOrWhiteSpace(row.WarGr_KNO) OrElse row.WarGr_LiBraS = "0000" Then
                row.Delete()
            End If
        Next

        SaveDataGrid()
        Return True
    End Function

    Public Sub SaveDataGrid()
        ' The table adapter sends the added, modified and deleted rows of the table to the
        ' database as inserts, updates and deletes.
        daWarGrZuordnung.Update(dtWarGrZuordnung)
    End Sub

    ' Command zum Übernehmen der Warengruppen
    Public ReadOnly Property DoWarengruppenÜbernehmen As System.Windows.Input.ICommand
        Get
            ' The command is created on first access, and the same instance is returned
            ' afterwards.
            If cmdDoWarengruppenÜbernehmen Is Nothing Then
                cmdDoWarengruppenÜbernehmen = New UiDelegateCommand(AddressOf WarengruppenZuordnen)
            End If
            Return cmdDoWarengruppenÜbernehmen
        End Get
    End Property

    ' Repräsentiert die Warengruppen_KNO, die den Lieferantenwarengruppen entsprechen
    Public Property dtWarGrZuordnung As tblWarGrZuordnung_LiBraS_KNO.WarGrZuordnung_LiBraS_KNODataTable
        Get
            Return _dtWarGrZuordnung
        End Get
        Set(ByVal value As tblWarGrZuordnung_LiBraS_KNO.WarGrZuordnung_LiBraS_KNODataTable)
            ' SetAndNotify receives the backing field and a lambda naming this property, which it
            ' uses to store the value and raise the change notification.
            SetAndNotify(_dtWarGrZuordnung, value, Function() dtWarGrZuordnung)
        End Set
    End Property

    ' Repräsentiert die Warengruppe von Libras
    ' Defaultwerte Namespace = "Belletra.Basis"
    Public Property dtWarengruppen As tblWarengruppen.WarengruppenDataTable
        Get
            Return _dtWarengruppen
        End Get
        Set(ByVal value As tblWarengruppen.WarengruppenDataTable)
            SetAndNotify(_dtWarengruppen, value, Function() dtWarengruppen)
        End Set
    End Property

    ' Repräsentiert die Warengruppenindizes von Libras
    ' Defaultwerte Namespace = "Belletra.Basis"
    Public Property dtWarGrIndex As tbl_Artikel_WarGrIndex.Artikel_WarGrIndexDataTable
        Get
            Return _dtWarGrIndex
        End Get
        Set(ByVal value As tbl_Artikel_WarGrIndex.Artikel_WarGrIndexDataTable)
            SetAndNotify(_dtWarGrIndex, value, Function() dtWarGrIndex)
        End Set
    End Property


    ' Repräsentiert die Warengruppen_KNO/Buchhandelssystem
    ' Defaultwerte Namespace = "Belletra.Basis"
    Public Property dtBuchhandelssystem As tblWarengruppen_Buchhandelssystem.Warengruppen_BuchhandelssystemDataTable
        Get
            Return _dtBuchhandelssystem
        End Get
        Set(ByVal value As tblWarengruppen_Buchhandelssystem.Warengruppen_BuchhandelssystemDataTable)
            SetAndNotify(_dtBuchhandelssystem, value, Function() dtBuchhandelssystem)
        End Set
    End Property

    ' Übernimmt die Zuordnungen aus den WarGrZuordnung_LiBraS_KNO (Warengruppen im Programm) in die Warengruppen
    Public Sub WarengruppenZuordnen()
        Try
            ' Both statements copy WarGr_LiBraS into Warengruppe for articles whose
            ' WarengruppeGeliefert equals WarGr_KNO. Articles with Warengruppe_Blockieren set, or
            ' already holding that value, are left alone. In index mode, the article's WarGrIndex
            ' (NULL counts as '') must also lie between VonWarGrIndexCD and BisWarGrIndexCD as a
            ' string. So an article without an index fails a range of '0' to 'Z', because '' sorts
            ' before '0'.
            If Not Me.IstAktiv Then
                ' Zuweisungen basierend auf Namen
                SQLConnect.RunSql("UPDATE a " & "SET a.Warengruppe = z.WarGr_LiBraS " & "FROM Artikel AS a " &
                       "INNER JOIN WarGrZuordnung_LiBraS_KNO AS z ON a.WarengruppeGeliefert = z.WarGr_KNO " &
                       "WHERE a.Warengruppe <> z.WarGr_LiBraS AND a.Warengruppe_Blockieren = 0", True, True, 30)
            Else
                ' Zuweisungen basierend auf Indizes
                SQLConnect.RunSql("UPDATE a " & "SET a.Warengruppe = z.WarGr_LiBraS " & "FROM Artikel AS a " &
                       "INNER JOIN WarGrZuordnung_LiBraS_KNO AS z ON a.WarengruppeGeliefert = z.WarGr_KNO " &
                       "WHERE a.Warengruppe_Blockieren = 0 AND ISNULL(a.WarGrIndex, '') BETWEEN z.VonWarGrIndexCD AND z.BisWarGrIndexCD AND " &
                       "a.Warengruppe <> z.WarGr_LiBraS", True, True, 30)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ' Konstruktor für den ViewModel-Wrapper
    Public Sub New()
        ' Nicht verknüpfte Einträge als Ausnahmen hinzufügen
        SQLConnect.RunSql("INSERT INTO [dbo].[WarGrZuordnung_LiBraS_KNO] ([WarGr_LiBraS],[VonWarGrIndexCD],[BisWarGrIndexCD],[WarGrIndex_Libras],[WarGr_KNO]) " &
                          "SELECT '0000', '0', 'Z', '', Warengruppe FROM Warengruppen_Buchhandelssystem " &
                          "WHERE Warengruppe NOT IN (SELECT WarGr_KNO FROM WarGrZuordnung_LiBraS_KNO)", True, True, 30)

        ' Runs after the placeholder insert above, so the loaded table already contains a row for
        ' every group of Warengruppen_Buchhandelssystem.
        Me.dtWarGrZuordnung = daWarGrZuordnung.GetData
        Dim _dtArtikel_WarGrIndex As tbl_Artikel_WarGrIndex.Artikel_WarGrIndexDataTable = daWarGrIndex.GetData
        ' An extra row with WarGrIndex 'Z' and an empty Bezeichnung is added only to the in-memory
        ' index table. The value 'Z' used as BisWarGrIndexCD in the inserted placeholder rows
        ' therefore also appears in dtWarGrIndex.
        Dim newRow As tbl_Artikel_WarGrIndex.Artikel_WarGrIndexRow = _dtArtikel_WarGrIndex.NewArtikel_WarGrIndexRow
        newRow.Bezeichnung = ""
        newRow.WarGrIndex = "Z"
        _dtArtikel_WarGrIndex.AddArtikel_WarGrIndexRow(newRow)
        Me.dtWarGrIndex = _dtArtikel_WarGrIndex

        ' The remaining two tables are loaded as returned by their adapters, without changes.
        Me.dtWarengruppen = daWarengruppen.GetData
        Me.dtBuchhandelssystem = daBuchhandelssystem.GetData

    End Sub

End Class
