Imports Quatero.Basis.Vorgaben

''' <summary>
''' "Suchfelder festlegen" of the order search's search box: the fields the plain search (not the
''' detail search) looks in. They are the settings that the search hands to its procedure,
''' AUFTR_AdrSuchfelder_1 (address fields: bit n is node Adr1_n of the search window's field tree)
''' and AUFTR_KopfSuchfelder_1 (order fields: bit n is node Prj_n), with the search's defaults.
''' Opened with the search window as owner; bits of fields not listed keep their state.
''' </summary>
Public Class frmSuchfelderFestlegen
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private ReadOnly lstAdresse As New CheckedListBox With {.Dock = DockStyle.Left, .Width = 180, .CheckOnClick = True}
    Private ReadOnly lstAuftrag As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
    Private WithEvents cmdOK As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
    Private ReadOnly BitsAdresse As New List(Of Integer), BitsAuftrag As New List(Of Integer)

    Public Sub New()
        Text = "Suchfelder festlegen"
        Controls.AddRange({lstAuftrag, lstAdresse, cmdOK})
        AcceptButton = cmdOK
    End Sub

    Private Sub frmSuchfelderFestlegen_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Baum = DirectCast(Owner, frmProjektauftragSuchen).ConfigTree
        Füllen(lstAdresse, BitsAdresse, Baum.Nodes("Adr1").Nodes, "Adr1_", VorgabeInt.GetVorgabewert("AUFTR_AdrSuchfelder_1", 1937))
        Füllen(lstAuftrag, BitsAuftrag, Baum.Nodes, "Prj_", VorgabeInt.GetVorgabewert("AUFTR_KopfSuchfelder_1", 2097379))
    End Sub

    Private Shared Sub Füllen(ByVal Liste As CheckedListBox, ByVal Bits As List(Of Integer), ByVal Knoten As TreeNodeCollection, ByVal Präfix As String, ByVal Maske As Integer)
        For Each Knoten1 As TreeNode In Knoten
            If Knoten1.Name.StartsWith(Präfix) Then
                Dim Bit = CInt(Knoten1.Name.Substring(Präfix.Length))
                Bits.Add(Bit)
                Liste.Items.Add(Knoten1.Text, (Maske And (1 << (Bit - 1))) <> 0)
            End If
        Next
    End Sub

    Private Shared Function Maske(ByVal Liste As CheckedListBox, ByVal Bits As List(Of Integer), ByVal Alt As Integer) As Integer
        For i = 0 To Bits.Count - 1
            If Liste.GetItemChecked(i) Then Alt = Alt Or (1 << (Bits(i) - 1)) Else Alt = Alt And Not (1 << (Bits(i) - 1))
        Next
        Return Alt
    End Function

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        VorgabeInt.SaveVorgabewert("AUFTR_AdrSuchfelder_1", Maske(lstAdresse, BitsAdresse, VorgabeInt.GetVorgabewert("AUFTR_AdrSuchfelder_1", 1937)))
        VorgabeInt.SaveVorgabewert("AUFTR_KopfSuchfelder_1", Maske(lstAuftrag, BitsAuftrag, VorgabeInt.GetVorgabewert("AUFTR_KopfSuchfelder_1", 2097379)))
    End Sub

End Class
