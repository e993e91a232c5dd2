' Shows the MobileGeräte table in an editable grid and lets the user view, edit, create and delete
' devices. The table is loaded through RegieAuftrag.SqlConnector into SqlReGeräte and bound to
' BsGerät, the navigator and the grid. Changes are written back through the same SqlReGeräte. Init
' starts the form in view mode, and the edit button switches between editing and saving through
' MaskenModusSetzen. Create and delete can be started from the buttons or from a right-click
' popup. The device with Nummer 1 is kept read-only and is refused on delete.
Option Compare Text
Option Explicit On

Imports Quatero.RegieDaten
Imports Quatero.RegieDaten.RegieAuftrag
Imports Quatero.Basis.Forms
Imports Quatero.Artikel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

Public Class GeräteManager
    Dim BearbeitungsStatus As MaskenStatus = MaskenStatus.Ansehen
    ''' <summary>
    ''' Editable query result shared by loading, Speichern and Gerätlöschen; each reload in
    ''' grdGeräteSetzen replaces it.
    ''' </summary>
    Dim SqlReGeräte As Datenbank.SqlConnectResult
    ''' <summary>
    ''' Taken from the ID cell of the grid's first row, not from the clicked row.
    ''' </summary>
    Dim m_ID As Long
    Dim m_Warenkorb As Warenkorb

    Private Sub drpMonteurBesetzen()

        With New ControlsBesetzen
            .grdCmbxMonteurBesetzen(grdGeräte.Columns("Monteur"), grdGeräte)
        End With
    End Sub

    Private Sub drpTypSetzen()

        With New ControlsBesetzen
            .grdCmbxGeräteTypBesetzen(grdGeräte.Columns("GeraeteArt"), grdGeräte)
        End With
    End Sub
    ''' <summary>
    ''' The combo columns are filled before the data is bound. With AutoGenerateColumns off, only
    ''' the columns defined on the form appear.
    ''' </summary>
    Private Sub grdGeräteSetzen()

        grdGeräte.AutoGenerateColumns = False

        drpTypSetzen()
        drpMonteurBesetzen()
        drpHintergrundBesetzen()
        drpZeitrasterBesetzen()

        ' Each call queries the database again, so unsaved grid edits are lost unless Speichern
        ' runs first.
        SqlReGeräte = RegieDaten.RegieAuftrag.SqlConnector.GetDataEdit("SELECT * FROM MobileGeräte Order By Nummer")
        BsGerät.DataSource = SqlReGeräte.DataTable
        bNavGeräte.BindingSource = BsGerät

        Me.grdGeräte.DataSource = BsGerät.DataSource
    End Sub

    Private Sub Init()

        grdGeräteSetzen()

        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnBearbeiten)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnAnlegen)
        EvrovanFormContorlsEnabledOption.ControlsEnabled = False
    End Sub

    Public Sub New(ByVal frmWarenkorb As Warenkorb)
        InitializeComponent()
        m_Warenkorb = frmWarenkorb
        Init()
    End Sub

    Public Sub New()
        InitializeComponent()

        Init()

    End Sub

    Private Sub Gerätlöschen()

        If EvrovanMsgBox.Show("Gerät löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Abbrechen", "Löschen") = EvrovanMsgBoxResult.EvrovanYes Then

            ' Rows are removed from the grid only. The database is changed by the SaveChanges call
            ' further down.
            For Each row As DataGridViewRow In Me.grdGeräte.SelectedRows
                ' Nummer 1 is skipped with a message, but the loop goes on, so the other selected
                ' rows are still removed.
                If UtilInt.NZ(row.Cells("Nummer").Value) <> 1 Then
                    Me.grdGeräte.Rows.Remove(row)

                Else
                    EvrovanMsgBox.Show("Das Gerät 1 ist nicht löschbar", EvrovanMsgBoxStyle.PictureCritical)

                End If

            Next

            ' Commits any open cell edit so it is part of the table being saved.
            grdGeräte.EndEdit()

            Me.SqlReGeräte.DataTable = grdGeräte.DataSource

            SqlReGeräte.SaveChanges()
        End If
    End Sub

    Private Sub GerätAnlegen()

        ' Saves first, because the reload below would otherwise discard pending grid edits.
        Speichern()

        Dim objGeräteDaten As New MobileGeräteDaten

        ' The new record is created outside this form. The reload afterwards makes it visible in
        ' the grid.
        objGeräteDaten.Anlegen(0)

        EvrovanMsgBox.Show("Es wurde ein neuer Eintrag in der Tabelle erzeugt. Bitte bearbeiten Sie diesen direkt in der Tabelle", EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "MobileGeräte", "ErklärungAnlage", "Anlegen")

        grdGeräteSetzen()

    End Sub
    Private Sub Speichern()

        BsGerät.EndEdit()

        ' Guard for the case where no data has been bound yet.
        If Not BsGerät.DataSource Is Nothing Then
            SqlReGeräte.DataTable = BsGerät.DataSource
            SqlReGeräte.SaveChanges()

        End If

    End Sub

    Private Sub drpZeitrasterBesetzen()

        Dim column As DataGridViewComboBoxColumn
        With New ControlsBesetzen

            Dim TAG_Tabelle As New DataTable
            .MakeZeitrasterDT_FürDropDown(TAG_Tabelle)

            column = grdGeräte.Columns("col_Zeitraster")
            column.DataSource = TAG_Tabelle
            column.DisplayMember = "Raster"
            column.ValueMember = "Raster"
        End With


    End Sub

    Private Sub drpHintergrundBesetzen()

        Dim column As DataGridViewComboBoxColumn
        With New ControlsBesetzen

            Dim TAG_Tabelle As New DataTable
            .MakeSkinDT_FürDropDown(TAG_Tabelle)

            column = grdGeräte.Columns("col_Hintergrund")
            column.DataSource = TAG_Tabelle
            column.DisplayMember = "Bezeichnung"
            column.ValueMember = "Bezeichnung"
        End With


    End Sub

    ''' <summary>
    ''' True enables the controls and relabels the button as save. False saves first and then locks
    ''' the form again.
    ''' </summary>
    Public Sub MaskenModusSetzen(ByVal BearbeitenZulassen As Boolean)

        If BearbeitenZulassen = True Then
            EvrovanFormContorlsEnabledOption.ControlsEnabled = True

            BearbeitungsStatus = MaskenStatus.Bearbeiten
            Me.btnBearbeiten.Text = "&Speichern"
        Else
            Speichern()

            EvrovanFormContorlsEnabledOption.ControlsEnabled = False

            BearbeitungsStatus = MaskenStatus.Ansehen
            Me.btnBearbeiten.Text = "&Bearbeiten"

        End If

    End Sub

    Private Sub btnBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBearbeiten.Click

        ' The button label carries the mode. "&Bearbeiten" passes True and enters edit mode;
        ' "&Speichern" passes False and saves.
        MaskenModusSetzen(btnBearbeiten.Text = "&Bearbeiten")

    End Sub

    Private Sub btnAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnlegen.Click

        ' Edit mode is switched on before creating, so the new row can be edited directly in the
        ' grid.
        MaskenModusSetzen(True)

        GerätAnlegen()

    End Sub

    Private Sub btnLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLöschen.Click

        Gerätlöschen()

    End Sub


    Private Sub grdGeräte_WerteLesen()


        m_ID = UtilInt.NZ(grdGeräte.Rows(0).Cells("ID").Value)

    End Sub

    Private Sub popUp_DatenAnlegen(ByVal sender As Object, ByVal e As System.EventArgs)

        GerätAnlegen()
    End Sub

    Private Sub popUp_DatenLöschen(ByVal sender As Object, ByVal e As System.EventArgs)

        Gerätlöschen()
    End Sub

    Private Sub grdGeräte_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdGeräte.MouseClick
        Dim RowIndex As Integer

        ' HitTest returns -1 for headers and empty space, so such clicks are ignored below.
        Dim ColumnIndex As Integer = grdGeräte.HitTest(e.X, e.Y).ColumnIndex
        RowIndex = grdGeräte.HitTest(e.X, e.Y).RowIndex

        If RowIndex >= 0 Then

            ' The row under the cursor is selected so that the popup's delete action applies to
            ' it.
            grdGeräte.Rows(RowIndex).Selected = True
            Me.grdGeräte_WerteLesen()

            If e.Button = Windows.Forms.MouseButtons.Right Then

                With New PopUp(Me)

                    .AddItem("Anlegen", AddressOf Me.popUp_DatenAnlegen)
                    .AddItem("Löschen", AddressOf Me.popUp_DatenLöschen)

                    .Show()
                End With


            End If
        End If

    End Sub

    Private Sub grdGeräte_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdGeräte.DataError
        ' Handling this event stops the grid's default error dialog. Bad values are only written
        ' to the debug output.
        Debug.Print("grdGeräte_DataError:" & e.Exception.ToString)

    End Sub

    Private Sub grdGeräte_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles grdGeräte.RowValidating

        ' Each time a row is validated, the whole table is saved, so leaving a row persists its
        ' changes.
        Speichern()


    End Sub

    Private Sub grdGeräte_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdGeräte.RowEnter

        ' Rows are set read-only when entered, not when loaded. Device 1 becomes locked and every
        ' other row is unlocked again.
        If grdGeräte.Rows.Count > 0 AndAlso UtilInt.NZ(grdGeräte.Rows(e.RowIndex).Cells("Nummer").Value) = 1 Then
            grdGeräte.Rows(e.RowIndex).ReadOnly = True
        Else
            grdGeräte.Rows(e.RowIndex).ReadOnly = False

        End If

    End Sub
End Class
