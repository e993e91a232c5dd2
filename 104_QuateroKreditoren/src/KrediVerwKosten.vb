' Shows the cost bookings already stored for one invoice and lets the user add one more. ShowData
' loads the bookings for the invoice number and supplier, sums their amounts and proposes the
' unbooked rest. btnBuchen_Click builds a KrediVerwKostenBuchung from the current Kreditor and the
' input line, saves it, then calls ShowData again so the grid and the rest stay current.
' m_Kreditor and m_RechBetrag carry the invoice from ShowData to the click handler, so ShowData
' must run first, which the constructor ensures.
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

''' <summary>
''' The costs of an incoming invoice booked to projects and cost centres
''' (Auftrag_Kreditoren_SplittNachkalk), shown in Krediuebersicht's detail area: the list of its
''' cost bookings and one line to add another (KrediVerwKostenBuchung).
''' </summary>
Public Class KrediVerwKosten
    Inherits EvrovanForm

    Private m_Kreditor As Kreditor
    Private m_RechBetrag As Double
    Friend WithEvents grdKosten As New Quatero.Controls.EvrovanDataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Friend WithEvents txtArt As New TextBox With {.Width = 30, .Text = "P"}
    Friend WithEvents txtProjektNr As New TextBox With {.Width = 90}
    Friend WithEvents txtKST As New TextBox With {.Width = 70}
    Friend WithEvents txtBetrag As New TextBox With {.Width = 90}
    Friend WithEvents txtBemerkung As New TextBox With {.Width = 200}
    Friend WithEvents btnBuchen As New Button With {.Text = "&Buchen", .AutoSize = True}
    Private ReadOnly lblRest As New Label With {.AutoSize = True, .Anchor = AnchorStyles.Left}

    Public Sub New(ByVal Kredi As Kreditor, ByVal RechBetrag As Double)
        Me.FormBorderStyle = FormBorderStyle.None
        Dim Zeile As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True}
        For Each Feld As Control In New Control() {New Label With {.Text = "Art/Projekt/KST/Betrag/Bemerkung", .AutoSize = True}, txtArt, txtProjektNr, txtKST, txtBetrag, txtBemerkung, btnBuchen, lblRest}
            Zeile.Controls.Add(Feld)
        Next
        ' The grid is added before the bottom panel, so it is docked last and fills only the space
        ' the panel leaves; in the other order the panel would cover the grid's lower rows.
        Me.Controls.Add(grdKosten)
        Me.Controls.Add(Zeile)
        ShowData(Kredi, RechBetrag)
    End Sub

    Public Sub ShowData(ByVal Kredi As Kreditor, ByVal RechBetrag As Double)
        m_Kreditor = Kredi
        m_RechBetrag = RechBetrag
        Dim cmd As SqlCommand = KrediConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT ID, Art, ProjektNr, KST, Betrag, NettoBetrag, Bemerkung, gebucht FROM Auftrag_Kreditoren_SplittNachkalk WHERE RechNr=@RechNr AND LiefNummer=@LiefNr ORDER BY ID"
        ' A missing invoice number is sent as an empty string, because a parameter whose value is
        ' Nothing counts as not supplied.
        cmd.Parameters.AddWithValue("@RechNr", If(Kredi.RechNr, ""))
        cmd.Parameters.AddWithValue("@LiefNr", Kredi.LiefNr)
        Dim Kosten As DataTable = KrediConnect.SqlConnector.GetData(cmd)
        grdKosten.DataSource = Kosten
        Dim Summe As Double = 0
        For Each Row As DataRow In Kosten.Rows
            Summe += UtilDouble.NZ(Row("Betrag"))
        Next
        ' What is not yet booked to costs is proposed for the next line.
        txtBetrag.Text = CStr(Math.Round(m_RechBetrag - Summe, 2))
        lblRest.Text = "Rest: " & txtBetrag.Text
    End Sub

    Private Sub btnBuchen_Click(sender As Object, e As EventArgs) Handles btnBuchen.Click
        ' A project or a cost centre must be given; either one alone is enough.
        If UtilString.IsStringLeer(txtProjektNr.Text) AndAlso UtilString.IsStringLeer(txtKST.Text) Then
            MsgBox("Kein Projekt und keine Kostenstelle angegeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Return
        End If
        m_Kreditor.Nachlesen()
        Dim Buchung As New KrediVerwKostenBuchung
        Buchung.RechNr = m_Kreditor.RechNr
        Buchung.LiefNr = m_Kreditor.LiefNr
        Buchung.RechDatum = m_Kreditor.RechDatum
        Buchung.Art = UtilString.NZ(txtArt.Text)
        Buchung.ProjektNr = UtilString.NZ(txtProjektNr.Text)
        Buchung.KST = UtilString.NZ(txtKST.Text)
        Buchung.Betrag = UtilDouble.NZ(txtBetrag.Text)
        ' Converts gross to net with the supplier's VAT rate in percent: 119.00 at 19 gives 119 *
        ' 100 / 119 = 100.00.
        Buchung.NettoBetrag = Math.Round(Buchung.Betrag * 100 / (100 + m_Kreditor.UST), 2)
        Buchung.Bemerkung = UtilString.NZ(txtBemerkung.Text)
        Buchung.Speichern()
        ShowData(m_Kreditor, m_RechBetrag)
    End Sub

End Class
