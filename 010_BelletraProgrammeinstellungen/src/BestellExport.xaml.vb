' Manages custom order export profiles kept in a database table. The view checks and adds new
' profiles, and the view model loads, saves and deletes them. At construction the view model loads
' the custom rows through its table adapter, along with a supplier address list for the
' default-supplier selection. The view reaches the view model through its DataContext, puts new
' rows into the view model's data table and writes them back at once with
' Unload_VorgabewerteSaveValues. On unload the view saves when VorgabeViewSaveValues is set, and
' shows itself again if saving does not report success while a view model is present.
Imports System.Windows.Controls
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class BenutzerdefinierteBestellProfileView
    Inherits VorgabeViewControl

    Private _CmdAdd As WPF.UiDelegateCommand
    Private _CmdRemove As WPF.UiDelegateCommand

    ''' <summary>
    ''' Gives the DataContext as the view model, or Nothing when no context is set, so callers can
    ''' test for a missing view model before using it.
    ''' </summary>
    Private ReadOnly Property CurrentDataContext As VorgabewerteBestellExportViewModel
        Get
            If MyBase.DataContext Is Nothing Then Return Nothing
            Return MyBase.DataContext
        End Get
    End Property

    ''' <summary>
    ''' The base unload runs first, then the save. A False result puts this view back as the current
    ''' content view.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As System.EventArgs)
        MyBase.UnloadControl(sender, e)

        If Not HandleSaveValues() Then
            If CurrentDataContext IsNot Nothing Then
                MainWindowModel.CurrentContentView = Me
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the view model's save result only when saving is enabled for this view and a view
    ''' model is present.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues = True AndAlso CurrentDataContext IsNot Nothing Then
            If CurrentDataContext IsNot Nothing Then
                Return CurrentDataContext.Unload_VorgabewerteSaveValues(dgResult)
            Else
                Return True
            End If
        End If
    End Function

    Private Sub btnHinzufügen_Click(sender As Object, e As Windows.RoutedEventArgs)
        ' A name that IsStringLeer treats as empty is rejected before any database access.
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(tbProfilname.Text) = True Then
            WPF.EvrovanWpfMsgBox.ShowSimple("Es wurde kein gültiger Profilname eingetragen", "", "OK")
            Return
        End If

        ' A separate adapter looks up the name by ZielFormat. Any returned row blocks the add, so
        ' profile names stay unique.
        Dim objtaExport As New tblVorgabewerteBestellExportTableAdapters.VorgabewerteBestellExportTableAdapter()
        Dim objtblExport As tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable = objtaExport.GetDataByZielFormat(tbProfilname.Text)
        If Not objtblExport Is Nothing Then
            If objtblExport.Rows.Count > 0 Then
                WPF.EvrovanWpfMsgBox.ShowSimple("Das Profil ist bereits an anderer Stelle vergeben. Bitte anderen Profilnamen wählen", "", "OK")
                Exit Sub
            End If
        End If
        ' The row comes from the view model's own table, so the adapter update in the view model
        ' writes it along with any other pending changes.
        Dim row As tblVorgabewerteBestellExport.VorgabewerteBestellExportRow = CurrentDataContext.dtVorgabewerteBestellExport.NewVorgabewerteBestellExportRow()
        With row
            .ZielFormat = tbProfilname.Text
            .BestellDatei = tbBestelldatei.Text
            .VN_Eigen = tbVnEigen.Text
            .VN_Empfänger = tbVnEmpfaenger.Text
            ' New profiles are flagged as custom and active. The label printing options below
            ' always start as False.
            .isCustom = True
            .Hostname = tbHostname.Text
            .Login = tbLogin.Text
            .Passwort = tbPasswort.Text
            ' CInt converts the selected item. With no selection, CInt(Nothing) gives 0.
            .AusgabeTyp = CInt(cbAusgabeTyp.SelectedItem)
            .ProtokollTyp = CInt(cbProtokollTyp.SelectedItem)
            .Host_IN = tbHostIn.Text
            .Host_OUT = tbHostOut.Text
            .Host_ELS = tbHostEls.Text
            .DownloadPath = tbDownloadPath.Text
            .FormatAktiv = True
            .Default_CustomLieferant = CInt(ComboCustomDefaultLieferant.SelectedValue)
            .EtikettenDrucken = False
            .EtikettenFuerReservierteArtikel = False
        End With
        CurrentDataContext.dtVorgabewerteBestellExport.AddVorgabewerteBestellExportRow(row)
        ' The new row is saved right away, together with any uncommitted grid edits. The Boolean
        ' result is not checked.
        CurrentDataContext.Unload_VorgabewerteSaveValues(dgResult)
    End Sub

    Private Sub VorgabeViewControl_Loaded(sender As Object, e As Windows.RoutedEventArgs)

    End Sub
