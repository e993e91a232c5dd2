' Pulls customer, site, staff, cost-centre and working-time data from two SOAP web services and
' copies it into local DataTables and SQL Server tables. ServiceProvider builds the service
' clients and resolves the login: GetLogin first asks the registration service for this customer's
' server address and keeps it in a shared field, so later logins reuse it without another lookup.
' VelbefenServiceConverter turns the returned arrays into rows of tables the caller already owns.
' ZeitErfConnect, through one shared SqlConnector, manages session temp tables and answers
' lookups, including EvrovanCloudAllgemein's choice of working-time model for an employee on a
' given day. ZeitErfVelbefenAdrCollection writes collected addresses into Import_Kunden.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports System.Collections.ObjectModel
Imports System.Net
Imports System.ServiceModel
Imports System.Net.Security

Public Class VelbefenVerbindung
    Public Sub GetConnectionString()
    End Sub
End Class

Public Class ServiceProvider
    ''' <summary>
    ''' Shared, so the server address resolved by one ServiceProvider serves every instance until
    ''' SetConString replaces it.
    ''' </summary>
    Private Shared Property ConString As String = ""
    'Die Velbefen Kundennummer und der Registrierungsschlüssel aus den FORIS Vorgaben
    Private VelbefenKdnr As Integer = VorgabeInt.GetVorgabewert("VelbefenKdN", 0)
    Private VelbefenRegSchluessel As String = VorgabeStr.GetVorgabewert("VelbefenRegSchluessel", "")
    ''' <summary>
    ''' Chooses which of the two service addresses GetVelbefenWebserviceURL returns.
    ''' </summary>
    Private Enum VelbefenServiceTyp
        VelbefenReg
        Velbefen
    End Enum
    'Der Service objektivator
    Public Sub New()
        'Zertifikat prüfen
        ServicePointManager.ServerCertificateValidationCallback = Function(ByVal sender As Object, _
                                                         ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate, _
                                                         ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain,
                                                         ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Sub
    ''' <summary>
    ''' The same binding settings serve both service clients; only the address's scheme changes the
    ''' result.
    ''' </summary>
    Private Function GetBinding(ByVal adresse As Uri) As ServiceModel.BasicHttpBinding
        Dim binding = New ServiceModel.BasicHttpBinding
        ' Lets responses of any size up to Int32.MaxValue bytes through, so large data arrays are
        ' not rejected by the default limit.
        binding.MaxReceivedMessageSize = Int32.MaxValue
        ' Transport mode makes the channel HTTPS; a plain http address (a local server) goes without.
        binding.Security.Mode = ServiceModel.BasicHttpSecurityMode.Transport
        binding.Security.Transport.ClientCredentialType = HttpClientCredentialType.None
        binding.Security.Transport.ProxyCredentialType = HttpProxyCredentialType.None
        binding.Security.Transport.Realm = ""
        binding.Security.Message.ClientCredentialType = BasicHttpMessageCredentialType.UserName
        binding.Security.Message.AlgorithmSuite = System.ServiceModel.Security.SecurityAlgorithmSuite.Default
        If adresse.Scheme = Uri.UriSchemeHttp Then binding.Security.Mode = ServiceModel.BasicHttpSecurityMode.None
        Return binding

    End Function

    ''' <summary>
    ''' Reads the address again on every call, so a changed local setting applies to the next client
    ''' that is built.
    ''' </summary>
    Private Function GetVelbefenWebserviceURL(ByVal _VelbefenServiceTyp As VelbefenServiceTyp) As String
        ' Every type other than VelbefenReg gets the main service address.
        ' The local settings VelbefenRegService_Url / VelbefenService_Url point the clients at another server.
        If _VelbefenServiceTyp = VelbefenServiceTyp.VelbefenReg Then
            Return RegistryStr.GetSetting(RegistrySection.Lokal, "VelbefenRegService_Url", "https://www.myprojektraum.de/VelbefenWebService/KundenRegService.asmx")
        Else
            Return RegistryStr.GetSetting(RegistrySection.Lokal, "VelbefenService_Url", "https://www.myprojektraum.de/VelbefenWebService/Service.asmx")
        End If
    End Function
    ' Traegt und Verbindet den VelbefenRegService
    Public Function GetVelbefenRegClient() As VelbefenRegService.KundenRegServiceSoapClient
        ' Every call builds a fresh endpoint, binding and client; the caller owns the returned
        ' client and decides when to close it.
        Dim _Endpoint = New EndpointAddress(Me.GetVelbefenWebserviceURL(VelbefenServiceTyp.VelbefenReg))
        ' The binding comes from the endpoint's own Uri, so the security mode follows the
        ' configured address's scheme.
        Dim _Binding = Me.GetBinding(_Endpoint.Uri)
        Return New VelbefenRegService.KundenRegServiceSoapClient(_Binding, _Endpoint)
    End Function
    'Traegt und verbindet den VelbefenService
    Public Function GetVelbefenClient() As VelbefenService.ServiceSoapClient
        Dim _Endpoint = New EndpointAddress(Me.GetVelbefenWebserviceURL(VelbefenServiceTyp.Velbefen))
        Dim _Binding = Me.GetBinding(_Endpoint.Uri)
        Return New VelbefenService.ServiceSoapClient(_Binding, _Endpoint)
    End Function
    'Gibt das sichere Login für den VelbefenService zurück
    Public Function GetLogin() As VelbefenService.Login
        ' The registration service is queried only while no server address is cached; once one is
        ' stored, later calls skip straight to building the login.
        If ConString Is Nothing Or ConString = "" Then
            Dim VelbefenRegClient As VelbefenRegService.KundenRegServiceSoapClient = GetVelbefenRegClient()
            ' The registration service gets an empty Login and the configured customer number.
            Dim KundenRegResult As VelbefenRegService.Anwdaten = VelbefenRegClient.GetKundenDaten(New VelbefenRegService.Login, VelbefenKdnr)
            ' A reply is accepted only when it exists and its Key equals the configured
            ' registration key; AndAlso keeps the key check away from a Nothing reply.
            If Not KundenRegResult Is Nothing AndAlso KundenRegResult.Key = VelbefenRegSchluessel Then
                ' An inactive customer leaves the cache unset, so the next GetLogin asks the
                ' registration service again.
                If KundenRegResult.Aktiv Then
                    ConString = KundenRegResult.ConString
                End If
            End If
        End If
        ' A new Login on each call, carrying whatever address is cached at that moment.
        Dim _Login As New VelbefenService.Login
        _Login.serverAdr = ConString
        Return _Login
    End Function

    ''' <summary>
    ''' Replaces the shared address for all instances; while the value is not empty, GetLogin uses
    ''' it without asking the registration service. The Object argument is converted to String on
    ''' assignment.
    ''' </summary>
    Public Sub SetConString(ByVal _conString As Object)
        ConString = _conString
    End Sub
