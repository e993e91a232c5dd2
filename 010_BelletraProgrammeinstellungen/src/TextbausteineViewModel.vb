' Lets the user maintain text blocks (Nummer, Kürzel, Bezeichnung, Text) in a grid, backed by a
' typed DataTable that a table adapter fills and writes back. The constructor copies each row into
' a TextbausteinUIModel, then wires the collection's ItemAdded, ItemDeleted and ItemChanged events
' so that list edits are mirrored into the DataTable row found by Nummer. Nothing reaches the
' database until Unload_VorgabewerteSaveValues validates the current text and calls the adapter's
' Update. Selection passes through TexteSelectedItem, which keeps CurrentText on an item that
' fails validation.
Option Compare Binary
Option Explicit On
Option Strict On
Option Infer Off

Imports Quatero.Basis.WPF
Imports System.Windows
Imports System.Windows.Controls
Imports System.ComponentModel
Imports System.Windows.Input
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports Quatero.Basis.Forms


Public Class TextbausteineViewModel
    Inherits ViewModelNotifyPropertyChanged


    Private _TexteAdapter As Belletra.Basis.tblTextbausteineTableAdapters.tblTextBausteineTableAdapter
    Private _TexteTable As Belletra.Basis.tblTextbausteine.tblTextBausteineDataTable

    Public Sub New()
        ' In the designer the constructor stops here and leaves the adapter, table and list
        ' Nothing; the save method then returns True without doing anything.
        If (DesignerProperties.GetIsInDesignMode(New DependencyObject())) Then
            Return
        End If

        _TexteAdapter = New Belletra.Basis.tblTextbausteineTableAdapters.tblTextBausteineTableAdapter()
        _TexteTable = _TexteAdapter.GetData()
        Dim texteList As New TextbausteinUIModelCollection
        For Each row As Belletra.Basis.tblTextbausteine.tblTextBausteineRow In _TexteTable.Rows
            Dim rowView As New TextbausteinUIModel With
            {
                .EvrovanUIModelList = texteList,
                .Nummer = row.Nummer,
                .Kürzel = row.Kuerzel,
                .Bezeichnung = row.Bezeichnung,
                .Text = row.Text
            }
            texteList.Add(rowView)
        Next

        '--- jetzt neue Daten-Events überschreiben
        AddHandler texteList.ItemAdded, Sub(ByVal newItem As TextbausteinUIModel)
                                            ' Each item added to the list becomes a new DataTable
                                            ' row holding the same four values, so a later Update
                                            ' inserts it.
                                            Try
                                                Dim newRow As Belletra.Basis.tblTextbausteine.tblTextBausteineRow = CType(_TexteTable.NewRow, Belletra.Basis.tblTextbausteine.tblTextBausteineRow)

                                                newRow.Nummer = newItem.Nummer
                                                newRow.Kuerzel = newItem.Kürzel
                                                newRow.Bezeichnung = newItem.Bezeichnung
                                                newRow.Text = newItem.Text

                                                _TexteTable.AddtblTextBausteineRow(newRow)
                                            Catch ex As Exception

                                            End Try
                                        End Sub
        AddHandler texteList.ItemDeleted, Sub(ByVal deletedItem As TextbausteinUIModel)
                                              Dim dt As Belletra.Basis.tblTextbausteine.tblTextBausteineRow
                                              ' Rows are matched by Nummer, the primary key.
                                              ' Delete only marks the row, and the database delete
                                              ' happens on the next Update. If no row matches,
                                              ' nothing is done.
                                              dt = _TexteTable.FindByNummer(deletedItem.Nummer)
                                              If (dt IsNot Nothing) Then
                                                  dt.Delete()
                                              End If
                                          End Sub
        AddHandler texteList.ItemChanged, Sub(ByVal itemChanged As TextbausteinUIModel, ByVal keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, ByVal dataField As String, ByVal value As Object)
                                              Try
                                                  ' The row is found with the Nummer from the item's
                                                  ' primary key collection. dataField is used as the
                                                  ' column name, so it must name a table column such
                                                  ' as Kuerzel, not the property Kürzel.
                                                  Dim dtRow As Belletra.Basis.tblTextbausteine.tblTextBausteineRow = _TexteTable.FindByNummer(CInt(keys("Nummer").PropertyValue))
                                                  dtRow.BeginEdit()
                                                  dtRow(dataField) = value
                                                  dtRow.EndEdit()
                                              Catch ex As Exception

                                              End Try
                                          End Sub

        TexteList = texteList

    End Sub

    Public Function Unload_VorgabewerteSaveValues(ByVal currentDataGrid As DataGrid) As Boolean
        If (_TexteAdapter IsNot Nothing AndAlso CurrentText IsNot Nothing) Then
            ' Committing the grid edit first moves a value that is still being typed into the
            ' model before the model is validated and saved.
            currentDataGrid.CommitEdit()

            ' Only the current text is validated; if it fails, False is returned and nothing is
            ' written. With no current text, the method returns True without calling Update.
            If (CurrentText.RunValidateModel()) Then
                _TexteAdapter.Update(_TexteTable)
            Else
                Return False
            End If
        End If
        Return True
    End Function

    Private _TexteList As TextbausteinUIModelCollection
    Public Property TexteList() As TextbausteinUIModelCollection
        Get
            Return _TexteList
        End Get
        Set(ByVal value As TextbausteinUIModelCollection)
            If (Me._TexteList IsNot value) Then
                SetAndNotify(Me._TexteList, value, Function() Me.TexteList)
            End If
        End Set
    End Property


    Private _CurrentText As TextbausteinUIModel
    Public Property CurrentText() As TextbausteinUIModel
        Get
            Return _CurrentText
        End Get
        Set(ByVal value As TextbausteinUIModel)
            If (Me._CurrentText IsNot value) Then
                SetAndNotify(Me._CurrentText, value, Function() Me.CurrentText)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set to True only when TexteSelectedItem refuses to move away from an invalid current text;
    ''' this class does not clear it.
    ''' </summary>
    Public Property TexteCancelSelectedChanged As Boolean

    Private _TexteSelectedItem As TextbausteinUIModel
    Public Property TexteSelectedItem() As TextbausteinUIModel
        Get
            Return _TexteSelectedItem
        End Get
        Set(ByVal value As TextbausteinUIModel)
            If (value IsNot Nothing) Then
                ' Example: the current text has an empty Kürzel and the user clicks another row.
                ' Validation fails, CurrentText stays on the invalid item and the cancel flag is
                ' raised.
                If (CurrentText IsNot Nothing AndAlso CurrentText IsNot value AndAlso CurrentText.RunValidateModel() = False) Then
                    TexteCancelSelectedChanged = True
                Else
                    CurrentText = value
                End If
            Else
                CurrentText = Nothing
            End If

            If (Me._TexteSelectedItem IsNot value) Then
                SetAndNotify(Me._TexteSelectedItem, value, Function() Me.TexteSelectedItem)
            End If
        End Set
    End Property

    Private _CmdAdd As UiDelegateCommand
    Public ReadOnly Property CmdAdd() As ICommand
        Get
            If (DesignerProperties.GetIsInDesignMode(New DependencyObject())) Then
                Return Nothing
            End If
            If (_CmdAdd Is Nothing) Then
                _CmdAdd = New UiDelegateCommand(
                   Sub(ByVal A As Object)
                       ' Nummer stays 0 here; the Kürzel is the next free code from GetNewKürzel.
                       Dim newTex As New TextbausteinUIModel With
                       {
                           .EvrovanUIModelList = TexteList,
                           .Kürzel = TexteList.GetNewKürzel,
                           .Bezeichnung = "",
                           .Text = ""
                       }
                       TexteList.Add(newTex)
                       ' Selecting through the property runs the same validation check as a user
                       ' click, so an invalid previous text keeps CurrentText where it was.
                       TexteSelectedItem = newTex
                   End Sub)
            End If
            Return _CmdAdd
        End Get
    End Property

    Private _CmdRemove As UiDelegateCommand
    Public ReadOnly Property CmdRemove() As ICommand
        Get
            If (DesignerProperties.GetIsInDesignMode(New DependencyObject())) Then
                Return Nothing
            End If
            If (_CmdRemove Is Nothing) Then
                _CmdRemove = New UiDelegateCommand(
                    Sub(ByVal A As Object)
                        ' CType turns Nothing into Nothing, which skips the refresh. Any argument
                        ' that is not a BelletraDataGrid throws InvalidCastException.
                        Dim currentDataGrid As EvrovanDataGrid = CType(A, EvrovanDataGrid)
                        If (TexteSelectedItem Is Nothing) Then
                            MsgBox("Sie müssen einen Datensatz auswählen!", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Belletra Programmeinstellungen - Hinweis")
                            Exit Sub
                        End If

                        ' The question shows Kürzel and Bezeichnung with No as the default button,
                        ' so a plain Enter keeps the text.
                        Dim result As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Soll der Text '" & Trim(UtilString.NZ(Me.TexteSelectedItem.Kürzel)) & "-" & UtilString.NZ(Me.TexteSelectedItem.Bezeichnung) & "' gelöscht werden?",
                                                            EvrovanMsgBoxStyle.PictureInformation Or EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo,
                                                            "Löschen", "Nicht löschen", "ProgEinstellungen", "TextLöschen", "Text löschen Frage")
                        If (result = EvrovanMsgBoxResult.EvrovanYes) Then
                            ' The ItemDeleted handler reacts to this removal by marking the
                            ' DataTable row deleted. A grid that was passed in is then committed
                            ' and refreshed.
                            TexteList.Remove(TexteSelectedItem)
                            If (currentDataGrid IsNot Nothing) Then
                                currentDataGrid.CommitAndRefresh()
                            End If
                        End If
                    End Sub)
            End If
            Return _CmdRemove
        End Get
    End Property


