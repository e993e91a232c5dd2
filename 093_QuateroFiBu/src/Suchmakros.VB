Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Basis


Public Class Suchmakros
    Inherits EvrovanForm
#Region "Enum"
    Public Enum SuchmakrosAnsicht
        Debitoren
        Kreditoren
    End Enum
#End Region

#Region "Deklarationen"
    Public Delegate Sub CallbackFunction(Filter As Object)
#Region "Eigenschaften"
    Private m_Ansicht As SuchmakrosAnsicht
    Private m_CallbackFunction As CallbackFunction
#End Region
    Private SqlRe As SqlConnectResult
#End Region

#Region "Konstruktor"
    Sub New(Ansicht As SuchmakrosAnsicht, CallbackFunction As CallbackFunction)
        InitializeComponent()
        m_Ansicht = Ansicht
        m_CallbackFunction = CallbackFunction
        SetModulLayout()
        LadeFormular(True)
        chkFenster.Checked = RegistryBool.GetSetting(RegistrySection.Benutzerkonfiguration, "chkSucheFensterSchliessen", True)
        Neu()
    End Sub
    Private Sub KreidVerwSuchmakros_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RegistryBool.SaveSetting(RegistrySection.Benutzerkonfiguration, "chkSucheFensterSchliessen", chkFenster.Checked)
    End Sub
#End Region

