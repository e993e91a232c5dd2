Option Strict Off
Option Explicit On

' The parts of the WebBest DataSet that the other pieces name and do not hold: the column set-up
' of WebBest_Kopf and the change events of WebBest_Details.
Partial Public Class WebBest

    Partial Public Class WebBest_KopfDataTable

        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnQuelle = MyBase.Columns("Quelle")
            Me.columnQuell_BestellungNr = MyBase.Columns("Quell_BestellungNr")
            Me.columnImportiertAm = MyBase.Columns("ImportiertAm")
            Me.columnBestelldatum = MyBase.Columns("Bestelldatum")
            Me.columnWeiterverarbeitetAm = MyBase.Columns("WeiterverarbeitetAm")
        End Sub

        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnQuelle = New Global.System.Data.DataColumn("Quelle", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuelle)
            Me.columnQuell_BestellungNr = New Global.System.Data.DataColumn("Quell_BestellungNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuell_BestellungNr)
            Me.columnImportiertAm = New Global.System.Data.DataColumn("ImportiertAm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImportiertAm)
            Me.columnBestelldatum = New Global.System.Data.DataColumn("Bestelldatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBestelldatum)
            Me.columnWeiterverarbeitetAm = New Global.System.Data.DataColumn("WeiterverarbeitetAm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeiterverarbeitetAm)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            Me.columnID.AutoIncrement = True
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
            Me.columnQuelle.AllowDBNull = False
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WebBest_KopfRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WebBest_KopfRow)
        End Function
    End Class

    Partial Public Class WebBest_DetailsDataTable
        Public Event WebBest_DetailsRowChanging As WebBest_DetailsRowChangeEventHandler
        Public Event WebBest_DetailsRowChanged As WebBest_DetailsRowChangeEventHandler
        Public Event WebBest_DetailsRowDeleting As WebBest_DetailsRowChangeEventHandler
    End Class
End Class
