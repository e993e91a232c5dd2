' Shows the rows of a caller-supplied SQL query in an editable grid and writes edits back through
' the shared article connection. The query is set through a constructor or the SQLAbfrage property
' before the form loads. Load fetches an editable result, and its DataTable feeds the grid. The
' same result object also serves the save button and the closing prompt, so nothing can be saved
' unless Load actually ran a query.
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

Public Class AllgemeinTabellenDatenÄndern
    Dim m_SqlRe As SqlConnectResult
    Public Sub New()
        m_SQLAbfrage = ""
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Public Sub New(Abfrage As String)
        m_SQLAbfrage = ""
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        SQLAbfrage = Abfrage
    End Sub

    Public Sub New(cmd As SqlClient.SqlCommand)
        m_SQLAbfrage = ""
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        SQLAbfrage = cmd.CommandText
    End Sub

    Dim m_SQLAbfrage As String
    Property SQLAbfrage() As String
        Get
            Return m_SQLAbfrage
        End Get
        Set(ByVal value As String)
            ' Assigning an empty string leaves the stored query unchanged. A text beginning with
            ' UPDATE or DELETE is refused with a message and clears the stored query, so Load
            ' later shows an empty form; for example, "DELETE FROM x" leaves SQLAbfrage as "".
            If value <> "" Then
                If value.Substring(0, "UPDATE".Length) = "UPDATE" Or value.Substring(0, "DELETE".Length) = "DELETE" Then
                    EvrovanMsgBox.Show("Es können nur Abfragen benutzt werden")
                    m_SQLAbfrage = ""
                Else
                    m_SQLAbfrage = value
                End If
            End If
        End Set
    End Property

    Private Sub ArtikelDetailsVerlagHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SQLDaten As String
        If m_SQLAbfrage <> "" Then
            SQLDaten = m_SQLAbfrage
            m_SqlRe = Allgemein.ArtikelConnect.SqlConnector.GetDataEdit(SQLDaten)
            Me.grdVerlage.DataSource = m_SqlRe.DataTable
        End If
    End Sub

    Private Sub ArtikelDetailsVerlagHistory_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Commits a cell that is still being edited into the DataTable, so that GetChanges below
        ' sees it.
        Me.grdVerlage.EndEdit()
        If m_SqlRe Is Nothing Then Exit Sub
        ' GetChanges returns Nothing when the table has no added, changed or deleted rows, which
        ' skips the save prompt.
        Dim x As DataTable = m_SqlRe.DataTable.GetChanges
        If x IsNot Nothing Then
            If x.Rows.Count > 0 Then
                If EvrovanMsgBox.Show("Sollen die Änderungen gespeichert werden?", CType(21114, EvrovanMsgBoxStyle), "Speichern", "Nicht speichern", "Offene Änderungen speichern") = EvrovanMsgBoxResult.EvrovanYes Then
                    m_SqlRe.SaveChanges()
                End If
            End If
        End If
    End Sub

    Private Sub BelletraSmallToolStripButton1_Click(sender As Object, e As EventArgs) Handles BelletraSmallToolStripButton1.Click
        If m_SqlRe IsNot Nothing Then m_SqlRe.SaveChanges()
    End Sub
End Class
