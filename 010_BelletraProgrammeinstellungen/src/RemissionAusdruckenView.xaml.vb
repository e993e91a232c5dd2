' Shows the print view for returns and fills a text field with the column names of the returns
' data table as bracketed placeholders, such as "[A], [B]".
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Public Class RemissionAusdruckenView
    Private objVorlage As SqlConnectResult
    Private objPlatzhalter As SqlConnectResult
#Region "Events"
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.DataContext = New ModelRemissionDruck

        Dim PlatzHälter As String = ""

        objPlatzhalter = SqlConnect.GetDataEdit("SELECT * FROM Artikel_LieferantBestellung_RemiDaten")
        For Each dataColName As DataColumn In objPlatzhalter.DataTable.Columns
            PlatzHälter &= ("[" & dataColName.ToString & "], ")
        Next
        ' Removes the trailing ", " after the last column, so "[A], [B], " becomes "[A], [B]".
        platzhalter.Text = Left(PlatzHälter, Len(PlatzHälter) - 2)


    End Sub
#End Region


End Class
