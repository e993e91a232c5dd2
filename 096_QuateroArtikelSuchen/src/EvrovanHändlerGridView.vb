Imports Quatero.Artikel.Daten

''' <summary>
''' The grid of the dealers (Händler) in the search windows: all dealers, or those that occur in
''' the current search result (ArtikelUGS of this program), read by Storeds.GetHändlerSourceAusSuche.
''' The row of HKZ is marked.
''' </summary>
Public Class EvrovanHändlerGridView
    Inherits Quatero.Controls.EvrovanDataGridView

    Public Enum SourceFestlegen
        Händler
        ArtikelUGS
        AllegemeinenHändler
    End Enum

    Public Property DatenSourceFestlegen As SourceFestlegen = SourceFestlegen.Händler
    Public Property HKZ As String = ""
    Public Property MitArtikelAnzahl As Boolean
    ''' <summary>Set while a window is being set up: no rows are read before the first Refresh_Grid.</summary>
    Public Property LeerStarten As Boolean
    Public Property NurGelöschteErmitteln As Boolean
    Public ReadOnly Property BS_Händler As New BindingSource

    Public Sub Refresh_Grid()
        LeerStarten = False
        Dim Quelle = If(DatenSourceFestlegen = SourceFestlegen.ArtikelUGS, Storeds.EvrovanHändlerGridView_SourceFestlegen.ArtikelUGS, Storeds.EvrovanHändlerGridView_SourceFestlegen.Händler)
        BS_Händler.DataSource = New Storeds().GetHändlerSourceAusSuche(Quelle)
        DataSource = BS_Händler
        If Columns.Contains("Anzahl") Then Columns("Anzahl").Visible = MitArtikelAnzahl
        HändlerMarkieren()
    End Sub

    ''' <summary>Selects the row of the dealer HKZ.</summary>
    Public Sub HändlerMarkieren()
        If Not Columns.Contains("Nummer") Then Return
        For Each Zeile As DataGridViewRow In Rows
            Zeile.Selected = UtilString.NZ(Zeile.Cells("Nummer").Value) = HKZ
        Next
    End Sub

End Class
