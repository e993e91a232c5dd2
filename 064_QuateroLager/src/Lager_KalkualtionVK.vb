' Lets the user edit a price-calculation list loaded from the Artikel_Kalkulation_VKListe table
' and start a recalculation for the dealer chosen in cbxHKZ. Init fills the combo and binds the
' grid once, at construction. Row validation adjusts PreisArt while the user edits. The button
' saves the grid's changes through the shared m_SqlRe and then passes the chosen Hkz to
' Lager_Funktionen.
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Suchen
Imports Quatero.Controls

Public Class Lager_KalkualtionVK
    Private m_dt As DataTable
    Private m_SqlRe As SqlConnectResult

#Region "grd"

    ''' <summary>
    ''' When UtilDouble.NumLeer says the Aufschlag cell is not empty, PreisArt is set to 1 before
    ''' the row is committed. Rows with an empty Aufschlag keep their PreisArt.
    ''' </summary>
    Private Sub grdArtikel_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles grdArtikel.RowValidating

        If Not grdArtikel Is Nothing AndAlso grdArtikel.Rows.Count > 0 Then
            If Not UtilDouble.NumLeer(grdArtikel.Rows(e.RowIndex).Cells("Aufschlag").Value) Then
                grdArtikel.Rows(e.RowIndex).Cells("PreisArt").Value = 1
            End If
        End If

    End Sub

    Private Sub GrdSetzen()
        Dim lag As New Lager_Funktionen()
        lag.Hkz = cbxHKZ.Text

        ' The result is kept in m_SqlRe so the button handler can later save the grid's edits
        ' through the same object.
        m_SqlRe = Artikel.Utilities.Artikel_GlobalVar.SqlConnector.GetDataEdit("SELECT * FROM Artikel_Kalkulation_VKListe")
        grdArtikel.DataSource = m_SqlRe.DataTable
    End Sub
#End Region

#Region "Content Settings etc"
    Private Sub Init()
        Dim afd As New Artikel_FormularControls()

        afd.HändlerComboSetzen(cbxHKZ, False)

        Call GrdSetzen()

    End Sub
#End Region

#Region " Constructor, Destructor  "


    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Init must follow InitializeComponent, because it uses cbxHKZ and grdArtikel, which the
        ' designer creates.
        Init()
    End Sub

#End Region

    Private Sub btnBerechnen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBerechnen.Click

        If UtilString.IsStringLeer(cbxHKZ.Text) Then
            EvrovanMsgBox.Show("Bitte wählen Sie einen Händler", EvrovanMsgBoxStyle.ButtonOKOnly)
            cbxHKZ.Focus()
            Exit Sub
        End If

        If EvrovanMsgBox.Show("Möchten Sie die Kalkulation des festen Listenpreises jetzt starten",
                        EvrovanMsgBoxStyle.ButtonYesNo, "Kalkulation starten", "Abbrechen", "Preiskalkulation") = EvrovanMsgBoxResult.EvrovanYes Then
            ' EndEdit pushes the cell still being edited into the bound table so SaveChanges
            ' includes it. Saving comes before the recalculation.
            Me.grdArtikel.EndEdit()
            m_SqlRe.SaveChanges()
            m_dt = m_SqlRe.DataTable
            Dim lag As New Lager_Funktionen()
            lag.Hkz = UtilString.NZ(cbxHKZ.Text)
            lag.Lager_VK_PreiseNeuKalkulieren(True)
        End If
    End Sub

    Private Sub Lager_KalkualtionVK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
