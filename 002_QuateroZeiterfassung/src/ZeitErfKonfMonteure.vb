Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben

Public Class ZeitErfKonfMonteure

    Inherits VorgabeForm

    Dim SqlRe As SqlConnectResult

    Public Sub New()
        ' Dieser Aufruf ist erforderlich für den Designer.
        InitializeComponent()

        Cursor.Current = Cursors.WaitCursor

        ' Both synchronising steps finish before LoadMonteure, so the grid shows the
        ' reconciled table. An exception skips the remaining steps, but the form still opens.
        Try
            'Fehler auffangen
            Try
                'Verknüpfung Monteure_Adressen herstellen
                CheckAdressenForNewAdress()

                'Verknüpfung Monteure_Adressen checken
                CheckIfMonteureExists()

                'Monteure laden
                LoadMonteure()

            Catch ex As Exception
            End Try
        Finally
            ' Runs whether or not a step failed, so the wait cursor never stays on.
            Cursor.Current = Nothing
        End Try

        'prüfen ob Version Projekt oder Regie
        Dim iVersion As Integer = UtilInt.NZ(Vorgabe.GetVorgabewert("EvrovanModul_Zeiterfassung", "10"), 10)

        ' Only the value 10 hides the fields; any other number shows them. Both calls pass 10
        ' as the default.
        If iVersion = 10 Then
            'Version 1.0
            FelderEinAusBlenden("ZeitErfKonfMonteure", False)
        Else
            FelderEinAusBlenden("ZeitErfKonfMonteure", True)
        End If

    End Sub

    'prüft ob Monteure vorhanden sind, falls nicht löschen 
    Private Sub CheckIfMonteureExists()
        Try
            Dim result As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT AdrNummer FROM ZeitErf_MonteureAktiv")

            For Each Row As DataRow In result.Rows
                Dim i As Integer = ZeitErfConnect.SqlConnector.DCount("AdressID",
                                                                      "Adressen",
                                                                      "Gruppe = 4 AND Nummer = " & UtilInt.NZ(Row("AdrNummer")))

                ' An entry is dropped when no address in Gruppe 4 has its number, so moving an
                ' address to another group also removes it.
                If i = 0 Then
                    'keine Adresse in tabelle Adressen vorhanden
                    'aus tabelle Monteure_Adressen loeschen
                    ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZeitErf_MonteureAktiv WHERE AdrNummer = " & UtilInt.NZ(Row("AdrNummer")))
                End If
            Next
        Catch ex As Exception
            'Fehler
        End Try
    End Sub

    'wird bei Adressänderung ausgelöst
    'prüft ob neue adresse in tabelle Monteure_Adressen vorhanden und ergänzt tabelle falls nicht da

    Public Shared Sub CheckAdressenForNewAdress()
        ' Shared, so it can be called without an instance. Each Gruppe 4 address missing from
        ' ZeitErf_MonteureAktiv is added as activated.
        Dim result As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT * FROM Adressen WHERE Gruppe = 4")

        For Each Row As DataRow In result.Rows
            Dim i As Integer = ZeitErfConnect.SqlConnector.DCount("AdrNummer",
                                                                  "ZeitErf_MonteureAktiv",
                                                                  "AdrNummer = " & Row("Nummer"))

            If i = 0 Then
                'adresse nicht vorhanden, eintragen
                ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_MonteureAktiv (AdrNummer,Aktiviert) VALUES (" & Row("Nummer") & ", 1)")
            End If
        Next
    End Sub

    Private Sub LoadMonteure()
        Dim SQL As String

        Try
            'Grid befüllen
            SQL = "Select ZFMA.AdrNummer As Nummer, A.SuchName As Name, ZFMA.Aktiviert FROM ZeitErf_MonteureAktiv AS ZFMA " &
                    "INNER JOIN Adressen AS A ON A.Nummer = ZFMA.AdrNummer WHERE A.Gruppe = 4"

            ' The grid stays bound to this DataTable, so the result is kept in the field
            ' SqlRe.
            SqlRe = ZeitErfConnect.SqlConnector.GetDataEdit(SQL)

            BSMonteure.DataSource = SqlRe.DataTable
            grdvMonteure.DataSource = BSMonteure

            'Spalten sperren
            grdvMonteure.Columns("Nummer").ReadOnly = True
            grdvMonteure.Columns("Name").ReadOnly = True
            grdvMonteure.Columns("Aktiviert").ReadOnly = False
        Catch e As Exception

        End Try
    End Sub

    Private Sub grdvMonteure_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdvMonteure.CellEndEdit
        Dim iLastRow As DataGridViewRow
        Dim SQL As String

        iLastRow = grdvMonteure.Rows(e.RowIndex)

        Try
            'Aktivierung speichern
            SQL = "UPDATE ZeitErf_MonteureAktiv SET Aktiviert = '" & iLastRow.Cells("Aktiviert").Value & "' WHERE AdrNummer = " & iLastRow.Cells("Nummer").Value

            ' Every finished cell edit is written to the database at once. The value is stored
            ' as its text in quotes, such as 'True', which is what GetMitarbeiterWhere filters
            ' on.
            ZeitErfConnect.SqlConnector.RunSql(SQL)
        Catch e2 As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds a filter over all active technicians. Example with column Nummer and active
    ''' numbers 5 and 7: ersterParameter True gives " WHERE Nummer = 5 OR Nummer = 7", False
    ''' gives " And (Nummer = 5 OR Nummer = 7)". With no active technicians the result is empty,
    ''' so no filter is added.
    ''' </summary>
    Public Shared Function GetMitarbeiterWhere(NummerName As String, Optional ersterParameter As Boolean = True) As String
        'liefert Mitarbeiter in Form einer Selection
        'NummerName -> dann als NummerName den Feldwert zurück mit Leerzeichen dran ' Nummer ' wenn nur Nummer gewünscht
        '                                                        ' Name ' wenn nur Name gewünscht
        'ersterParameter -> dann „where“ als ersterParameter, false -> dann „and“

        Dim result As DataTable
        Dim Monteure As String = ""
        Dim sNummerName As String = NummerName
        Dim sersterParameter As Boolean = ersterParameter
        Dim sWeiter As Boolean = True
        Dim sGeklammert As Boolean = False

        'nur wenn Monteure aktiviert sind
        result = ZeitErfConnect.SqlConnector.GetData("SELECT AdrNummer FROM ZeitErf_MonteureAktiv WHERE Aktiviert = 'True'")

        If result.Rows.Count > 0 Then
            For Each Row As DataRow In result.Rows
                If sersterParameter = False Then
                    If sWeiter = True Then
                        Monteure = Monteure & " And (" & sNummerName & " = " & Row("AdrNummer")
                        sGeklammert = True
                        sWeiter = False
                    Else
                        Monteure = Monteure & " OR " & sNummerName & " = " & Row("AdrNummer")
                    End If
                Else
                    ' Only the first row reaches this branch, because sersterParameter is
                    ' cleared below; every later row takes the OR branch.
                    Monteure = " WHERE " & sNummerName & " = " & Row("AdrNummer")
                    'ab jetzt gehts mit and weiter
                    sWeiter = False

                    'und weiter auch
                    sersterParameter = False
                End If
            Next

            'ggf. Klammer schließen
            If sGeklammert Then Monteure = Monteure & ")"
        End If

        GetMitarbeiterWhere = Monteure

    End Function

End Class 'Ende ZeitErfKonfMonteure
