''' <summary>
''' Holds six rounding choices in an in-memory table exposed as a bindable DataView; IDs are the
''' strings "1" to "6", so ID "3" pairs with "Volle €" through Choose.
''' </summary>
Public Class clsRundungsvarianten
    Private objDT As DataTable
    Public ReadOnly Property Varianten As DataView
        Get
            Return objDT.DefaultView
        End Get
    End Property
    Public Sub New()
        Dim R As DataRow
        objDT = New DataTable
        objDT.Columns.Add(New DataColumn("ID", GetType(String)))
        objDT.Columns.Add(New DataColumn("Bezeichnung", GetType(String)))
        For R1 As Integer = 1 To 6
            R = objDT.NewRow
            R("ID") = R1
            R("Bezeichnung") = Choose(R1, "Cent", "10 Cent", "Volle €", "10 €", "100 €", "1000 €")
            objDT.Rows.Add(R)
        Next

    End Sub
End Class
