Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.FiBu
Imports Quatero.Kreditoren.Allgemein

''' <summary>
''' The first booking of a new incoming invoice, shown in Krediuebersicht while it creates one: the
''' kind (invoice or credit note), its counter account, amount and remark. Krediuebersicht saves it
''' with BuchungSpeichern after the invoice row.
''' </summary>
Public Class KrediVerwBuchung
    Inherits EvrovanForm

    Private ReadOnly m_CallerForm As Krediuebersicht
    Friend WithEvents cmbKontoEvrovan As New ComboBox With {.Name = "cmbKontoEvrovan", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
    Friend WithEvents cmbGegenKonto As New Quatero.Controls.EvrovanMCComboBox With {.Name = "cmbGegenKonto", .Width = 160}
    Friend WithEvents txtBetrag As New TextBox With {.Name = "txtBetrag", .Width = 110, .TextAlign = HorizontalAlignment.Right}
    Friend WithEvents txtBemerkung As New TextBox With {.Name = "txtBemerkung", .Width = 300}

    ''' <summary>True while the counter account is the supplier's own, which a change of kind keeps.</summary>
    Public Property GegenKontoVonLieferant As Boolean

    Public Sub New(ByVal CallerForm As Krediuebersicht)
        m_CallerForm = CallerForm
        Me.FormBorderStyle = FormBorderStyle.None
        Dim Tabelle As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 4}
        For Each Paar As Object() In {New Object() {"EvrovanKonto", cmbKontoEvrovan}, New Object() {"Gegenkonto", cmbGegenKonto},
                                       New Object() {"Betrag", txtBetrag}, New Object() {"Bemerkung", txtBemerkung}}
            Tabelle.Controls.Add(New Label With {.Text = CStr(Paar(0)), .AutoSize = True, .Anchor = AnchorStyles.Left})
            Tabelle.Controls.Add(CType(Paar(1), Control))
        Next
        Me.Controls.Add(Tabelle)
        Me.EvrovanFormTabWithEnterExcludeControls.Add(txtBemerkung)
        FiBuConnect.FiBuComboSetzenKredi(cmbGegenKonto)
        cmbKontoEvrovan.Items.AddRange({FiBuKonten.K_EINGANGSRECHUNG, FiBuKonten.K_GUTSCHRIFT})
        cmbKontoEvrovan.SelectedIndex = 0
    End Sub

    Public Property GegenKonto As String
        Get
            Return UtilString.NZ(cmbGegenKonto.Text)
        End Get
        Set(ByVal value As String)
            cmbGegenKonto.Text = value
        End Set
    End Property

    ''' <summary>The counter account assigned to the chosen kind in the FiBu settings.</summary>
    Public Sub SetDefaultGegenkonto()
        GegenKonto = UtilString.NZ(FiBuKonten.GetFiBuKonto(cmbKontoEvrovan.Text, FiBuKontenModul.Kreditor))
    End Sub

    ''' <summary>
    ''' Books the entered amount on the saved invoice; the sign follows the kind (an invoice is
    ''' stored negative, a credit note positive). False after showing the error.
    ''' </summary>
    Public Function BuchungSpeichern(ByVal RechNr As String, ByVal LiefNr As Integer, ByVal Datum As Date) As Boolean
        Try
            Dim Konto As KreditorEvrovanKonto = CType([Enum].Parse(GetType(KreditorEvrovanKonto), cmbKontoEvrovan.Text), KreditorEvrovanKonto)
            Dim Kredi As New Kreditor(RechNr, LiefNr)
            Kredi.BuchungEintragen(Konto, UtilDouble.NZ(txtBetrag.Text), GegenKonto, Datum, txtBemerkung.Text)
            Return True
        Catch ex As Exception
            MsgBox("Fehler beim speichern der Buchung!" & vbCrLf & ex.Message, vbCritical, "!!! Fehler !!!")
            Return False
        End Try
    End Function

    Private Sub cmbKontoEvrovan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKontoEvrovan.SelectedIndexChanged
        If Not GegenKontoVonLieferant Then SetDefaultGegenkonto()
    End Sub

    Private Sub txtBetrag_Leave(sender As Object, e As EventArgs) Handles txtBetrag.Leave
        txtBetrag.Text = CStr(UtilDouble.NZ(txtBetrag.Text))
        m_CallerForm.SkontoSatzAktualisieren(UtilDouble.NZ(txtBetrag.Text))
    End Sub

    Private Sub txtBemerkung_Leave(sender As Object, e As EventArgs) Handles txtBemerkung.Leave
        m_CallerForm.btnFunktionen.Focus()
    End Sub

End Class
