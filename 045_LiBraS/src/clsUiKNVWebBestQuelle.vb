' Adds WPF binding support to the KNV web order source. It provides a collection view over
' NeueBestellvorgaenge, a 1-based record number, and commands for navigation, deletion and
' creating the customer address of the current order. Every command works on the current item of
' NeueBestellvorgaengeView, whose CurrentChanged handler republishes AktDatensatzNr for bound
' counters. Command objects are created on the first read of their property and reused afterwards.
' The address command ignores its parameter and always asks before creating.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Data
Imports Quatero.Basis.WPF

''' <summary>
''' Erweiterung der clsKNVWebBestQuelle um UiDelegateCommands 
''' </summary>
''' <remarks></remarks>
Public Class clsUiKNVWebBestQuelle
    Inherits Artikel.Datenzugriff.clsKNVWebBestQuelle

    Private objNeueBestellvorgaengeView As ICollectionView
    Public ReadOnly Property NeueBestellvorgaengeView As ICollectionView
        Get
            ' Built once from the default view of NeueBestellvorgaenge. The Nothing check keeps
            ' the handler from being attached twice.
            If objNeueBestellvorgaengeView Is Nothing Then
                objNeueBestellvorgaengeView = CollectionViewSource.GetDefaultView(NeueBestellvorgaenge)
                AddHandler objNeueBestellvorgaengeView.CurrentChanged, AddressOf CurrentVorgangChanged
            End If
            Return objNeueBestellvorgaengeView

        End Get
    End Property

    Property AktDatensatzNr As Integer
        Get
            ' 0-based CurrentPosition plus one: position 0 reads as 1, and -1 (nothing current)
            ' reads as 0.
            Return NeueBestellvorgaengeView.CurrentPosition + 1
        End Get
        Set(value As Integer)
            NeueBestellvorgaengeView.MoveCurrentToPosition(value)
            PropertyChanged("AktDatensatzNr")
        End Set
    End Property
    ''' <summary>
    ''' Only the record number is republished here; command enabled states are not re-queried by
    ''' this handler.
    ''' </summary>
    Private Sub CurrentVorgangChanged(sender As Object, e As EventArgs)
        PropertyChanged("AktDatensatzNr")
    End Sub

    ''' <summary>
    ''' Filled by binding from the list's selected items. Nothing makes deletion use the view's
    ''' current item instead.
    ''' </summary>
    Private objSelectedRows As System.Collections.IList

    Property SelectedRows As System.Collections.IList
        Get
            Return objSelectedRows
        End Get
        Set(value As System.Collections.IList)
            objSelectedRows = value
            PropertyChanged("SelectedRows")
        End Set
    End Property
    Private objCmdDeleteSelected As UiDelegateCommand
    Public ReadOnly Property CmdDeleteSelected As UiDelegateCommand
        Get
            If objCmdDeleteSelected Is Nothing Then
                objCmdDeleteSelected = New UiDelegateCommand(AddressOf CanExec_DeleteSelected, AddressOf Exec_DeleteSelected)

            End If
            Return objCmdDeleteSelected
        End Get
    End Property
    Private Function CanExec_DeleteSelected() As Boolean
        Return True
    End Function
    Private Sub Exec_DeleteSelected()
        If SelectedRows IsNot Nothing Then
            ' Each selected order leaves the in-memory list first and is then deleted from the
            ' database. Entries must be clsWebBestVorgang or the loop's cast throws.
            For Each r As Artikel.Datenzugriff.clsWebBestVorgang In SelectedRows
                NeueBestellvorgaenge.Remove(r)
                r.DeleteFromDB()
            Next
        Else
            If NeueBestellvorgaengeView.CurrentItem IsNot Nothing Then
                Dim r As Artikel.Datenzugriff.clsWebBestVorgang = NeueBestellvorgaengeView.CurrentItem
                NeueBestellvorgaenge.Remove(r)
                r.DeleteFromDB()
            End If
        End If
    End Sub

    Private objCmdMoveFirst As UiDelegateCommand
    Public ReadOnly Property CmdMoveFirst As UiDelegateCommand
        Get
            If objCmdMoveFirst Is Nothing Then
                objCmdMoveFirst = New UiDelegateCommand(AddressOf CanExec_MoveFirst, AddressOf Exec_MoveFirst)
            End If
            Return objCmdMoveFirst
        End Get
    End Property
    ''' <summary>
    ''' Disabled at record 1 and when nothing is current (0).
    ''' </summary>
    Private Function CanExec_MoveFirst(ByVal e As Object) As Boolean
        Return AktDatensatzNr > 1

    End Function

    Private Sub Exec_MoveFirst(ByVal e As Object)
        NeueBestellvorgaengeView.MoveCurrentToPosition(0)

    End Sub

    Private objCmdMovePrev As UiDelegateCommand
    Public ReadOnly Property CmdMovePrev As UiDelegateCommand
        Get
            If objCmdMovePrev Is Nothing Then
                objCmdMovePrev = New UiDelegateCommand(AddressOf CanExec_MovePrev, AddressOf Exec_MovePrev)
            End If
            Return objCmdMovePrev
        End Get
    End Property
    Private Function CanExec_MovePrev(ByVal e As Object) As Boolean
        Return AktDatensatzNr > 1

    End Function

    Private Sub Exec_MovePrev(ByVal e As Object)
        ' Record number minus 2 is the previous 0-based position: record 4 (position 3) moves to
        ' position 2.
        NeueBestellvorgaengeView.MoveCurrentToPosition(AktDatensatzNr - 2)
    End Sub

    Private objCmdMoveNext As UiDelegateCommand
    Public ReadOnly Property CmdMoveNext As UiDelegateCommand
        Get
            If objCmdMoveNext Is Nothing Then
                objCmdMoveNext = New UiDelegateCommand(AddressOf CanExec_MoveNext, AddressOf Exec_MoveNext)
            End If
            Return objCmdMoveNext
        End Get
    End Property
    Private Function CanExec_MoveNext(ByVal e As Object) As Boolean
        ' With 3 orders, records 1 and 2 enable it and record 3 disables it. Count > 0 covers the
        ' empty list.
        Return Me.NeueBestellvorgaenge.Count > 0 AndAlso
               AktDatensatzNr < NeueBestellvorgaenge.Count

    End Function

    Private Sub Exec_MoveNext(ByVal e As Object)
        ' The 1-based record number equals the next 0-based position, so record 1 moves to
        ' position 1.
        NeueBestellvorgaengeView.MoveCurrentToPosition(AktDatensatzNr)
    End Sub

    Private objCmdMoveLast As UiDelegateCommand
    Public ReadOnly Property CmdMoveLast As UiDelegateCommand
        Get
            If objCmdMoveLast Is Nothing Then
                objCmdMoveLast = New UiDelegateCommand(AddressOf CanExec_MoveLast, AddressOf Exec_MoveLast)
            End If
            Return objCmdMoveLast
        End Get
    End Property
    Private Function CanExec_MoveLast(ByVal e As Object) As Boolean
        Return Me.NeueBestellvorgaenge.Count > 0 AndAlso AktDatensatzNr < NeueBestellvorgaenge.Count
    End Function

    Private Sub Exec_MoveLast(ByVal e As Object)
        ' Count minus 1 is the last index: with 3 orders the view moves to position 2.
        NeueBestellvorgaengeView.MoveCurrentToPosition(NeueBestellvorgaenge.Count - 1)
    End Sub

    Private objCmdAdresseAnlegen As UiDelegateCommand
    Public ReadOnly Property CmdAdresseAnlegen As UiDelegateCommand
        Get
            If objCmdAdresseAnlegen Is Nothing Then
                objCmdAdresseAnlegen = New UiDelegateCommand(AddressOf CanExec_AdresseAnlegen, AddressOf Exec_AdresseAnlegen)
            End If
            Return objCmdAdresseAnlegen
        End Get
    End Property
    Private Function CanExec_AdresseAnlegen(ByVal e As Object) As Boolean
        ' Enabled only while the view has a current item.
        Return Me.NeueBestellvorgaengeView.CurrentItem IsNot Nothing

    End Function

    Private Sub Exec_AdresseAnlegen(ByVal e As Object)
        Dim objVg As Artikel.Datenzugriff.clsWebBestVorgang = TryCast(NeueBestellvorgaengeView.CurrentItem, Artikel.Datenzugriff.clsWebBestVorgang)
        If objVg IsNot Nothing Then

            ' The parameter is not consulted: every execution asks before creating the customer
            ' address, and answering No leaves the order unchanged.
            If EvrovanWpfMsgBox.ShowSimple("Neue Adresse anlegen?", "Adressen anlegen", "Ja, anlegen", "Nein") = MessageBoxResult.Yes Then
                objVg.Kunde.InAdressenAnlegen()

                ' Notifies bindings on the order that Kunde changed after the address was created.
                objVg.PropertyChanged("Kunde")
            End If
        End If
    End Sub

End Class
