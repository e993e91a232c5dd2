' Exports the cost-center rows held in the collection to Velbefen, either through a SOAP web
' service or as rows in the Import_Kostenstellen table of a SQL Server database. The setting
' VelbefenWebservice picks the path, and an explicit button call or one of the two
' automatic-export settings must allow the export. On the table path, nothing is written while the
' import table still holds rows. ZeitErfVelbefenKstDaten is the row type the collection holds.
Option Explicit On
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.Zeiterfassung.Velbefen.VelbefenService
Imports System.ServiceModel
Imports System.Collections.ObjectModel

''' <summary>
''' Collection of cost-center rows; the caller fills it and then calls ExportKstlDaten.
''' </summary>
Public Class ZeitErfVelbefenKstCollection
    Inherits Collection(Of ZeitErfVelbefenKstDaten)
    Private VelbefenConnection As New ZeitErfVelbefenConnect
    Private objVelbefenServiceProvider As New ServiceProvider


    ''' <summary>
    ''' Returns False only when the import table still holds rows; every other path, including a web
    ''' error shown in a message box, ends at Return True.
    ''' </summary>
    Public Function ExportKstlDaten(Optional ByVal button As Boolean = False) As Boolean

        ' The web service is used when the setting "VelbefenWebservice" is "1" or missing. Any
        ' other value writes to the import table instead.
        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") = "1" Then
            ' An explicit button call always exports; otherwise at least one of the automatic
            ' export settings must be on, or nothing is sent.
            If button = True OrElse _
     (VorgabeBool.GetVorgabewert("automatischerProjektExport", False) Or _
     VorgabeBool.GetVorgabewert("automatischerRegieExport", False)) Then

                Try
                    ' The array is sized to the collection, so position intKOst in the array
                    ' matches the collection index; a Count of 3 gives indices 0 to 2.
                    Dim Kostenstellen(Items.Count - 1) As KoStI

                    Dim ikm As ServiceSoapClient
                    For intKOst As Integer = 0 To Items.Count - 1
                        Dim Zeile = Items(intKOst)
                        If Zeile Is Nothing Then Continue For

                        'Zwischenspeichern da der Webservice sehr sauber programmiert wurde ;-)

                        Kostenstellen(intKOst) = New KoStI With {.Nr = Zeile.KostenStelle, .Art = Zeile.LohnArt, .Bezeich = Zeile.Bezeichnung}
                    Next
                    ikm = objVelbefenServiceProvider.GetVelbefenClient
                    ' All cost centers go to the service in one call, together with the login from
                    ' the service provider.
                    ikm.InsertEvrovanKostenstelle(objVelbefenServiceProvider.GetLogin, Kostenstellen)

                Catch ex As Exception
                    MsgBox(ex.Message, vbOKOnly, "WebFehler export Kostenstelle")
                End Try


            End If

        Else
            ' The connection is only opened further down, once at least one value tuple has been
            ' collected.
            Dim SSConnection As SqlConnection = VelbefenConnection.GetConnection
            ' One multi-row INSERT is built by appending a value tuple per row.
            Dim SSqlInsert As String = "INSERT INTO Import_Kostenstellen (KstNr,Bezeichnung,Art) " + _
                                                            "VALUES "
            Dim intCounter As Integer = 0

            For Each Zeile In Me.Items


                ' A comma goes before every tuple except the first, so two rows give "VALUES
                ' ('A',...),('B',...)".
                If intCounter <> 0 Then SSqlInsert = SSqlInsert + ","
                ' This is the same gate as on the web path, checked here for each row.
                If button = True Then
                    SSqlInsert = SSqlInsert + "('" + SqlText(Zeile.KostenStelle) + "','" + SqlText(Zeile.Bezeichnung) + "','" + SqlText(Zeile.LohnArt) + "')"
                    intCounter += 1
                Else
                    If VorgabeBool.GetVorgabewert("automatischerProjektExport", False) Or _
                        VorgabeBool.GetVorgabewert("automatischerRegieExport", False) Then

                        SSqlInsert = SSqlInsert + "('" + SqlText(Zeile.KostenStelle) + "','" + SqlText(Zeile.Bezeichnung) + "','" + SqlText(Zeile.LohnArt) + "')"
                        intCounter += 1
                    End If
                End If

            Next
            ' A nonzero Integer counts as True, so this runs when at least one tuple was appended.
            If intCounter Then
                'Es wurden Daten zum Export gefunden
                SSConnection.Open()
                Dim SSCommand As New SqlCommand
                SSCommand.Connection = SSConnection


                ' Rows still in the import table mean an earlier export has not yet been taken
                ' over by Velbefen.
                SSCommand.CommandText = "SELECT * FROM Import_Kostenstellen"


                Dim dt As New DataTable
                Dim reader As SqlDataReader = SSCommand.ExecuteReader()
                dt.Load(reader)
                If dt.Rows.Count > 0 Then
                    'Es sind noch nicht Importierte Datensätze vorhanden
                    EvrovanMsgBox.Show("Es sind noch nicht importierte Datensätze bei Velbefen vorhanden. Bitte Importieren Sie diese bevor Sie weitere Datensätze exportieren", EvrovanMsgBoxStyle.ButtonOKOnly)
                    SSConnection.Close()
                    Return False
                Else
                    'Daten exportieren

                    SSCommand.CommandText = SSqlInsert
                    SSCommand.ExecuteNonQuery()
                    SSConnection.Close()

                End If

            End If

        End If
        Return True

    End Function

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal, e.g. Dach'boden
    ''' becomes Dach''boden; Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal wert As String) As String
        If wert Is Nothing Then Return ""
        Return wert.Replace("'", "''")
    End Function
End Class
''' <summary>
''' KostenStelle is sent as Nr or KstNr, and LohnArt as Art.
''' </summary>
Public Class ZeitErfVelbefenKstDaten
    Property KostenStelle As String
    Property Bezeichnung As String
    Property LohnArt As String
End Class
