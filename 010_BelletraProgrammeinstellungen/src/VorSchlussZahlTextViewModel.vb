' View model for editing the texts of one Textart: LoadTexte reads the matching rows through a
' table adapter into a TextUIModelCollection. Handlers on that collection copy additions,
' deletions and field changes into the DataTable. Unload_VorgabewerteSaveValues writes the table
' back through the adapter, but only after the current text validates. Commands add, remove, edit
' in an external RTF editor and switch a text between RTF and plain text. Textart must be set
' before LoadTexte, because it is the filter for the query and the Kennung for new rows.
Imports Quatero.Basis.WPF
Imports Belletra.Basis.Commands
Imports Quatero.Basis
Imports System.ComponentModel
Imports Belletra.Basis.WPF.BelletraUIModelBaseGuiTypeExtensions
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Forms.EvrovanMsgBox
Imports Quatero.Basis.Datentypen.UtilString
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Belletra.Basis.tblVorSchlussTexte
Imports Quatero.Basis.Vorgaben
Imports System.Windows.Threading
Imports System.Windows
Imports Quatero.Basis.ComKlassen.EvrovanTextRTFEditorComCls

Public Class VorSchlussZahlTextViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' The view starts as Undefiniert until a caller sets Ansicht.
    ''' </summary>
    Private _Ansicht As VorSchlussZahlTextViewAnsicht = VorSchlussZahlTextViewAnsicht.Undefiniert

    Private _TexteTable As Belletra.Basis.tblVorSchlussTexte.VorSchlussTextDataTable
    Private _TexteAdapter As Belletra.Basis.tblVorSchlussTexteTableAdapters.VorSchlussTextTableAdapter
    Private _TexteList As TextUIModelCollection
    Private _CurrentText As TextUIModel
    Private _TexteSelectedItem As TextUIModel
    Private _CmdAdd As UiDelegateCommand
    Private _CmdRemove As UiDelegateCommand
    Private _CmdPlatzhalter As UiDelegateCommand
    Private _CmdOpenEditor As UiDelegateCommand
    Private _CmdToggleTextart As UiDelegateCommand
    Private _VorgabeInfoTextValue As String

    ''' <summary>
    ''' Each call replaces the adapter, the table and the list, so the handlers below are attached
    ''' only to the new list and act on the new table.
    ''' </summary>
    Public Sub LoadTexte()
        _TexteAdapter = New Basis.tblVorSchlussTexteTableAdapters.VorSchlussTextTableAdapter
        _TexteTable = _TexteAdapter.GetDataByKennung(CShort(Textart))
        ' The collection's Kennung decides the letter prefix that GetNewKürzel puts on new
        ' entries.
        Dim NewList = New TextUIModelCollection With {.Kennung = CShort(Textart)}
        For Each dbrow As VorSchlussTextRow In _TexteTable.Rows
            Dim itm As New TextUIModel With {
                    .EvrovanUIModelList = NewList,
                    .Kürzel = dbrow.Nummer,
                    .Kennung = dbrow.Kennung,
                    .Kurzbezeichnung = dbrow.Bezeichnung,
                    .Text = dbrow.Text,
                    .Standard = CByte(dbrow.Standard)
                }

            NewList.Add(itm)
        Next
        ' Mirrors a new item into the table as a new row with Standard False; the row reaches the
        ' database only on the next full Update. Any exception is caught, so the item stays in the
        ' list even if no row was added.
        AddHandler NewList.ItemAdded, Sub(newItem As TextUIModel)
                                          Try
                                              Dim rowNew As VorSchlussTextRow = _TexteTable.NewRow()
                                              rowNew.Nummer = newItem.Kürzel
                                              rowNew.Kennung = CByte(Textart)
                                              rowNew.Bezeichnung = newItem.Kurzbezeichnung
                                              rowNew.Text = newItem.Text
                                              rowNew.Standard = False

                                              _TexteTable.AddVorSchlussTextRow(rowNew)
                                          Catch ex As Exception
                                          End Try
                                      End Sub

        ' A deletion is written to the database at once through Update(rowDel), unlike additions
        ' and changes, which wait for the unload save.
        AddHandler NewList.ItemDeleted,
            Sub(deletedItem As TextUIModel)
                Dim rowDel As VorSchlussTextRow = _TexteTable.FindByNummerKennung(deletedItem.Kürzel, deletedItem.Kennung)
                If rowDel IsNot Nothing Then
                    rowDel.Delete()
                End If
                _TexteAdapter.Update(rowDel)
            End Sub


        ' The row is found by the key values passed in keys, and dataField is used as the column
        ' name, so it must name a column of the VorSchlussText table.
        AddHandler NewList.ItemChanged,
            Sub(itemChanged As TextUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                Try
                    Dim RowChanged As VorSchlussTextRow = _TexteTable.FindByNummerKennung(CStr(keys("Kürzel").PropertyValue),
                                                                                          CShort(keys("Kennung").PropertyValue))
                    RowChanged.BeginEdit()
                    RowChanged(dataField) = value
                    RowChanged.EndEdit()
                Catch ex As Exception

                End Try

            End Sub
        TexteList = NewList
        ' The info text shown in the view comes from the Vorgabe definition whose name is the
        ' Textart's enum name.
        Dim vorgabeDef = VorgabeDefinition.GetDefinition(
            Textart.ToString(),
            VorgabeType.GlobalValue,
            Registry.RegistrySection.Standard
        )
        VorgabeInfoTextValue = vorgabeDef.VorgabeInfoText

    End Sub

    ''' <summary>
    ''' Returns False to keep the view open when the current text fails validation. It returns True
    ''' without saving when nothing is loaded or no text is selected.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean
        If _TexteAdapter IsNot Nothing AndAlso
            CurrentText IsNot Nothing Then
            ' Commits the grid's pending edit first, so the last typed cell reaches the model
            ' before validation and saving.
            currentDataGrid.CommitEdit()
            If CurrentText.RunValidateModel Then
                _TexteAdapter.Update(_TexteTable)
            Else
                Return False
            End If
        End If
        Return True
    End Function

    Public ReadOnly Property CmdAdd As ICommand
        Get
            ' In the designer no command is built, so bindings get Nothing.
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New System.Windows.DependencyObject) Then
                Return Nothing
            Else
                ' Each command is created once and then reused on every later read.
                If _CmdAdd Is Nothing Then
                    _CmdAdd = New UiDelegateCommand(
                        Sub(o)
                            Dim NewItem As TextUIModel
                            ' The new entry gets the next free Kürzel and the current Textart as
                            ' its Kennung; selecting it afterwards makes it the current text, but
                            ' only if the previous one validates.
                            NewItem = New TextUIModel() With {
                                .EvrovanUIModelList = TexteList,
                                .Kürzel = TexteList.GetNewKürzel(),
                                .Kennung = CByte(Textart),
                                .Kurzbezeichnung = "",
                                .Text = "",
                                .Standard = 0
                            }
                            TexteList.Add(NewItem)
                            TexteSelectedItem = NewItem
                        End Sub
                    )
                End If
                Return _CmdAdd
            End If
        End Get
    End Property

    Public ReadOnly Property CmdRemove As ICommand
        Get
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New System.Windows.DependencyObject) Then
                Return Nothing
            Else
                If _CmdRemove Is Nothing Then
                    _CmdRemove = New UiDelegateCommand(
                        Sub(curDataGrid As EvrovanDataGrid)
                            If TexteSelectedItem Is Nothing Then
                                MsgBox("Sie müssen einen Datensatz auswählen!",
                                vbOKOnly Or vbInformation, "Belletra Programmeinstellungen - Hinweis")
                                Return
                            End If

                            ' The question defaults to No, so an accidental Enter does not delete.
                            Dim erg As EvrovanMsgBoxResult =
                                EvrovanMsgBox.Show("Soll der Text '" & Trim(NZ(TexteSelectedItem.Kürzel)) & "-" & NZ(TexteSelectedItem.Kurzbezeichnung) & "' gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, "Löschen", "Nicht löschen",
                                                             "ProgEinstellungen", "TextLöschen", "Text löschen Frage")
                            If erg = EvrovanMsgBoxResult.EvrovanYes Then
                                TexteList.Remove(TexteSelectedItem)
                                If curDataGrid IsNot Nothing Then curDataGrid.CommitAndRefresh()
                            End If
                        End Sub
                    )
                End If
                Return _CmdRemove
            End If
        End Get
    End Property

    Public ReadOnly Property CmdOpenEditor As ICommand
        Get
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New System.Windows.DependencyObject) Then
                Return Nothing
            Else
                If _CmdOpenEditor Is Nothing Then
                    _CmdOpenEditor = New UiDelegateCommand(
                        Sub(txtText As EvrovanTextBox)
                            If CurrentText IsNot Nothing Then
                                Dim editor As New EvrovanTextRTFEditor()


                                ' The editor hands back the edited text through this callback.
                                ' BeginInvoke runs the assignment on the text box's dispatcher.
                                ' Me.CurrentText is read when the queued code runs, so the text
                                ' goes to whichever item is current at that moment.
                                Dim setCurrentText As DelTextRTFEditorSetTextCallback =
                                    Sub(Text As String)
                                        txtText.Dispatcher.BeginInvoke(
                                            Sub()
                                                Me.CurrentText.Text = Text
                                                ' The edited text may have changed between RTF and
                                                ' plain, so both box visibilities are refreshed.
                                                ToggleTextVisiblity()
                                            End Sub)
                                    End Sub


                                editor.EditorSetTextCallback = setCurrentText
                                editor.OpenEditor(CurrentText.Text)
                            End If
                        End Sub
                    )
                End If
                Return _CmdOpenEditor
            End If
        End Get
    End Property

    Public ReadOnly Property CmdToggleTextart As ICommand
        Get
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New System.Windows.DependencyObject) Then
                Return Nothing
            Else
                If _CmdToggleTextart Is Nothing Then
                    _CmdToggleTextart = New UiDelegateCommand(
                        Sub(Text As String)
                            If CurrentText IsNot Nothing Then
                                ' The command parameter is converted, not CurrentText.Text. RTF
                                ' becomes plain text and anything else becomes RTF, so each call
                                ' switches the format.
                                If IsRTFText(Text) Then
                                    CurrentText.Text = RTF2ASCII(Text)
                                Else
                                    CurrentText.Text = ANSI2RTF(Text)
                                End If
                                ToggleTextVisiblity()
                            End If
                        End Sub
                    )
                End If
                Return _CmdToggleTextart
            End If
        End Get
    End Property
    ''' <summary>
    ''' Aufrufen um die Sichtbarkeit der Textart zum aktuellen Text umzuschalten
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ToggleTextVisiblity()
        ' Both visibilities depend on CurrentText.Text, so bindings must be told whenever the text
        ' or the current item changes.
        Notify(Function() Me.ASCIIBoxVisibility)
        Notify(Function() Me.RTFBoxVisibility)
    End Sub

    Public Property Ansicht As VorSchlussZahlTextViewAnsicht
        Get
            Return _Ansicht
        End Get
        Set(value As VorSchlussZahlTextViewAnsicht)
            If Not Object.Equals(_Ansicht, value) Then
                SetAndNotify(_Ansicht, value, Function() Me.Ansicht)
            End If
        End Set
    End Property

    Public Property VorgabeInfoTextValue As String
        Get
            Return _VorgabeInfoTextValue
        End Get
        Set(ByVal Value As String)
            If Not Object.Equals(_VorgabeInfoTextValue, Value) Then
                SetAndNotify(_VorgabeInfoTextValue, Value, Function() Me.VorgabeInfoTextValue)
            End If
        End Set
    End Property

    Public Property Textart As VorSchlussZahlTextartViewAnsicht
        Set(value As VorSchlussZahlTextartViewAnsicht)
            ' Unlike the other setters, this one has no equality check before SetAndNotify.
            SetAndNotify(_Textart, value, Function() Textart)
        End Set
        Get
            Return _Textart
        End Get
    End Property
    Dim _Textart As VorSchlussZahlTextartViewAnsicht


    ''' <summary>
    ''' Set to True when a selection change is refused because the current text is invalid; nothing
    ''' in this class resets it.
    ''' </summary>
    Public Property TexteCancelSelectedChanged As Boolean


    Public Property TexteSelectedItem As TextUIModel
        Get
            Return _TexteSelectedItem
        End Get
        Set(ByVal value As TextUIModel)
            ' Moving away from a current text that fails validation keeps CurrentText and sets the
            ' cancel flag. _TexteSelectedItem is still updated below, so the two can differ.
            ' Example: A is current and invalid, the user picks B; CurrentText stays A,
            ' TexteSelectedItem becomes B.
            If value IsNot Nothing Then
                If CurrentText IsNot Nothing AndAlso
                    Not CurrentText Is value AndAlso
                    Not CurrentText.RunValidateModel Then
                    TexteCancelSelectedChanged = True
                Else
                    CurrentText = value
                End If
            Else
                ' Clearing the selection clears CurrentText without any validation.
                CurrentText = Nothing
            End If
            If Not _TexteSelectedItem Is value Then
                SetAndNotify(_TexteSelectedItem, value, Function() Me.TexteSelectedItem)

            End If
        End Set
    End Property

    Public Property TexteList As TextUIModelCollection
        Get
            Return _TexteList
        End Get
        Set(value As TextUIModelCollection)
            If _TexteList IsNot value Then
                SetAndNotify(_TexteList, value, Function() Me.TexteList)
            End If
        End Set
    End Property

    Public Property CurrentText As TextUIModel
        Get
            Return _CurrentText
        End Get
        Set(value As TextUIModel)
            ' Changing the current item also refreshes the box visibilities, since the new text
            ' may be RTF or plain.
            If _CurrentText IsNot value Then
                SetAndNotify(_CurrentText, value, Function() Me.CurrentText)
                ToggleTextVisiblity()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shown when no text is selected or the text is not RTF.
    ''' </summary>
    Public ReadOnly Property ASCIIBoxVisibility As Visibility
        Get
            Return If(CurrentText Is Nothing OrElse
                  Not IsRTFText(CurrentText.Text),
                  Visibility.Visible, Visibility.Collapsed)
        End Get
    End Property
    ''' <summary>
    ''' The exact opposite of ASCIIBoxVisibility, so exactly one box is visible; with no current
    ''' text the plain box is shown.
    ''' </summary>
    Public ReadOnly Property RTFBoxVisibility As Visibility
        Get
            Return If(CurrentText Is Nothing OrElse
                  Not IsRTFText(CurrentText.Text),
                  Visibility.Collapsed, Visibility.Visible)
        End Get
    End Property


End Class
