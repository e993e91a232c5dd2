' Shows a creditor invoice (KISKreditor) in a detail form. ShowKreditor reloads the record, fills
' the text fields and checkboxes, lets SetSummen fill the totals and binds the bookings grid.
' SetSummen reads the Kreditor property, so it depends on ShowKreditor having set it first. The
' tree provider passed to the constructor gates both the right-click popup and the "show creditor"
' action, so a form built with the parameterless constructor offers neither. Cell painting colours
' debit bookings red and blanks the placeholder account in the grid.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls
Imports Quatero.FiBu

Public Class KISDetailKreditor
    Inherits EvrovanForm
    Implements IKISDetailForm

#Region "Eigenschaften"
#Region "IKISDetailForm"
    Public Property Kreditor() As KISKreditor
    Public Property MainForm() As Allgemein.IBaumKISMainForm

    Public Property KISBaum() As KISBaumProvider
#End Region

#End Region
#Region "Konstruktor"
    Public Sub New()
        MyClass.New(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Sets the help context only when a main form is given, then routes mouse-down on the form to
    ''' Form_MouseDown for the popup menu.
    ''' </summary>
    Public Sub New(ByVal MainForm As Allgemein.IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)
        Me.InitializeComponent()
        Me.MainForm = MainForm
        If Me.MainForm IsNot Nothing Then
            Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KIS
        End If
        Me.KISBaum = KISBaum

        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Me.Form_MouseDown
    End Sub
    Private Sub KISDetailKreditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#End Region
#Region "Anzeigen"
    Public Sub ShowKreditor(ByVal Kreditor As KISKreditor)
        ' A null creditor or an empty invoice number returns without touching the form, so any
        ' previously shown creditor stays visible.
        If Kreditor Is Nothing OrElse UtilString.IsStringLeer(Kreditor.RechNr) Then
            Exit Sub
        End If
        Me.Kreditor = Kreditor
        Me.KisHeaderLabel1.Text = "          Kreditor - " & Me.Kreditor.GetArtBezeichnung() & " " & Me.Kreditor.RechNr

        ' Nachlesen runs after the header is set but before the fields are filled, so every field
        ' below reads the creditor's state after this call.
        Me.Kreditor.Nachlesen()

        Me.txtRechNr.Text = Me.Kreditor.RechNr
        Me.txtBelegNr.Text = Me.Kreditor.BelegNr
        Me.txtRechDatum.Text = Me.Kreditor.RechDatum.ToShortDateString
        Me.txtValutaDatum.Text = Me.Kreditor.ValutaDatum.ToShortDateString
        Me.txtZahlziel.Text = Me.Kreditor.ZahlZiel
        Me.txtZahlzielDatum.Text = Me.Kreditor.GetZahlZielDatum.ToShortDateString
        Me.txtSkontoziel.Text = Me.Kreditor.SkontoZiel
        Me.txtSkontozielDatum.Text = Me.Kreditor.GetSkontoZielDatum.ToShortDateString
        Me.txtSkontoSatz.Text = Me.Kreditor.SkontoSatz
        Me.txtSkontoSatzBetrag.EvrovanText = Me.Kreditor.GetSkontoSatzBetrag
        Me.txtKommission.Text = Me.Kreditor.Kommission
        Me.txtSachbearbeiter.Text = Me.Kreditor.Sachbearbeiter
        Me.txtKST.Text = Me.Kreditor.Kostenstelle
        Me.chkZahlungGesperrt.Checked = Me.Kreditor.ZahlungGesperrt
        Me.txtFiBuKonto.Text = Me.Kreditor.Konto
        Me.chkBankeinzug.Checked = Me.Kreditor.Bankeinzug
        Me.txtUstSatz.EvrovanText = Me.Kreditor.UST
        Me.txtDruckwährung.Text = Me.Kreditor.Druckwährung
        Me.SetSummen()

        Me.grdBuchungen.EvrovanDGVColsNotInvisible = New String() {"ID", "VorgNr"}
        Me.grdBuchungen.DataSource = Me.Kreditor.GetBuchungen
        ' The lines from here look columns up by name ("ID", "VorgNr", "FiBu Konto", "S/H",
        ' "Datum"). If GetBuchungen returns a table without one of them, the lookup yields Nothing
        ' and the call fails.
        Me.grdBuchungen.Columns("ID").Visible = False
        Me.grdBuchungen.Columns("VorgNr").Visible = False
        Me.grdBuchungen.SetColumnFormat("Betrag", EvrovanDataGridViewColumnFormat.Betrag)
        Me.grdBuchungen.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)
        Me.grdBuchungen.Columns("FiBu Konto").HeaderText = "GegenKonto"
        Me.grdBuchungen.Columns("S/H").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.grdBuchungen.Sort(Me.grdBuchungen.Columns("Datum"), System.ComponentModel.ListSortDirection.Ascending)

    End Sub
    ''' <summary>
    ''' Only the first row of GetSummen is used. An empty table leaves all total fields, including
    ''' the open-item amount, at their previous values.
    ''' </summary>
    Private Sub SetSummen()
        Dim tSummen As DataTable
        Dim RechBetragSR, Zahlbetrag, RechBetragNetto As Double

        tSummen = Kreditor.GetSummen

        If tSummen.Rows.Count > 0 Then
            Me.txtSkonto.EvrovanText = UtilDouble.NZ(tSummen.Rows(0).Item("Skonto"))
            Me.txtMinderung.EvrovanText = UtilDouble.NZ(tSummen.Rows(0).Item("Minderung"))
            Me.txtGutschrift.EvrovanText = UtilDouble.NZ(tSummen.Rows(0).Item("VerbuchteGutschrift"))
            RechBetragSR = UtilDouble.NZ(tSummen.Rows(0).Item("RechBetrag_SR"))
            ' A positive RechBetrag_SR is treated as an invoice. Zero or less is treated as a
            ' credit note, whose gross amount is the negated Gutschrift and whose paid amount is
            ' Gutschriftverbuchung.
            If RechBetragSR > 0 Then
                Me.txtRechBetrag.EvrovanText = RechBetragSR
                Zahlbetrag = UtilDouble.NZ(tSummen.Rows(0).Item("Zahlung"))
                Me.txtZahlbetrag.EvrovanText = Zahlbetrag
                ' Net is derived from gross and the VAT percentage, e.g. 119 at UST 19 gives 119 *
                ' 100 / 119 = 100.
                RechBetragNetto = RechBetragSR * 100 / (100 + Kreditor.UST)
                Me.txtRechBetragNetto.EvrovanText = RechBetragNetto
            Else
                Me.txtRechBetrag.EvrovanText = UtilDouble.NZ(tSummen.Rows(0).Item("Gutschrift")) * -1
                Me.txtZahlbetrag.EvrovanText = UtilDouble.NZ(tSummen.Rows(0).Item("Gutschriftverbuchung"))
                ' Same net formula on the negated credit, e.g. Gutschrift 59.5 at UST 19 gives
                ' -59.5 * 100 / 119 = -50.
                RechBetragNetto = (UtilDouble.NZ(tSummen.Rows(0).Item("Gutschrift")) * -1) * 100 / (100 + Kreditor.UST)
                Me.txtRechBetragNetto.EvrovanText = RechBetragNetto

            End If
            Me.txtOPBetrag.EvrovanText = Me.Kreditor.GetOPBetrag
        End If

    End Sub
