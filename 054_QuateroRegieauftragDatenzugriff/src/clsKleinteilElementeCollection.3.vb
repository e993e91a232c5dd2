' Manages an observable list of small-part entities for one Regie order, raising events when the
' structure or the selection changes. Positions are looked up by LfdNummer. Delete first re-points
' the Von/Bis references of range rows, then removes the entries and marks their data rows
' deleted, saves, and raises StrukturChanged. Setting Regieauftrag copies its AuftragNr, which the
' lazily loaded SonstDaten table later uses as its key. Option Compare Text makes the string tests
' here case-insensitive.
Option Compare Text
Imports System.Collections.ObjectModel
Imports Quatero.GOBD.Interfaces
Imports Quatero.Basis
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.evrovanBasis
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF

Partial Public Class clsKleinteilElementeCollection
    Inherits ObservableCollection(Of clsKleinteilElementeEntity)
    Implements IGOBDDatenquelle, IEvrovanProgressBar, IPosZusammenstellen, IEvrovanDataCollection, IProjektRegiePositionCollection, System.ComponentModel.INotifyPropertyChanged
#Region "IProjektRegiePositionCollection Members"
    Public Event StrukturChanged As StrukturChangedEventHandler
    Public Sub RaiseEvent_StrukturChanged()
        RaiseEvent StrukturChanged()
    End Sub
    Public Event SelectPosition As SelectPositionEventHandler
    Public Sub RaiseEvent_SelectPosition(E As clsKleinteilElementeEntity)
        RaiseEvent SelectPosition(E)
    End Sub
    Default Public ReadOnly Property Item_LfdZaehler(LfdNummer As Integer) As clsKleinteilElementeEntity
        Get
            ' First throws when no entry matches, and the Catch turns that into Nothing. With
            ' duplicate numbers, the first entry in list order wins.
            Try
                Return (From p In Me Where p.LfdNummer = LfdNummer Select p).First
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    Public ReadOnly Property Item_LfdNummer(LfdNummer As Integer) As clsKleinteilElementeEntity
        Get
            Try
                ' FirstOrDefault already gives Nothing when nothing matches, so this returns the
                ' same as Item_LfdZaehler.
                Return (From p In Me Where p.LfdNummer = LfdNummer Select p).FirstOrDefault
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Returns True even when C is empty or an exception was caught and shown in a message box.
    ''' </summary>
    Public Function Delete(C As System.Collections.IList) As Boolean
        If C.Count > 0 Then
            Try
                ' The current CheckFremdUpdates value is kept here and written back after
                ' SaveChanges, so it ends with its prior value.
                Dim Alt_CheckFremdUpdates = CheckFremdUpdates
                Dim Pos As clsKleinteilElementeEntity
                For Each clsKE In Me
                    ' Rows of type 70 or 80 carry Von/Bis references. When such an endpoint is in
                    ' C, Von moves to the next position and Bis to the previous one.
                    If clsKE.Zeilentyp = 70 OrElse clsKE.Zeilentyp = 80 Then
                        For Each Pos In C
                            If clsKE.VonPosition IsNot Nothing AndAlso Pos.Equals(clsKE.VonPosition) Then
                                clsKE.VonPosition = clsKE.VonPosition.NextPosition
                            End If
                            If clsKE.BisPosition IsNot Nothing AndAlso Pos.Equals(clsKE.BisPosition) Then
                                clsKE.BisPosition = clsKE.BisPosition.PrevPosition
                            End If
                            Exit For
                        Next
                    End If
                Next
                For Each Pos In C
                    ' NoRenumber is False only for the last entry of C, and only if it is not
                    ' TempDelete. For three normal entries it goes True, True, False.
                    NoRenumber = Pos.TempDelete OrElse Not Pos.Equals(C.Item(C.Count - 1))
                    MyBase.Remove(Pos)
                    ' TempDelete entries leave the list but keep their data row. Other entries
                    ' delete their row unless it is already marked Deleted.
                    If Not Pos.TempDelete Then
                        If Pos.objRow IsNot Nothing Then
                            If Pos.objRow.RowState <> DataRowState.Deleted Then
                                Pos.objRow.Delete()
                            End If
                        End If
                    End If
                Next
                SaveChanges()
                CheckFremdUpdates = Alt_CheckFremdUpdates
                RaiseEvent StrukturChanged()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        Return True
    End Function
#End Region

    Public ReadOnly Property VKWaehlen As Integer
        Get
            ' With Option Compare Text, "l" matches too. Any other KalkulationsArt gives 2.
            ' Regieauftrag must be set before this is read.
            If Regieauftrag.RegieDaten.KalkulationsArt = "L" OrElse Regieauftrag.RegieDaten.KalkulationsArt = "" Then
                Return 1
            Else
                Return 2
            End If
        End Get
    End Property
    Public Event AnzahlSelectedChanged As AnzahlSelectedChangedEventHandler
    Public Sub RaiseEvent_AnzahlSelectedChanged() Implements IEvrovanDataCollection.RaiseEvent_AnzahlSelectedChanged
        RaiseEvent AnzahlSelectedChanged(Me, AnzahlSelected)
    End Sub

    ''' <summary>
    ''' Counted by a full scan on each read. RaiseEvent_AnzahlSelectedChanged passes this value
    ''' along.
    ''' </summary>
    Public ReadOnly Property AnzahlSelected As Integer
        Get
            Dim i As Integer = 0
            For Each KleinteilElement In Me
                If KleinteilElement.Selected Then
                    i += 1
                End If
            Next
            Return i
        End Get
    End Property
    Public Event AnzahlSelected1Changed As AnzahlSelected1ChangedEventHandler
    Public Sub RaiseEvent_AnzahlSelected1Changed() Implements IEvrovanDataCollection.RaiseEvent_AnzahlSelected1Changed
        RaiseEvent AnzahlSelected1Changed(Me, AnzahlSelected1)
    End Sub

    Public ReadOnly Property AnzahlSelected1 As Integer
        Get
            Dim i As Integer = 0
            For Each KleinteilElement In Me
                If KleinteilElement.Selected1 Then
                    i += 1
                End If
            Next
            Return i
        End Get
    End Property

    Private objRegieauftrag As clsRegieauftrag
    Public Property Regieauftrag As clsRegieauftrag
        Get
            Return objRegieauftrag
        End Get
        Set(value As clsRegieauftrag)
            objRegieauftrag = value
            ' value must not be Nothing, because its AuftragNr is read here.
            AuftragNr = objRegieauftrag.AuftragNr
        End Set
    End Property
    Private objPosSonstDatenTable As tblKleinteilElemente_SonstDaten.KleinteilElemente_SonstDatenDataTable
    Public ReadOnly Property PosSonstDatenTable As tblKleinteilElemente_SonstDaten.KleinteilElemente_SonstDatenDataTable
        Get
            ' Loaded once, for the AuftragNr current at first access. A later change of
            ' Regieauftrag does not reload it, so set Regieauftrag first.
            If objPosSonstDatenTable Is Nothing Then
                Using objAdapter As New tblKleinteilElemente_SonstDatenTableAdapters.KleinteilElemente_SonstDatenTableAdapter()
                    objPosSonstDatenTable = objAdapter.GetDataByKopfNummer(AuftragNr)
                End Using
            End If
            Return objPosSonstDatenTable
        End Get
    End Property
End Class
