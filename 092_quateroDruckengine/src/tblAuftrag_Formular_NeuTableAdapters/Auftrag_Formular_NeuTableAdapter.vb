' Reads form templates of Auftrag_Formular_Neu and writes them through Schreiben, keyed by
' template number and form. One connection is created on first use and kept, unless one was handed
' to the constructor or set through Connection. Readers share the query for one form, optionally
' narrowed to one template. Writers pass only added, changed or deleted rows.
Imports System.Data.SqlClient

Namespace tblAuftrag_Formular_NeuTableAdapters

    ''' <summary>
    ''' The rest of the adapter of the form templates (table Auftrag_Formular_Neu; FormStatus is the
    ''' form number, FormNummer the template number): its connection, the reading queries, the
    ''' short insert of a new template and Update through the generated commands.
    ''' </summary>
    Partial Public Class Auftrag_Formular_NeuTableAdapter

        Private WithEvents _adapter As SqlDataAdapter
        Private _connection As SqlConnection

        Private Const cSelect As String = "SELECT * FROM Auftrag_Formular_Neu WHERE FormStatus = @p0"

        Public Sub New()
        End Sub

        Public Sub New(ByVal Con As SqlConnection)
            _connection = Con
        End Sub

        Protected Friend ReadOnly Property Adapter() As SqlDataAdapter
            Get
                ' The data adapter is built on first access by InitAdapter, which is defined in
                ' the other half of this class.
                If _adapter Is Nothing Then InitAdapter()
                Return _adapter
            End Get
        End Property

        Friend Property Connection() As SqlConnection
            Get
                ' Created once and kept, so all later reads and writes of this adapter share it.
                If _connection Is Nothing Then _connection = New SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
                Return _connection
            End Get
            Set(value As SqlConnection)
                _connection = value
                ' The commands of an adapter that has already been built are moved to the new
                ' connection, so they do not keep using the old one.
                If _adapter IsNot Nothing Then
                    _adapter.InsertCommand.Connection = value
                    _adapter.UpdateCommand.Connection = value
                    _adapter.DeleteCommand.Connection = value
                End If
            End Set
        End Property

        Public Function FillBy(ByVal dataTable As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable, ByVal FormStatus As Integer) As Integer
            ' The table is cleared first so the result holds only this form's templates. The
            ' return value is the row count after the fill.
            dataTable.Clear()
            Lesen(dataTable, Connection, cSelect, FormStatus)
            Return dataTable.Rows.Count
        End Function

        Public Function GetDataByFormVorlageNr(ByVal FormStatus As Integer, ByVal FormNummer As Integer) As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
            Return Lesen(New tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable, Connection, cSelect & " AND FormNummer = @p1", FormStatus, FormNummer)
        End Function

        Public Function InsertFormTyp(ByVal FormNummer As Integer, ByVal FormStatus As Integer, ByVal Formatdatei As String, ByVal PDFArchivDatei As String, ByVal Absender As String, ByVal AnzahlKopien As Short, ByVal BerichtArt As Short, ByVal VorlagenBez As String, ByVal PDFWeiterverarbeitung As Short, ByVal PDFDateinameMailVersand As String, ByVal PDFMailBetreff As String, ByVal PDFMailText As String) As Integer
            Dim t As New tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
            Dim r = t.NewAuftrag_Formular_NeuRow()
            r.FormNummer = FormNummer : r.FormStatus = FormStatus : r.Formatdatei = Formatdatei
            r.PDFArchivDatei = PDFArchivDatei : r.Absender = Absender : r.AnzahlKopien = AnzahlKopien
            r.BerichtArt = BerichtArt : r.VorlagenBez = VorlagenBez : r.PDFWeiterverarbeitung = PDFWeiterverarbeitung
            r.PDFDateinameMailVersand = PDFDateinameMailVersand : r.PDFMailBetreff = PDFMailBetreff : r.PDFMailText = PDFMailText
            t.AddAuftrag_Formular_NeuRow(r)
            ' Only the new row is written, so the throwaway table is needed only to give the row
            ' its columns and the Added state.
            Return Schreiben(Connection, "Auftrag_Formular_Neu", {"FormNummer", "FormStatus"}, {r})
        End Function

        Public Function Update(ByVal dataTable As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable) As Integer
            ' The changed rows are picked here and then written through the row overload.
            Return Update(dataTable.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
        End Function

        Public Function Update(ByVal ParamArray dataRows() As DataRow) As Integer
            Return Schreiben(Connection, "Auftrag_Formular_Neu", {"FormNummer", "FormStatus"}, dataRows)
        End Function

    End Class

End Namespace
