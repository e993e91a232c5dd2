' Lets the user pick a design template and edit its colours, keeping the template list and an
' in-memory Vorgabe_Design table in step until the table adapter writes it back. The constructor
' fills the table and the list from the adapter. Selecting a template reloads the table with only
' that row and pushes its stored colours into the colour properties. The button colour setters
' write each change back into the selected row, and the commands add or delete rows there.
' Unload_VorgabewerteSaveValues then sends whatever the table holds at that moment to the
' database.
Imports Quatero.Basis
Imports Belletra.Basis.tblVorgabeTableAdapters
Imports System.ComponentModel
Imports System.Windows.Data
Imports System.Windows.Markup
Imports System
Imports Quatero.Basis.Datentypen.UtilDate
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten
Imports Quatero.Adressen.Daten
Imports Quatero.Adressen.Logik
Imports Quatero.DataSets
Imports Quatero.Jahreserfassung
Imports System.Windows.Media
Imports Quatero.Basis.forms

'Designvorlagen ...

Public Class ProgrammdesignViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged


#Region "Field"
    ''' <summary>
    ''' Created lazily in the constructor or in LoadVorgabeDesign, and shared by loading and saving;
    ''' saving is skipped while it is Nothing.
    ''' </summary>
    Dim objVorgabe_DesignAdapter As tblVorgabe_DesignTableAdapters.Vorgabe_DesignTableAdapter
    ''' <summary>
    ''' Working copy of the template rows: first all rows, then after each selection only the row
    ''' fetched by ID. New rows, edits and deletions all go into whichever table is held here.
    ''' </summary>
    Dim dtVorgabeDesignTable As tblVorgabe_Design.Vorgabe_DesignDataTable
#End Region

