''' <summary>
''' Print dialog of the statistics of one address: date range and template number, then preview
''' or print (AdrDrucken.Drucken_Statistik). DialogResult is OK after either.
''' </summary>
Public Class AdrStatistikDrucken
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Address, sums and the chosen range and template number are passed to
    ''' AdrDrucken.Drucken_Statistik.
    ''' </summary>
    Private ReadOnly m_Adresse As Adresse
    Private ReadOnly m_Summen As AdrStatistikSummen
    ''' <summary>
    ''' The range starts on the first day of the current year and ends today; the template number
    ''' starts at 1.
    ''' </summary>
    Private ReadOnly dtpVon As New DateTimePicker With {.Name = "dtpVon", .Value = New Date(Date.Today.Year, 1, 1)}
    Private ReadOnly dtpBis As New DateTimePicker With {.Name = "dtpBis", .Value = Date.Today}
    Private ReadOnly txtVorlage As New TextBox With {.Name = "txtVorlage", .Text = "1"}

    Public Sub New(ByVal nAdr As Adresse, ByVal nStatSummen As AdrStatistikSummen)
        MyBase.New()
        m_Adresse = nAdr
        m_Summen = nStatSummen
        Text = "Statistik drucken"
        Size = New Size(360, 200)
        Dim pnl As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
        pnl.Controls.AddRange({New Label With {.Text = "Von", .AutoSize = True}, dtpVon, New Label With {.Text = "Bis", .AutoSize = True}, dtpBis,
                               New Label With {.Text = "Vorlage", .AutoSize = True}, txtVorlage})
        Dim btnVorschau As New Button With {.Text = "Vorschau"}, btnDrucken As New Button With {.Text = "Drucken"}
        AddHandler btnVorschau.Click, Sub() Drucken(True)
        AddHandler btnDrucken.Click, Sub() Drucken(False)
        pnl.Controls.AddRange({btnVorschau, btnDrucken})
        Controls.Add(pnl)
    End Sub

    Private Sub Drucken(ByVal nVorschau As Boolean)
        ' The dialog is closed with OK before printing starts, so the caller sees OK whether
        ' preview or print was chosen.
        DialogResult = DialogResult.OK
        Close()
        ' The template text goes through UtilInt.NZ to become the number handed to AdrDrucken.
        Call New AdrDrucken().Drucken_Statistik(nVorschau, m_Adresse, m_Summen, New Quatero.Basis.Datentypen.DateRange(dtpVon.Value, dtpBis.Value),
                                                 Quatero.Basis.Datentypen.UtilInt.NZ(txtVorlage.Text))
    End Sub

End Class
