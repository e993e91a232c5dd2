' Settings view that loads the distinct export variants from Artikel_Export_WarGrMapping and binds
' them to the Exportvariante control, which shows each row's ExportVariante column.
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class Export_WarGRView
    Inherits Belletra.Programmeinstellungen.Schnittstellen.VorgabeViewControl

    Private objExportvariante As Quatero.Basis.Datenbank.SqlConnectResult
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        objExportvariante = Quatero.Basis.Datenbank.SQLConnect.GetDataEdit("SELECT DISTINCT Artikel_Export_WarGrMapping.ExportVariante FROM Artikel_Export_WarGrMapping")

        ' When GetDataEdit returns Nothing, the control gets no item source and stays empty.
        If objExportvariante IsNot Nothing Then
            Exportvariante.ItemsSource = objExportvariante.DataTable.DefaultView
            Exportvariante.DisplayMemberPath = "ExportVariante"
        End If

    End Sub
End Class
