' Builds the list of display modes a user can pick for one grid column and tracks which one is
' chosen. Every option holds the model's shared collection. Its command clears Gewaehlt on each
' option in that collection before setting its own, so the options act like a radio group. Changes
' to Gewaehlt raise PropertyChanged so bound views follow.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input
Imports Quatero.Basis

Partial Public Class ctrDataGridAnzeigeOptionen

End Class

''' <summary>
''' View model for one column: Headertext labels it and ListeAnzeigeVarianten holds its options.
''' </summary>
Public Class clsDataGridAnzeigeOptionenModel
    Implements INotifyPropertyChanged
    Public Property ListeAnzeigeVarianten As ObservableCollection(Of clsDataGridAnzeigeOption)
    Public Property Headertext As String

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the interface event for the given name; setting Headertext or ListeAnzeigeVarianten
    ''' does not call it.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' A read-only column gets only NichtAnzeigen and ReadOnlyAnzeigen; an editable one gets all
    ''' five modes. An option starts chosen only when SelectedIndex equals its mode, so
    ''' AnzeigenAllesMarkiert on a read-only column leaves none chosen.
    ''' </summary>
    Public Sub New(AHeaderText As String, ReadOnlyColumn As Boolean, SelectedIndex As EvrovanDataGrid.SpaltenAnzeigeModus)
        ListeAnzeigeVarianten = New ObservableCollection(Of clsDataGridAnzeigeOption)
        Headertext = AHeaderText
        ' Every option receives the same collection so it can reset its siblings.
        ListeAnzeigeVarianten.Add(New clsDataGridAnzeigeOption(EvrovanDataGrid.SpaltenAnzeigeModus.NichtAnzeigen, SelectedIndex = EvrovanDataGrid.SpaltenAnzeigeModus.NichtAnzeigen, ListeAnzeigeVarianten))
        ListeAnzeigeVarianten.Add(New clsDataGridAnzeigeOption(EvrovanDataGrid.SpaltenAnzeigeModus.ReadOnlyAnzeigen, SelectedIndex = EvrovanDataGrid.SpaltenAnzeigeModus.ReadOnlyAnzeigen, ListeAnzeigeVarianten))
        If ReadOnlyColumn = False Then
            ListeAnzeigeVarianten.Add(New clsDataGridAnzeigeOption(EvrovanDataGrid.SpaltenAnzeigeModus.AnzeigenAllesMarkiert, SelectedIndex = EvrovanDataGrid.SpaltenAnzeigeModus.AnzeigenAllesMarkiert, ListeAnzeigeVarianten))
            ListeAnzeigeVarianten.Add(New clsDataGridAnzeigeOption(EvrovanDataGrid.SpaltenAnzeigeModus.AnzeigenNichtsMarkiert, SelectedIndex = EvrovanDataGrid.SpaltenAnzeigeModus.AnzeigenNichtsMarkiert, ListeAnzeigeVarianten))
            ListeAnzeigeVarianten.Add(New clsDataGridAnzeigeOption(EvrovanDataGrid.SpaltenAnzeigeModus.AnzeigenNichtsMarkiertCursorAmAnfang, SelectedIndex = EvrovanDataGrid.SpaltenAnzeigeModus.AnzeigenNichtsMarkiertCursorAmAnfang, ListeAnzeigeVarianten))
        End If
    End Sub
    ''' <summary>
    ''' Yields an editable "Testspalte" column with five options, AnzeigenAllesMarkiert chosen.
    ''' </summary>
    Public Sub New()
        Me.New("Testspalte", False, EvrovanDataGrid.SpaltenAnzeigeModus.AnzeigenAllesMarkiert)
    End Sub
End Class

Public Class clsDataGridAnzeigeOption
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Shared with all siblings; if it is Nothing, running the command throws in the loop.
    ''' </summary>
    Private objParentCol As ObservableCollection(Of clsDataGridAnzeigeOption)
    Private objCmdSetGewaehlt As UiDelegateCommand

    ''' <summary>
    ''' Created on first read and reused afterwards, so every binding gets the same command
    ''' instance.
    ''' </summary>
    Public ReadOnly Property CmdSetGewaehlt As ICommand
        Get
            If objCmdSetGewaehlt Is Nothing Then
                objCmdSetGewaehlt = New UiDelegateCommand(AddressOf Exec_CmdSetGewaehlt)
            End If
            Return objCmdSetGewaehlt
        End Get
    End Property

    Private Sub Exec_CmdSetGewaehlt()
        ' The loop also clears this option, so it notifies twice, first False then True. Clearing
        ' before setting leaves exactly one option chosen.
        For Each Elem In objParentCol
            Elem.Gewaehlt = False
        Next
        Gewaehlt = True
    End Sub

    ''' <summary>
    ''' Stored as Integer; AnzeigeText casts it back to the enum.
    ''' </summary>
    Public Property AnzeigeModus As Integer
    Dim blnGewaehlt As Boolean
    Public Property Gewaehlt() As Boolean
        Get
            Return blnGewaehlt
        End Get
        Set(value As Boolean)
            blnGewaehlt = value
            PropertyChanged("Gewaehlt")
        End Set
    End Property

    Public ReadOnly Property AnzeigeText As String
        Get
            Select Case CType(AnzeigeModus, EvrovanDataGrid.SpaltenAnzeigeModus)
                Case EvrovanDataGrid.SpaltenAnzeigeModus.NichtAnzeigen
                    Return "nicht anzeigen"
                Case EvrovanDataGrid.SpaltenAnzeigeModus.AnzeigenAllesMarkiert
                    Return "anzeigen - Text markieren"
                Case EvrovanDataGrid.SpaltenAnzeigeModus.AnzeigenNichtsMarkiert
                    Return "anzeigen - Text nicht markieren"
                Case EvrovanDataGrid.SpaltenAnzeigeModus.AnzeigenNichtsMarkiertCursorAmAnfang
                    Return "anzeigen - Text nicht markieren (Cursor am Anfang)"
                Case EvrovanDataGrid.SpaltenAnzeigeModus.ReadOnlyAnzeigen
                    Return "anzeigen"
                Case Else
                    ' Integers outside the five handled modes show an empty label.
                    Return ""
            End Select
        End Get
    End Property

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Public Sub New(AAnzeigeModus As EvrovanDataGrid.SpaltenAnzeigeModus, Gewählt As Boolean, ParentCol As ObservableCollection(Of clsDataGridAnzeigeOption))
        AnzeigeModus = AAnzeigeModus
        ' Assigned through the property, so construction already raises PropertyChanged.
        Me.Gewaehlt = Gewählt
        objParentCol = ParentCol
    End Sub


End Class
