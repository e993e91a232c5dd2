' Exports the staff records held in the collection to Velbefen, either through a SOAP web service
' or as rows in the Import_Personal table of a SQL Server database, depending on the setting
' VelbefenWebservice. On the web path every row is sent regardless of the button flag. A failed
' call shows a message and returns False. The table path applies the button or automatic-export
' gate per row and refuses to insert while the import table still holds rows. Both paths fill the
' fields the row type lacks with fixed defaults. The table path always sends ModellNr 0, while the
' web path looks up the working-time model for each staff number.
Option Explicit On
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben

Imports Quatero.Zeiterfassung.Velbefen.VelbefenService
Imports System.ServiceModel
Imports System.Collections.ObjectModel


''' <summary>
''' Collection of staff rows; the caller fills it and then calls ExportPersonalDaten.
''' </summary>
Public Class ZeitErfVelbefenPersonalCollection
    Inherits Collection(Of ZeitErfVelbefenPersonalDaten)
    Private VelbefenConnection As New ZeitErfVelbefenConnect
    Private objVelbefenServiceProvider As New ServiceProvider

    ''' <summary>
    ''' Returns False when the service call throws or when the import table still has rows, and True
    ''' otherwise.
    ''' </summary>
    Public Function ExportPersonalDaten(Optional ByVal button As Boolean = False) As Boolean

        If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") = "1" Then
            Try
                Dim objKonstantim As ServiceSoapClient
                ' The client is obtained inside the Try, so a failure while creating it also ends
                ' in the Catch.
                objKonstantim = objVelbefenServiceProvider.GetVelbefenClient
                ' Array positions match collection indices; slots for Nothing items stay empty
                ' because of the Continue below.
                Dim Personalen(Items.Count - 1) As VelbefenService.PersI

                For i = 0 To Items.Count - 1
                    Dim Zeile = Item(i)
                    If Zeile Is Nothing Then Continue For

                    'Zwischenspeichern da der Webservice sehr sauber programmiert wurde ;-)
                    Dim arLikePersonal As VelbefenService.PersI = _
                        New VelbefenService.PersI With {.ID = Zeile.Nummer, _
                                                        .Anrede = Zeile.Anrede, _
                                                        .Name = Zeile.Name, _
                                                        .Vorname = Zeile.Vorname, _
                                                        .Straße = Zeile.Straße, _
                                                        .PLZ = Zeile.PLZ, _
                                                        .Ort = Zeile.Ort, _
                                                        .Fax = Zeile.Fax, _
                                                        .Telefon = Zeile.Tel, _
                                                        .EMail = Zeile.eMail, _
                                                        .Mobil = Zeile.Mobil, _
                                                 .AModell = CInt(EvrovanCloudAllgemein.getAllgAZModell(Zeile.Nummer)), _
                                                        .PW = Zeile.Passwort, _
                                                        .Eintritt = "", _
                                                        .Urlaub = 0D, _
                                                        .RestUrlaub = 0D, _
                                                        .RestUStd = 0D, _
                                                        .PMod = False, _
                                                        .Kategorie = "", _
                                                        .ZMod = True}
                    ' Besides the copied row fields, the record carries AModell from
                    ' getAllgAZModell for the staff number, converted with CInt, and fixed values:
                    ' empty entry date and category, zero holiday balances, PMod False and ZMod
                    ' True.
                    Personalen(i) = arLikePersonal

                Next

                ' The whole array is sent in one call, together with the login from the service
                ' provider.
                objKonstantim.InsertEvrovanPersonal(objVelbefenServiceProvider.GetLogin, Personalen)

            Catch ex As Exception
                ' After the message the method returns False, so the caller can tell that the
                ' export failed.
                MsgBox(ex.Message, vbOKOnly, "WebFehler export Personal")
                Return False
            End Try
        Else
            Dim SSConnection As SqlConnection = VelbefenConnection.GetConnection
            ' Twenty columns are listed; each tuple built below must supply its values in exactly
            ' this order.
            Dim SSqlInsert As String = "INSERT INTO Import_Personal (PNr,Anrede,Name,Vorname,Straße,PLZ,Ort,Fax,Telefon,EMail,Kategorie,Mobil,ModellNr,Passwort,Eintritt,Urlaub,Resturlaub,RestUStd,PersonalMod,ZeiterfMod) " + _
                                                            "VALUES "
            Dim intCounter As Integer = 0

            For Each Zeile In Me.Items

                ' A comma goes before every tuple except the first, so the appended tuples form
                ' one VALUES list.
                If intCounter <> 0 Then SSqlInsert = SSqlInsert + ","
                ' An explicit button call always adds the row; otherwise one of the automatic
                ' export settings must be on.
                If button = True Then
                    ' Nummer is written unquoted as an integer. Kategorie and Eintritt are empty,
                    ' ModellNr and the holiday and PersonalMod values are 0, and ZeiterfMod is 1.
                    SSqlInsert = SSqlInsert + "(" + CStr(Zeile.Nummer) + ",'" + SqlText(Zeile.Anrede) + "','" + SqlText(Zeile.Name) + "','" + SqlText(Zeile.Vorname) + "','" + SqlText(Zeile.Straße) + "','" + SqlText(Zeile.PLZ) + "','" + SqlText(Zeile.Ort) + "','" + SqlText(Zeile.Fax) + "','" + SqlText(Zeile.Tel) + "','" + SqlText(Zeile.eMail) + "','','" + SqlText(Zeile.Mobil) + "',0,'" + SqlText(Zeile.Passwort) + "','',0,0,0,0,1)"
                    intCounter += 1
                Else
                    If VorgabeBool.GetVorgabewert("automatischerProjektExport", False) Or _
                        VorgabeBool.GetVorgabewert("automatischerRegieExport", False) Then

                        SSqlInsert = SSqlInsert + "(" + CStr(Zeile.Nummer) + ",'" + SqlText(Zeile.Anrede) + "','" + SqlText(Zeile.Name) + "','" + SqlText(Zeile.Vorname) + "','" + SqlText(Zeile.Straße) + "','" + SqlText(Zeile.PLZ) + "','" + SqlText(Zeile.Ort) + "','" + SqlText(Zeile.Fax) + "','" + SqlText(Zeile.Tel) + "','" + SqlText(Zeile.eMail) + "','','" + SqlText(Zeile.Mobil) + "',0,'" + SqlText(Zeile.Passwort) + "','',0,0,0,0,1)"
                        intCounter += 1
                    End If
                End If

            Next
            ' A nonzero Integer counts as True, so the check and insert run only when at least one
            ' tuple was built.
            If intCounter Then
                'Es wurden Daten zum Export gefunden
                SSConnection.Open()
                Dim SSCommand As New SqlCommand
                SSCommand.Connection = SSConnection


                ' Rows still in the import table mean an earlier export has not yet been taken
                ' over by Velbefen.
                SSCommand.CommandText = "SELECT * FROM Import_Personal"


                Dim dt As New DataTable
                Dim reader As SqlDataReader = SSCommand.ExecuteReader()
                dt.Load(reader)
                If dt.Rows.Count > 0 Then
                    'Es sind noch nicht Importierte Datensätze vorhanden
                    EvrovanMsgBox.Show("Es sind noch nicht importierte Datensätze bei Velbefen vorhanden. Bitte Importieren Sie diese bevor Sie weitere Datensätze exportieren.", EvrovanMsgBoxStyle.ButtonOKOnly)
                    SSConnection.Close()
                    Return False
                Else
                    'Daten exportieren
                    Dim SSCommandInsert As New SqlCommand
                    ' A second command on the same open connection runs the collected multi-row
                    ' INSERT.
                    SSCommandInsert.Connection = SSConnection


                    SSCommandInsert.CommandText = SSqlInsert
                    SSCommandInsert.ExecuteNonQuery()
                    SSConnection.Close()

                End If

            End If
        End If


        Return True
    End Function

    ''' <summary>
    ''' Doubles single quotes so text fits inside a quoted SQL literal; Nothing becomes an empty
    ''' string.
    ''' </summary>
    Private Shared Function SqlText(ByVal wert As String) As String
        If wert Is Nothing Then Return ""
        Return wert.Replace("'", "''")
    End Function
End Class

''' <summary>
''' Nummer becomes ID on the web path and PNr in the import table.
''' </summary>
Public Class ZeitErfVelbefenPersonalDaten

    'Allgemein
    Property Nummer As Integer
    Property Anrede As String
    Property Name As String
    Property Vorname As String
    Property Straße As String
    Property PLZ As String
    Property Ort As String
    Property Fax As String
    Property Tel As String
    Property eMail As String
    Property Mobil As String
    Property Passwort As String
End Class
