' Edits lists of texts chosen by the main window's tree selection. On load, the selected tree
' item's text is mapped to a view mode and its name to a text kind, and both are handed to the
' view model, which then loads the texts. On unload and on main window closing, HandleSaveValues
' lets the view model decide whether pending changes are settled. If they are not, unload
' remembers the mode and makes this view current again, and the next load then skips reloading
' once. A button lets the user insert a placeholder, either from a stored list or built from
' address columns, at the caret.
Imports System.Windows
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis


Public Class VorSchlussZahlTextView
    Inherits VorgabeViewControl

    ''' <summary>
    ''' Holds the mode saved when an unload was held back. Undefiniert means there is nothing to
    ''' restore.
    ''' </summary>
    Private _RestoreAnsicht As VorSchlussZahlTextViewAnsicht

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.



    End Sub

    Private Sub VorSchlussZahlTextView_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        If MainWindowModel Is Nothing Then Return

        Dim TreeViewItem = MainWindowModel.VSZTGetSelectedTreeItemText()
        If TreeViewItem Is Nothing Then Return

        ' A remembered mode means the view is reappearing after a held-back unload, so reloading
        ' is skipped to keep the view model's unsaved texts, and the flag is cleared.
        If _RestoreAnsicht <> VorSchlussZahlTextViewAnsicht.Undefiniert Then
            _RestoreAnsicht = VorSchlussZahlTextViewAnsicht.Undefiniert
            Return
        End If

        'GetAnsicht
        Dim Ansicht As VorSchlussZahlTextViewAnsicht
        ' The tree text is compared with the enum member names. If none matches, Ansicht keeps the
        ' enum's default value. The following Enum.Parse throws if TextBlockName is not a member
        ' name.
        Select Case TreeViewItem.TextBlockText
            Case VorSchlussZahlTextViewAnsicht.Vortexte.ToString : Ansicht = VorSchlussZahlTextViewAnsicht.Vortexte
            Case VorSchlussZahlTextViewAnsicht.Zahltexte.ToString : Ansicht = VorSchlussZahlTextViewAnsicht.Zahltexte
            Case VorSchlussZahlTextViewAnsicht.Schlusstexte.ToString : Ansicht = VorSchlussZahlTextViewAnsicht.Schlusstexte
        End Select
        'Get Textart
        Dim Textart As VorSchlussZahlTextartViewAnsicht = [Enum].Parse(GetType(VorSchlussZahlTextartViewAnsicht), TreeViewItem.TextBlockName)

        If DataContext Is Nothing Then Return

        Dim Model = TryCast(DataContext, VorSchlussZahlTextViewModel)
        If Model Is Nothing Then Return
        Model.Ansicht = Ansicht
        Model.Textart = Textart
        ' Ansicht and Textart must be set before LoadTexte, because they select which texts it
        ' loads.
        Model.LoadTexte()
    End Sub

    ''' <summary>
    ''' If HandleSaveValues returns False, leaving is blocked: the current mode is stored and this
    ''' view is set back as the content view.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        'Speichert die geänderten Texte in die Datenbankh
        If HandleSaveValues() Then Return

        If DataContext Is Nothing Then Return
        Dim Model = TryCast(DataContext, VorSchlussZahlTextViewModel)
        If Model Is Nothing Then Return
        _RestoreAnsicht = Model.Ansicht
        MainWindowModel.CurrentContentView = Me
    End Sub

    ''' <summary>
    ''' Closing is cancelled whenever HandleSaveValues returns False.
    ''' </summary>
    Private Sub VorSchlussZahlTextView_MainWindowClosing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.MainWindowClosing
        'Say true if value is toucheted for stopping the closing process
        If HandleSaveValues() Then Return
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Returns True when nothing blocks leaving, meaning saving is switched off or there is no
    ''' matching view model. Otherwise the view model's save handling with the grid decides.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        'User Flags
        If VorgabeViewSaveValues = False Then Return True

        'Context
        If DataContext Is Nothing Then Return True
        Dim Model = TryCast(DataContext, VorSchlussZahlTextViewModel)
        If Model Is Nothing Then Return True

        'Konfirm form is shown
        Return Model.Unload_VorgabewerteSaveValues(Me.grdTexte)

    End Function

    Private Sub grdTexte_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles grdTexte.SelectionChanged
        Dim Model = TryCast(DataContext, VorSchlussZahlTextViewModel)
        If Model Is Nothing Then Return
        ' The view model sets this flag to undo the next selection change. It is reset after one
        ' cancellation so that later changes go through.
        If Model.TexteCancelSelectedChanged = False Then Return
        grdTexte.CancelSelectionChanged(e)
        Model.TexteCancelSelectedChanged = False
    End Sub

    Private Sub btnPlatzhalter_Click(sender As Object, e As RoutedEventArgs) Handles btnPlatzhalter.Click
        'Platzhalter einfügen
        Dim Tabelle As New DataTable
        ' Columns are untyped strings filled from the stored placeholder rows.
        Tabelle.Columns.Add("Platzhalter")
        Tabelle.Columns.Add("Beschreibung")
        Tabelle.Columns.Add("Format")

        Dim adp As New Quatero.Basis.DataSets.tblTexte_PlatzhalterTableAdapters.Texte_PlatzhalterTableAdapter
        Dim dt = adp.GetData
        Dim row As DataRow
        For Each r As tblTexte_Platzhalter.Texte_PlatzhalterRow In dt.Rows
            row = Tabelle.NewRow
            row("Platzhalter") = r.Platzhalter
            row("Beschreibung") = r.Beschreibung
            row("Format") = r.Format
            Tabelle.Rows.Add(row)
        Next

        ' A separator row with only a description divides stored placeholders from address
        ' placeholders.
        row = Tabelle.NewRow
        row("Beschreibung") = "---Adressen Platzhalter---"
        Tabelle.Rows.Add(row)

        'Adressen
        Dim Table3 = Quatero.Basis.Datenbank.SQLConnect.GetData(" SELECT syscolumns.name As ColumnName   FROM sysobjects   JOIN syscolumns ON sysobjects.id = syscolumns.id   JOIN systypes ON syscolumns.xtype=systypes.xtype   WHERE sysobjects.xtype='U' AND systypes.name<>'sysname'   AND sysobjects.name LIKE 'Adressen'   AND syscolumns.xusertype<>189 AND syscolumns.name <> 'AdressID' AND syscolumns.name <> 'Gruppe'  ORDER BY syscolumns.colid ", False)

        ' Names come from the SQL Server catalog for table Adressen in column order, excluding
        ' AdressID and Gruppe. Each name is wrapped in braces, so a column Ort would give "{Ort}".
        For Each rw3 As DataRow In Table3.Rows
            row = Tabelle.NewRow
            row("Platzhalter") = "{" & rw3("ColumnName") & "}"
            row("Beschreibung") = rw3("ColumnName")
            Tabelle.Rows.Add(row)
        Next

        'Anzeigen
        Dim frmTB As New Quatero.Basis.Forms.FormData(Tabelle, False, "Platzhalter - Mit Doppelklick auswählen")
        frmTB.Height = 500
        frmTB.Width = 650
        frmTB.SelectDatenSatzMode = True
        If frmTB.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If frmTB.DataGridView.SelectedRows.Count > 0 Then
                Dim Platzhalter = CType(frmTB.DataGridView.SelectedRows(0).Cells("Platzhalter").Value, String)
                ' The rich text box inserts at its caret run; otherwise the plain text box's text
                ' is rebuilt with the placeholder spliced in at CaretIndex.
                If txtRTFText.Visibility = Visibility.Visible Then
                    'Ist RTB
                    txtRTFText.CaretPosition.InsertTextInRun(Platzhalter)
                Else
                    'Ist Normal (Zahl-/Schlusstexte)
                    txtText.Text = txtText.Text.Insert(txtText.CaretIndex, Platzhalter)
                End If
            End If
        End If
    End Sub

End Class
