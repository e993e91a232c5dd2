' Shows a lookup dialog in which the user picks an employee from a combo box and browses either
' week intervals or day deviations for that employee in one grid, depending on the mode passed to
' the constructor. Every change of employee reloads the grid through the loader that matches the
' mode. Confirming with OK or a double-click copies the selected grid rows into one of two public
' result tables and closes the form. The caller reads RueckgabeWI or RueckgabeTI after the dialog
' has closed.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class WochenintTagesabwAdd
    Inherits Quatero.Basis.Forms.EvrovanForm
    ''' <summary>
    ''' Result table for week-interval mode; its column order must match the argument order of
    ''' RueckgabeWI.Rows.Add in Fertig, because rows are added by position.
    ''' </summary>
    Public RueckgabeWI As New DataTable
    ''' <summary>
    ''' Result table for day-deviation mode; filled only by Fertig and only with rows whose TagesID
    ''' is greater than zero.
    ''' </summary>
    Public RueckgabeTI As New DataTable
    ''' <summary>
    ''' Mode chosen in the constructor; decides the window title, the loader used on every reload
    ''' and which result table Fertig fills.
    ''' </summary>
    Private objWTAddTyp As WTAddTyp
    ''' <summary>
    ''' Employee list bound to cmbMitarbeiter; kept as the combo's data source.
    ''' </summary>
    Private m_MitarbeiterDataTable As DataTable

    ''' <summary>
    ''' Fills the employee combo before the result columns are defined and the mode is stored, then
    ''' sets the title and runs the first load for the chosen mode.
    ''' </summary>
    Public Sub New(ByVal WTAddTyp As WTAddTyp)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        ladeMitarbeiter()
        RueckgabeWI.Columns.Add("ObjID")
        RueckgabeWI.Columns.Add("SuchName")
        RueckgabeWI.Columns.Add("VonKW")
        RueckgabeWI.Columns.Add("BisKW")
        RueckgabeWI.Columns.Add("Jahr")
        RueckgabeWI.Columns.Add("Jaehrlich", GetType(Boolean))
        RueckgabeWI.Columns.Add("WochenModellID")
        RueckgabeWI.Columns.Add("Bezeichnung")
        RueckgabeWI.Columns.Add("WochenModellIntervallID")

        RueckgabeTI.Columns.Add("ObjID")
        RueckgabeTI.Columns.Add("SuchName")
        RueckgabeTI.Columns.Add("Datum")
        RueckgabeTI.Columns.Add("Beginn")
        RueckgabeTI.Columns.Add("Ende")
        RueckgabeTI.Columns.Add("Pause")
        RueckgabeTI.Columns.Add("TagesID")
        RueckgabeTI.Columns.Add("TagesAbweichungID")

        objWTAddTyp = WTAddTyp
        If (objWTAddTyp = WTAddTyp.Wochenintervall) Then
            Me.Text = "Wochentintervall finden"
            Call LadeWochenint()
        Else
            Me.Text = "Tagesabweichung finden"
            Call LadeTagesabw()
        End If


    End Sub
    ''' <summary>
    ''' Selects what the dialog lists and returns: Wochenintervall fills RueckgabeWI, any other
    ''' value fills RueckgabeTI.
    ''' </summary>
    Public Enum WTAddTyp
        Wochenintervall
        Tagesabweichung

    End Enum

    ''' <summary>
    ''' Loads employees (address group 4), narrowed by GetMitarbeiterWhere to the active fitters,
    ''' and shows number and name as two columns of widths 50 and 100.
    ''' </summary>
    Private Sub ladeMitarbeiter()
        Dim spalten() As String = New String() {"Nummer", "Name1"}
        ' Passing False makes GetMitarbeiterWhere return an "And (...)" fragment, which fits after
        ' the existing WHERE condition.
        m_MitarbeiterDataTable = ZeitErfConnect.SqlConnector.GetData("SELECT Nummer, Name1 FROM Adressen WHERE Gruppe = 4" & GetMitarbeiterWhere("Nummer", False))
        cmbMitarbeiter.MehrspaltigeComboBoxSetzen(m_MitarbeiterDataTable, 2, spalten, "50;100")

    End Sub

    ''' <summary>
    ''' Queries week intervals for the selected employee, joined to the model name and the address,
    ''' and binds the result to the grid.
    ''' </summary>
    Private Sub LadeWochenint()
        Dim SQLConnector As New SqlConnector
        Dim dt As New DataTable
        ' With no employee selected the value falls back to 0, so the query is built with Nummer =
        ' 0.
        Dim Mitarbeiter As Integer = UtilInt.NZ(cmbMitarbeiter.SelectedValue, 0)
        dt.Columns.Add("WochenModellIntervallID")
        dt.Columns.Add("WochenModellID")
        dt.Columns.Add("Bezeichnung")
        dt.Columns.Add("VonKW")
        dt.Columns.Add("BisKW")
        dt.Columns.Add("Jahr")
        dt.Columns.Add("ObjID")
        dt.Columns.Add("SuchName")
        dt.Columns.Add("Jaehrlich", GetType(Boolean))
        ' GetData returns a new table, so the grid shows the columns and order of this SELECT
        ' list, not the columns added above.
        dt = SQLConnector.GetData("SELECT WM.WochenModellIntervallID, WM.WochenModellID, ZFM.Bezeichnung, WM.VonKW, WM.BisKW, WM.Jahr, WM.ObjID, ad.SuchName, WM.Jaehrlich FROM ZeitErf_WochenModellIntervall AS WM " &
                                            "JOIN ZF_Modelle_SollMonatsArbeitszeiten As ZFM ON WM.WochenModellID = ZFM.ModellID " &
                                            "JOIN Adressen as Ad ON WM.ObjID = ad.Nummer WHERE ad.Gruppe = 4 AND ad.Nummer = " & Mitarbeiter)

        Me.bsErgebnis.DataSource = dt
        Me.bnErgebnis.BindingSource = Me.bsErgebnis
        ' Clearing the data source before rebinding lets the grid rebuild its columns for the new
        ' result, so the column lookups below find the current schema.
        GridWoinTagabModelle.DataSource = Nothing
        GridWoinTagabModelle.DataSource = Me.bsErgebnis
        Me.GridWoinTagabModelle.Columns("WochenModellIntervallID").Visible = False
        Me.GridWoinTagabModelle.Columns("WochenModellID").Visible = False
        Me.GridWoinTagabModelle.Columns("ObjID").Visible = False
        Me.GridWoinTagabModelle.Columns("VonKW").HeaderText = "Von KW"
        Me.GridWoinTagabModelle.Columns("BisKW").HeaderText = "Bis KW"
        Me.GridWoinTagabModelle.Columns("SuchName").HeaderText = "Monteur"

    End Sub
    ''' <summary>
    ''' Queries day deviations of category 1 for the selected employee and binds them to the grid
    ''' with date and time display formats.
    ''' </summary>
    Private Sub LadeTagesabw()
        Dim SQLConnector As New SqlConnector
        Dim dt As New DataTable
        Dim Mitarbeiter As Integer = UtilInt.NZ(cmbMitarbeiter.SelectedValue, 0)
        dt.Columns.Add("TagesAbweichungID")
        dt.Columns.Add("Datum")
        dt.Columns.Add("Beginn")
        dt.Columns.Add("Ende")
        dt.Columns.Add("Pause")
        dt.Columns.Add("ZeitenWerteID")
        dt.Columns.Add("ObjID")
        dt.Columns.Add("SuchName")
        dt.Columns.Add("TagesID")
        dt = SQLConnector.GetData("SELECT TA.TagesAbweichungID, TA.Datum, TA.Beginn, TA.Ende, TA.Pause, TA.ZeitenWerteID, TA.ObjID, Ad.SuchName, " &
                                        "TA.TagesID AS TagesID FROM ZeitErf_TagesAbweichung As TA JOIN Adressen As Ad ON TA.ObjID = ad.Nummer " &
                                        "WHERE KategorieID = 1 AND Ad.Gruppe = 4 AND Ad.Nummer = " & Mitarbeiter)

        Me.bsErgebnis.DataSource = dt
        Me.bnErgebnis.BindingSource = Me.bsErgebnis
        GridWoinTagabModelle.DataSource = Nothing
        GridWoinTagabModelle.DataSource = Me.bsErgebnis
        Me.GridWoinTagabModelle.Columns("TagesAbweichungID").Visible = False
        Me.GridWoinTagabModelle.Columns("ZeitenWerteID").Visible = False
        Me.GridWoinTagabModelle.Columns("ObjID").Visible = False
        Me.GridWoinTagabModelle.Columns("SuchName").HeaderText = "Monteur"
        ' Only display formats change here; Fertig still reads the raw cell values.
        Me.GridWoinTagabModelle.Columns("Datum").DefaultCellStyle.Format = "dd.MM.yyyy"
        Me.GridWoinTagabModelle.Columns("Beginn").DefaultCellStyle.Format = "HH:mm"
        Me.GridWoinTagabModelle.Columns("Ende").DefaultCellStyle.Format = "HH:mm"
        Me.GridWoinTagabModelle.Columns("Pause").DefaultCellStyle.Format = "##,##"

    End Sub

    ''' <summary>
    ''' Builds an SQL condition that restricts NummerName to the addresses activated in
    ''' ZeitErf_MonteureAktiv, or returns an empty string when none are activated.
    ''' </summary>
    Public Function GetMitarbeiterWhere(ByVal NummerName As String, Optional ByVal ersterParameter As Boolean = True) As String
        Dim Where As String = ""
        Dim ErsterEintrag As Boolean = True
        Dim KlammerOffen As Boolean = False
        Dim dt As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT AdrNummer FROM ZeitErf_MonteureAktiv WHERE Aktiviert = 'True'")
        If dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Rows
                ' With ersterParameter False and active numbers 5 and 7 the result is " And
                ' (Nummer = 5 OR Nummer = 7)"; the parenthesis keeps the OR list from binding to
                ' the caller's earlier condition.
                If Not ersterParameter Then
                    If ErsterEintrag Then
                        Where = Where & " And (" & NummerName & " = " & row("AdrNummer")
                        KlammerOffen = True
                        ErsterEintrag = False
                    Else
                        Where = Where & " OR " & NummerName & " = " & row("AdrNummer")
                    End If
                Else
                    ' With ersterParameter True, numbers 5 and 7 give " WHERE Nummer = 5 OR Nummer
                    ' = 7"; the flag is cleared so later rows take the OR branch, and no
                    ' parenthesis is opened.
                    Where = " WHERE " & NummerName & " = " & row("AdrNummer")
                    ErsterEintrag = False
                    ersterParameter = False
                End If
            Next
            ' Closes the parenthesis only when the "And (" branch opened it.
            If KlammerOffen Then Where &= ")"
        End If
        Return Where
    End Function

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Fertig()

    End Sub
    ''' <summary>
    ''' Copies each selected grid row into the result table for the current mode, then closes; with
    ''' no selection the result table simply stays empty.
    ''' </summary>
    Private Sub Fertig()
        ' Ergebnis zurückgeben und Form schließen
        If objWTAddTyp = WTAddTyp.Wochenintervall Then
            For Each GridRow As DataGridViewRow In GridWoinTagabModelle.SelectedRows

                Dim ObjID As Integer = UtilInt.NZ(GridRow.Cells("ObjID").Value)
                Dim SuchName As String = UtilString.NZ(GridRow.Cells("SuchName").Value)
                Dim VonKW As Integer = UtilInt.NZ(GridRow.Cells("VonKW").Value)
                Dim BisKW As Integer = UtilInt.NZ(GridRow.Cells("BisKW").Value)
                Dim Jahr As Integer = UtilInt.NZ(GridRow.Cells("Jahr").Value)
                Dim Jaehrlich As Boolean = UtilBool.NZ(GridRow.Cells("Jaehrlich").Value)
                Dim WochenModellID As Integer = UtilInt.NZ(GridRow.Cells("WochenModellID").Value)
                Dim Bezeichnung As String = UtilString.NZ(GridRow.Cells("Bezeichnung").Value)
                Dim WochenModellIntervallID As Integer = UtilInt.NZ(GridRow.Cells("WochenModellIntervallID").Value)
                ' Values are passed by position, so this order must follow the column order
                ' defined in the constructor.
                RueckgabeWI.Rows.Add(ObjID, SuchName, VonKW, BisKW, Jahr, Jaehrlich, WochenModellID, Bezeichnung, WochenModellIntervallID)
            Next
        Else
            For Each GridRow As DataGridViewRow In GridWoinTagabModelle.SelectedRows
                Dim ObjID As Integer = UtilInt.NZ(GridRow.Cells("ObjID").Value)
                Dim SuchName As String = UtilString.NZ(GridRow.Cells("SuchName").Value)
                Dim Datum As DateTime = UtilDate.NZ(GridRow.Cells("Datum").Value)
                ' Beginn and Ende are turned into text and then parsed with CDate, so a cell that
                ' cannot be parsed as a date throws here.
                Dim Beginn As DateTime = CDate(UtilString.NZ(GridRow.Cells("Beginn").Value))
                Dim Ende As DateTime = CDate(UtilString.NZ(GridRow.Cells("Ende").Value))
                Dim Pause As Double = UtilDouble.NZ(GridRow.Cells("Pause").Value)
                Dim TagesID As Integer = UtilInt.NZ(GridRow.Cells("TagesID").Value)
                Dim TagesAbweichungID As Integer = UtilInt.NZ(GridRow.Cells("TagesAbweichungID").Value)
                ' Rows whose TagesID is not greater than zero are left out of the result.
                If TagesID > 0 Then
                    RueckgabeTI.Rows.Add(ObjID, SuchName, Datum, Beginn, Ende, Pause, TagesID, TagesAbweichungID)
                End If
            Next
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the grid for the newly selected employee, using the same mode branch as the
    ''' constructor.
    ''' </summary>
    Private Sub cmbMitarbeiter_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMitarbeiter.SelectedValueChanged
        If objWTAddTyp = WTAddTyp.Wochenintervall Then
            Me.Text = "Wochentintervall finden"
            Call LadeWochenint()
        Else
            Me.Text = "Tagesabweichung finden"
            Call LadeTagesabw()
        End If

    End Sub

    ''' <summary>
    ''' Confirms by double-click, but only when at least one row is selected.
    ''' </summary>
    Private Sub GridWoinTagabModelle_DoubleClick(sender As Object, e As EventArgs) Handles GridWoinTagabModelle.DoubleClick

        If GridWoinTagabModelle.SelectedRows.Count > 0 Then
            Fertig()
        End If
    End Sub
End Class