End Class

Public Class VorgabewerteBestellExportViewModel
    Inherits WPF.ViewModelNotifyPropertyChanged

    Private objVorgabewerteBestellExportTA As tblVorgabewerteBestellExportTableAdapters.VorgabewerteBestellExportTableAdapter
    Public Property dtVorgabewerteBestellExport As tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable
    Private _CmdAdd As WPF.UiDelegateCommand
    Private _CmdRemove As WPF.UiDelegateCommand
    Private _ListSelectedItem As System.Data.DataRowView
    Private _LieferantenList As IEnumerable
    Private _SelectedDataRow As tblVorgabewerteBestellExport.VorgabewerteBestellExportRow

    Public Property LieferantenList As IEnumerable
        Get
            Return _LieferantenList
        End Get
        Set(value As IEnumerable)
            ' The reference check means assigning the same instance raises no change notification.
            If Not _LieferantenList Is value Then
                SetAndNotify(_LieferantenList, value, Function() LieferantenList)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Construction loads data, so creating the view model queries the database.
    ''' </summary>
    Public Sub New()
        If objVorgabewerteBestellExportTA Is Nothing Then
            objVorgabewerteBestellExportTA = New tblVorgabewerteBestellExportTableAdapters.VorgabewerteBestellExportTableAdapter
        End If
        dtVorgabewerteBestellExport = objVorgabewerteBestellExportTA.GetDataBy_CustomOnly()

        Dim objLieferantenauswahl As New Schnittstellen.clsLieferantenAuswahl()
        LieferantenList = objLieferantenauswahl.GetAdressenByGruppe(clsLieferantenAuswahl.Adressgruppe.Lieferanten)

    End Sub

    Public ReadOnly Property CmdRemove As System.Windows.Input.ICommand
        Get
            If _CmdRemove Is Nothing Then
                ' The command creates its delegate once. It expects an EvrovanDataGrid as its
                ' parameter.
                _CmdRemove = New WPF.UiDelegateCommand(Sub(currentDataGrid As EvrovanDataGrid) DeleteBestellExportItem(currentDataGrid))
            End If
            Return _CmdRemove
        End Get
    End Property

    Public Property TexteCancelSelectedChanged As Boolean

    Public Property ListSelectedItem As System.Data.DataRowView
        Get
            Return _ListSelectedItem
        End Get
        Set(ByVal value As System.Data.DataRowView)
            If Not _ListSelectedItem Is value Then
                SetAndNotify(_ListSelectedItem, value, Function() ListSelectedItem)
                ' Keeps SelectedDataRow in step with the DataRowView. Clearing the selection sets
                ' both to Nothing.
                SetAndNotify(_SelectedDataRow, If(value Is Nothing, Nothing, CType(value.Row, tblVorgabewerteBestellExport.VorgabewerteBestellExportRow)), Function() SelectedDataRow)
            End If
        End Set
    End Property
    Public ReadOnly Property SelectedDataRow As tblVorgabewerteBestellExport.VorgabewerteBestellExportRow
        Get
            Return _SelectedDataRow
        End Get
    End Property
    ''' <summary>
    ''' CommitEdit runs first so edits still open in the grid reach the table before Update writes
    ''' the added, changed and deleted rows. The method returns True whenever it returns.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As System.Windows.Controls.DataGrid) As Boolean
        If objVorgabewerteBestellExportTA IsNot Nothing Then
            currentDataGrid.CommitEdit()
            objVorgabewerteBestellExportTA.Update(dtVorgabewerteBestellExport)
        End If
        Return True
    End Function


    ''' <summary>
    ''' The row is deleted only after a selection exists and the user confirms with Yes.
    ''' </summary>
    Private Sub DeleteBestellExportItem(currentDatagrid As WPF.EvrovanDataGrid)
        If ListSelectedItem Is Nothing Then
            MsgBox("Sie müssen ein Datensatz auswählen!", MsgBoxStyle.Information, "Vorgabewerte Bestell-Export - Hinweis")
            Return
        End If

        If Quatero.Basis.Forms.EvrovanMsgBox.Show("Soll der Eintrag gelöscht werden?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.vbmsgDeleteQuestion Or Quatero.Basis.Forms.EvrovanMsgBoxStyle.vbmsgNeinJa,
                                  "Löschen", "Nicht löschen", "ProgEinstellungen", "Löschen", "Bestell-Export Eintrag löschen Frage") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            ' Delete only marks the row as deleted. The following Update removes it from the
            ' database and saves any other pending changes in the table.
            SelectedDataRow.Delete()
            objVorgabewerteBestellExportTA.Update(dtVorgabewerteBestellExport)
        End If

    End Sub
End Class
