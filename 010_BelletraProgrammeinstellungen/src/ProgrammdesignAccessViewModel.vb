' Shows the stored colour and font design templates in a WPF settings view and writes edits back
' to the Vorgabe_Design table through a typed table adapter. The constructor loads every template
' into a bindable list. Choosing a list entry reloads that one row into dtVorgabeDesignTable and
' copies its columns into the colour and font properties. Each property setter then writes its
' value back into that row in memory. The create and delete commands save to the database at once,
' and Unload_VorgabewerteSaveValues saves any other pending row edits.
Imports System.Windows.Input
Imports System.Windows.Media
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Belletra.Basis.tblVorgabe_Design
Imports Belletra.Basis.tblVorgabe_DesignTableAdapters
Imports Quatero.Basis.WPF

#Region "Vorgabewerte Design Namespace"
Public Class ProgrammdesignAccessViewModel
    Inherits ViewModelNotifyPropertyChanged


    ''' <summary>
    ''' Created on first need in New or LoadVorgabeDesign and reused for every load and Update call.
    ''' </summary>
    Private objVorgabe_DesignAdapter As Vorgabe_DesignTableAdapter
    ''' <summary>
    ''' Holds all rows after New, but only the selected template's row after each LoadVorgabeDesign.
    ''' EditRowForDataTable, the commands and the final save all act on whatever table is current.
    ''' </summary>
    Private dtVorgabeDesignTable As Vorgabe_DesignDataTable

#Region "Controls Design-Details"

    ''' <summary>
    ''' Observable list of templates bound to the view; GetNewID finds the next free ID from the
    ''' items already in it.
    ''' </summary>
    Public Class DesignvorlageCollection
        Inherits EvrovanUIModelBaseObservableCollection(Of DesignVorlageObjekt)

        ''' <summary>
        ''' Parses each item's ID with UtilString.Num1, keeps the largest value and returns it plus
        ''' one. Nothing items are skipped.
        ''' </summary>
        Public Function GetNewID() As String

            Dim maxID As Integer = 0
            For Each vorlage In Me.Items
                If vorlage IsNot Nothing Then
                    Dim zaehler As Integer = UtilString.Num1(vorlage.ID)
                    If zaehler > maxID Then maxID = zaehler
                End If
            Next
            ' For IDs 1, 2 and 5 the loop ends with maxID = 5, so 6 is returned. An empty list
            ' gives 1, so a new ID is never below 1.
            maxID += 1

            Return maxID

        End Function
    End Class

    ''' <summary>
    ''' One list entry: the template's ID and display name, copied from a Vorgabe_Design row.
    ''' </summary>
    Public Class DesignVorlageObjekt
        Inherits EvrovanUIModelBase

        Property ID As Integer
        Property Name As String

    End Class

