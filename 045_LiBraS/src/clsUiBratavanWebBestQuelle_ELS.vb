' Adds WPF binding support to the Bratavan web order source. It provides a collection view over
' NeueBestellvorgaenge, a 1-based record number, and commands for navigation, deletion, customer
' address handling and merging equal pickup names. Every command reads or moves the current item
' of NeueBestellvorgaengeView. The view's CurrentChanged handler republishes AktDatensatzNr and
' refreshes the address command's enabled state. Each command object is created on the first read
' of its property and reused afterwards.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Data
Imports Quatero.Basis.WPF
Imports LiBraS.Artikel.Datenzugriff
Imports BelleTra.Adressen.Allgemein
Imports BelleTra.Adressen
Imports BelleTra.Adressen.AdrConnect

''' <summary>
''' Erweiterung der clsBratavanWebBestQuelle um UiDelegateCommands
''' </summary>
''' <remarks></remarks>
Public Class clsUiBratavanWebBestQuelle_ELS
    Inherits clsBratavanWebBestQuelle


    ''' <summary>
    ''' Cached default view. The getter fills it once, so the CurrentChanged handler is attached
    ''' exactly once per instance.
    ''' </summary>
    Private objNeueBestellvorgaengeView As ICollectionView
    Public ReadOnly Property NeueBestellvorgaengeView As ICollectionView
        Get
            If objNeueBestellvorgaengeView Is Nothing Then
                objNeueBestellvorgaengeView = CollectionViewSource.GetDefaultView(NeueBestellvorgaenge)
                AddHandler objNeueBestellvorgaengeView.CurrentChanged, AddressOf CurrentVorgangChanged
            End If
            Return objNeueBestellvorgaengeView

        End Get
    End Property

    Property AktDatensatzNr As Integer
        Get
            ' CurrentPosition is 0-based and -1 when nothing is current, so the first order reads
            ' as 1 and an empty or unpositioned view reads as 0.
            Return NeueBestellvorgaengeView.CurrentPosition + 1
        End Get
        Set(value As Integer)
            NeueBestellvorgaengeView.MoveCurrentToPosition(value)
            PropertyChanged("AktDatensatzNr")
        End Set
    End Property
    ''' <summary>
    ''' Runs on every move of the view's current item, whichever code moved it, so bound record
    ''' counters stay in step.
    ''' </summary>
    Private Sub CurrentVorgangChanged(sender As Object, e As EventArgs)
        PropertyChanged("AktDatensatzNr")
        ' The address command exists only after the UI has read CmdAdresseAnlegen. Its enabled
        ' state depends on the current item, so it is re-queried here.
        If objCmdAdresseAnlegen IsNot Nothing Then
            objCmdAdresseAnlegen.RaiseCanExecuteChanged()
        End If
    End Sub

    ''' <summary>
    ''' Set through binding to the list's selected items. When it is Nothing, deletion falls back to
    ''' the view's current item.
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
            ' Each entry is cast to clsWebBestVorgang. Removal from NeueBestellvorgaenge happens
            ' before DeleteFromDB, so an order whose database delete fails is already gone from
            ' the list.
            For Each r As clsWebBestVorgang In SelectedRows
                NeueBestellvorgaenge.Remove(r)
                r.DeleteFromDB()
            Next
        Else
            If NeueBestellvorgaengeView.CurrentItem IsNot Nothing Then
                Dim r As clsWebBestVorgang = NeueBestellvorgaengeView.CurrentItem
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
    ''' Enabled from the second record on. At record 1, or with nothing current (0), there is no
    ''' earlier record.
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
        ' AktDatensatzNr minus 2 is the previous 0-based position: at record 3 (position 2) the
        ' view moves to position 1.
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
        ' With 5 orders, records 1 to 4 enable the command and record 5 disables it. An empty list
        ' disables it through the Count check.
        Return Me.NeueBestellvorgaenge.Count > 0 AndAlso
               AktDatensatzNr < NeueBestellvorgaenge.Count

    End Function

    Private Sub Exec_MoveNext(ByVal e As Object)
        ' AktDatensatzNr is the current position plus one, which equals the next 0-based position:
        ' record 2 (position 1) moves to position 2.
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
        ' Count minus 1 is the last 0-based index, e.g. 4 for 5 orders.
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
    ''' <summary>
    ''' True only while the view has a current item. CurrentVorgangChanged calls
    ''' RaiseCanExecuteChanged so bound buttons follow each move.
    ''' </summary>
    Private Function CanExec_AdresseAnlegen(ByVal e As Object) As Boolean
        Return Me.NeueBestellvorgaengeView.CurrentItem IsNot Nothing

    End Function

    Private Sub Exec_AdresseAnlegen(ByVal e As Object)
        Dim objVg As clsWebBestVorgang = TryCast(NeueBestellvorgaengeView.CurrentItem, clsWebBestVorgang)
        If objVg IsNot Nothing Then
            ' The command parameter is searched case-insensitively. Containing Neu asks before
            ' creating the customer as an address, and containing Bearb opens the assigned
            ' address. A parameter containing both does both in that order, and answering No
            ' returns before the Bearb step.
            If InStr(e, "Neu", CompareMethod.Text) > 0 Then
                If EvrovanWpfMsgBox.ShowSimple("Neue Adresse anlegen?", "Adressen anlegen", "Ja, anlegen", "Nein") = MessageBoxResult.Yes Then
                    objVg.Kunde.InAdressenAnlegen()

                    ' Raised on the order so bindings to Kunde reread it after the address was
                    ' created.
                    objVg.PropertyChanged("Kunde")
                Else
                    Return
                End If
            End If
            If InStr(e, "Bearb", CompareMethod.Text) > 0 Then
                ShowAdresse(objVg.Kunde.AdrNummerZugeordnet, 1, AdrBaum.AdressDetail.NichtDefiniert)
            End If
        End If
    End Sub

    Private objCmdGleicheAdressenZusammenfassen As UiDelegateCommand
    Public ReadOnly Property CmdGleicheAdressenZusammenfassen As UiDelegateCommand
        Get
            If objCmdGleicheAdressenZusammenfassen Is Nothing Then
                objCmdGleicheAdressenZusammenfassen = New UiDelegateCommand(AddressOf CanExec_GleicheAdressenZusammenfassen, AddressOf Exec_GleicheAdressenZusammenfassen)
            End If
            Return objCmdGleicheAdressenZusammenfassen
        End Get
    End Property
    Private Function CanExec_GleicheAdressenZusammenfassen(ByVal e As Object) As Boolean
        Return True

    End Function

    Private Sub Exec_GleicheAdressenZusammenfassen(ByVal e As Object)
        ' The command parameter is passed on unchanged to the base class's merge routine.
        GleicheAbholernamenZusammenfassen(e)

    End Sub


End Class