#Region " Klasse Designvorlagen"
    Public Sub New()
        ' The adapter is only created if missing, so the same instance serves every later load and
        ' the final Update.
        If IsNothing(objVorgabe_DesignAdapter) Then
            objVorgabe_DesignAdapter = New tblVorgabe_DesignTableAdapters.Vorgabe_DesignTableAdapter
        End If
        dtVorgabeDesignTable = objVorgabe_DesignAdapter.GetData()

        ' Each template object gets a reference back to this list through EvrovanUIModelList
        ' before it is added.
        Dim _objDesignvorlageList As New DesignvorlageCollection
        Dim obj As DesignVorlageObjekt
        For Each rowDesignvorlage As tblVorgabe_Design.Vorgabe_DesignRow In dtVorgabeDesignTable.Rows
            obj = New DesignVorlageObjekt With {
                       .EvrovanUIModelList = _objDesignvorlageList,
                       .ID = rowDesignvorlage.ID,
                       .Name = rowDesignvorlage.Name
                    }
            _objDesignvorlageList.Add(obj)
        Next

        ' Every item change is routed to EditRowForDataTable for the template currently selected.
        ' Any exception inside the handler is caught, so a failed edit leaves the list change in
        ' place.
        AddHandler _objDesignvorlageList.ItemChanged, _
   New Quatero.Basis.WPF.EvrovanUIModelBaseObservableCollection(Of DesignVorlageObjekt).ItemChangedEventHandler _
       (Sub(itemChanged As DesignVorlageObjekt, keys As Quatero.Basis.WPF.EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
            Try
                MsgBox("Das wars")

                EditRowForDataTable("Name", value)
            Catch ex As Exception

            End Try

        End Sub)

        ' Assigned last, so the binding sees a list that is already filled and has its handler
        ' attached.
        Me.DesignvorlageList = _objDesignvorlageList

    End Sub

    ''' <summary>
    ''' Takes the ID of the chosen template, fetches just that row and copies its colour columns
    ''' into the bound properties. If no row matches, the colour properties keep their previous
    ''' values.
    ''' </summary>
    Public Sub LoadVorgabeDesign(ID As Integer)
        If IsNothing(objVorgabe_DesignAdapter) Then
            objVorgabe_DesignAdapter = New tblVorgabe_DesignTableAdapters.Vorgabe_DesignTableAdapter
        End If
        ' This replaces the whole working table, so Unload_VorgabewerteSaveValues afterwards only
        ' writes rows held in this new table.
        dtVorgabeDesignTable = objVorgabe_DesignAdapter.GetDataByID(ID)

        If dtVorgabeDesignTable.Rows.Count > 0 Then
            Dim rowDesign As tblVorgabe_Design.Vorgabe_DesignRow = dtVorgabeDesignTable.Rows(0)

            ' Each setter below also calls EditRowForDataTable, so the freshly loaded row receives
            ' the same values it was read from.
            ButtonHintergrundVon = ConvertWin32ColorValue(rowDesign.ButtonfarbeVon)
            ButtonHintergrundBis = ConvertWin32ColorValue(rowDesign.ButtonfarbeBis)
            ButtonAuswahlVon = ConvertWin32ColorValue(rowDesign.ButtonAuswahlVon)
            ButtonAuswahlBis = ConvertWin32ColorValue(rowDesign.ButtonAuswahlBis)
            ButtonRahmen = ConvertWin32ColorValue(rowDesign.ButtonRahmen)
            ButtonFocus = ConvertWin32ColorValue(rowDesign.ButtonFocus)
            ButtonSchrift = ConvertWin32ColorValue(rowDesign.ButtonSchrift)
            FormularHintergrund = ConvertWin32ColorValue(rowDesign.Hintergrund)
            LabelHintergrund = ConvertWin32ColorValue(rowDesign.HintergrundLabel)
            SchriftFarbe = ConvertWin32ColorValue(rowDesign.Schriftfarbe)

            ' The template with ID 1 turns EnabledControls off; every other ID turns it on.
            If ID = 1 Then
                EnabledControls = False
            Else
                EnabledControls = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reads the integer as a Win32 COLORREF (red in the low byte, then green, then blue) and
    ''' builds a WPF Color with full alpha. Example: 255 gives R=255, G=0, B=0, A=255. The result is
    ''' returned as Object and converted at the assignment.
    ''' </summary>
    Function ConvertWin32ColorValue(ByVal ColorValue As Integer)
        Dim win32Color = System.Drawing.ColorTranslator.FromWin32(ColorValue)
        Return Color.FromArgb(win32Color.A, win32Color.R, win32Color.G, win32Color.B)
    End Function

    ''' <summary>
    ''' The reverse of ConvertWin32ColorValue: ToWin32 packs R + G*256 + B*65536 and drops alpha.
    ''' Example: pure blue (0,0,255) becomes 16711680. A half-transparent colour therefore comes
    ''' back fully opaque after a round trip.
    ''' </summary>
    Function ConvertColorValue(ByVal value As Color)
        Dim win32Color = System.Drawing.Color.FromArgb(value.A, value.R, value.G, value.B)
        Return System.Drawing.ColorTranslator.ToWin32(win32Color)
    End Function

#End Region

#Region " Bindings Design "


    ''' <summary>
    ''' Bound to the enabled state of the editing controls; only LoadVorgabeDesign sets it.
    ''' </summary>
    Public Property EnabledControls As Boolean
        Get
            Return _EnabledControls
        End Get
        Set(value As Boolean)
            ' The equality check avoids a change notification when the value stays the same.
            If Not Object.Equals(_EnabledControls, value) Then
                SetAndNotify(_EnabledControls, value, Function() EnabledControls)
            End If
        End Set
    End Property
    Dim _EnabledControls As Boolean


    Public Property ButtonHintergrundVon As Color
        Get
            Return _ButtonHintergrundVon
        End Get
        Set(value As Color)
            If Not Object.Equals(_ButtonHintergrundVon, value) Then
                SetAndNotify(_ButtonHintergrundVon, value, Function() ButtonHintergrundVon)
                ' The row only changes when the colour actually differs, and it gets the Win32
                ' integer form expected by the ButtonfarbeVon column.
                EditRowForDataTable("ButtonfarbeVon", ConvertColorValue(value))
            End If
        End Set
    End Property
    Dim _ButtonHintergrundVon As Color

    Public Property ButtonHintergrundBis As Color
        Get
            Return _ButtonHintergrundBis
        End Get
        Set(value As Color)
            If Not Object.Equals(_ButtonHintergrundBis, value) Then
                SetAndNotify(_ButtonHintergrundBis, value, Function() ButtonHintergrundBis)
                EditRowForDataTable("ButtonfarbeBis", ConvertColorValue(value))
            End If
        End Set
    End Property
    Dim _ButtonHintergrundBis As Color

    Public Property ButtonAuswahlVon As Color
        Get
            Return _ButtonAuswahlVon
        End Get
        Set(value As Color)
            If Not Object.Equals(_ButtonAuswahlVon, value) Then
                SetAndNotify(_ButtonAuswahlVon, value, Function() ButtonAuswahlVon)
                EditRowForDataTable("ButtonAuswahlVon", ConvertColorValue(value))
            End If
        End Set
    End Property
    Dim _ButtonAuswahlVon As Color


    Public Property ButtonAuswahlBis As Color
        Get
            Return _ButtonAuswahlBis
        End Get
        Set(value As Color)
            If Not Object.Equals(_ButtonAuswahlBis, value) Then
                SetAndNotify(_ButtonAuswahlBis, value, Function() ButtonAuswahlBis)
                EditRowForDataTable("ButtonAuswahlBis", ConvertColorValue(value))
            End If
        End Set
    End Property
    Dim _ButtonAuswahlBis As Color

    Public Property ButtonRahmen As Color
        Get
            Return _ButtonRahmen
        End Get
        Set(value As Color)
            If Not Object.Equals(_ButtonRahmen, value) Then
                SetAndNotify(_ButtonRahmen, value, Function() ButtonRahmen)
                EditRowForDataTable("ButtonRahmen", ConvertColorValue(value))

            End If
        End Set
    End Property
    Dim _ButtonRahmen As Color

    Public Property ButtonFocus As Color
        Get
            Return _ButtonFocus
        End Get
        Set(value As Color)
            If Not Object.Equals(_ButtonFocus, value) Then
                SetAndNotify(_ButtonFocus, value, Function() ButtonFocus)
                EditRowForDataTable("ButtonFocus", ConvertColorValue(value))
            End If
        End Set
    End Property
    Dim _ButtonFocus As Color

    Public Property ButtonSchrift As Color
        Get
            Return _ButtonSchrift
        End Get
        Set(value As Color)
            If Not Object.Equals(_ButtonSchrift, value) Then
                SetAndNotify(_ButtonSchrift, value, Function() ButtonSchrift)
                EditRowForDataTable("ButtonSchrift", ConvertColorValue(value))
                ' Color.ToString gives the "#AARRGGBB" form, e.g. opaque red becomes "#FFFF0000",
                ' which the preview string binding uses.
                ButtonSchriftVorschau = ButtonSchrift.ToString()
            End If
        End Set
    End Property
    Dim _ButtonSchrift As Color

    Public Property FormularHintergrund As Color
        Get
            Return _FormularHintergrund
        End Get
        Set(value As Color)
            If Not Object.Equals(_FormularHintergrund, value) Then

                ' Unlike the button colours, this setter does not write into the table row. The
                ' value reaches the database only when CmdDesignAnlegen copies it into a new row.
                SetAndNotify(_FormularHintergrund, value, Function() FormularHintergrund)
                FormularHintergrundVorschau = FormularHintergrund.ToString()
            End If
        End Set
    End Property
    Dim _FormularHintergrund As Color

    Public Property LabelHintergrund As Color
        Get
            Return _LabelHintergrund
        End Get
        Set(value As Color)
            If Not Object.Equals(_LabelHintergrund, value) Then

                ' Like FormularHintergrund, this only updates the bound value and its preview
                ' string, not the row.
                SetAndNotify(_LabelHintergrund, value, Function() LabelHintergrund)
                LabelHintergrundVorschau = LabelHintergrund.ToString()
            End If
        End Set
    End Property
    Dim _LabelHintergrund As Color

    Public Property SchriftFarbe As Color
        Get
            Return _SchriftFarbe
        End Get
        Set(value As Color)
            If Not Object.Equals(_SchriftFarbe, value) Then
                ' This also only updates the bound value and its preview string; the Schriftfarbe
                ' column is filled from it only when a new row is created.
                SetAndNotify(_SchriftFarbe, value, Function() SchriftFarbe)
                SchriftFarbeVorschau = SchriftFarbe.ToString()
            End If
        End Set
    End Property
    Dim _SchriftFarbe As Color

    ''' <summary>
    ''' Typed as Color and never loaded from or written to the table; it only holds what the binding
    ''' sets.
    ''' </summary>
    Public Property Schriftart As Color
        Get
            Return _Schriftart
        End Get
        Set(value As Color)
            If Not Object.Equals(_Schriftart, value) Then
                SetAndNotify(_Schriftart, value, Function() Schriftart)
            End If
        End Set
    End Property
    Dim _Schriftart As Color

    'Beispiele 

    Public Property SchriftFarbeVorschau As String
        Get
            Return _SchriftFarbeVorschau
        End Get
        Set(value As String)
            If Not Object.Equals(_SchriftFarbeVorschau, value) Then
                SetAndNotify(_SchriftFarbeVorschau, value, Function() SchriftFarbeVorschau)
            End If
        End Set
    End Property
    Dim _SchriftFarbeVorschau As String

    Public Property FormularHintergrundVorschau As String
        Get
            Return _FormularHintergrundVorschau
        End Get
        Set(value As String)
            If Not Object.Equals(_FormularHintergrundVorschau, value) Then
                SetAndNotify(_FormularHintergrundVorschau, value, Function() FormularHintergrundVorschau)
            End If
        End Set
    End Property
    Dim _FormularHintergrundVorschau As String

    Public Property ButtonSchriftVorschau As String
        Get
            Return _ButtonSchriftVorschau
        End Get
        Set(value As String)
            If Not Object.Equals(_ButtonSchriftVorschau, value) Then
                SetAndNotify(_ButtonSchriftVorschau, value, Function() ButtonSchriftVorschau)
            End If
        End Set
    End Property
    Dim _ButtonSchriftVorschau As String

    Public Property LabelHintergrundVorschau As String
        Get
            Return _LabelHintergrundVorschau
        End Get
        Set(value As String)
            If Not Object.Equals(_LabelHintergrundVorschau, value) Then
                SetAndNotify(_LabelHintergrundVorschau, value, Function() LabelHintergrundVorschau)
            End If
        End Set
    End Property
    Dim _LabelHintergrundVorschau As String

#End Region

#Region " Bindings Designvorlagen"
    Public Property DesignvorlageList As DesignvorlageCollection
        Get
            Return _DesignvorlageList
        End Get
        Set(value As DesignvorlageCollection)
            ' Uses a reference comparison, so assigning the same collection again raises no
            ' notification.
            If _DesignvorlageList Is value Then Exit Property
            SetAndNotify(_DesignvorlageList, value, Function() DesignvorlageList)
        End Set
    End Property
    Dim _DesignvorlageList As DesignvorlageCollection

    Public Property SelectedDesignVorlage As DesignVorlageObjekt
        Get
            Return _SelectedDesignVorlage
        End Get
        Set(value As DesignVorlageObjekt)
            ' The field is set before LoadVorgabeDesign runs, so EditRowForDataTable, called from
            ' the colour setters, already finds the row by the new ID.
            If Not Object.Equals(_SelectedDesignVorlage, value) Then
                SetAndNotify(_SelectedDesignVorlage, value, Function() SelectedDesignVorlage)
                If Not value Is Nothing Then
                    LoadVorgabeDesign(value.ID)
                End If
            End If
        End Set
    End Property
    Dim _SelectedDesignVorlage As DesignVorlageObjekt

    ''' <summary>
    ''' Set to True when a template is created; nothing in this class reads it back.
    ''' </summary>
    Public Property NeueVorlage As Boolean


    Public ReadOnly Property CmdDesignAnlegen As System.Windows.Input.ICommand
        Get
            ' The command is built once on first access and then reused.
            If _CmdDesignAnlegen Is Nothing Then
                _CmdDesignAnlegen = New Quatero.Basis.WPF.UiDelegateCommand(
                             Sub(ctrl)

                                 Dim _objNeueDesignvorlage As New DesignVorlageObjekt
                                 With _objNeueDesignvorlage
                                     .EvrovanUIModelList = Me.DesignvorlageList
                                     ' GetNewID returns a string that is converted to Integer
                                     ' here. With existing IDs 1, 2 and 5 it yields 6, and the
                                     ' name becomes "Designvorlage6".
                                     .ID = DesignvorlageList.GetNewID()
                                     .Name = "Designvorlage" + DesignvorlageList.GetNewID()
                                 End With

                                 Me.DesignvorlageList.Add(_objNeueDesignvorlage)
                                 ' Selecting the new object calls LoadVorgabeDesign, which swaps
                                 ' in a table fetched for the new ID. Because that fetch normally
                                 ' returns no rows, the colour properties keep the values of the
                                 ' template shown before.
                                 Me.SelectedDesignVorlage = _objNeueDesignvorlage

                                 NeueVorlage = True

                                 ' The new row comes from the table just loaded for the new ID, so
                                 ' it is added there and saved with the next Update.
                                 Dim newRow As tblVorgabe_Design.Vorgabe_DesignRow = Me.dtVorgabeDesignTable.NewRow

                                 With newRow
                                     .ID = _objNeueDesignvorlage.ID
                                     .Name = "Designvorlage" & _objNeueDesignvorlage.ID
                                     .Fett = False
                                     .Kursiv = False
                                     .Unterstrichen = False
                                     .Standard = True

                                     ' The new template copies the colours that are currently
                                     ' displayed, so it starts as a duplicate of the previously
                                     ' selected design.
                                     .ButtonfarbeVon = ConvertColorValue(ButtonHintergrundVon)
                                     .ButtonfarbeBis = ConvertColorValue(ButtonHintergrundBis)
                                     .ButtonAuswahlVon = ConvertColorValue(ButtonAuswahlVon)
                                     .ButtonAuswahlBis = ConvertColorValue(ButtonAuswahlBis)
                                     .ButtonRahmen = ConvertColorValue(ButtonRahmen)
                                     .ButtonFocus = ConvertColorValue(ButtonFocus)
                                     .ButtonSchrift = ConvertColorValue(ButtonSchrift)
                                     .Hintergrund = ConvertColorValue(FormularHintergrund)
                                     .HintergrundLabel = ConvertColorValue(LabelHintergrund)
                                     .Schriftfarbe = ConvertColorValue(SchriftFarbe)

                                 End With

                                 Me.dtVorgabeDesignTable.AddVorgabe_DesignRow(newRow)

                             End Sub)
            End If
            Return _CmdDesignAnlegen
        End Get
    End Property

    Public ReadOnly Property CmdDeisgnLöschen As System.Windows.Input.ICommand
        Get
            If _CmdDesignLöschen Is Nothing Then
                _CmdDesignLöschen = New Quatero.Basis.WPF.UiDelegateCommand(
                             Sub(ctrl)

                                 ' The dialog is configured with "No" as the default button, so
                                 ' the delete only happens after an explicit Yes.
                                 If EvrovanMsgBox.Show("Soll die Vorlage '" + Me.SelectedDesignVorlage.Name + "' gelöscht werden?",
                                                    Quatero.Basis.forms.EvrovanMsgBoxStyle.ButtonYesNo Or
                                                    evrovanMsgBoxStyle.DefaultButtonNo Or
                                                     EvrovanMsgBoxStyle.PictureExclamation, _
                                                             "Löschen", "Nicht löschen",
                                                            "ProgEinstellungen", "VorlageLöschen",
                                                            "Vorlage löschen Frage") = EvrovanMsgBoxResult.EvrovanYes Then

                                     'Datenbankeintrag entfernen
                                     Dim _objDbTableRemove As tblVorgabe_Design.Vorgabe_DesignRow = Me.dtVorgabeDesignTable.FindByID(Me.SelectedDesignVorlage.ID)
                                     ' Delete only marks the row; it is removed from the database
                                     ' on the next Update. If the row is not in the current table,
                                     ' only the list entry goes.
                                     If _objDbTableRemove IsNot Nothing Then
                                         _objDbTableRemove.Delete()
                                     End If

                                     'DesignUIList
                                     Me.DesignvorlageList.Remove(Me.SelectedDesignVorlage)
                                     ' After removal the first remaining template is selected,
                                     ' which loads its colours. This assumes at least one template
                                     ' is left in the list.
                                     Me.SelectedDesignVorlage = Me.DesignvorlageList(0)

                                 End If
                             End Sub)
            End If
            Return _CmdDesignLöschen
        End Get
    End Property
    Dim _CmdDesignLöschen As Quatero.Basis.WPF.UiDelegateCommand
    Dim _CmdDesignAnlegen As Quatero.Basis.WPF.UiDelegateCommand

    Public ReadOnly Property CmdVorlageAnlegen As System.Windows.Input.ICommand
        Get
            ' The lambda is only assigned when the field already holds a command.
            If _CmdVorlageAnlegen IsNot Nothing Then
                _CmdVorlageAnlegen = New Quatero.Basis.WPF.UiDelegateCommand(
                             Sub(ctrl)
                                 MsgBox("Das wars")
                             End Sub)
            End If
            Return _CmdVorlageAnlegen
        End Get
    End Property
    Dim _CmdVorlageAnlegen As Quatero.Basis.WPF.UiDelegateCommand
#End Region

#Region " Klasse Designvorlagen"
    Public Class DesignvorlageCollection
        Inherits Quatero.Basis.WPF.EvrovanUIModelBaseObservableCollection(Of DesignVorlageObjekt)


        ''' <summary>
        ''' Returns the highest ID in the list plus one, as a string, skipping Nothing entries. With
        ''' an empty list the maximum stays 0, so the result is "1".
        ''' </summary>
        Public Function GetNewID() As String
            ' Bestimme die höchste vergebene ID aller Designvorlagen
            Dim intIntIDMax As Integer
            For Each obj As DesignVorlageObjekt In MyBase.Items
                If obj Is Nothing Then
                    Continue For
                End If
                ' IDs are converted through UtilString.Num1 before comparing, so the comparison is
                ' numeric.
                Dim intIntID As Integer = UtilString.Num1(obj.ID)
                If intIntID > intIntIDMax Then
                    intIntIDMax = intIntID
                End If
            Next
            intIntIDMax += 1

            Dim strNewID As String = intIntIDMax
            Return strNewID
        End Function

    End Class


    ''' <summary>
    ''' A light list item holding just the key and display name of a template; the colour values
    ''' themselves live only in the table row.
    ''' </summary>
    Public Class DesignVorlageObjekt
        Inherits Quatero.Basis.WPF.EvrovanUIModelBase
        ' Spaltenbezeichnungen

        '##############################################################################
        '#### Achtung : KEIN BINDING der ID an eine UI-Komponente wegen Editierung ####
        '##############################################################################
        Public Property ID As Integer
        Public Property Name As String


    End Class
#End Region

    ''' <summary>
    ''' Writes one column of the row that matches the selected template's ID. The caller supplies
    ''' the column name and a value already in the column's storage form. It expects
    ''' SelectedDesignVorlage to be set; if the current table has no row with that ID, nothing
    ''' changes.
    ''' </summary>
    Public Sub EditRowForDataTable(dataField As String, value As Object)
        Dim _objDbDesignEINS As tblVorgabe_Design.Vorgabe_DesignRow = dtVorgabeDesignTable.FindByID(SelectedDesignVorlage.ID)
        If _objDbDesignEINS IsNot Nothing Then
            ' BeginEdit and EndEdit wrap the assignment, so the column change is committed to the
            ' row as a single edit.
            _objDbDesignEINS.BeginEdit()
            _objDbDesignEINS(dataField) = value
            _objDbDesignEINS.EndEdit()
        End If
    End Sub


    ''' <summary>
    ''' Sends all pending inserts, changes and deletions of the current working table through the
    ''' adapter. It returns True in every case, so a caller never sees a refusal from here.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues()
        '##########################
        '### Table : Vorgabe_Design
        '##########################

        If Not objVorgabe_DesignAdapter Is Nothing Then
            objVorgabe_DesignAdapter.Update(dtVorgabeDesignTable)
        End If

        Return True
    End Function


End Class
