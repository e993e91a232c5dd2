' Dialog for choosing which supplier credit notes are offset against one open invoice, and for how
' much. The constructor stores the invoice data, fills the amount fields and binds the grid of
' credit notes for that supplier, invoice and posting date. Ticking a row or editing its amount
' updates the other column and then calls SummenBerechnen, which keeps the credit total, its
' discount and the remaining amount current. Booking saves the grid table first, then posts,
' refreshes each selected credit note and the invoice, and closes with OK.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls

''' -----------------------------------------------------------------------------
''' <summary>
''' Geschäftsvorfall Einkaufsgutschrift (Auswahl)
''' </summary>
''' -----------------------------------------------------------------------------
Public Class KrediVerwGutschriftAuswahl

#Region "Variablen"

    Private m_RechNr As String
    Private m_LiefNr As Integer
    Private m_OPBetrag As Double
    Private m_SkontoVorschlag As Double
    Private m_BuchDatum As Date

    'für neue Daten / UpdateMode

    Private SqlRe As SqlConnectResult

#End Region

#Region "New"
    ''' <summary>
    ''' LoadFormular runs SummenBerechnen before LoadData binds the grid, and LoadData does not
    ''' recompute, so the first remaining amount comes only from the open amount and the discount
    ''' suggestion.
    ''' </summary>
    Public Sub New(RechNr As String, LiefNr As Integer, OPBetrag As Double, SkontoVorschlag As Double, BuchDatum As Date)
        InitializeComponent()

        m_RechNr = RechNr
        m_LiefNr = LiefNr
        m_OPBetrag = OPBetrag
        m_SkontoVorschlag = SkontoVorschlag
        m_BuchDatum = BuchDatum

        LoadFormular()
        LoadData()
    End Sub
#End Region

