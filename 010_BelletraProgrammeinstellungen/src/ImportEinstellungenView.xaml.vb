' Holds the code-behind and view models for three settings pages: article import checks,
' reservation remarks and e-mail message files. The import page reads one integer setting into
' flags on its view model when it loads and folds the flags back into that integer when it
' unloads. The remark view model loads a DataTable, wraps each row in a UI item and wires
' collection events so that adds, deletes and edits reach the table. The table is written to the
' database only when the page is unloaded with saving switched on. The e-mail view model stores
' chosen .CFG file paths in three properties, and the matching view records a flag when it
' unloads.
Imports System.Runtime.InteropServices
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Markup
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Partial Public Class ImportEinstellungenView
    Inherits Belletra.Programmeinstellungen.Schnittstellen.VorgabeViewControl
    Private objEinstellung As SqlConnectResult
    Private objWarengr As SqlConnectResult

    ''' <summary>
    ''' Each value except zero is a distinct power of two, so several can be combined in the single
    ''' integer stored under "ArtikelImport_AuflagePrüfen".
    ''' </summary>
    Public Enum TypImportAuflagenPrüfung
        KeinePrüfung = 0
        PrüfungAktiv = 1
        ArtikelOhneErsteISBNImmerAnlegen = 2
        ArtikelVerknüpfen = 4
        AlleMöglichenISBNBeiImportiertenLassen = 8
        NurNochNichtVerwendeteISBNBeiImportiertenLassen = 16
    End Enum
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Speichert die Einstellungen in die Datenbank
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)
        ' A False result means the model refused to save, so the page puts itself back as the
        ' current content view instead of letting the switch finish.
        If Not HandleSaveValues() Then
            Dim model As ImportEinstellungenViewModel = CType(Me.DataContext, ImportEinstellungenViewModel)

            If model IsNot Nothing Then
                Me.MainWindowModel.CurrentContentView = Me
                Return
            End If
        End If
    End Sub

    Private Function HandleSaveValues() As Boolean
        ' When saving is switched off, or no view model of the right type is attached, nothing is
        ' saved and True lets the page unload.
        If Me.VorgabeViewSaveValues Then
            If Me.DataContext IsNot Nothing Then
                Dim model As ImportEinstellungenViewModel = TryCast(Me.DataContext, ImportEinstellungenViewModel)
                If model IsNot Nothing Then
                    Return model.Unload_VorgabewerteSaveValues(Me.grdLieferanten)
                End If
            End If
        End If
        Return True
    End Function

    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        ' A missing setting gives 0, which turns every flag off. For example, 6 sets the check (6
        ' is not 0) and sets both bit 2 and bit 4, but neither ISBN option.
        Dim c As Integer = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("ArtikelImport_AuflagePrüfen", CInt("0"))
        Dim dc As ImportEinstellungenViewModel = CType(Me.DataContext, ImportEinstellungenViewModel)
        dc.ArtikelImport_AuflagePrüfen = c <> 0
        dc.ArtikelImport_ErstePrimär = (c And 2) = 2
        dc.ArtikelImport_AutomatischVerknüpfen = (c And 4) = 4
        ' The two ISBN options are mutually exclusive here: with 24 (8 + 16) only the bit-8 option
        ' is set, because it is tested first.
        If (c And 8) = 8 Then
            dc.ArtikelImport_AlleMöglichenISBNBeiImportiertenLassen = True
        ElseIf (c And 16) = 16 Then
            dc.ArtikelImport_NurNochNichtVerwendeteISBNBeiImportiertenLassen = True
        End If
    End Sub

    Private Sub VorgabeViewControl_Unloaded(sender As Object, e As RoutedEventArgs)
        Dim dc As ImportEinstellungenViewModel = CType(Me.DataContext, ImportEinstellungenViewModel)
        Dim c As Integer = 0
        ' With the check switched off, every other flag is ignored and 0 is stored.
        If dc.ArtikelImport_AuflagePrüfen Then
            ' In VB, CInt(True) is -1, so Math.Abs turns each flag into 1 or 0. For example,
            ' first-primary on, linking off and all-ISBN on gives 2 + 0 + 8 = 10.
            c = Math.Abs(CInt(dc.ArtikelImport_ErstePrimär)) * 2 + Math.Abs(CInt(dc.ArtikelImport_AutomatischVerknüpfen)) * 4
            If dc.ArtikelImport_AlleMöglichenISBNBeiImportiertenLassen Then
                c += 8
            ElseIf dc.ArtikelImport_NurNochNichtVerwendeteISBNBeiImportiertenLassen Then
                c += 16
            End If

        End If
        ' Saved on every unload, so leaving the page always overwrites the stored value with the
        ' current flags.
        Quatero.Basis.Vorgaben.VorgabeInt.SaveVorgabewert("ArtikelImport_AuflagePrüfen", c)
    End Sub
