''' <summary>
''' Dialog for choosing a project and a sort order for a printed list: loading fills a multi-column
''' combo box from the database, and callers read the choice through GetProjekt and GetSortierung.
''' </summary>
Public Class ZeitErfListDruckProjList

    Public Sub New()

        InitializeComponent()
        cbSortierung.SelectedIndex = 0
    End Sub



    Private Sub ZeitErfListDruckProjList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Spalten(3) As String
        Dim d1 As DataTable
        ' Merges KleinteilKopf rows, typed W for Art 6 or 7 and R otherwise, with Projekte rows
        ' typed P; UNION drops duplicate rows.
        d1 = ZeitErfConnect.SqlConnector.GetData("SELECT KleinteilKopf.Nummer AS ProjektNr,ProjektArt = CASE Art WHEN 6 THEN 'W' WHEN 7 THEN 'W' ELSE 'R' END, KleinteilKopf.Suchname, KleinteilKopf.Bezeichnung " & _
                                                 "FROM KleinteilKopf   " & _
                                                 "UNION SELECT Projekte.ProjektNr, 'P', Projekte.KundenSuchName, Projekte.Bezeichnung FROM Projekte " & _
                                                 "ORDER BY ProjektNr DESC")

        Spalten(0) = "ProjektNr"
        Spalten(1) = "ProjektArt"
        Spalten(2) = "Suchname"
        Spalten(3) = "Bezeichnung"
        Me.cbProjektVorgang.MehrspaltigeComboBoxSetzen(d1, 4, Spalten, "50;50;180;150")

    End Sub

    Function GetProjekt() As String
        Return cbProjektVorgang.SelectedValue
    End Function

    Function GetSortierung() As String
        ' The index comes back as text, so the first option gives "0".
        Return cbSortierung.SelectedIndex
    End Function

End Class
