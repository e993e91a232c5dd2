' Lets the user pick text blocks from the Textbausteine table and send them to a device. On load
' the grid is bound to every table row and a hint is shown. On Übernehmen, each selected row's
' number is written through PDA_LINK for the constructor's device number, and the form closes;
' Abbrechen closes without writing.
Imports Quatero.RegieDaten
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class Warenkorb_Textbausteine_Auswahl


    Private SqlReTextbausteine As SqlConnectResult
    Private m_GeräteNummer As Integer
    Private _r As Object


    Private Sub Warenkorb_Textbausteine_Auswahl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        grdTextbausteineSetzen()
        EvrovanMsgBox.Show("Markieren Sie die benötigten Textbausteine und klicken dann auf 'Übernehmen'", EvrovanMsgBoxStyle.PictureExclamation, "OK", "", "WarenTextB", "Übernehemen", "Textbausteine Auswahl")

    End Sub


    Private Sub grdTextbausteineSetzen()

        Me.grdTextbausteine.AutoGenerateColumns = False
        ' With AutoGenerateColumns off, the grid shows only its designer columns, such as
        ' col_Nummer.
        SqlReTextbausteine = RegieDaten.RegieAuftrag.SqlConnector.GetDataEdit("SELECT * FROM Textbausteine")
        Me.BSTextbausteine.DataSource = SqlReTextbausteine.DataTable
        Me.bNavTextBausteine.BindingSource = Me.BSTextbausteine
        Me.grdTextbausteine.DataSource = Me.BSTextbausteine.DataSource

    End Sub

    Public Sub New(ByVal GeräteNummer As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.m_GeräteNummer = GeräteNummer

    End Sub


    Private Property r(ByVal p1 As String) As Object
        Get
            Return _r
        End Get
        Set(ByVal value As Object)
            _r = value
        End Set
    End Property

    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub PDA_LINK_TabelleSchreiben()

        Dim PDA_LINK As New PDA_LINK(Me.m_GeräteNummer)

        ' One PDA_LINK is reused and intKey is overwritten before each write, so three selected
        ' rows give three SchreibenTextBausteine calls and an empty selection writes nothing.
        For Each row As DataGridViewRow In Me.grdTextbausteine.SelectedRows
            PDA_LINK.intKey = UtilInt.NZ(row.Cells("col_Nummer").Value)
            PDA_LINK.DatenAufPDA = True
            PDA_LINK.SchreibenTextBausteine()
        Next

    End Sub


    Private Sub btnÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnÜbernehmen.Click

        ' Writing runs before Close while the grid's selection is still available.
        PDA_LINK_TabelleSchreiben()
        Me.Close()


    End Sub
End Class
