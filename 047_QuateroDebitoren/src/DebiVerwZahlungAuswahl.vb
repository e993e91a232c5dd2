' A dialog asking how a debtor's remaining amount should be booked: partial payment, discount,
' reduction or warranty, with a warranty date range where needed. GetAuswahl shows the form, or
' skips it and returns a choice stored in the registry. On OK the selected option and the date
' range are captured before the form closes. Any other close yields Teilzahlung. If chkFenster is
' checked when the form closes, the choice is saved and the dialog is hidden for later calls,
' except when the choice is warranty.
#Region " Imports "

Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports System.Windows.Forms

#End Region

Public Class DebiVerwZahlungAuswahl

#Region " Felder "

    Private m_Debitor As Debitor
    Private m_Result As DebiVerwZahlungAuswahl.AuswahlResult
    Private m_GewResult As Basis.Datentypen.DateRange
    Private m_GewSelection As Boolean

#End Region

#Region " Shared Functions "

    ''' <summary>
    ''' GewResult is written only when the dialog ends with OK; otherwise the caller's value is left
    ''' unchanged.
    ''' </summary>
    Public Shared Function GetAuswahl(ByVal nDebitor As Debitor, ByVal RestBetrag As Double, Optional ByVal GewSelection As Boolean = False, Optional ByRef GewResult As Basis.Datentypen.DateRange = Nothing) As AuswahlResult

        If Quatero.Basis.Registry.RegistryBool.GetSetting(Quatero.Basis.Registry.RegistrySection.Debitorenverwaltung, "DebiVerwZahlungAuswahlSichtbar", True) Then
            Dim handle As New DebiVerwZahlungAuswahl(nDebitor, RestBetrag, GewSelection)
            If handle.ShowDialog() = Windows.Forms.DialogResult.OK Then
                GewResult = handle.GewResult
                Return handle.Result
            Else
                Return AuswahlResult.Teilzahlung
            End If
        Else
            ' The stored integer is cast straight to AuswahlResult, so the default 0 yields
            ' Teilzahlung.
            Return CType(Quatero.Basis.Registry.RegistryInt.GetSetting(Quatero.Basis.Registry.RegistrySection.Debitorenverwaltung, "DebiVerwZahlungAuswahlWert", 0), AuswahlResult)
        End If

    End Function

#End Region

#Region " Public Methods "

    Public Sub New(ByVal nDebitor As Debitor, ByVal RestBetrag As Double, ByVal GewSelection As Boolean)

        InitializeComponent()
        m_Debitor = nDebitor
        m_GewSelection = GewSelection
        Me.Text = "Debitor " & nDebitor.RechNr
        ' Uses grouping and two decimals; 1234.5 shows as 1,234.50 under a culture with comma
        ' grouping and point decimals.
        lblRestbetragText.Text = "Restbetrag " & Format(RestBetrag, "#,##0.00")
        dtpVertragBeginn.Value = Date.Today
        dtpVertragEnde.Value = Date.Today

    End Sub

#End Region

#Region " Private Events "

    Private Sub DebiVerwZahlungAuswahl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The string alternates value and display text, so the options carry the values 0, 1 and
        ' 2.
        cmbVertragArt.DataSource = ComboBoxWert.GetComboBoxDataTable("0;VOB (2 Jahre);1;BGB (5 Jahre);2;Freies Ende")
        cmbVertragArt.DisplayMember = "Display"
        cmbVertragArt.ValueMember = "Value"

    End Sub

    Private Sub DebiVerwZahlungAuswahl_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing by the window button or Abbrechen counts as Cancel, and GetAuswahl then returns
        ' Teilzahlung.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' After a cancel m_Result is still 0, so a checked chkFenster stores Teilzahlung.
        If chkFenster.Checked AndAlso m_Result <> AuswahlResult.GewährleistungEintragen Then
            Quatero.Basis.Registry.RegistryInt.SaveSetting(Quatero.Basis.Registry.RegistrySection.Debitorenverwaltung, "DebiVerwZahlungAuswahlWert", CInt(m_Result), 0)
            Quatero.Basis.Registry.RegistryBool.SaveSetting(Quatero.Basis.Registry.RegistrySection.Debitorenverwaltung, "DebiVerwZahlungAuswahlSichtbar", False)
        End If
    End Sub

    Private Sub EvrovanRadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EvrovanRadioButton1.CheckedChanged, EvrovanRadioButton2.CheckedChanged, EvrovanRadioButton3.CheckedChanged, EvrovanRadioButton4.CheckedChanged
        ' The warranty fields appear only if the caller asked for GewSelection and the warranty
        ' option is selected.
        If grpAuswahl.GetSelectedValue() = AuswahlResult.GewährleistungEintragen AndAlso m_GewSelection Then
            FelderEinAusBlenden("GewFelder", True)
        Else
            FelderEinAusBlenden("GewFelder", False)
        End If
    End Sub

    Private Sub cmbVertragArt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVertragArt.SelectedIndexChanged
        ' While DataSource is bound before ValueMember is set, SelectedValue can be a DataRowView,
        ' so the comparison is skipped then.
        If Not TypeOf cmbVertragArt.SelectedValue Is DataRowView Then
            ' Only a free end lets the user pick the end date; the other contract types compute
            ' it.
            If cmbVertragArt.SelectedValue = DebiVerwVertragsart.FeiesEnde Then
                dtpVertragEnde.Enabled = True
            Else
                dtpVertragEnde.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        m_Result = CType(grpAuswahl.GetSelectedValue(), AuswahlResult)
        ' The date range is built on every OK, even when warranty was not chosen.
        m_GewResult = New Quatero.Basis.Datentypen.DateRange(dtpVertragBeginn.Value, GetEndeDatum)
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Begin plus 2 years for VOB, plus 5 for BGB, otherwise the picked end date. With no match,
    ''' the default Date is returned.
    ''' </summary>
    Private Function GetEndeDatum() As Date
        Select Case cmbVertragArt.SelectedValue
            Case DebiVerwVertragsart.VOB
                Return dtpVertragBeginn.Value.AddYears(2)
            Case DebiVerwVertragsart.BGB
                Return dtpVertragBeginn.Value.AddYears(5)
            Case DebiVerwVertragsart.FeiesEnde
                Return dtpVertragEnde.Value
        End Select
    End Function

#End Region

#Region " Properties "

    Public ReadOnly Property Result() As AuswahlResult
        Get
            Return m_Result
        End Get
    End Property

    Public ReadOnly Property GewResult() As Basis.Datentypen.DateRange
        Get
            Return m_GewResult
        End Get
    End Property

#End Region

    ''' <summary>
    ''' These integer values are the ones saved to and read from the registry.
    ''' </summary>
    Enum AuswahlResult As Integer
        Teilzahlung = 0
        SkontoEintragen
        MinderungEintragen
        GewährleistungEintragen
    End Enum

End Class