End Class

Public Class ReservierungBemerkungViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Reused across reloads and needed again in Unload_VorgabewerteSaveValues to write back the
    ''' table it filled.
    ''' </summary>
    Dim objReservierungBemerkungAdapter As Basis.tblArtikelReservierungBemerkungTableAdapters.Artikel_ReservierungBemerkungTableAdapter
    ''' <summary>
    ''' Replaced on each Datenlesen, so changes not yet saved in the previous table are dropped by a
    ''' reload.
    ''' </summary>
    Dim dtReservierungBemerkungTable As Basis.tblArtikelReservierungBemerkung.Artikel_ReservierungBemerkungDataTable

    Public Sub New()
        Datenlesen()
    End Sub

    ''' <summary>
    ''' Each call builds a new collection with new handlers and assigns it to
    ''' ReservierungBemerkungListe, which notifies the bound grid of the new list.
    ''' </summary>
    Private Sub Datenlesen()
        If objReservierungBemerkungAdapter Is Nothing Then objReservierungBemerkungAdapter = New Basis.tblArtikelReservierungBemerkungTableAdapters.Artikel_ReservierungBemerkungTableAdapter
        dtReservierungBemerkungTable = objReservierungBemerkungAdapter.GetData

        Dim k1 As New ReservierungBemerkungUIModelCollection
        For Each dr As Basis.tblArtikelReservierungBemerkung.Artikel_ReservierungBemerkungRow In dtReservierungBemerkungTable.Rows
            ' Every item is given the collection it belongs to, as EvrovanUIModelList.
            Dim kl As New ReservierungBemerkungUIModel With {.EvrovanUIModelList = k1, .Text = dr.Text}
            k1.Add(kl)
        Next

        AddHandler k1.ItemAdded, Sub(newItem As ReservierungBemerkungUIModel)
                                     Try
                                         ' A new UI item gets a row with empty Text. If the table
                                         ' already has a row with that key, the constraint error
                                         ' is caught and no row is added.
                                         Dim dr As Basis.tblArtikelReservierungBemerkung.Artikel_ReservierungBemerkungRow = CType(dtReservierungBemerkungTable.NewRow, Basis.tblArtikelReservierungBemerkung.Artikel_ReservierungBemerkungRow)
                                         dr.Text = ""
                                         dtReservierungBemerkungTable.AddArtikel_ReservierungBemerkungRow(dr)
                                     Catch ex As Exception
                                     End Try
                                 End Sub
        AddHandler k1.ItemDeleted, Sub(deletedItem As ReservierungBemerkungUIModel)

                                       ' Rows are found by their Text value through FindByText.
                                       ' Delete only marks the row, and the adapter's Update
                                       ' removes it from the database later.
                                       Dim dr As Basis.tblArtikelReservierungBemerkung.Artikel_ReservierungBemerkungRow = dtReservierungBemerkungTable.FindByText(deletedItem.Text)
                                       If dr IsNot Nothing Then
                                           dr.Delete()
                                       End If
                                   End Sub
        AddHandler k1.ItemChanged, Sub(itemChanged As ReservierungBemerkungUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                       Try
                                           ' The row is looked up by the "Text" key value that the
                                           ' collection passes, and then the changed column is set
                                           ' by name.
                                           Dim dr As Basis.tblArtikelReservierungBemerkung.Artikel_ReservierungBemerkungRow = dtReservierungBemerkungTable.FindByText(CStr(keys("Text").PropertyValue))
                                           dr.BeginEdit()
                                           ' dataField is the column name taken from the
                                           ' BelletraUIModel attribute, here "Text".
                                           dr(dataField) = value
                                           dr.EndEdit()

                                       Catch ex As Exception

                                       End Try

                                   End Sub

        ReservierungBemerkungListe = k1
    End Sub

    Private _CmdAdd As UiDelegateCommand
    Public ReadOnly Property CmdAdd As ICommand
        Get
            ' In the designer no command is created, so the view can be rendered without running
            ' command code.
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return Nothing
            If _CmdAdd Is Nothing Then _CmdAdd = New UiDelegateCommand(Sub(a) CmdAdd_Execute())
            Return _CmdAdd
        End Get
    End Property

    Private _CmdRemoveAll As UiDelegateCommand
    Public ReadOnly Property CmdRemoveAll As ICommand
        Get
            ' The command parameter must be an EvrovanDataGrid, otherwise the cast throws.
            If _CmdRemoveAll Is Nothing Then _CmdRemoveAll = New UiDelegateCommand(Sub(a) CmdRemoveAll_Execute(CType(a, EvrovanDataGrid)))
            Return _CmdRemoveAll
        End Get
    End Property


    Private _CmdRemove As UiDelegateCommand
    Public ReadOnly Property CmdRemove As ICommand
        Get
            If _CmdRemove Is Nothing Then _CmdRemove = New UiDelegateCommand(Sub(a) CmdRemove_Execute(CType(a, EvrovanDataGrid)))
            Return _CmdRemove
        End Get
    End Property


    ''' <summary>
    ''' Returns True in every path, so this model never stops the page from unloading.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(ByVal currentDataGrid As DataGrid) As Boolean

        If objReservierungBemerkungAdapter IsNot Nothing Then
            'Speichert die Änderung in der Textbox
            currentDataGrid.CommitEdit()

            ' Update writes the added, changed and deleted rows of the table as one batch.
            objReservierungBemerkungAdapter.Update(dtReservierungBemerkungTable)

        End If

        Return True

    End Function

    Public Property ReservierungBemerkungListe As ReservierungBemerkungUIModelCollection
        Get
            Return _ReservierungBemerkungListe
        End Get
        Set
            ' Assigning the same instance again does nothing and raises no change notification.
            If _ReservierungBemerkungListe Is Value Then Return
            SetAndNotify(_ReservierungBemerkungListe, Value, Function() Me.ReservierungBemerkungListe)
        End Set
    End Property
    Dim _ReservierungBemerkungListe As ReservierungBemerkungUIModelCollection

    Public Property ListSelectedItem As ReservierungBemerkungUIModel
        Get
            Return _ListSelectedItem
        End Get
        Set
            If _ListSelectedItem Is Value Then Return
            SetAndNotify(_ListSelectedItem, Value, Function() Me.ListSelectedItem)
        End Set
    End Property
    Dim _ListSelectedItem As ReservierungBemerkungUIModel

    Private Sub CmdAdd_Execute()
        Dim tmpItem As New ReservierungBemerkungUIModel With {.Text = ""}
        ' Adding to the collection goes through the ItemAdded handler, and selecting the new item
        ' lets the grid show it for editing.
        ReservierungBemerkungListe.Add(tmpItem)
        ListSelectedItem = tmpItem
    End Sub

    Private Sub CmdRemoveAll_Execute(ByVal currentDataGrid As Quatero.Basis.WPF.EvrovanDataGrid)
        If Quatero.Basis.Forms.EvrovanMsgBox.Show("Sollen alle Bemerkungen in der Liste gelöscht werden?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo Or Quatero.Basis.Forms.EvrovanMsgBoxStyle.AnsichtAlleVisible, "Löschen", "Nicht löschen", "ProgEinstellungen", "AlleBemerkungLöschen", "Bemerkung löschen Frage") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            ' After confirmation, the table is emptied and refilled with three default remarks
            ' directly in the database, bypassing the DataTable. Datenlesen then reloads both the
            ' table and the list from the database.
            Quatero.Basis.Datenbank.SQLConnect.RunSql("DELETE From Artikel_ReservierungBemerkung", True, True, 30)
            Quatero.Basis.Datenbank.SQLConnect.RunSql("Insert Into Artikel_ReservierungBemerkung(Text) Values ('Abholer')", True, True, 30)
            Quatero.Basis.Datenbank.SQLConnect.RunSql("Insert Into Artikel_ReservierungBemerkung(Text) Values ('Abholer anrufen')", True, True, 30)
            Quatero.Basis.Datenbank.SQLConnect.RunSql("Insert Into Artikel_ReservierungBemerkung(Text) Values ('Abholer / Geschenk')", True, True, 30)
            Datenlesen()
        End If

    End Sub

    Private Sub CmdRemove_Execute(ByVal currentDataGrid As Quatero.Basis.WPF.EvrovanDataGrid)

        ' Without a selection there is nothing to delete, so the user is told and the method
        ' stops.
        If ListSelectedItem Is Nothing Then
            MsgBox("Sie müssen einen Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
            Exit Sub
        End If

        'Frage, ob die ausgewählte Bemerkung tatsächlich gelöscht werden soll
        If Quatero.Basis.Forms.EvrovanMsgBox.Show("Soll die Bemerkung '" & Trim(Quatero.Basis.Datentypen.UtilString.NZ(ListSelectedItem.Text)) & "' gelöscht werden?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo Or Quatero.Basis.Forms.EvrovanMsgBoxStyle.AnsichtAlleVisible, "Löschen", "Nicht löschen", "ProgEinstellungen", "BemerkungLöschen", "Bemerkung löschen Frage") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then

            ' The ItemDeleted handler marks the matching row deleted. The database changes only
            ' when Unload_VorgabewerteSaveValues runs.
            ReservierungBemerkungListe.Remove(ListSelectedItem)

            If currentDataGrid IsNot Nothing Then
                currentDataGrid.CommitAndRefresh()
            End If

        End If


    End Sub

End Class

Public Class ReservierungBemerkungUIModel
    Inherits EvrovanUIModelBase

    ''' <summary>
    ''' Text is the key and must be unique, not null and not empty. The collection passes it as the
    ''' key in ItemChanged.
    ''' </summary>
    <EvrovanUIModel(DataField:="Text", PrimaryKey:=True, UniqueField:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property Text As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            ' Input is cut to at most 30 characters before the comparison. So a 35-character value
            ' stores its first 30, and a later value with the same first 30 raises no
            ' notification.
            value = Left(value, 30)
            If Object.Equals(_Text, value) Then Return
            SetAndNotify(_Text, value, Function() Me.Text)
        End Set
    End Property
    Private _Text As String


End Class

Public Class ReservierungBemerkungUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of ReservierungBemerkungUIModel)

End Class


Partial Public Class NachrichtEmailView
    Inherits Belletra.Programmeinstellungen.Schnittstellen.VorgabeViewControl

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)

        MyBase.UnloadControl(sender, e)

        If Me.VorgabeViewSaveValues Then
            ' All three members are checked with Or, and any one that is not Nothing causes
            ' "AbholscheinPerEmail" to be saved as "1".
            If Me.eMail_FM IsNot Nothing Or Me.eMail_BE IsNot Nothing Or Me.eMail_WE IsNot Nothing Then
                Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("AbholscheinPerEmail", "1")
            End If
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class

Public Class NachrichtEmailViewModel
    Inherits ViewModelNotifyPropertyChanged
    Public Sub New()

    End Sub

    Private _CmdDateiWaehlen As UiDelegateCommand
    Public ReadOnly Property CmdDateiWaehlen As ICommand
        Get
            ' The command parameter names the property that receives the chosen file: "eMail_WE",
            ' "eMail_BE" or "eMail_FM".
            If _CmdDateiWaehlen Is Nothing Then _CmdDateiWaehlen = New UiDelegateCommand(Sub(a) CmdDateiWaehlen_Execute(CStr(a)))
            Return _CmdDateiWaehlen
        End Get
    End Property

    Private Sub CmdDateiWaehlen_Execute(parameter As String)
        Dim ofdialog As New System.Windows.Forms.OpenFileDialog With {.Title = "Dateiauswahl Titel", .Filter = "Configuration (*.CFG) | *.CFG", .InitialDirectory = "C:\LiBraS\CFG"}
        ' If the dialog is cancelled, nothing changes. A parameter outside the three names
        ' discards the chosen file.
        If ofdialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim tmpDateiname As String = ofdialog.FileName

            Select Case parameter

                Case "eMail_WE"
                    ' The full path from the dialog goes through MakeDateinameAllgemein before it
                    ' is stored.
                    eMail_WE = Quatero.Basis.App.ProgPfad.MakeDateinameAllgemein(tmpDateiname)

                Case "eMail_BE"
                    eMail_BE = Quatero.Basis.App.ProgPfad.MakeDateinameAllgemein(tmpDateiname)

                Case "eMail_FM"
                    eMail_FM = Quatero.Basis.App.ProgPfad.MakeDateinameAllgemein(tmpDateiname)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Eingabefeld Nachricht
    ''' </summary>
    ''' <returns></returns>
    Public Property eMail_WE As String
        Get
            Return _eMail_WE
        End Get
        Set(ByVal value As String)
            ' Setting an equal value returns early, so change notifications fire only on real
            ' changes. The same holds for eMail_BE and eMail_FM.
            If Object.Equals(_eMail_WE, value) Then Return
            SetAndNotify(_eMail_WE, value, Function() Me.eMail_WE)
        End Set
    End Property
    Private _eMail_WE As String

    ''' <summary>
    ''' Eingabefeld Nachricht
    ''' </summary>
    ''' <returns></returns>
    Public Property eMail_BE As String
        Get
            Return _eMail_BE
        End Get
        Set(ByVal value As String)
            If Object.Equals(_eMail_BE, value) Then Return
            SetAndNotify(_eMail_BE, value, Function() Me.eMail_BE)
        End Set
    End Property
    Private _eMail_BE As String

    ''' <summary>
    ''' Eingabefeld Nachricht
    ''' </summary>
    ''' <returns></returns>
    Public Property eMail_FM As String
        Get
            Return _eMail_FM
        End Get
        Set(ByVal value As String)
            If Object.Equals(_eMail_FM, value) Then Return
            SetAndNotify(_eMail_FM, value, Function() Me.eMail_FM)
        End Set
    End Property
    Private _eMail_FM As String

End Class
