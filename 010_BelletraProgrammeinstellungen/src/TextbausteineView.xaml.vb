' Code-behind for the text-block editor view, whose DataContext is expected to be a
' TextbausteineViewModel. The grid's selection handler consumes a one-shot cancel flag set by the
' model. The placeholder button builds a pick list from the stored placeholder table and the
' columns of the Adressen table, then inserts the chosen entry into txtText. Unloading asks the
' model to save and, if it refuses, makes this view the current content view again.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class TextbausteineView
    Inherits Schnittstellen.VorgabeViewControl

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    Private Sub grdTexte_SelectionChanged(ByVal sender As System.Object, ByVal e As SelectionChangedEventArgs) Handles grdTexte.SelectionChanged
        Dim myModel As TextbausteineViewModel = TryCast(Me.DataContext, TextbausteineViewModel)
        If Not myModel Is Nothing Then
            ' The flag is reset right after cancelling, so it blocks only one selection change;
            ' the model must set it again for each change it wants undone.
            If myModel.TexteCancelSelectedChanged Then
                grdTexte.CancelSelectionChanged(e)
                myModel.TexteCancelSelectedChanged = False
            End If
        End If
    End Sub

    Private Sub btnPlatzhalter_Click(sender As Object, e As RoutedEventArgs) Handles btnPlatzhalter.Click
        Dim datatable2 As New DataTable()
        datatable2.Columns.Add("Platzhalter")
        datatable2.Columns.Add("Beschreibung")
        datatable2.Columns.Add("Format")
        Dim Table As New Quatero.Basis.DataSets.tblTexte_PlatzhalterTableAdapters.Texte_PlatzhalterTableAdapter
        Dim tbl1 As Quatero.Basis.DataSets.tblTexte_Platzhalter.Texte_PlatzhalterDataTable
        tbl1 = Table.GetData
        For Each row1 As Quatero.Basis.DataSets.tblTexte_Platzhalter.Texte_PlatzhalterRow In tbl1.Rows
            Dim dr1 As DataRow = datatable2.NewRow
            dr1("Platzhalter") = row1.Platzhalter
            dr1("Beschreibung") = row1.Beschreibung
            dr1("Format") = row1.Format
            datatable2.Rows.Add(dr1)
        Next
        ' This row fills only Beschreibung and separates the fixed placeholders above from the
        ' address columns below.
        Dim dr2 As DataRow = datatable2.NewRow
        dr2("Beschreibung") = "---Adressen Platzhalter---"
        datatable2.Rows.Add(dr2)
        ' The query lists the columns of the user table named Adressen in declaration order
        ' (colid). It leaves out AdressID, Gruppe, columns of type sysname and those with
        ' xusertype 189.
        Dim myResult As DataTable = Quatero.Basis.Datenbank.SQLConnect.GetData(" SELECT syscolumns.name As ColumnName " &
    "  FROM sysobjects " &
    "  JOIN syscolumns ON sysobjects.id = syscolumns.id " &
    "  JOIN systypes ON syscolumns.xtype=systypes.xtype " &
    "  WHERE sysobjects.xtype='U' AND systypes.name<>'sysname' " &
    "  AND sysobjects.name LIKE 'Adressen' " &
    "  AND syscolumns.xusertype<>189 AND syscolumns.name <> 'AdressID' AND syscolumns.name <> 'Gruppe' " &
    " ORDER BY syscolumns.colid " _
    , False)
        For Each row1 As DataRow In myResult.Rows
            Dim dr1 As DataRow = datatable2.NewRow
            ' Each address column becomes a placeholder in braces; for example, a column Ort
            ' yields "{Ort}" with Beschreibung "Ort".
            dr1("Platzhalter") = "{" & row1("ColumnName") & "}"
            dr1("Beschreibung") = row1("ColumnName")
            datatable2.Rows.Add(dr1)
        Next
        Dim myForm As New Quatero.Basis.Forms.FormData(datatable2, False, "Platzhalter - Mit Doppelklick auswählen")
        myForm.Height = 500
        myForm.Width = 650
        myForm.SelectDatenSatzMode = True
        If myForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only the Platzhalter cell of the first selected row is taken. It is inserted at
            ' SelectionStart when txtText is visible, otherwise at CaretIndex, without removing
            ' existing text.
            Dim SelectedText As String = myForm.DataGridView.SelectedRows(0).Cells("Platzhalter").Value
            If txtText.Visibility = Visibility.Visible Then
                txtText.Text = txtText.Text.Insert(txtText.SelectionStart, SelectedText)
            Else
                txtText.Text = txtText.Text.Insert(txtText.CaretIndex, SelectedText)
            End If
        End If

    End Sub


    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        'Wenn wir auf dem Hauptunterformular ein Element ausgewählt haben
        If HandleSaveValues() = False Then
            If Not Me.DataContext Is Nothing Then
                Dim myModel As TextbausteineViewModel = TryCast(Me.DataContext, TextbausteineViewModel)
                If Not myModel Is Nothing Then
                    Me.MainWindowModel.CurrentContentView = Me
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns True unless VorgabeViewSaveValues requests saving and a TextbausteineViewModel is
    ''' bound. In that case the result of the model's Unload_VorgabewerteSaveValues for grdTexte
    ''' decides.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues = True Then
            If Not Me.DataContext Is Nothing Then
                Dim myModel As TextbausteineViewModel = TryCast(Me.DataContext, TextbausteineViewModel)
                If Not myModel Is Nothing Then
                    Return myModel.Unload_VorgabewerteSaveValues(grdTexte)
                End If
            End If
        End If
        Return True
    End Function

End Class
