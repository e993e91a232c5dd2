' View model for maintaining per-minute price records. It loads every Auftrag_MinutenPreise row
' into a data table and wraps each row in a clsAuftrag_MinutenpreiseModel inside MinutenDaten,
' which the view binds to. Add, delete and save commands act on that table. They use the selected
' index of AuswahlListView, which the view must assign, to pair a list item with its table row. A
' further command opens the wage-bound cost dialog and copies its result into the selected record.
Imports System.Collections.ObjectModel
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.DataSets.tblAuftrag_Minutenpreise
Imports Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag
Imports Quatero.Basis.DataSets.tblAuftrag_MinutenpreiseTableAdapters
Imports System.Windows.Input
Imports System.Windows
Imports System.Windows.Controls
Imports System.ComponentModel

Public Class clsPreisProLohnminKalkModel
    Implements INotifyPropertyChanged

    'Edit 300412:
    'Für jeden Maschinensatz kann man einen kalkulatorischen Zinssatz angeben.
    'Der wird aber auch für die Löhne etc. genutzt!
    'Zusätlich werden Zeiten für Auftragsabwicklung, Reinigung etc. erfasst
    'Wie werden die eingebunden? 


    Private objMinutenTable As Auftrag_MinutenPreiseDataTable 'Datensatz in Bearbeitung

    'SaveChangesCommand
    Private cmdSaveChanges As UiDelegateCommand
    Private cmdAddMinutenSatz As UiDelegateCommand
    Private cmdDeleteMinutenSatz As UiDelegateCommand


    'Wird für die Befüllung der Ansicht benötigt
    Public Property AuswahlListView As ListView
    'Observable collection with item models, which is filled by items from the item datatable
    Public Property MinutenDaten As ObservableCollection(Of clsAuftrag_MinutenpreiseModel)

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Private Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Loads every minute-price record immediately, so MinutenDaten is filled before the view
    ''' binds.
    ''' </summary>
    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection)
        MyBase.New()

        AuswahlListView = Nothing

        Me.MinutenDaten = New ObservableCollection(Of clsAuftrag_MinutenpreiseModel)

        LoadMinuten()

    End Sub

    ''' <summary>
    ''' Each table row and its wrapper are added in the same order, so index n in MinutenDaten
    ''' corresponds to Rows(n), which the delete command relies on. MontageProMinuteDaten is
    ''' rewritten through SetNachkomma with 2 before the row is wrapped.
    ''' </summary>
    Private Sub LoadMinuten()
        Dim objAdapter As New Auftrag_MinutenPreiseTableAdapter

        objMinutenTable = objAdapter.GetData
        For Each MinutenRow As Auftrag_MinutenPreiseRow In objMinutenTable.Rows
            '300112: Anzeigefix
            MinutenRow.MontageProMinuteDaten = SetNachkomma(MinutenRow.MontageProMinuteDaten, 2)
            Me.MinutenDaten.Add(New clsAuftrag_MinutenpreiseModel(MinutenRow))
        Next
    End Sub

    ''' <summary>
    ''' Constructor when DI is coming in, maybe later!
    ''' </summary>
    Public Sub New()
        ' Loads nothing from the database; MinutenDaten holds one default item model and
        ' objMinutenTable stays Nothing.
        MyBase.New()

        AuswahlListView = Nothing
        Me.MinutenDaten = New ObservableCollection(Of clsAuftrag_MinutenpreiseModel)
        Me.MinutenDaten.Add(New clsAuftrag_MinutenpreiseModel())
    End Sub


    Public ReadOnly Property SaveChanges As ICommand
        Get
            ' Command objects are created on first read and reused afterwards.
            If Me.cmdSaveChanges Is Nothing Then Me.cmdSaveChanges = New UiDelegateCommand(AddressOf Exec_cmdSaveChanges)
            Return Me.cmdSaveChanges
        End Get
    End Property

    ''' <summary>
    ''' Writes all pending inserts, edits and deletions of the loaded table to the database in one
    ''' adapter call; rows added by AddMinutensatz stay local until this runs.
    ''' </summary>
    Public Sub Exec_cmdSaveChanges()
        Dim objAdapter As New Auftrag_MinutenPreiseTableAdapter
        objAdapter.Update(objMinutenTable)
    End Sub

    Public ReadOnly Property DeleteMinutensatz As ICommand
        Get
            If Me.cmdDeleteMinutenSatz Is Nothing Then Me.cmdDeleteMinutenSatz = New UiDelegateCommand(AddressOf Exec_cmdDeleteMinutenSatz)
            Return Me.cmdDeleteMinutenSatz
        End Get
    End Property

    ''' <summary>
    ''' True only when a list view is assigned and has a selection; any exception while reading it
    ''' yields False.
    ''' </summary>
    Private Function RecordSelected() As Boolean
        Try
            Return AuswahlListView IsNot Nothing AndAlso AuswahlListView.SelectedIndex >= 0
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Does nothing unless a list view is assigned, an item is selected and the table has rows.
    ''' After the user confirms, the table row at the selected index is deleted and the wrapper at
    ''' the same index is removed, then the change is saved at once.
    ''' </summary>
    Public Sub Exec_cmdDeleteMinutenSatz()
        If Not AuswahlListView Is Nothing Then
            If AuswahlListView.SelectedItem IsNot Nothing Then
                If Me.objMinutenTable.Rows.Count > 0 Then
                    If MsgBox("Den Minutensatz '" + Me.MinutenDaten.Item(AuswahlListView.SelectedIndex).Bemerkung _
                              + "' wirklich löschen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Minutensatz löschen") _
                              = MsgBoxResult.Yes Then
                        ' The table row is deleted before the list item is removed, because
                        ' RemoveAt can change the list view's selection and thus the SelectedIndex
                        ' read on the next line.
                        objMinutenTable.Rows(Me.AuswahlListView.SelectedIndex).Delete()
                        Me.MinutenDaten.RemoveAt(Me.AuswahlListView.SelectedIndex)
                        Me.Exec_cmdSaveChanges()
                    End If
                End If
            End If
        End If
    End Sub

    Public ReadOnly Property AddMinutensatz As ICommand
        Get
            If Me.cmdAddMinutenSatz Is Nothing Then Me.cmdAddMinutenSatz = New UiDelegateCommand(AddressOf Exec_cmdAddMinutenRecord)
            Return Me.cmdAddMinutenSatz
        End Get
    End Property

    ''' <summary>
    ''' Appends a new row with defaults taken from the first Auftrag_DruckForm row, so that table
    ''' must have at least one row. LohngebundeneKostenVorgabe and GemeinkostenVorgabe prefill the
    ''' cost fields, the first field is 1, the flag is False, the text is empty and the rest are 0.
    ''' The new row is wrapped, appended to MinutenDaten, selected and scrolled into view, which
    ''' requires AuswahlListView to be assigned.
    ''' </summary>
    Public Sub Exec_cmdAddMinutenRecord()

        'Defaultwert aus der Tabelle Auftrag_Druckform beziehen
        Dim objAdapter As New Datenzugriff.tblAuftrag_DruckformTableAdapters.Auftrag_DruckFormTableAdapter
        Dim objDT As Datenzugriff.tblAuftrag_Druckform.Auftrag_DruckFormDataTable
        Dim objRow As Datenzugriff.tblAuftrag_Druckform.Auftrag_DruckFormRow

        objDT = objAdapter.GetData
        objRow = objDT.Rows(0)
        objMinutenTable.AddAuftrag_MinutenPreiseRow(1, 0, 0, 0, 0, 0, 0, _
                                                    0, 0, 0, 0, _
                                                    objRow.LohngebundeneKostenVorgabe, objRow.GemeinkostenVorgabe, _
                                                    0, 0, 0, 0, 0, False, 0, "")

        ' AddAuftrag_MinutenPreiseRow appends, so the last row is the one just created.
        Me.MinutenDaten.Add(New clsAuftrag_MinutenpreiseModel(objMinutenTable.Rows(objMinutenTable.Rows.Count - 1)))
        'Markiere den neuen Datensatz:
        Me.AuswahlListView.SelectedItem = Me.MinutenDaten.Last
        'Makiere das entsprechende Element
        Me.AuswahlListView.ScrollIntoView(Me.AuswahlListView.SelectedItem)

    End Sub

    ''' <summary>
    ''' Created when the model is constructed, unlike the lazily created commands above.
    ''' </summary>
    Private objcmdLohngebKostenKalkulieren As New UiDelegateCommand(AddressOf Exec_CmdLohngebKostenKalkulieren)

    Public ReadOnly Property CmdLohngebKostenKalkulieren() As ICommand
        Get
            Return objcmdLohngebKostenKalkulieren
        End Get
    End Property

    ''' <summary>
    ''' Shows the dialog modally, and its DataContext must be a clsLohngebKostenKalkModel. Only when
    ''' OK was chosen is LohngebundeneM from the dialog's first row copied into the
    ''' LohngebundeneKosten of the selected item, so a selection must exist.
    ''' </summary>
    Private Sub Exec_CmdLohngebKostenKalkulieren()
        Dim objFrm As New frmLohngebKostenKalk
        Dim objModel As clsLohngebKostenKalkModel


        objFrm.ShowDialog()
        objModel = DirectCast(objFrm.DataContext, clsLohngebKostenKalkModel)

        If objModel.DialogOKGewählt Then
            MinutenDaten.Item(Me.AuswahlListView.SelectedIndex).LohngebundeneKosten = objModel.AktRow.LohngebundeneM
        End If

    End Sub

    ''' <summary>
    ''' Fixed currency symbol for display bindings.
    ''' </summary>
    Public ReadOnly Property HauswaehrungBez() As String
        Get
            Return "€"
        End Get
    End Property

End Class
