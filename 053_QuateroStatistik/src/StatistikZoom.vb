Imports Quatero.Basis
Imports Quatero.Basis.Registry

''' <summary>
''' Zoom window of one dashboard panel (opened by a double click on its grid): the panel's rows in
''' a large grid and chart; the checked columns of the list are charted.
''' </summary>
Public Class StatistikZoom

    Private m_StatistikID As Integer
    Private m_GrafikTitel As String
    Private m_GrafikX As String
    Private m_GrafikY As String
    Private m_DruckAuswahl As Integer

    ''' <summary>
    ''' Binds the panel's data, formats its columns as the dashboard does, lists the value columns
    ''' and draws the chart. DruckAuswahl is the panel's bit for the print.
    ''' </summary>
    Public Sub GridSetzen(ByVal DataSource As Object, ByVal StatistikID As Integer, ByVal GrafikTitel As String,
                          ByVal GrafikX As String, ByVal GrafikY As String, ByVal DruckAuswahl As Integer)
        m_StatistikID = StatistikID
        m_GrafikTitel = GrafikTitel
        m_GrafikX = GrafikX
        m_GrafikY = GrafikY
        m_DruckAuswahl = DruckAuswahl
        Me.Text = GrafikTitel

        grdAuswertung.DataSource = DataSource
        StatistikFunktionen.GridSpaltenFormatieren(grdAuswertung, grdAuswertungFooter, StatistikID)
        SpaltenListe.Items.Clear()
        StatistikFunktionen.Statistik_ListBox_formatieren(grdAuswertung, SpaltenListe)
        GrafikSetzen()
    End Sub

    Private Sub GrafikSetzen()
        If grdAuswertung.DataSource Is Nothing Then Return
        StatistikFunktionen.CreateGraph(m_StatistikID, Zed, grdAuswertung.DataSource, m_GrafikTitel, m_GrafikX, m_GrafikY, 0, SpaltenListe, ZahlenAnzeigen.Checked)
    End Sub

    ''' <summary>ItemCheck comes before the new state is set, so the chart is redrawn afterwards.</summary>
    Private Sub SpaltenListe_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles SpaltenListe.ItemCheck
        BeginInvoke(New MethodInvoker(AddressOf GrafikSetzen))
    End Sub

    Private Sub ZahlenAnzeigen_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ZahlenAnzeigen.CheckedChanged
        GrafikSetzen()
    End Sub

    ''' <summary>Prints this panel alone through the Access report, as the dashboard's print does.</summary>
    Private Sub Drucken_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Drucken.Click
        Dim RegistryData As New RegistryStr(RegistrySection.Statistik_Auswertungen)
        App.AccessApplication.Run("Chef_Desk_Liste", False, CType(RegistryData.GetSetting("Chef_Desk_Formvorlage", "1"), Integer), m_DruckAuswahl)
    End Sub

End Class
