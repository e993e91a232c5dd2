' Keeps the input-schema header rows of one Modul/Ansicht pair in a typed DataTable and writes
' each change straight back to the database. The TabSchemas getter loads the table lazily from the
' two filter properties, so Modul and Ansicht must be set before the first read. Assigning a new
' table moves the event handlers from the old table to the new one. New rows get the next SchemaID
' plus the current Modul and Ansicht, and each row change or deletion triggers an Update of the
' whole table through a separate table adapter.
Imports System.ComponentModel
Imports Quatero.Basis.DataSets.tblAuftrag_EingabeSchema_KopfTableAdapters
Imports Quatero.Basis.DataSets

Public Class clsEingabeschemaBearbeitenModel
  Implements INotifyPropertyChanged

#Region " tbl Adapter  "
  Private objDA As Auftrag_EingabeSchema_KopfTableAdapter
  ''' <summary>
  ''' Creates the adapter on first use and reuses it afterwards for loading the table and for
  ''' reading the highest SchemaID.
  ''' </summary>
  Private ReadOnly Property DataAdapter() As Auftrag_EingabeSchema_KopfTableAdapter
    Get
      If objDA Is Nothing Then
        objDA = New Auftrag_EingabeSchema_KopfTableAdapter
      End If
      Return objDA
    End Get
  End Property
#End Region

#Region " Properties "


  Private objTabSchemas As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfDataTable
  Public Property TabSchemas() As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfDataTable
    Get
      If objTabSchemas Is Nothing Then
        ' Goes through the setter so the loaded table gets its handlers and PropertyChanged is
        ' raised. Modul and Ansicht are read only at this moment, so changing them later does not
        ' reload the table.
        Me.TabSchemas = DataAdapter.GetDataByModul_Ansicht(Modul, Ansicht)
        AddRemoveEingabeschemaEvents(True)
      End If
      Return objTabSchemas
    End Get
    Set(ByVal value As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfDataTable)
      ' Handlers must come off before the field is replaced, because AddRemoveEingabeschemaEvents
      ' acts on whatever TabSchemas returns at the time of the call.
      If objTabSchemas IsNot Nothing Then
        AddRemoveEingabeschemaEvents(False)

      End If
      objTabSchemas = value
      If objTabSchemas IsNot Nothing Then
        AddRemoveEingabeschemaEvents(True)

      End If
      PropertyChanged("TabSchemas")
    End Set
  End Property

  Private intModul As Integer
  Public Property Modul() As Integer
    Get
      Return intModul
    End Get
    Set(ByVal value As Integer)
      intModul = value
      PropertyChanged("Modul")
    End Set
  End Property

  Private intAnsicht As Integer
  Public Property Ansicht() As Integer
    Get
      Return intAnsicht
    End Get
    Set(ByVal value As Integer)
      intAnsicht = value
      PropertyChanged("Ansicht")
    End Set
  End Property


#End Region

#Region " Construction et al "
  Public Sub New()
    MyClass.New(4, 4)
  End Sub

  Public Sub New(ByVal Modul As Integer, ByVal Ansicht As Integer)
    Me.Modul = Modul
    Me.Ansicht = Ansicht

  End Sub
#End Region

#Region " INotifyPropertyChanged "

  ''' <summary>
  ''' The interface event is private, so outside code raises it through the public PropertyChanged
  ''' method, while bindings subscribe to it through INotifyPropertyChanged.
  ''' </summary>
  Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
  Public Sub PropertyChanged(ByVal Name As String)
    RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
  End Sub

#End Region


#Region " Event Handler "
  ''' <summary>
  ''' Runs when the table creates a new row, before that row is added, so the key and filter columns
  ''' are already filled when the row is inserted.
  ''' </summary>
  Private Sub EingabeschemaNewRow(Sender As Object, e As DataTableNewRowEventArgs)
    Dim objRow As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfRow
    objRow = TryCast(e.Row, tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfRow)
    If objRow Is Nothing Then Exit Sub
    Try
      ' The maximum is read from the database, not from the in-memory table: a highest stored
      ' SchemaID of 7 gives 8. If the query throws for any reason, the new row starts at 1.
      objRow.SchemaID = Me.DataAdapter.GetMaxSchemaID + 1
    Catch ex As Exception
      objRow.SchemaID = 1
    End Try
    objRow.Modul = Modul
    objRow.Ansicht = Ansicht
  End Sub

  Private objDAKopfUpdate As Auftrag_EingabeSchema_KopfTableAdapter
  Private Sub EingabeschemaRowModified(sender As Object, e As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfRowChangeEvent)
    ' Rows accepted during Update raise RowChanged again. The field is non-Nothing only while
    ' Update runs, so those nested calls return at once instead of starting another Update.
    If objDAKopfUpdate IsNot Nothing Then Return
    objDAKopfUpdate = New Auftrag_EingabeSchema_KopfTableAdapter
    objDAKopfUpdate.Update(TabSchemas)
    objDAKopfUpdate = Nothing
  End Sub

  ''' <summary>
  ''' True attaches the new-row handler and the shared change/delete handler, and False detaches the
  ''' same three handlers.
  ''' </summary>
  Private Sub AddRemoveEingabeschemaEvents(ByVal AddEvents As Boolean)
    If AddEvents = True Then
      AddHandler Me.TabSchemas.TableNewRow, AddressOf EingabeschemaNewRow
      AddHandler Me.TabSchemas.Auftrag_EingabeSchema_KopfRowChanged, AddressOf EingabeschemaRowModified
      AddHandler Me.TabSchemas.Auftrag_EingabeSchema_KopfRowDeleted, AddressOf EingabeschemaRowModified
    Else
      RemoveHandler Me.TabSchemas.TableNewRow, AddressOf EingabeschemaNewRow
      RemoveHandler Me.TabSchemas.Auftrag_EingabeSchema_KopfRowChanged, AddressOf EingabeschemaRowModified
      RemoveHandler Me.TabSchemas.Auftrag_EingabeSchema_KopfRowDeleted, AddressOf EingabeschemaRowModified
    End If

  End Sub
#End Region

End Class