#Region "Subs"
    Private Sub LadeFormular(SetBindings As Boolean)
        SqlRe = FiBuConnect.SqlConnector.GetDataEdit("SELECT * FROM DebiVerw_Filter WHERE Modul=" & CType(m_Ansicht, Integer) & " AND (RechnerID='" & FiBuConnect.SqlConnector.GetSqlComputerId() & "' OR Global=1) Order By Bezeichnung, Global")
        SqlRe.DataTable.Columns("Global").DefaultValue = False
        SqlRe.DataTable.Columns("Modul").DefaultValue = m_Ansicht
        SqlRe.DataTable.Columns("RechnerId").DefaultValue = FiBuConnect.SqlConnector.GetSqlComputerId()
        SqlRe.DataTable.Columns("Art").DefaultValue = KrediRechArt.Alle
        SqlRe.DataTable.Columns("Gruppiert").DefaultValue = KrediGruppierung.alsRechnung
        SqlRe.DataTable.Columns("DatumTyp").DefaultValue = 255
        SqlRe.DataTable.Columns("DatumVon").DefaultValue = Date.Today
        SqlRe.DataTable.Columns("DatumBis").DefaultValue = Date.Today
        SqlRe.DataTable.Columns("Betrag").DefaultValue = 0
        bs.DataSource = SqlRe.DataTable
        If SetBindings Then
            cmbAuswahl.DataSource = bs
            cmbAuswahl.DisplayMember = "Bezeichnung"
            cmbAuswahl.ValueMember = "ID"
            cmbArt.DataSource = ComboBoxWert.GetComboBoxDataTable("0;Alle Rechnungen;1;Offene Rechnungen;2;Bezahlte Rechnungen;3;Überzahlte Rechnungen")
            cmbArt.DisplayMember = "Display"
            cmbArt.ValueMember = "Value"
            cmbDatum.DataSource = ComboBoxWert.GetComboBoxDataTable("255; ;0;Eingrenzung;1;Heute;2;Aktueller Monat;3;Letzter Monat;4;Aktuelles Jahr;5;Letztes Jahr;6;1. Quartal;7;2. Quartal;8;3. Quartal;9;4. Quartal")
            cmbDatum.DisplayMember = "Display"
            cmbDatum.ValueMember = "Value"
            txtModul.DataBindings.Add("Text", bs, "Modul")
            txtRechnerId.DataBindings.Add("Text", bs, "RechnerId")
            txtBezeichnung.DataBindings.Add("Text", bs, "Bezeichnung")
            chkGlobal.DataBindings.Add("CheckState", bs, "Global", True)
            cmbArt.DataBindings.Add("SelectedValue", bs, "Art")
            cmbGruppiert.DataBindings.Add("SelectedValue", bs, "Gruppiert")
            txtAdr.DataBindings.Add("Text", bs, "AdrNummer")
            txtRechNr.DataBindings.Add("Text", bs, "RechNr")
            txtNummer2.DataBindings.Add("Text", bs, "Vorgang")
            txtOPBetrag.DataBindings.Add("Text", bs, "Betrag", True, DataSourceUpdateMode.OnPropertyChanged, 0, "####0.00")
            cmbDatum.DataBindings.Add("SelectedValue", bs, "DatumTyp")
            dtpVon.DataBindings.Add("Value", bs, "DatumVon", True)
            dtpBis.DataBindings.Add("Value", bs, "DatumBis", True)
        End If
    End Sub
    Private Sub cmbDatum_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbDatum.SelectedValueChanged
        SetDatumZustand()
    End Sub
    Private Sub BeginEdit_Enter(sender As Object, e As System.EventArgs) Handles cmbGruppiert.Enter, chkGlobal.Enter, txtAdr.Enter, txtRechNr.Enter, txtNummer2.Enter, txtOPBetrag.Enter, cmbArt.Enter, cmbDatum.Enter, dtpVon.Enter, dtpBis.Enter, txtBezeichnung.Enter
        btnSpeichern.Enabled = True
    End Sub
    Private Sub txtFeld_Leave(sender As Object, e As System.EventArgs) Handles txtAdr.Leave, txtRechNr.Leave, txtNummer2.Leave
        SetFelderEnabled()
    End Sub
    Private Sub btnNeu_Click(sender As System.Object, e As System.EventArgs) Handles btnNeu.Click
        Neu()
    End Sub
    Private Sub btnLoeschen_Click(sender As Object, e As EventArgs) Handles btnLoeschen.Click
        If EvrovanMsgBox.Show("Aktuellen Filter", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "DebitorenKreditorenFilter", "FilterLöschen") = EvrovanMsgBoxResult.EvrovanYes Then
            bs.RemoveCurrent()
            Speichern()
        End If
    End Sub
    Private Sub btnSpeichern_Click(sender As System.Object, e As System.EventArgs) Handles btnSpeichern.Click
        If UtilString.IsStringLeer(txtBezeichnung.Text) Then
            MsgBox("Bezeichnung vergeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            txtBezeichnung.Focus()
        Else
            Speichern()
            btnSpeichern.Enabled = False
        End If
    End Sub
    Private Sub bs_CurrentChanged(sender As Object, e As System.EventArgs) Handles bs.CurrentChanged
        SetDatumZustand()
        SetFelderEnabled()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub
    Private Sub btnSuchen_Click(sender As System.Object, e As System.EventArgs) Handles btnSuchen.Click
        If m_Ansicht = SuchmakrosAnsicht.Kreditoren Then
            m_CallbackFunction.Invoke(GetKrediFilter())
        ElseIf m_Ansicht = SuchmakrosAnsicht.Debitoren Then
            m_CallbackFunction.Invoke(GetDebiFilter())
        End If

        If chkFenster.Checked Then
            Me.Close()
        End If
    End Sub

    Private Sub Neu()
        bs.AddNew()
        SetDatumZustand()
        SetFelderEnabled()
    End Sub

    Private Sub Speichern()
        Dim CurPos As Integer
        bs.EndEdit()
        CurPos = bs.Position
        bs.MoveLast()
        If UtilString.IsStringLeer(txtBezeichnung.Text) Then
            Try
                bs.RemoveCurrent()
            Catch ex As Exception
                Exit Sub
            End Try
        End If
        bs.Position = CurPos
        SqlRe.DataTable = bs.DataSource
        SqlRe.SaveChanges()
        LadeFormular(False)
    End Sub

    Private Sub SetModulLayout()
        If m_Ansicht = SuchmakrosAnsicht.Debitoren Then
            cmbGruppiert.DataSource = ComboBoxWert.GetComboBoxDataTable("2;RechNr;1;VorgNr;0;Kunde")
            LabelNummer2.Text = "VorgangNr"
            LabelAdr.Text = "Kunde"
        Else
            cmbGruppiert.DataSource = ComboBoxWert.GetComboBoxDataTable("2;RechNr;0;Lieferant")
            LabelNummer2.Text = "BelegNr"
            LabelAdr.Text = "Lieferant:"
        End If
        cmbGruppiert.DisplayMember = "Display"
        cmbGruppiert.ValueMember = "Value"
    End Sub

    Private Sub SetDatumZustand()
        If cmbDatum.SelectedValue IsNot Nothing Then
            If cmbDatum.SelectedValue.ToString <> "System.Data.DataRowView" Then
                If cmbDatum.SelectedValue = 0 Then
                    dtpVon.Enabled = True
                    dtpBis.Enabled = True
                Else
                    dtpVon.Enabled = False
                    dtpBis.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub SetFelderEnabled()
        txtAdr.Enabled = True
        txtRechNr.Enabled = True
        txtNummer2.Enabled = True
        If Not UtilString.IsStringLeer(txtAdr.Text) Then
            txtRechNr.Enabled = False
            txtNummer2.Enabled = False
        ElseIf Not UtilString.IsStringLeer(txtRechNr.Text) Then
            txtAdr.Enabled = False
            txtNummer2.Enabled = False
        ElseIf Not UtilString.IsStringLeer(txtNummer2.Text) Then
            txtAdr.Enabled = False
            txtRechNr.Enabled = False
        End If
    End Sub

    Private Function GetDebiFilter() As DebiGetOPFilter
        Dim ToleranzProzent As Double = VorgabeDouble.GetVorgabewert("DebiBetragSucheToleranz", 0) / 100

        Dim DebiGetOPFilter As New Debitoren.Allgemein.DebiGetOPFilter
        DebiGetOPFilter.Art = cmbArt.SelectedValue
        DebiGetOPFilter.Grp = DebiGruppierung.RechNr

        If Not UtilString.IsStringLeer(txtAdr.Text) Then
            DebiGetOPFilter.KdName = "%" & txtAdr.Text & "%"
            DebiGetOPFilter.KdNr = txtAdr.Text
            DebiGetOPFilter.RechNr = "##"
            DebiGetOPFilter.VorgNr = "##"
        ElseIf Not UtilString.IsStringLeer(txtRechNr.Text) Then
            DebiGetOPFilter.KdName = "##"
            DebiGetOPFilter.KdNr = "##"
            DebiGetOPFilter.RechNr = txtRechNr.Text
            DebiGetOPFilter.VorgNr = "##"
        ElseIf Not UtilString.IsStringLeer(txtNummer2.Text) Then
            DebiGetOPFilter.KdName = "##"
            DebiGetOPFilter.KdNr = "##"
            DebiGetOPFilter.RechNr = "##"
            DebiGetOPFilter.VorgNr = txtNummer2.Text
        End If

        If txtOPBetrag.Text <> 0 Then
            DebiGetOPFilter.OPBetragVon = txtOPBetrag.Text * (1 - ToleranzProzent)
            DebiGetOPFilter.OPBetragBis = txtOPBetrag.Text * (1 + ToleranzProzent)
        End If

        If cmbDatum.SelectedValue = 0 Then
            DebiGetOPFilter.RechDatumVon = dtpVon.Value
            DebiGetOPFilter.RechDatumBis = dtpBis.Value
        Else
            Dim TmpDateRange As Basis.Datentypen.DateRange = UtilDate.GetEingrenzung(cmbDatum.Text)
            DebiGetOPFilter.RechDatumVon = TmpDateRange.Von
            DebiGetOPFilter.RechDatumBis = TmpDateRange.Bis
        End If
        Return DebiGetOPFilter
    End Function

    Private Function GetKrediFilter() As KrediGetOPFilter
        Dim ToleranzProzent As Double = VorgabeDouble.GetVorgabewert("KrediBetragSucheToleranz", 0) / 100
        Dim KrediGetOPFilter As New Kreditoren.Allgemein.KrediGetOPFilter
        KrediGetOPFilter.Art = cmbArt.SelectedValue
        KrediGetOPFilter.Grp = KrediGruppierung.alsRechnung
        KrediGetOPFilter.Kommission = "##"
        If Not UtilString.IsStringLeer(txtAdr.Text) Then
            KrediGetOPFilter.LiefName = "%" & txtAdr.Text & "%"
            KrediGetOPFilter.LiefNr = txtAdr.Text
            KrediGetOPFilter.RechNr = "##"
            KrediGetOPFilter.BelegNr = "##"
        ElseIf Not UtilString.IsStringLeer(txtRechNr.Text) Then
            KrediGetOPFilter.LiefName = "##"
            KrediGetOPFilter.LiefNr = "##"
            KrediGetOPFilter.RechNr = txtRechNr.Text
            KrediGetOPFilter.BelegNr = "##"
        ElseIf Not UtilString.IsStringLeer(txtNummer2.Text) Then
            KrediGetOPFilter.LiefName = "##"
            KrediGetOPFilter.LiefNr = "##"
            KrediGetOPFilter.RechNr = "##"
            KrediGetOPFilter.BelegNr = txtNummer2.Text
        End If

        If txtOPBetrag.Text <> 0 Then
            KrediGetOPFilter.OPBetragVon = txtOPBetrag.Text * (1 - ToleranzProzent)
            KrediGetOPFilter.OPBetragBis = txtOPBetrag.Text * (1 + ToleranzProzent)
        End If

        If cmbDatum.SelectedValue = 0 Then
            KrediGetOPFilter.RechDatumVon = dtpVon.Value
            KrediGetOPFilter.RechDatumBis = dtpBis.Value
        Else
            Dim TmpDateRange As Basis.Datentypen.DateRange = UtilDate.GetEingrenzung(cmbDatum.Text)
            KrediGetOPFilter.RechDatumVon = TmpDateRange.Von
            KrediGetOPFilter.RechDatumBis = TmpDateRange.Bis
        End If
        Return KrediGetOPFilter
    End Function

    Private Sub txtOPBetrag_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOPBetrag.Validating
        If IsNumeric(txtOPBetrag.Text) = False Then
            txtOPBetrag.Text = 0
        End If
    End Sub

#End Region

End Class
