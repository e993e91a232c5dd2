''' <summary>
''' A table copied with an order (Projekt- or Regieauftrag): Quatero.Basis.evrovanProjektauftragTabelle
''' holds name, order number field, counter fields, temp name and counter update; this adds the
''' fields that are left out of a copy.
''' </summary>
Public Class clsBaseProjektRegieCopyTabelle
    Inherits Quatero.Basis.evrovanProjektauftragTabelle

    Public Property IgnoreFelder As String() = New String() {}

    Public Sub New(ByVal Name As String)
        Me.New(Name, "AuftragNr", New String() {""}, New String() {""})
    End Sub
    Public Sub New(ByVal Name As String, ByVal FeldNameAuftragNr As String)
        Me.New(Name, FeldNameAuftragNr, New String() {""}, New String() {""})
    End Sub
    Public Sub New(ByVal Name As String, ByVal FeldNameAuftragNr As String, ByVal FeldNameLfdZaehler As String())
        Me.New(Name, FeldNameAuftragNr, FeldNameLfdZaehler, New String() {""})
    End Sub
    Public Sub New(ByVal Name As String, ByVal FeldNameAuftragNr As String, ByVal FeldNameLfdZaehler As String(), ByVal IgnoreFelder As String())
        MyBase.New(Name, FeldNameAuftragNr, FeldNameLfdZaehler)
        Me.IgnoreFelder = IgnoreFelder
    End Sub

    Public Function IgnoreFeld(ByVal FeldName As String) As Boolean
        Return IgnoreFelder IsNot Nothing AndAlso IgnoreFelder.Contains(FeldName)
    End Function

    ''' <summary>
    ''' Builds matching target, source and SET lists from the table's columns, leaving out
    ''' IgnoreColumns and AutoIncrement columns; lists are empty when the table has no row.
    ''' </summary>
    Public Shared Sub GetFelderFürUpdateStatement(ByVal Con As SqlClient.SqlConnection,
                                                  ByVal SourceTabelle As clsBaseProjektRegieCopyTabelle,
                                                  ByVal IgnoreColumns As String(),
                                                  ByVal PrefixQuellFields As String,
                                                  ByRef ResultFieldsZiel As String,
                                                  ByRef ResultFieldsQuelle As String,
                                                  ByRef ResultFieldsUpdate As String)
        Dim Ds = Quatero.Basis.evrovanProjektauftrag.OpenDataset(Con, "SELECT top 1 * FROM  " + SourceTabelle.TabellenName)
        ResultFieldsZiel = ""
        ResultFieldsQuelle = ""
        ResultFieldsUpdate = ""
        If Ds.Tables(0).Rows.Count > 0 Then
            For Each Spalte As DataColumn In Ds.Tables(0).Columns
                If Spalte.AutoIncrement OrElse IgnoreColumns.Contains(Spalte.ColumnName) Then Continue For
                ResultFieldsZiel = ResultFieldsZiel & Spalte.ColumnName & ","
                ResultFieldsQuelle = ResultFieldsQuelle & PrefixQuellFields & Spalte.ColumnName & ","
                ResultFieldsUpdate = ResultFieldsUpdate & Spalte.ColumnName & "=" & PrefixQuellFields & Spalte.ColumnName & ","
            Next
        End If
        If ResultFieldsZiel <> "" Then
            ResultFieldsZiel = Left(ResultFieldsZiel, ResultFieldsZiel.Length - 1)
            ResultFieldsQuelle = Left(ResultFieldsQuelle, ResultFieldsQuelle.Length - 1)
            ResultFieldsUpdate = Left(ResultFieldsUpdate, ResultFieldsUpdate.Length - 1)
        End If
    End Sub
End Class
