' Loads the non-empty error descriptions from EinleseFehler into a read-only grid when the form is
' constructed, or sets ÖffnenAbgebrochen and closes the form when none exist.
Imports Quatero.Artikel.Daten

Public Class Datanorm_EinleseInfos
    Public Property ÖffnenAbgebrochen As Boolean = False

    Public Sub GridSetzen()

        Dim tbl As DataTable
        Dim bs As New BindingSource
        tbl = Artikel_SqlConnector.SqlConnector.GetData("SELECT Fehlerbeschreibung from EinleseFehler WHERE isnull(Fehlerbeschreibung,'')<>''")

        'Datagriddview setzen
        If Not IsNothing(tbl) AndAlso tbl.Rows.Count > 0 Then

            grdEinleseFehler.AutoGenerateColumns = True
            grdEinleseFehler.DataSource = Nothing

            bs.DataSource = tbl

            grdEinleseFehler.DataSource = bs
            ' Grid and navigator share one BindingSource, so navigating moves the grid's current
            ' row.
            bNavFehler.BindingSource = bs

            grdEinleseFehler.ReadOnly = True

        Else
            ÖffnenAbgebrochen = True
            Me.Close()

        End If


    End Sub


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        GridSetzen()

    End Sub
End Class
