Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Kundendienst.Allgemein

''' <summary>
''' The upper panel of the article batch: the range filter (ArtikelStapelEingrenzung) on the first
''' tab, the articles it selects (ArtikelAuswahlStapel of this computer) with their Auswahl ticks on
''' the second, and the sort order the lists print in.
''' </summary>
Public Class ArtikelStapelEingrVorschau
    Inherits EvrovanForm

    Private m_ArtikelStapelOption As ArtikelStapelOption
    Private SqlRe As SqlConnectResult
    Private ReadOnly m_Eingrenzung As New ArtikelStapelEingrenzung
    Private ReadOnly bs As New BindingSource
    Friend ReadOnly tabCtl As New TabControl With {.Dock = DockStyle.Fill}
    Friend ReadOnly TabEingrenzung As New TabPage("Eingrenzung")
    Friend ReadOnly TabDetailAuswahl As New TabPage("Auswahl")
    Private ReadOnly grdAuswahl As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
    Private ReadOnly cmbSortiertNach As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
    Private ReadOnly cmbSortierrichtung As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 110}

    Public Sub New(ByVal nArtikelStapelOption As ArtikelStapelOption)
        Name = "ArtikelStapelEingrVorschau"
        m_Eingrenzung.TopLevel = False
        m_Eingrenzung.FormBorderStyle = FormBorderStyle.None
        m_Eingrenzung.Dock = DockStyle.Fill
        TabEingrenzung.Controls.Add(m_Eingrenzung)
        m_Eingrenzung.Show()
        Dim pnlSortierung As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 30}
        pnlSortierung.Controls.AddRange({New Label With {.Text = "Sortiert nach", .AutoSize = True}, cmbSortiertNach, cmbSortierrichtung})
        TabDetailAuswahl.Controls.Add(grdAuswahl)
        TabDetailAuswahl.Controls.Add(pnlSortierung)
        tabCtl.TabPages.AddRange({TabEingrenzung, TabDetailAuswahl})
        Controls.Add(tabCtl)
        grdAuswahl.DataSource = bs
        AddHandler tabCtl.SelectedIndexChanged, Sub()
                                                    If tabCtl.SelectedTab.Equals(TabDetailAuswahl) Then ShowData(True)
                                                End Sub
        SetAnsicht(nArtikelStapelOption)
    End Sub

    ''' <summary>Back to the filter; the sort fields are the columns of the selection.</summary>
    Public Sub SetAnsicht(ByVal nArtikelStapelOption As ArtikelStapelOption)
        m_ArtikelStapelOption = nArtikelStapelOption
        If tabCtl.SelectedTab.Equals(TabDetailAuswahl) Then tabCtl.SelectedTab = TabEingrenzung
        cmbSortiertNach.DataSource = ArtikelConnect.SqlConnector.GetData("SELECT COLUMN_NAME AS Feldname FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME='ArtikelAuswahlStapel'", False)
        cmbSortiertNach.DisplayMember = "Feldname"
        cmbSortiertNach.ValueMember = "Feldname"
        cmbSortiertNach.SelectedValue = "Matchcode"
        cmbSortierrichtung.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("ASC;aufsteigend;DESC;absteigend")
        cmbSortierrichtung.DisplayMember = "Display"
        cmbSortierrichtung.ValueMember = "Value"
        cmbSortierrichtung.SelectedValue = "ASC"
    End Sub

    ''' <summary>
    ''' Runs the filter into ArtikelAuswahlStapel when its inputs changed (or when forced) and shows
    ''' the rows; only the Auswahl column can be edited.
    ''' </summary>
    Public Sub ShowData(ByVal GridViewLaden As Boolean)
        If Not (m_Eingrenzung.EingabenGeändert OrElse SqlRe Is Nothing) Then Return
        Try
            Cursor = Cursors.WaitCursor
            m_Eingrenzung.EingabenGeändert = False
            SqlRe = ArtikelConnect.DatenSucheStapel(m_Eingrenzung.GetFilter)
            bs.DataSource = SqlRe.DataTable
            If GridViewLaden Then
                For Each Col As DataGridViewColumn In grdAuswahl.Columns
                    Col.ReadOnly = Col.Name <> "Auswahl"
                Next
                If grdAuswahl.Columns.Contains("ID") Then grdAuswahl.Columns("ID").Visible = False
            End If
        Catch ex As Exception
            EvrovanErrorBox.Show("ArtikelStapelEingrVorschau", "ShowData", ex.Message)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>Writes the Auswahl ticks back, so the batch functions read the chosen articles.</summary>
    Public Sub AuswahlSpeichern()
        If tabCtl.SelectedTab.Equals(TabEingrenzung) Then ShowData(False)
        grdAuswahl.EndEdit()
        bs.EndEdit()
        If SqlRe IsNot Nothing Then SqlRe.SaveChanges()
    End Sub

    ''' <summary>The chosen sort field and direction for the lists.</summary>
    Public Function GetDruckSortierung() As KDDruckProviderBasis.DruckSortierung
        Dim Richtung = If(Quatero.Basis.Datentypen.UtilString.NZ(cmbSortierrichtung.SelectedValue) = "ASC",
                          KDDruckProviderBasis.DruckSortierung.SortRichtungOption.ASC, KDDruckProviderBasis.DruckSortierung.SortRichtungOption.DESC)
        Return New KDDruckProviderBasis.DruckSortierung(Quatero.Basis.Datentypen.UtilString.NZ(cmbSortiertNach.SelectedValue), Richtung)
    End Function

End Class