#Region "Formular"

    ''' <summary>
    ''' Guarantees the caller never receives None, however the window was closed.
    ''' </summary>
    Private Sub KrediVerwGutschriftAuswahl_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If DialogResult = Windows.Forms.DialogResult.None Then
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Public Sub LoadFormular()

        lblRechNr.Text = "Rechnung: " & m_RechNr
        txtOPBetrag.EvrovanText = m_OPBetrag
        txtSkonto.EvrovanText = m_SkontoVorschlag
        txtGutschrift.Text = "0,00"
        txtRest.Text = "0,00"

        SummenBerechnen()

    End Sub

    Public Sub LoadData()

        'Gutschriftsdaten laden

        SqlRe = KrediConnect.GetKreditoren_GutschriftenZumVerbuchen(m_LiefNr, m_RechNr, m_BuchDatum)

        'Datentabelle auf Formular laden und Eigenschaften konfigurieren

        bs.DataSource = SqlRe.DataTable

        bNavAuswahl.BindingSource = bs

        grdAuswahl.DataSource = bs
        grdAuswahl.EvrovanDGVColsNotInvisible = {"ID", "VerbuchRechNr", "VorgNr"}
        grdAuswahl.EvrovanDGVEditColumns = {"Auswahl", "VerbuchBetrag"}
        grdAuswahl.Columns("ID").Visible = False
        grdAuswahl.Columns("VerbuchRechNr").Visible = False
        grdAuswahl.Columns("VorgNr").Visible = False
        grdAuswahl.SetColumnFormat("Auswahl", EvrovanDataGridViewColumnFormat.AuswahlFeld)
        grdAuswahl.SetColumnFormat("VerbuchBetrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("GsBetrag", EvrovanDataGridViewColumnFormat.Betrag)

    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnBuchen_Click(sender As Object, e As EventArgs) Handles btnBuchen.Click

        grdAuswahl.EndEdit()

        ' The text is converted to a number for this test, so a negative remainder blocks booking
        ' before anything is saved.
        If txtRest.Text < 0 Then
            MsgBox("Restbetrag negativ!" & vbCrLf & "Buchung abgebrochen.", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Exit Sub
        End If

        'Daten speichern
        If SaveData() = False Then Exit Sub

        'gewählte Gutschriften buchen in DB
        KrediConnect.Kreditoren_GutschriftenAuswahl_Verbuchen()

        ' Only rows whose Auswahl is true are refreshed, keyed by their credit note number; the
        ' invoice itself is refreshed afterwards.
        For Each RE As DataGridViewRow In grdAuswahl.Rows
            If UtilBool.NZ(RE.Cells("Auswahl").Value) Then
                KrediConnect.RefreshZahlungsausgangAuswahl(UtilString.NZ(RE.Cells("GsNr").Value), m_LiefNr)
            End If
        Next

        'ins Formular übernehmen
        KrediConnect.RefreshZahlungsausgangAuswahl(m_RechNr, m_LiefNr)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub grdAuswahl_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdAuswahl.CellContentClick
        If e.ColumnIndex = grdAuswahl.Columns("Auswahl").Index Then
            ' The cell still holds its old value when this event fires, so the toggled value is
            ' passed on and SetDatenAuswahl writes it into the row itself.
            SetDatenAuswahl(UtilBool.Change(CBool(grdAuswahl.Item(e.ColumnIndex, e.RowIndex).Value)), e.RowIndex)
        End If
    End Sub

    Private Sub grdAuswahl_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles grdAuswahl.CellValidated
        If e.ColumnIndex = grdAuswahl.Columns("VerbuchBetrag").Index Then
            ' A positive amount ticks the row and zero or less unticks it, so the tick always
            ' follows the amount entered.
            If grdAuswahl.Item(e.ColumnIndex, e.RowIndex).Value > 0 Then
                grdAuswahl("Auswahl", e.RowIndex).Value = True
            Else
                grdAuswahl("Auswahl", e.RowIndex).Value = False
            End If
            SummenBerechnen()
        End If
    End Sub

    Private Sub SetDatenAuswahl(Auswahl As Boolean, RowIdx As Integer)
        grdAuswahl.EndEdit()
        'Gutschriften aktivieren - deaktivieren
        If RowIdx < grdAuswahl.Rows.Count Then

            grdAuswahl.Rows(RowIdx).Cells("Auswahl").Value = Auswahl
            If Auswahl Then
                ' The booked amount is the credit minus its discount, capped at the remainder; for
                ' example, with a remainder of 80, a credit of 100 and a discount of 2, the net 98
                ' exceeds 80, so 80 is booked.
                If CDbl(txtRest.Text) >= grdAuswahl.Rows(RowIdx).Cells("GsBetrag").Value - grdAuswahl.Rows(RowIdx).Cells("Skonto").Value Then
                    grdAuswahl.Rows(RowIdx).Cells("VerbuchBetrag").Value = grdAuswahl.Rows(RowIdx).Cells("GsBetrag").Value - grdAuswahl.Rows(RowIdx).Cells("Skonto").Value
                Else
                    grdAuswahl.Rows(RowIdx).Cells("VerbuchBetrag").Value = CDbl(txtRest.Text)
                End If
            Else
                grdAuswahl.Rows(RowIdx).Cells("VerbuchBetrag").Value = 0
            End If
        End If

        grdAuswahl.RefreshEdit()
        SummenBerechnen()
    End Sub

    Private Sub SummenBerechnen()

        Dim GesBetrag As Double
        Dim SkontoBetr As Double

        'HauptZeilen
        For Each RE As DataGridViewRow In grdAuswahl.Rows
            ' Sums the booked amount over every row, not only ticked ones.
            GesBetrag += RE.Cells("VerbuchBetrag").Value
            If UtilBool.NZ(RE.Cells("Auswahl").Value) Then
                ' A ticked row earns its discount only when booked amount plus discount reaches
                ' the full credit; with a credit of 100 and a discount of 2, booking 80 adds
                ' nothing, while booking 98 adds 2.
                If UtilDouble.NZ(RE.Cells("GsBetrag").Value) > UtilDouble.NZ(RE.Cells("VerbuchBetrag").Value) + UtilDouble.NZ(RE.Cells("Skonto").Value) Then
                    'Teilzahlung, kein Skonto
                Else
                    SkontoBetr += RE.Cells("Skonto").Value
                End If
            End If
        Next

        txtGutschrift.EvrovanText = GesBetrag
        txtGutschriftSkonto.EvrovanText = SkontoBetr

        'Summenblock
        Dim GesamtSkonto As Double
        Dim GesamtSkontoGs As Double

        ' When this setting is true, the discount suggestion is not subtracted from the remainder;
        ' the credit total is always subtracted in full, since GesamtSkontoGs stays 0 in both
        ' branches.
        If VorgabeBool.GetVorgabewert("KrediSkontoVorschInOP", False) Then
            GesamtSkonto = 0
            GesamtSkontoGs = 0
        Else
            GesamtSkonto = UtilDouble.NZ(txtSkonto.Text)
            GesamtSkontoGs = 0
        End If

        ' For example, an open amount of 500, a discount of 10 and credits of 120 leave 370, or
        ' 380 when the setting is true.
        txtRest.EvrovanText = UtilDouble.NZ(txtOPBetrag.Text) - GesamtSkonto - (UtilDouble.NZ(txtGutschrift.Text) - GesamtSkontoGs)
    End Sub

#End Region

#Region "Daten Functions"

    ''' <summary>
    ''' Commits pending grid edits and writes the bound table back to SqlRe; a false result from
    ''' SaveChanges stops btnBuchen_Click before posting.
    ''' </summary>
    Private Function SaveData() As Boolean

        grdAuswahl.EndEdit()

        SqlRe.DataTable = bs.DataSource

        Return SqlRe.SaveChanges

    End Function

#End Region

End Class