End Class

''' <summary>
''' Each method appends one row per array entry to the table it is given and returns that same
''' table. The table must already have every column named here, since assigning to a missing column
''' throws. An empty array leaves the table unchanged. Rows get Übertragen = True.
''' </summary>
Public Class VelbefenServiceConverter


    'Gibt das BSDaten Array in ein Dataset zurück
    Public Shared Function GetBaustellenDataTable(ByVal _List As VelbefenService.BSDaten(), ByVal dtBaustellen As Data.DataTable)

        ' Every entry is copied, deleted ones included; only GetBaustellendatenAkt filters.
        For Each daten As VelbefenService.BSDaten In _List
            Dim _newRow As DataRow = dtBaustellen.NewRow
            _newRow("Art") = daten.VART
            _newRow("Nummer") = daten.VNR
            _newRow("Straße") = daten.Straße
            _newRow("PLZ") = daten.PLZ
            _newRow("Ort") = daten.Ort
            _newRow("RechAdr") = daten.RAdr
            _newRow("Name1") = daten.PName
            _newRow("Baustelle") = daten.BaustAdr
            _newRow("Übertragen") = True
            _newRow("Datum") = daten.ADate
            dtBaustellen.Rows.Add(_newRow)
        Next
        Return dtBaustellen
    End Function

    Public Shared Function GetPersonalDataTable(ByVal _List As VelbefenService.Adresse(), ByVal dtPersonal As Data.DataTable)
        For Each daten In _List
            Dim _newRow As DataRow = dtPersonal.NewRow
            _newRow("Nummer") = daten.PersNr
            _newRow("Anrede") = daten.Anrede
            _newRow("Name1") = daten.Name
            _newRow("Name2") = daten.Vorname
            _newRow("Straße") = daten.Straße
            _newRow("PLZ") = daten.PLZ
            _newRow("Ort") = daten.Ort
            _newRow("Fax") = daten.Fax
            _newRow("Tel") = daten.Telefon
            _newRow("Mobil") = daten.Mobil
            _newRow("eMail") = daten.EMail
            _newRow("Übertragen") = True
            dtPersonal.Rows.Add(_newRow)

        Next
        Return dtPersonal
    End Function

    'Gibt ein dataset aus der KST zurück
    Public Shared Function GetKSTDataTable(ByVal _List As VelbefenService.Kostenstelle(), ByVal dtKST As DataTable)
        ' A straight field-to-column copy; no rows are filtered.
        For Each Daten As VelbefenService.Kostenstelle In _List
            Dim _newRow As DataRow = dtKST.NewRow
            _newRow("KostenStelle") = Daten.Nr
            _newRow("Bezeichnung") = Daten.Name
            _newRow("Kostenart") = Daten.Art
            _newRow("Übertragen") = True
            dtKST.Rows.Add(_newRow)
        Next
        Return dtKST
    End Function

    'Gibt das DataTable von Arbeitszeitmodellen zurück
    Public Shared Function GetAZMDataTable(ByVal _List As VelbefenService.Arbeitszeitmodell(), ByVal dtAZM As Data.DataTable)
        For Each _daten As VelbefenService.Arbeitszeitmodell In _List
            Dim _newRow As DataRow = dtAZM.NewRow
            _newRow("AZNummer") = _daten.AZMNr
            _newRow("Name") = _daten.Bezeichnung
            _newRow("Übertragen") = True
            dtAZM.Rows.Add(_newRow)
        Next
        Return dtAZM
    End Function
    'Gibt das DataTale vom WochenIntervall zurück
    Public Shared Function GetWochenintDataTable(ByVal _List As VelbefenService.WochenAbweichung(), ByVal dtWochenint As DataTable)
        ' Besides copying fields, each row looks up the employee's name and the model's name in
        ' the database, so an array of N entries costs 2N queries.
        For Each _daten In _List
            Dim _newRow As DataRow = dtWochenint.NewRow
            _newRow("WochenAbwID") = _daten.ID
            _newRow("MitarbNr") = _daten.PersNr
            ' The name comes from the Adressen row in group 4 whose Nummer equals the entry's
            ' PersNr.
            _newRow("MitarbName") = UtilString.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT SuchName FROM Adressen WHERE Gruppe = 4 AND Nummer = " & UtilInt.Convert(_daten.PersNr, -1)))
            _newRow("VonKW") = _daten.KWStart
            _newRow("BisKW") = _daten.KWEnde
            _newRow("Jahr") = _daten.Jahr
            _newRow("Jaehrlich") = _daten.Jaehrlich
            _newRow("AzModellNr") = _daten.AZMNr
            ' The model name is looked up in ZF_Modelle_SollMonatsArbeitszeiten by the entry's
            ' AZMNr.
            _newRow("AZModellName") = UtilString.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Bezeichnung FROM ZF_Modelle_SollMonatsArbeitszeiten WHERE ModellID = " & UtilInt.Convert(_daten.AZMNr, -1)))
            _newRow("Übertragen") = True

            dtWochenint.Rows.Add(_newRow)
        Next
        Return dtWochenint
    End Function
    'Gibt ein DataTable aus der Tagesabweichung zurück
    Public Shared Function GetTagesabwDataTable(ByVal _List As VelbefenService.TagesAbweichung(), ByVal dtTagesabw As DataTable)
        For Each _daten In _List
            Dim _newRow As DataRow = dtTagesabw.NewRow
            _newRow("TagesIntID") = _daten.ID
            _newRow("MitarbNr") = _daten.PersNr
            ' One name lookup per row, as in GetWochenintDataTable.
            _newRow("MitarbName") = UtilString.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT SuchName FROM Adressen WHERE Gruppe = 4 AND Nummer = " & UtilInt.Convert(_daten.PersNr, -1)))
            _newRow("Datum") = _daten.Tag
            _newRow("Beginn") = _daten.Beginn
            _newRow("Ende") = _daten.Ende
            ' Pause and TagesID are not taken from the service data; every row gets 0 and -1.
            _newRow("Pause") = 0
            _newRow("TagesID") = -1
            _newRow("Übertragen") = True

            dtTagesabw.Rows.Add(_newRow)
        Next
        Return dtTagesabw
    End Function
    'Gibt ein DataTable für alle Baustellendaten zurück
    Public Shared Function GetBaustellendatenAkt(ByVal _List As VelbefenService.BSDaten(), ByVal dtBaustellendaten As DataTable, _
                                                 ByVal letztesProjekt As Boolean, Optional ByVal _AnlageDatum As Date = Nothing)


        ' Unlike GetBaustellenDataTable, deleted entries are skipped, and entries can be cut off
        ' by creation date.
        For Each _daten As VelbefenService.BSDaten In _List
            If _daten.Geloescht Then
                Continue For
            End If
            ' The date filter applies only when letztesProjekt is True. _AnlageDatum defaults to
            ' Date.MinValue, so True without a date keeps everything. With a cutoff, an entry
            ' created the day before it is skipped and one created on it is kept.
            If letztesProjekt = True AndAlso _daten.ADate < _AnlageDatum Then
                Continue For
            End If
            Dim _Row As DataRow = dtBaustellendaten.NewRow
            _Row("VorgangsArt") = _daten.VART
            _Row("VorgangsNr") = _daten.VNR
            _Row("Straße") = _daten.Straße
            _Row("PLZ") = _daten.PLZ
            _Row("Ort") = _daten.Ort
            _Row("Projektname") = _daten.PName
            _Row("RechAdr") = _daten.RAdr
            _Row("PNR") = _daten.PNR
            _Row("AnlageDatum") = _daten.ADate
            dtBaustellendaten.Rows.Add(_Row)
        Next
        Return dtBaustellendaten
    End Function
End Class

''' <summary>
''' All SQL in this file runs through this single shared SqlConnector.
''' </summary>
Public Class ZeitErfConnect
    'Holt das SQLCommand aus dem Sql Connector
    Public Shared Property SqlConnector As New SqlConnector
    ''' <summary>
    ''' Builds IF NOT EXISTS … CREATE TABLE [#name](ID int IDENTITY(1,1) Primary Key, …), adding one
    ''' column per dictionary entry. Each key is the column name and each value its SQL type, so
    ''' {"Nr","int"} adds ", Nr int". Any exception is caught and discarded, so the caller gets no
    ''' signal whether the table exists.
    ''' </summary>
    Public Shared Sub CreateTempTable(ByVal TableName As String, ByVal Parameters As Dictionary(Of String, String))
        Try
            Dim Ncom As Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
            ' SQL Server stores a local temp table in tempdb under a padded, suffixed name, so the
            ' existence test matches by prefix with LIKE '#name%'. Any other temp table whose name
            ' starts with the same text also matches.
            Ncom.CommandText = "IF NOT EXISTS (SELECT * FROM tempdb.sys.objects WHERE name LIKE '#" & TableName & "%' AND type='U') " & _
                "BEGIN " & _
                "     CREATE TABLE [#" & TableName & "](ID int NOT NULL IDENTITY(1,1) Primary Key" ' Create Temp Table Cmd
            For Each Zeile As KeyValuePair(Of String, String) In Parameters
                Ncom.CommandText &= ", " & Zeile.Key & " " & Zeile.Value
            Next
            ' Closes the column list and the BEGIN block.
            Ncom.CommandText &= ")" & _
            "END "
            Ncom.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub
    Public Shared Sub DropTempTable(ByVal TableName As String)
        Try
            Dim Ncom As Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
            ' Uses the same prefix match as CreateTempTable and drops the table only when a match
            ' exists; errors are discarded.
            Ncom.CommandText = "IF EXISTS (SELECT * FROM tempdb.sys.objects WHERE name LIKE '#" & TableName & "%' AND type = 'U') " & _
                  "BEGIN " & _
                  "     DROP TABLE [#" & TableName & "] " & _
                  "END "
            Ncom.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Sub ClearTempTable(ByVal TableName As String)
        Try
            Dim Ncom As Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
            ' TRUNCATE removes all rows and resets the IDENTITY seed, so the next inserted row
            ' gets ID 1 again. The table itself stays.
            Ncom.CommandText = "IF EXISTS (SELECT * FROM tempdb.sys.objects WHERE name LIKE '#" & TableName & "%' AND type = 'U') " & _
            "BEGIN " & _
            "     TRUNCATE TABLE [#" & TableName & "]" & _
            "End "
            Ncom.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub
End Class

Public Class EvrovanCloudAllgemein

    ''' <summary>
    ''' Runs a full import with the arguments False and Nothing.
    ''' </summary>
    Public Sub ImportDaten()
        Dim AllgImport As New ZeitErfVelbefenImport
        AllgImport.Import(False, Nothing)
    End Sub
    ''' <summary>
    ''' Returns -1 when the employee has a day deviation on that date. Otherwise it returns the
    ''' week-interval model covering that calendar week, or else the base model. It returns -99
    ''' after showing a message when there is no model or the model no longer exists. Example: base
    ''' model 3, interval weeks 10–12 with model 5; a date in week 11 gives 5 and one in week 13
    ''' gives 3.
    ''' </summary>
    Public Shared Function getArbeitszeitmodell(ByVal Monteur As Integer, ByVal datum As Date) As Integer
        ' The date enters the filter as text in the current culture's short date format.
        If UtilInt.Convert(ZeitErfConnect.SqlConnector.DCount("TagesAbweichungID", "ZeitErf_TagesAbweichung", "ObjID = " & Monteur & " AND Datum = '" & datum.ToShortDateString & "'"), 0) <> 0 Then
            Return -1
        End If

        Dim AZM As Integer = ZeitErfConnect.SqlConnector.DLookUp("ModellID", "ZF_Personal_SollArbeitszeiten", "AdrGruppe = 4 AND AdrNummer = " & Monteur)
        Dim _Week As Integer = EvrovanCalendar.WeekOfYear(datum)
        ' The interval must cover the week (VonKW ≤ week ≤ BisKW) in the date's own year.
        Dim _AZM As Integer = ZeitErfConnect.SqlConnector.GetOneValue("SELECT WochenModellID FROM ZeitErf_WochenModellIntervall WHERE VonKW <= " & _Week & " AND BisKW >= " & _Week & " AND Jahr = " & datum.Year & " AND ObjID = " & Monteur)

        ' Only a positive interval model overrides the base model.
        If _AZM > 0 Then _
            AZM = _AZM

        If AZM = 0 Then
            EvrovanMsgBox.Show("Diesem Mitarbeiter ist kein Arbeitszeitmodell zugeordnet.", EvrovanMsgBoxStyle.PictureInformation, "", "", "ZeiterfBuchungenEingabe", "KeinAZ", "Kein Arbeitsmodell")
            Return -99

        End If
        ' Checks that the chosen model still exists in the model table before returning it.
        Dim _IsvorhandenAZ As Integer = ZeitErfConnect.SqlConnector.DCount("ModellID", "ZF_Modelle_SollMonatsArbeitszeiten", "ModellID = " & AZM)
        If _IsvorhandenAZ = 0 Then
            EvrovanMsgBox.Show("Diesem Mitarbeiter ist kein vorhandenes Arbeitszeitmodell mehr zugeordnet.", EvrovanMsgBoxStyle.PictureInformation, "", "", "ZeiterfBuchungenEingabe", "GeloeschtAZ", "Kein Arbeitsmodell")
            Return -99

        End If
        Return AZM
    End Function
    ''' <summary>
    ''' Returns the base model only, without the day-deviation or week-interval checks; it converts
    ''' to 0 when no assignment is found.
    ''' </summary>
    Public Shared Function getAllgAZModell(ByVal _monteur As Integer)

        Return UtilInt.Convert(ZeitErfConnect.SqlConnector.DLookUp("ModellID", "ZF_Personal_SollArbeitszeiten", "AdrGruppe = 4 AND AdrNummer = " & _monteur), 0)
    End Function
End Class



''' <summary>
''' Holds the address entries to export; the two export methods differ in whether they first clear
''' Import_Kunden.
''' </summary>
Public Class ZeitErfVelbefenAdrCollection
    Inherits Collection(Of ZeitErfVelbefenAdrDaten)
    Private VelbefenConnection As New ZeitErfVelbefenConnect
    ' Exportiert Kundendaten in die Import_Kunden Tabelle
    Public Function ExportAdrlDaten() As Boolean
        Dim _Cn As SqlClient.SqlConnection = VelbefenConnection.GetConnection

        Dim _Cmd As String = "INSERT INTO Import_Kunden (KNR,Anrede,Name,Vorname,Strasse,PLZ,Ort,Telefon,Fax,Mobil,EMail,Gruppe,HauptadressNR) VALUES " & _
            "(@KNr,@Anrede,@Name1,@Name2,@Strasse,@PLZ,@Ort,@Tel,@Fax,@Mobil,@EMail,@Gruppe,@KNr)"

        If Me.Items.Count <> 0 Then
            _Cn.Open()
            ' All inserts share one transaction, so the rows become visible together at the
            ' commit.
            Dim _Trans As SqlClient.SqlTransaction = _Cn.BeginTransaction()
            For Each _Daten As ZeitErfVelbefenAdrDaten In Me.Items
                Dim _Com As New SqlClient.SqlCommand
                _Com.Connection = _Cn
                _Com.Transaction = _Trans
                _Com.CommandText = _Cmd
                _Com.Parameters.AddWithValue("@KNr", Convert.ToString(_Daten.KNr))
                _Com.Parameters.AddWithValue("@Anrede", Convert.ToString(_Daten.Anrede))
                _Com.Parameters.AddWithValue("@Name1", Convert.ToString(_Daten.Name1))
                _Com.Parameters.AddWithValue("@Name2", Convert.ToString(_Daten.Name2))
                _Com.Parameters.AddWithValue("@Strasse", Convert.ToString(_Daten.Strasse))
                _Com.Parameters.AddWithValue("@PLZ", Convert.ToString(_Daten.PLZ))
                _Com.Parameters.AddWithValue("@Ort", Convert.ToString(_Daten.Ort))
                _Com.Parameters.AddWithValue("@Tel", Convert.ToString(_Daten.Telefon))
                _Com.Parameters.AddWithValue("@Fax", Convert.ToString(_Daten.Fax))
                _Com.Parameters.AddWithValue("@Mobil", Convert.ToString(_Daten.Mobil))
                _Com.Parameters.AddWithValue("@EMail", Convert.ToString(_Daten.EMail))
                _Com.Parameters.AddWithValue("@Gruppe", Convert.ToString(_Daten.Gruppe))
                _Com.ExecuteNonQuery()
            Next
            _Trans.Commit()
            _Cn.Close()
        End If


        Return True


    End Function
    ''' <summary>
    ''' Empties Import_Kunden first, then inserts each entry with its raw values and HauptadressNR
    ''' 0, without a transaction. An empty collection leaves the table empty. It returns True.
    ''' </summary>
    Public Function ExportAdrlDaten2() As Boolean
        Dim _Cn As SqlClient.SqlConnection = VelbefenConnection.GetConnection
        _Cn.Open()
        Dim _Com As New SqlClient.SqlCommand
        _Com.Connection = _Cn
        'alle Datensätze löschen....
        _Com.CommandText = "TRUNCATE TABLE Import_Kunden"
        _Com.ExecuteNonQuery()
        For Each _Daten As ZeitErfVelbefenAdrDaten In Me.Items
            ' A fresh command for each row; reusing the previous one would pile up a second set of
            ' parameters with the same names.
            _Com = New SqlClient.SqlCommand
            _Com.Connection = _Cn
            _Com.CommandText = "INSERT INTO Import_Kunden (KNR,Anrede,Name,Vorname,Strasse,PLZ,Ort,Telefon,Fax,Mobil,EMail,Gruppe,HauptadressNR) VALUES (@KNr,@Anrede,@Name1,@Name2,@Strasse,@PLZ,@Ort,@Tel,@Fax,@Mobil,@EMail,@Gruppe,@HauptAdr)"


            _Com.Parameters.AddWithValue("@KNr", _Daten.KNr)
            _Com.Parameters.AddWithValue("@Anrede", _Daten.Anrede)
            _Com.Parameters.AddWithValue("@Name1", _Daten.Name1)
            _Com.Parameters.AddWithValue("@Name2", _Daten.Name2)
            _Com.Parameters.AddWithValue("@Strasse", _Daten.Strasse)
            _Com.Parameters.AddWithValue("@PLZ", _Daten.PLZ)
            _Com.Parameters.AddWithValue("@Ort", _Daten.Ort)
            _Com.Parameters.AddWithValue("@Tel", _Daten.Telefon)
            _Com.Parameters.AddWithValue("@Fax", _Daten.Fax)
            _Com.Parameters.AddWithValue("@Mobil", _Daten.Mobil)
            _Com.Parameters.AddWithValue("@EMail", _Daten.EMail)
            _Com.Parameters.AddWithValue("@Gruppe", _Daten.Gruppe)
            _Com.Parameters.AddWithValue("@HauptAdr", 0)
            _Com.ExecuteNonQuery()
        Next
        _Cn.Close()
        Return True
    End Function
End Class
