''' <summary>
''' One line of the delivery note overview (procedure Bestellung_LieferscheinUebersicht): the order
''' and the delivery note it names, read from the result row.
''' </summary>
Public Class clsDaten_BestellWarenEin_Uebersicht_Kopf_Row_Definition
    Public ReadOnly Property Row As DataRow

    Public ReadOnly Property Nummer As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row("Nummer"))
        End Get
    End Property

    Public ReadOnly Property LieferscheinNummer As String
        Get
            Return Quatero.Basis.Datentypen.UtilString.NZ(Row("LieferscheinNummer"))
        End Get
    End Property

    Public Sub New(ByVal dr As DataRow)
        Row = dr
    End Sub
End Class
