' Fills combo boxes with selectable lists, one from the Programmteile enum and one from the
' keyword table in the database. Each public method gets a two-column DataTable from its private
' helper and binds it, so the box shows Bezeichnung and returns the number or ID as its value.
Imports System.Windows.Forms
Imports Quatero.Controls
Imports Quatero.Dokumente.Auswahlen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis

Imports Quatero.Dokumente.Daten.Sätze
Imports Quatero.Dokumente.Daten.Textverzeichnis

Public Class ControlsBesetzen

    Private Function GetSchlagworteDT() As DataTable

        ' Ordered by Bezeichnung so the keywords appear alphabetically in the combo box.
        Dim s = "SELECT Dokumente_Schlagworte.ID, Dokumente_Schlagworte.Bezeichnung FROM Dokumente_Schlagworte Order By Bezeichnung"
        Dim DataTable As DataTable = SqlConnect.GetData(s)
        Return DataTable
    End Function

    Private Function GetProgrammteileDT() As DataTable

        Dim DT = New DataTable
        DT.Columns.Add("Nummer", GetType(Int32))
        DT.Columns.Add("Bezeichnung", GetType(String))

        ' Each enum member becomes one row: Nummer holds its integer value and Bezeichnung its
        ' declared name.
        For Each art As Daten.Sätze.Dokumente.Programmteile In [Enum].GetValues(GetType(Daten.Sätze.Dokumente.Programmteile))
            DT.Rows.Add(art, art.ToString)
        Next

        Return DT
    End Function


    Public Sub cbxProgrammteileSetzen(ByRef cbo As EvrovanComboBox)

        Dim DT As DataTable = New DataTable
        DT = GetProgrammteileDT()

        cbo.DataSource = DT
        cbo.DisplayMember = "Bezeichnung"
        cbo.ValueMember = "Nummer"

    End Sub

    Public Sub cbxSchlagworteSetzen(ByRef cbo As EvrovanComboBox)
        Dim DT As DataTable = New DataTable
        DT = GetSchlagworteDT()

        cbo.DataSource = DT
        cbo.DisplayMember = "Bezeichnung"
        cbo.ValueMember = "ID"

    End Sub

End Class
