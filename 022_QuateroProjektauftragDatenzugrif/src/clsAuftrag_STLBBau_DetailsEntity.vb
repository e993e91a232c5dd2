' Holds one detail line of a catalogue reference either in a typed data row or in private fields,
' and UseFields picks between them on every get and set. CopyToTemp fills the fields from another
' entity, CopyFromTemp writes fields back through the properties, and CopyFrom takes the keys from
' Parent. SaveChanges creates the missing row in the position collection's shared details table,
' fills it from the fields and hands changed rows to the adapter. Every property setter raises
' PropertyChanged with the property's name, so bound views see changes in either mode.
Option Compare Text
Option Explicit On
Option Strict On
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_STLBBau_DetailsTableAdapters
Imports System.ComponentModel
''' <summary>
''' One detail line of a catalogue reference (clsAuftrag_STLBBauEntity.Details). Like the header,
''' each value lives in the data row when there is one and TempMode is off, and in the private
''' fields otherwise.
''' </summary>
Public Class clsAuftrag_STLBBau_DetailsEntity
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Header the detail belongs to; CopyFrom takes its keys when it is set, and SaveChanges needs
    ''' both it and its ParentPos to be set.
    ''' </summary>
    Public Property Parent As clsAuftrag_STLBBauEntity

    Private objRow As tblAuftrag_STLBBau_Details.Auftrag_STLBBau_DetailsRow
    Public Property Row As tblAuftrag_STLBBau_Details.Auftrag_STLBBau_DetailsRow
        Get
            Return objRow
        End Get
        Set(value As tblAuftrag_STLBBau_Details.Auftrag_STLBBau_DetailsRow)
            objRow = value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' When True, reads and writes go to the fields even while a row is attached; CopyFromTemp
    ''' reaches the row only once TempMode is off again.
    ''' </summary>
    Public Property TempMode As Boolean

    ''' <summary>
    ''' The interface event is private: listeners reach it through INotifyPropertyChanged, and only
    ''' the public PropertyChanged sub raises it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Private ReadOnly Property UseFields As Boolean
        Get
            ' Fields win when no row is attached or TempMode is on; a detail made with
            ' New(AParent) stays in field mode until SaveChanges attaches a row.
            Return objRow Is Nothing OrElse TempMode
        End Get
    End Property

    Private strAuftragNr As String
    Public Property AuftragNr() As String
        Get
            If UseFields Then Return strAuftragNr Else Return objRow.AuftragNr
        End Get
        Set(ByVal value As String)
            If UseFields Then strAuftragNr = value Else objRow.AuftragNr = value
            PropertyChanged("AuftragNr")
        End Set
    End Property

    Private intStatus As Integer
    Public Property Status() As Integer
        Get
            If UseFields Then Return intStatus Else Return objRow.Status
        End Get
        Set(ByVal value As Integer)
            ' The row column is Short, so with a row CShort raises an OverflowException for values
            ' outside -32768..32767, while field mode keeps the full Integer; LfdNummer behaves
            ' the same.
            If UseFields Then intStatus = value Else objRow.Status = CShort(value)
            PropertyChanged("Status")
        End Set
    End Property

    Private intLfdZaehler As Integer
    Public Property LfdZaehler() As Integer
        Get
            If UseFields Then Return intLfdZaehler Else Return objRow.LfdZaehler
        End Get
        Set(ByVal value As Integer)
            If UseFields Then intLfdZaehler = value Else objRow.LfdZaehler = value
            PropertyChanged("LfdZaehler")
        End Set
    End Property

    Private intLfdNummer As Integer
    Public Property LfdNummer() As Integer
        Get
            If UseFields Then Return intLfdNummer Else Return objRow.LfdNummer
        End Get
        Set(ByVal value As Integer)
            If UseFields Then intLfdNummer = value Else objRow.LfdNummer = CShort(value)
            PropertyChanged("LfdNummer")
        End Set
    End Property

    Private intSmeID As Integer
    Public Property SmeID() As Integer
        Get
            If UseFields Then Return intSmeID
            ' A database null reads as 0, but setting 0 writes 0 into the row, not null; SmtSmi
            ' and AprID work the same way.
            If objRow.IsSmeIDNull Then Return 0 Else Return objRow.SmeID
        End Get
        Set(ByVal value As Integer)
            If UseFields Then intSmeID = value Else objRow.SmeID = value
            PropertyChanged("SmeID")
        End Set
    End Property

    Private intSmtSmi As Integer
    Public Property SmtSmi() As Integer
        Get
            If UseFields Then Return intSmtSmi
            If objRow.IsSmtSmiNull Then Return 0 Else Return objRow.SmtSmi
        End Get
        Set(ByVal value As Integer)
            If UseFields Then intSmtSmi = value Else objRow.SmtSmi = value
            PropertyChanged("SmtSmi")
        End Set
    End Property

    Private intAprID As Integer
    Public Property AprID() As Integer
        Get
            If UseFields Then Return intAprID
            If objRow.IsAprIDNull Then Return 0 Else Return objRow.AprID
        End Get
        Set(ByVal value As Integer)
            If UseFields Then intAprID = value Else objRow.AprID = value
            PropertyChanged("AprID")
        End Set
    End Property

    ''' <summary>
    ''' Reads Src's fields and writes through this object's properties (the header's counterpart).
    ''' </summary>
    Public Sub CopyFromTemp(ByVal Src As clsAuftrag_STLBBau_DetailsEntity)
        ' Src's fields are read even when Src has a row, but the writes go through this object's
        ' properties, so they land in its row in row mode and raise one PropertyChanged each.
        AuftragNr = Src.strAuftragNr
        Status = Src.intStatus
        LfdZaehler = Src.intLfdZaehler
        LfdNummer = Src.intLfdNummer
        SmeID = Src.intSmeID
        SmtSmi = Src.intSmtSmi
        AprID = Src.intAprID
    End Sub

    ''' <summary>
    ''' Writes Src's values straight into the fields.
    ''' </summary>
    Public Sub CopyToTemp(ByVal Src As clsAuftrag_STLBBau_DetailsEntity)
        ' Src is read through its properties (row or fields, with row nulls as 0), and the fields
        ' here are set directly, without PropertyChanged and whatever this object's mode is.
        strAuftragNr = Src.AuftragNr
        intStatus = Src.Status
        intLfdZaehler = Src.LfdZaehler
        intLfdNummer = Src.LfdNummer
        intSmeID = Src.SmeID
        intSmtSmi = Src.SmtSmi
        intAprID = Src.AprID
    End Sub

    ''' <summary>
    ''' The keys (order number, status, counter) come from Parent; the number and the catalogue
    ''' values from Src.
    ''' </summary>
    Public Sub CopyFrom(ByVal Src As clsAuftrag_STLBBau_DetailsEntity)
        ' Without Parent, the keys already held stay as they are, and only the number and the
        ' catalogue values are taken.
        If Parent IsNot Nothing Then
            AuftragNr = Parent.AuftragNr
            Status = Parent.Status
            LfdZaehler = Parent.LfdZaehler
        End If
        LfdNummer = Src.LfdNummer
        SmeID = Src.SmeID
        SmtSmi = Src.SmtSmi
        AprID = Src.AprID
    End Sub

    ''' <summary>
    ''' A detail without a row gets one in the shared table of the position collection (once the
    ''' header has a counter), filled from its fields, and is written with the given adapter.
    ''' </summary>
    Public Sub SaveChanges(ByVal Adapter As Auftrag_STLBBau_DetailsTableAdapter)
        ' This runs before the row check, so Parent and its ParentPos must be set even when the
        ' row already exists.
        Dim colpos As clsPositionCollection = TryCast(Parent.ParentPos.ParentPositionCollection, clsPositionCollection)
        If objRow Is Nothing Then
            ' With no collection, or a header without a counter yet, nothing is created or
            ' written; a later call tries again.
            If colpos Is Nothing OrElse Parent.LfdZaehler = 0 Then Exit Sub
            objRow = colpos.STLBBau_DetailsDataTable.NewAuftrag_STLBBau_DetailsRow
            ' With the new row attached and TempMode off, this moves the fields into the row; the
            ' three key writes after it then replace the copied keys with the header's.
            CopyFromTemp(Me)
            AuftragNr = Parent.AuftragNr
            Status = Parent.Status
            LfdZaehler = Parent.LfdZaehler
            ' Adding the row sets its state to Added, so the Update below inserts it.
            colpos.STLBBau_DetailsDataTable.AddAuftrag_STLBBau_DetailsRow(objRow)
        End If
        ' Unchanged rows are skipped; an added or modified row goes to the database in its own
        ' Update call.
        If objRow.RowState <> DataRowState.Unchanged Then Adapter.Update(objRow)
    End Sub

    Public Sub New(ByVal AParent As clsAuftrag_STLBBauEntity)
        Parent = AParent
    End Sub

    Public Sub New(ByVal AParent As clsAuftrag_STLBBauEntity, ByVal R As tblAuftrag_STLBBau_Details.Auftrag_STLBBau_DetailsRow)
        objRow = R
        Parent = AParent
    End Sub
End Class