End Class

''' <summary>
''' One text block as shown in the grid; the attributes map each property to its column and declare
''' its limits.
''' </summary>
Public Class TextbausteinUIModel
    Inherits EvrovanUIModelBase

    ''' <summary>
    ''' Nummer is the primary key; the ItemChanged and ItemDeleted handlers use its value to find
    ''' the row.
    ''' </summary>
    <EvrovanUIModel(DataField:="Nummer", PrimaryKey:=True, UniqueField:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property Nummer() As Integer

    ''' <summary>
    ''' The property Kürzel maps to the column Kuerzel; it is required and holds at most four
    ''' characters.
    ''' </summary>
    <EvrovanUIModel(DataField:="Kuerzel", NullAllowed:=False, EmptyStringAllowed:=False, MaxStringLength:=4)>
    Public Property Kürzel() As String

    <EvrovanUIModel(DataField:="Bezeichnung", MaxStringLength:=30, NullAllowed:=True, EmptyStringAllowed:=True)>
    Public Property Bezeichnung() As String

    <EvrovanUIModel()>
    Public Property Text() As String

End Class

Public Class TextbausteinUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of TextbausteinUIModel)


    Public Property Kennung() As Byte

    ''' <summary>
    ''' Takes the largest integer that UtilString.Num1 returns for the existing Kürzel values and
    ''' adds one. Example: a highest value of 7 becomes 8, formatted as 08; with no items the result
    ''' is built from 1, giving 01.
    ''' </summary>
    Public Function GetNewKürzel() As String
        Dim höchsterKürzel As Integer = 0
        For Each txtBaust As TextbausteinUIModel In Items
            If (txtBaust IsNot Nothing) Then
                Dim curTxtKürzel As Integer = CInt(UtilString.Num1(txtBaust.Kürzel))
                If (curTxtKürzel > höchsterKürzel) Then höchsterKürzel = curTxtKürzel
            End If
        Next
        höchsterKürzel += 1
        ' The ##00 format pads to two digits but lets larger numbers grow, so 100 stays 100; the
        ' result then passes through UtilString.NZLeft with 5.
        Return UtilString.NZLeft(String.Format("{0:##00}", höchsterKürzel), 5)
    End Function

End Class
