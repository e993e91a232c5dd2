Imports Quatero.Controls

''' <summary>
''' Fills the selection lists of the Regie dialogs: fitters (addresses of group 4), trades and cost
''' centres.
''' </summary>
Public Class ControlsBesetzen

    ''' <summary>
    ''' Fitters by search name (the name a Regie order keeps as its Monteur), valued by address
    ''' number as text, so that a number looked up as text selects its fitter. The first entry,
    ''' number -1, reads "&lt;undefiniert&gt;" with MitUndefiniert (no restriction in a filter), else
    ''' it is empty (no fitter).
    ''' </summary>
    Public Sub CmbxMonteurBesetzen(ByVal cbo As EvrovanComboBox, ByVal MitUndefiniert As Boolean)
        cbo.DataSource = Nothing
        cbo.DisplayMember = "Suchname"
        cbo.ValueMember = "Nummer"
        cbo.DataSource = Daten.SqlConnector.GetData("SELECT 0 AS Sort, '" & If(MitUndefiniert, "<undefiniert>", "") & "' AS Suchname, '-1' AS Nummer" &
                                                    " UNION ALL SELECT 1, Suchname, CAST(Nummer AS varchar(10)) FROM Adressen WHERE Gruppe=4 ORDER BY Sort, Suchname")
    End Sub

    ''' <summary>The trades, after an empty entry for none.</summary>
    Public Sub CmbxGewerkBesetzen(ByVal cbo As EvrovanComboBox)
        cbo.SetDataSourceFast(Daten.SqlConnector.GetData("SELECT '' AS Gewerk UNION ALL SELECT Gewerk FROM Auftrag_Gewerk ORDER BY Gewerk"))
    End Sub

    ''' <summary>The cost centres, number and name; the selected value is the number.</summary>
    Public Sub CmbxKostenstelleBesetzen(ByVal cbo As EvrovanMCComboBox)
        cbo.MehrspaltigeComboBoxSetzen(Daten.SqlConnector.GetData("SELECT KostenStelle, Bezeichnung FROM Kostenstellen ORDER BY KostenStelle"), 2, {"KostenStelle", "Bezeichnung"}, "50;150")
    End Sub

End Class