#End Region


    ''' <summary>
    ''' Builds the template list from every stored row. Design values are not loaded here; they are
    ''' loaded only when SelectedDesignVorlage is set.
    ''' </summary>
    Public Sub New()

        If objVorgabe_DesignAdapter Is Nothing Then objVorgabe_DesignAdapter = New Vorgabe_DesignTableAdapter
        ' GetData fills the table with all rows, so the loop below creates one list entry per
        ' stored template.
        dtVorgabeDesignTable = objVorgabe_DesignAdapter.GetData

        Dim DesignvorlageListLocal As New DesignvorlageCollection
        For Each rowItem As Vorgabe_DesignRow In dtVorgabeDesignTable.Rows
            Dim designItem As New DesignVorlageObjekt
            With designItem
                ' Each item gets a reference to the collection it belongs to before it is added.
                .EvrovanUIModelList = DesignvorlageListLocal
                .ID = rowItem.ID
                .Name = rowItem.Name
            End With


            DesignvorlageListLocal.Add(designItem)
        Next
        ' Runs when the collection reports a change to an item. The new value is written into the
        ' Name column of the selected template's row, whatever dataField changed, and exceptions
        ' are swallowed.
        AddHandler DesignvorlageListLocal.ItemChanged, Sub(itemChanged As DesignVorlageObjekt, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                                           Try

                                                               MsgBox("Das wars")

                                                               EditRowForDataTable("Name", value)
                                                           Catch ex As Exception

                                                           End Try
                                                       End Sub


        ' Assigned only after the list is fully built and the handler attached, so the view gets a
        ' single change notification for the finished list.
        DesignvorlageList = DesignvorlageListLocal

    End Sub


    ''' <summary>
    ''' Loads one template by ID and pushes its columns through the property setters. Those setters
    ''' call EditRowForDataTable, so the reloaded row is rewritten with the same values after
    ''' conversion.
    ''' </summary>
    Public Sub LoadVorgabeDesign(ID As Integer)

        If objVorgabe_DesignAdapter Is Nothing Then objVorgabe_DesignAdapter = New Vorgabe_DesignTableAdapter
        ' Replaces the table with the result for this ID only. Later FindByID calls can see no
        ' other template.
        dtVorgabeDesignTable = objVorgabe_DesignAdapter.GetDataByID(ID)


        ' If no row exists, as happens right after a new ID is chosen in the create command, every
        ' property keeps its previous value.
        If dtVorgabeDesignTable.Rows.Count > 0 Then

            Dim dtRowVorgabeDesginItem As Vorgabe_DesignRow = dtVorgabeDesignTable.Rows(0)

            ButtonHintergrundVon = ConvertWin32ColorValue(dtRowVorgabeDesginItem.ButtonfarbeVon)

            ButtonHintergrundBis = ConvertWin32ColorValue(dtRowVorgabeDesginItem.ButtonfarbeBis)

            ButtonAuswahlVon = ConvertWin32ColorValue(dtRowVorgabeDesginItem.ButtonAuswahlVon)

            ButtonAuswahlBis = ConvertWin32ColorValue(dtRowVorgabeDesginItem.ButtonAuswahlBis)

            ButtonRahmen = ConvertWin32ColorValue(dtRowVorgabeDesginItem.ButtonRahmen)

            ButtonFocus = ConvertWin32ColorValue(dtRowVorgabeDesginItem.ButtonFocus)


            ButtonSchrift = ConvertWin32ColorValue(dtRowVorgabeDesginItem.ButtonSchrift)

            FormularHintergrund = ConvertWin32ColorValue(dtRowVorgabeDesginItem.Hintergrund)

            LabelHintergrund = ConvertWin32ColorValue(dtRowVorgabeDesginItem.HintergrundLabel)

            SchriftFarbe = ConvertWin32ColorValue(dtRowVorgabeDesginItem.Schriftfarbe)

            ' The stored font name becomes a WPF FontFamily; its setter writes the name back as a
            ' string.
            Schriftart = New System.Windows.Media.FontFamily(dtRowVorgabeDesginItem.Schriftart)

            ' Entwurfsvorlage kann nicht bearbeitet werden
            If ID = 1 Then
                EnabledControls = False
            Else
                EnabledControls = True
            End If

        End If

    End Sub


    ''' <summary>
    ''' Win32 colours are stored as BGR integers (0x00BBGGRR). For example, 255 becomes opaque red
    ''' A=255, R=255, G=0, B=0. The return type is Object, so callers get a boxed WPF Color.
    ''' </summary>
    Public Function ConvertWin32ColorValue(ColorValue As Integer)

        Dim color = System.Drawing.ColorTranslator.FromWin32(ColorValue)

        Return System.Windows.Media.Color.FromArgb(color.A, color.R, color.G, color.B)

    End Function

    ''' <summary>
    ''' Reverse of ConvertWin32ColorValue. ToWin32 ignores alpha, so a colour with A=128, R=255 is
    ''' stored as 255 and reads back fully opaque.
    ''' </summary>
    Public Function ConvertColorValue(value As System.Windows.Media.Color)

        Dim color = System.Drawing.Color.FromArgb(value.A, value.R, value.G, value.B)

        Return System.Drawing.ColorTranslator.ToWin32(color)

    End Function


#Region "Properties Programmdesign"


    ''' <summary>
    ''' Enables or disables the editing controls. It is False for template ID 1 and after a delete,
    ''' and True for other templates and after a create.
    ''' </summary>
    Public Property EnabledControls As Boolean
        Get
            Return _EnabledControls
        End Get
        Set(value As Boolean)
            If Not Equals(_EnabledControls, value) Then
                SetAndNotify(_EnabledControls, value, Function() EnabledControls)
            End If
        End Set
    End Property
    Private _EnabledControls As Boolean


    ''' <summary>
    ''' Every colour property below follows the same pattern. It changes only when the value
    ''' differs, notifies the view, then stores the Win32 integer in its matching column of the
    ''' selected row. The equality check stops reloads of an unchanged value from touching the row.
    ''' </summary>
    Public Property ButtonHintergrundVon As System.Windows.Media.Color
        Get
            Return _ButtonHintergrundVon
        End Get
        Set(value As System.Windows.Media.Color)
            If Not Equals(_ButtonHintergrundVon, value) Then
                SetAndNotify(_ButtonHintergrundVon, value, Function() ButtonHintergrundVon)
                EditRowForDataTable("ButtonfarbeVon", ConvertColorValue(value))
            End If
        End Set
    End Property
    Private _ButtonHintergrundVon As System.Windows.Media.Color


    Public Property ButtonHintergrundBis As System.Windows.Media.Color
        Get
            Return _ButtonHintergrundBis
        End Get
        Set(value As System.Windows.Media.Color)
            If Not Equals(_ButtonHintergrundBis, value) Then
                SetAndNotify(_ButtonHintergrundBis, value, Function() ButtonHintergrundBis)
                EditRowForDataTable("ButtonfarbeBis", ConvertColorValue(value))
            End If
        End Set
    End Property
    Private _ButtonHintergrundBis As System.Windows.Media.Color


    Public Property ButtonAuswahlVon As System.Windows.Media.Color
        Get
            Return _ButtonAuswahlVon
        End Get
        Set(value As System.Windows.Media.Color)
            If Not Equals(_ButtonAuswahlVon, value) Then
                SetAndNotify(_ButtonAuswahlVon, value, Function() ButtonAuswahlVon)
                EditRowForDataTable("ButtonAuswahlVon", ConvertColorValue(value))
            End If
        End Set
    End Property
    Private _ButtonAuswahlVon As System.Windows.Media.Color

    Public Property ButtonAuswahlBis As System.Windows.Media.Color
        Get
            Return _ButtonAuswahlBis
        End Get
        Set(value As System.Windows.Media.Color)
            If Not Equals(_ButtonAuswahlBis, value) Then
                SetAndNotify(_ButtonAuswahlBis, value, Function() ButtonAuswahlBis)
                EditRowForDataTable("ButtonAuswahlBis", ConvertColorValue(value))
            End If
        End Set
    End Property
    Private _ButtonAuswahlBis As System.Windows.Media.Color


    Public Property ButtonRahmen As System.Windows.Media.Color
        Get
            Return _ButtonRahmen
        End Get
        Set(value As System.Windows.Media.Color)
            If Not Equals(_ButtonRahmen, value) Then
                SetAndNotify(_ButtonRahmen, value, Function() ButtonRahmen)
                EditRowForDataTable("ButtonRahmen", ConvertColorValue(value))
            End If
        End Set
    End Property
    Private _ButtonRahmen As System.Windows.Media.Color
    Public Property ButtonFocus As System.Windows.Media.Color
        Get
            Return _ButtonFocus
        End Get
        Set(value As System.Windows.Media.Color)
            If Not Equals(_ButtonFocus, value) Then
                SetAndNotify(_ButtonFocus, value, Function() ButtonFocus)
                EditRowForDataTable("ButtonFocus", ConvertColorValue(value))
            End If
        End Set
    End Property
    Private _ButtonFocus As System.Windows.Media.Color

    Public Property ButtonSchrift As System.Windows.Media.Color
        Get
            Return _ButtonSchrift
        End Get
        Set(value As System.Windows.Media.Color)
            If Not Equals(_ButtonSchrift, value) Then
                SetAndNotify(_ButtonSchrift, value, Function() ButtonSchrift)
                EditRowForDataTable("ButtonSchrift", ConvertColorValue(value))
                ' Keeps the preview text in step with the colour. WPF Color.ToString yields
                ' "#AARRGGBB", e.g. "#FFFF0000" for opaque red.
                ButtonSchriftVorschau = ButtonSchrift.ToString
            End If
        End Set
    End Property
    Private _ButtonSchrift As System.Windows.Media.Color

    Public Property FormularHintergrund As System.Windows.Media.Color
        Get
            Return _FormularHintergrund
        End Get
        Set(value As System.Windows.Media.Color)
            If Not Equals(_FormularHintergrund, value) Then
                SetAndNotify(_FormularHintergrund, value, Function() FormularHintergrund)
                ' Preview text is updated before the row edit, but both use the same new value, so
                ' the order does not matter.
                FormularHintergrundVorschau = FormularHintergrund.ToString
                EditRowForDataTable("Hintergrund", ConvertColorValue(value))

            End If
        End Set
    End Property
    Private _FormularHintergrund As System.Windows.Media.Color


    Public Property LabelHintergrund As System.Windows.Media.Color
        Get
            Return _LabelHintergrund
        End Get
        Set(value As System.Windows.Media.Color)
            If Not Equals(_LabelHintergrund, value) Then
                SetAndNotify(_LabelHintergrund, value, Function() LabelHintergrund)
                LabelHintergrundVorschau = LabelHintergrund.ToString
                EditRowForDataTable("HintergrundLabel", ConvertColorValue(value))
            End If
        End Set
    End Property
    Private _LabelHintergrund As System.Windows.Media.Color

    Public Property SchriftFarbe As System.Windows.Media.Color
        Get
            Return _SchriftFarbe
        End Get
        Set(value As System.Windows.Media.Color)
            If Not Equals(_SchriftFarbe, value) Then
                SetAndNotify(_SchriftFarbe, value, Function() SchriftFarbe)
                SchriftFarbeVorschau = SchriftFarbe.ToString
                EditRowForDataTable("Schriftfarbe", ConvertColorValue(value))
            End If
        End Set
    End Property
    Private _SchriftFarbe As System.Windows.Media.Color

    ''' <summary>
    ''' FontFamily compares by the family it names, so setting an equal family does not touch the
    ''' row.
    ''' </summary>
    Public Property Schriftart As System.Windows.Media.FontFamily
        Get
            Return _Schriftart
        End Get
        Set(value As System.Windows.Media.FontFamily)
            If Not Equals(_Schriftart, value) Then
                SetAndNotify(_Schriftart, value, Function() Schriftart)
                ' Stores the family name as text in the Schriftart column, the same form
                ' LoadVorgabeDesign reads back.
                EditRowForDataTable("Schriftart", value.ToString)
            End If
        End Set
    End Property
    Private _Schriftart As System.Windows.Media.FontFamily


    ''' <summary>
    ''' The four preview strings are set only by the colour setters above. Each stays Nothing until
    ''' its colour first changes.
    ''' </summary>
    Public Property SchriftFarbeVorschau As String
        Get
            Return _SchriftFarbeVorschau
        End Get
        Set(value As String)
            If Not Equals(_SchriftFarbeVorschau, value) Then
                SetAndNotify(_SchriftFarbeVorschau, value, Function() SchriftFarbeVorschau)
            End If
        End Set
    End Property
    Private _SchriftFarbeVorschau As String

    Public Property FormularHintergrundVorschau As String
        Get
            Return _FormularHintergrundVorschau
        End Get
        Set(value As String)
            If Not Equals(_FormularHintergrundVorschau, value) Then
                SetAndNotify(_FormularHintergrundVorschau, value, Function() FormularHintergrundVorschau)
            End If
        End Set
    End Property
    Private _FormularHintergrundVorschau As String

    Public Property ButtonSchriftVorschau As String
        Get
            Return _ButtonSchriftVorschau
        End Get
        Set(value As String)
            If Not Equals(_ButtonSchriftVorschau, value) Then
                SetAndNotify(_ButtonSchriftVorschau, value, Function() ButtonSchriftVorschau)
            End If
        End Set
    End Property
    Private _ButtonSchriftVorschau As String

    Public Property LabelHintergrundVorschau As String
        Get
            Return _LabelHintergrundVorschau
        End Get
        Set(value As String)
            If Not Equals(_LabelHintergrundVorschau, value) Then
                SetAndNotify(_LabelHintergrundVorschau, value, Function() LabelHintergrundVorschau)
            End If
        End Set
    End Property
    Private _LabelHintergrundVorschau As String


    Public Property DesignvorlageList() As DesignvorlageCollection
        Get
            Return _DesignvorlageList
        End Get
        Set(value As DesignvorlageCollection)
            ' Compares by reference, so assigning the same collection instance causes no
            ' notification.
            If _DesignvorlageList Is value Then Return
            SetAndNotify(_DesignvorlageList, value, Function() DesignvorlageList)
        End Set
    End Property
    Private _DesignvorlageList As DesignvorlageCollection

    ''' <summary>
    ''' Setting a template reloads its design. Setting Nothing changes the selection but loads
    ''' nothing.
    ''' </summary>
    Public Property SelectedDesignVorlage() As DesignVorlageObjekt
        Get
            Return _SelectedDesignVorlage
        End Get
        Set(value As DesignVorlageObjekt)
            If Equals(_SelectedDesignVorlage, value) Then
            Else
                ' Notifies before loading so that EditRowForDataTable, which the reload triggers,
                ' already looks up the new template's ID.
                SetAndNotify(_SelectedDesignVorlage, value, Function() SelectedDesignVorlage)
                If value IsNot Nothing Then
                    LoadVorgabeDesign(value.ID)
                End If
            End If

        End Set
    End Property
    Private _SelectedDesignVorlage As DesignVorlageObjekt


    Public Property NeueVorlage As Boolean

#End Region

#Region "Commands Objektübersicht"


    ''' <summary>
    ''' Created lazily once. Executing it runs the routine that creates a new template and saves it
    ''' at once.
    ''' </summary>
    Public ReadOnly Property CmdDesignAnlegen As ICommand
        Get
            If _CmdDesignAnlegen Is Nothing Then _CmdDesignAnlegen = New UiDelegateCommand(Sub() CmdDesignAnlegen_CanExecute())

            Return _CmdDesignAnlegen
        End Get
    End Property
    Private _CmdDesignAnlegen As UiDelegateCommand


    ''' <summary>
    ''' Creates a new template from the colours currently shown and marks it as the only standard
    ''' template. It saves to the database at once, not at unload.
    ''' </summary>
    Private Sub CmdDesignAnlegen_CanExecute()

        ' GetNewID is called twice before the item is added, so both calls return the same number.
        ' With IDs 1 and 3 the item gets ID 4 and name "Designvorlage4".
        Dim newItem As New DesignVorlageObjekt With {.EvrovanUIModelList = DesignvorlageList, .ID = DesignvorlageList.GetNewID, .Name = "Designvorlage" & DesignvorlageList.GetNewID}
        DesignvorlageList.Add(newItem)

        ' Selecting the item runs LoadVorgabeDesign with an ID that has no stored row yet. The
        ' table becomes empty, and the properties keep the previous template's values.
        SelectedDesignVorlage = newItem
        NeueVorlage = True


        ' The row is built on the table that the selection just reloaded, so only this row is in
        ' it when Update runs.
        Dim NewRow As Vorgabe_DesignRow = DirectCast(dtVorgabeDesignTable.NewRow, Vorgabe_DesignRow)

        NewRow.ID = newItem.ID
        NewRow.Name = "Designvorlage" & newItem.ID
        NewRow.Fett = False
        NewRow.Kursiv = False
        NewRow.Unterstrichen = False
        NewRow.Standard = True
        ' Copies the colours still on screen from the previously selected template into the new
        ' row, converted back to Win32 integers.
        NewRow.ButtonfarbeVon = ConvertColorValue(ButtonHintergrundVon)
        NewRow.ButtonfarbeBis = ConvertColorValue(ButtonHintergrundBis)
        NewRow.ButtonAuswahlVon = ConvertColorValue(ButtonAuswahlVon)
        NewRow.ButtonAuswahlBis = ConvertColorValue(ButtonAuswahlBis)
        NewRow.ButtonRahmen = ConvertColorValue(ButtonRahmen)
        NewRow.ButtonFocus = ConvertColorValue(ButtonFocus)
        NewRow.ButtonSchrift = ConvertColorValue(ButtonSchrift)
        NewRow.Hintergrund = ConvertColorValue(FormularHintergrund)
        NewRow.HintergrundLabel = ConvertColorValue(LabelHintergrund)
        NewRow.Schriftfarbe = ConvertColorValue(SchriftFarbe)


        dtVorgabeDesignTable.AddVorgabe_DesignRow(NewRow)

        ' Inserts the new row into the database.
        objVorgabe_DesignAdapter.Update(dtVorgabeDesignTable)


        ' Clears the Standard flag on every other row, so the new row (Standard = True) is the
        ' only standard template. The ID is a number from GetNewID and is joined directly into the
        ' SQL text.
        Dim sql As String = "UPDATE Vorgabe_Design set Standard = 0" &
                            " where ID <> " & NewRow.ID


        SQLConnect.RunSql(sql, True, True, 30)

        ' IDs from GetNewID are at least 1, so the new template becomes editable.
        If NewRow.ID > 0 Then
            EnabledControls = True
        End If


    End Sub

    ''' <summary>
    ''' Created lazily once. Executing it asks for confirmation and then deletes the selected
    ''' template.
    ''' </summary>
    Public ReadOnly Property CmdDeisgnLöschen As ICommand
        Get
            If _CmdDesignLöschen Is Nothing Then _CmdDesignLöschen = New UiDelegateCommand(Sub() CmdDesignLöschen_CanExecute())

            Return _CmdDesignLöschen
        End Get
    End Property
    Private _CmdDesignLöschen As UiDelegateCommand


    ''' <summary>
    ''' Deletes the selected template after a Yes answer, then makes the first remaining list entry
    ''' the standard template. The database is updated at once. A template must be selected, and at
    ''' least one must remain in the list after removal.
    ''' </summary>
    Private Sub CmdDesignLöschen_CanExecute()
        If EvrovanMsgBox.Show("Soll die Vorlage '" & SelectedDesignVorlage.Name & "' gelöscht werden?",
                    EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, "Löschen", "Nicht löschen", "ProgEinstellungen", "VorlageLöschen", "Vorlage löschen Frage") = EvrovanMsgBoxResult.EvrovanYes Then

            ' Searches only the current table, which LoadVorgabeDesign left holding the selected
            ' template's row.
            Dim DeleteRow As Vorgabe_DesignRow = dtVorgabeDesignTable.FindByID(SelectedDesignVorlage.ID)
            If DeleteRow IsNot Nothing Then DeleteRow.Delete()

            DesignvorlageList.Remove(SelectedDesignVorlage)
            ' Sends the row deletion to the database. The entry was already removed from the list
            ' shown in the view.
            objVorgabe_DesignAdapter.Update(DeleteRow)

            'Standard für ersten Eintrag wieder setzen
            SelectedDesignVorlage = DesignvorlageList.Item(0)

            ' The selection change above reloaded the table with the first entry's row, so
            ' FindByID finds it there. That row is then flagged as standard and saved on its own.
            Dim EditStandardRow As Vorgabe_DesignRow = dtVorgabeDesignTable.FindByID(SelectedDesignVorlage.ID)
            EditStandardRow.Standard = True

            objVorgabe_DesignAdapter.Update(EditStandardRow)

            ' Editing stays disabled after a delete, whichever template is now selected.
            EnabledControls = False

        End If


    End Sub

    ''' <summary>
    ''' Created lazily once; executing it only shows a message box.
    ''' </summary>
    Public ReadOnly Property CmdVorlageAnlegen As ICommand
        Get
            If _CmdVorlageAnlegen Is Nothing Then _CmdVorlageAnlegen = New UiDelegateCommand(Sub() MsgBox("Das wars"))

            Return _CmdVorlageAnlegen
        End Get
    End Property
    Private _CmdVorlageAnlegen As UiDelegateCommand

#End Region

    ''' <summary>
    ''' Writes one column value into the selected template's row inside BeginEdit/EndEdit. The
    ''' change stays in memory until an adapter Update runs. If the current table has no row with
    ''' the selected ID, nothing happens. SelectedDesignVorlage must not be Nothing.
    ''' </summary>
    Public Sub EditRowForDataTable(dataField As String, value As Object)
        Dim editedRow = dtVorgabeDesignTable.FindByID(SelectedDesignVorlage.ID)
        If editedRow IsNot Nothing Then
            editedRow.BeginEdit()
            ' dataField must match a column name of Vorgabe_Design, such as "ButtonfarbeVon" or
            ' "Hintergrund".
            editedRow(dataField) = value
            editedRow.EndEdit()
        End If
    End Sub


    ''' <summary>
    ''' Saves every pending insert, edit and delete in the current table through the adapter. If no
    ''' adapter was created, nothing is saved. It always returns True, as Object.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues()

        If objVorgabe_DesignAdapter IsNot Nothing Then
            objVorgabe_DesignAdapter.Update(dtVorgabeDesignTable)
        End If

        Return True
    End Function

End Class
#End Region
