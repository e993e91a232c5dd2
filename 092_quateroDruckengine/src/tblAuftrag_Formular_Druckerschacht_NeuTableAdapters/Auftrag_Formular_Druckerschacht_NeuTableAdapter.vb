' Reads and writes the tray rows of a form template in Auftrag_Formular_Druckerschacht_Neu through
' the shared Lesen and Schreiben. A row is keyed by computer, template, form and the start of its
' copy and page range. The adapter either uses one connection handed to its constructor or makes a
' new one for every call. CopyFormVorlage relies on this: with the caller's connection, its
' deletes and inserts all run on that connection.
Namespace tblAuftrag_Formular_Druckerschacht_NeuTableAdapters

    ''' <summary>
    ''' The printer and tray settings of a form template per computer (table
    ''' Auftrag_Formular_Druckerschacht_Neu; FormStatus is the form number, FormNummer the template
    ''' number, RechnerName a computer, "$GLOBAL$" or either with "*user").
    ''' </summary>
    Public Class Auftrag_Formular_Druckerschacht_NeuTableAdapter
        Inherits System.ComponentModel.Component

        Private Const cSelect As String = "SELECT RechnerName, FormNummer, FormStatus, VonExemplar, BisExemplar, VonSeite, BisSeite, Drucker, SchachtText, SchachtNr, LetzteSeiteZuerst, BemerkungAufKopie FROM Auftrag_Formular_Druckerschacht_Neu WHERE FormStatus = @p0 AND FormNummer = @p1"
        Private objCon As SqlClient.SqlConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal Con As SqlClient.SqlConnection)
            objCon = Con
        End Sub

        Private Function Con() As SqlClient.SqlConnection
            ' Without a connection from the constructor, each call gets a fresh connection, which
            ' Lesen or Schreiben open and close.
            Return If(objCon, New SqlClient.SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString))
        End Function

        Public Function GetDataByFormNrVorlageNr(ByVal FormStatus As Integer, ByVal FormNummer As Integer) As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable
            Return Lesen(New tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable, Con, cSelect & " ORDER BY RechnerName, VonExemplar, VonSeite", FormStatus, FormNummer)
        End Function

        Public Function GetDataBy(ByVal RechnerName As String, ByVal FormStatus As Integer, ByVal FormNummer As Integer) As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable
            ' RechnerName is the third value and so binds to @p2.
            Return Lesen(New tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable, Con, cSelect & " AND RechnerName = @p2 ORDER BY VonExemplar, VonSeite", FormStatus, FormNummer, RechnerName)
        End Function

        Public Function InsertQuery(ByVal RechnerName As String, ByVal FormNummer As Integer, ByVal FormStatus As Integer, ByVal VonExemplar As Short, ByVal BisExemplar As Short, ByVal VonSeite As Integer, ByVal BisSeite As Integer, ByVal Drucker As String, ByVal SchachtText As String, ByVal SchachtNr As Integer, ByVal LetzteSeiteZuerst As Boolean, ByVal BemerkungAufKopie As Boolean) As Integer
            Dim t As New tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable
            t.AddAuftrag_Formular_Druckerschacht_NeuRow(RechnerName, FormNummer, FormStatus, VonExemplar, BisExemplar, VonSeite, BisSeite, Drucker, SchachtText, SchachtNr, LetzteSeiteZuerst, BemerkungAufKopie)
            ' The new row is in the Added state, so Update inserts it and returns 1 when the
            ' insert succeeds.
            Return Update(t)
        End Function

        Public Function Update(ByVal dataTable As DataTable) As Integer
            ' Only added, changed and deleted rows are passed on. Deleted rows are found through
            ' DataViewRowState.Deleted because they are hidden from a plain Select.
            Return Schreiben(Con, "Auftrag_Formular_Druckerschacht_Neu", {"RechnerName", "FormNummer", "FormStatus", "VonExemplar", "VonSeite"},
                             dataTable.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
        End Function

    End Class

End Namespace

Partial Public Class tblAuftrag_Formular_Druckerschacht_Neu
    Partial Public Class Auftrag_Formular_Druckerschacht_NeuDataTable

        ''' <summary>
        ''' Copies the tray rows of template QuellVorlageNr of a form to template ZielVorlageNr,
        ''' replacing the rows the target had.
        ''' </summary>
        Public Shared Sub CopyFormVorlage(ByVal Con As SqlClient.SqlConnection, ByVal FormNummer As Integer, ByVal QuellVorlageNr As Integer, ByVal ZielVorlageNr As Integer)
            Dim adp As New tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter(Con)
            ' The form number goes in as FormStatus and the template number as FormNummer,
            ' matching the reader's column order.
            Dim tblZiel = adp.GetDataByFormNrVorlageNr(FormNummer, ZielVorlageNr)
            For Each r As DataRow In tblZiel.Rows
                ' The rows are first only marked; the Update below deletes them in the database,
                ' and AcceptChanges there removes them from tblZiel.
                r.Delete()
            Next
            ' The old target rows are gone before the copies are added. Copies with the same
            ' computer and ranges therefore do not meet an existing key.
            adp.Update(tblZiel)
            For Each r As Auftrag_Formular_Druckerschacht_NeuRow In adp.GetDataByFormNrVorlageNr(FormNummer, QuellVorlageNr)
                Dim n = tblZiel.NewAuftrag_Formular_Druckerschacht_NeuRow()
                ' The copy keeps every value of the source row, including computer, form and
                ' ranges; only the template number is changed next. For example, copying template
                ' 2 to template 5 of form 10 turns each row with FormStatus 10 and FormNummer 2
                ' into one with FormNummer 5.
                n.ItemArray = r.ItemArray
                n.FormNummer = ZielVorlageNr
                tblZiel.AddAuftrag_Formular_Druckerschacht_NeuRow(n)
            Next
            ' tblZiel now holds only the Added copies, so this second Update only inserts.
            adp.Update(tblZiel)
        End Sub

    End Class
End Class