#End Region
#Region "PopUpMenue"
    ''' <summary>
    ''' Only a right-click with a tree provider present opens the menu. The form's own "Kreditor
    ''' anzeigen" item is added before the tree provider builds the rest of the menu.
    ''' </summary>
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Me.KISBaum IsNot Nothing Then
            Dim PopupMenu As New PopUp(Me)
            PopupMenu.AddItem("Kreditor anzeigen", "Kreditor", AddressOf Me.popUp_KreditorAnzeigen_Click)
            KISBaum.CreatePopUpMenue(PopupMenu)
        End If
    End Sub
#End Region
#Region "Eventhandler"
    Private Sub btnKreditorAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKreditorAnzeigen.Click
        KreditorAnzeigen()
    End Sub
    Private Sub grdBuchungen_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdBuchungen.CellPainting
        'Betrag einfärben
        If e.ColumnIndex = Me.grdBuchungen.Columns("Betrag").Index _
        OrElse e.ColumnIndex = Me.grdBuchungen.Columns("S/H").Index Then
            ' Header cells have a negative row index and are skipped.
            If Not (e.RowIndex < 0) Then
                ' A missing S/H value counts as "H", so only rows marked "S" get red amount and
                ' S/H cells, also when selected.
                If UtilString.NZ(Me.grdBuchungen.Item("S/H", e.RowIndex).Value, "H") = "S" Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If
        'Nokonto ausblenden
        If e.ColumnIndex = Me.grdBuchungen.Columns("FiBu Konto").Index And e.RowIndex >= 0 Then
            ' The placeholder account is overwritten with an empty string in the cell value
            ' itself, not just in the painted text.
            If UtilString.NZ(Me.grdBuchungen.Item("FiBu Konto", e.RowIndex).Value) = FiBuKonten.NOKONTO Then
                Me.grdBuchungen.Item("FiBu Konto", e.RowIndex).Value = ""
            End If
        End If
    End Sub

    Private Sub KreditorAnzeigen()
        ' Does nothing unless both the tree provider and a creditor are set, so before the first
        ' successful ShowKreditor the button has no effect.
        If Me.KISBaum IsNot Nothing AndAlso Me.Kreditor IsNot Nothing Then
            Me.Cursor = Cursors.WaitCursor
            Me.Kreditor.ShowKreditor()
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Protected Sub popUp_KreditorAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        KreditorAnzeigen()
    End Sub
#End Region


End Class
