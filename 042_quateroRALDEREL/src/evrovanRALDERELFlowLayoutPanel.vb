' Shows one Leistung as evrovanRALDERELLeistungAnzeige rows: an empty header panel first receives
' a header display, and each call adds a body row whose column widths follow the header's.
Imports System.Windows.Forms

Partial Public Class evrovanRALDERELFlowLayoutPanel
    Implements IVDMALeistungAnzeige

    Private objHeader As evrovanRALDERELLeistungAnzeige

    Public Sub SetLeistung(ByVal LeistungNode As clsRALDERELTreeNodeLeistung, ByVal HeaderPanel As SplitterPanel) Implements IVDMALeistungAnzeige.SetLeistung
        Dim cAnzeige As New evrovanRALDERELLeistungAnzeige()
        ' Header setup runs only while HeaderPanel is empty; otherwise AddHandler needs objHeader
        ' set by an earlier call.
        If HeaderPanel.Controls.Count = 0 Then
            cAnzeige.SetLeistung(True, LeistungNode)
            cAnzeige.LQualifikationen.Top = 1
            cAnzeige.LQualifikationen.Visible = False
            objHeader = cAnzeige
            cAnzeige.Dock = DockStyle.Fill
            HeaderPanel.Controls.Add(cAnzeige)
            cAnzeige = New evrovanRALDERELLeistungAnzeige()
        End If
        AddHandler objHeader.LeistungsDaten.ColumnWidthChanged, AddressOf cAnzeige.LeistungsDaten_ColumnWidthAnpassen
        cAnzeige.SetLeistung(False, LeistungNode)
        cAnzeige.Width = ClientSize.Width
        Controls.Add(cAnzeige)
    End Sub

End Class
