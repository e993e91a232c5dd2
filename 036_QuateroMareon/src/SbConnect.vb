' Wraps the stored procedures that list, fetch and update e-mail jobs, each run on a command from
' the shared SQL connector with three identifying values: version, server number and customer
' number. Create hands out one shared instance whose constructor reads those values once, so later
' setting changes apply only after VorgabenLesen runs again. Every procedure reports through
' input-output parameters, a return code where 0 means success plus an error text shown to the
' user otherwise. GetStundenberichtListe can run the list procedure first and then reads the
' StundenberichtListe table filtered by this computer's ID.
Imports System.Data.SqlClient

Imports Quatero.Basis.Datentypen

Imports Quatero.Basis.Forms


Public Class SbConnect


    ''' <summary>
    ''' Created on the first Create call and then reused; Sub New has no modifier and is therefore
    ''' public, so New still yields separate instances.
    ''' </summary>
    Private Shared s_SbConnectObj As SbConnect
    Public Property MDEVersion As Double
    Public Property EvrovanServerNr As Integer
    Public Property EvrovanKdNr As Integer
    Public Shared Function Create() As SbConnect
        If (s_SbConnectObj Is Nothing) Then
            s_SbConnectObj = New SbConnect()
        End If
        Return s_SbConnectObj
    End Function
    Sub New()
        VorgabenLesen()
    End Sub
    ''' <summary>
    ''' Server number defaults to 1. When Basis.App.IsDebug returns True the customer number is
    ''' fixed at 1; otherwise it comes from its setting with default 999999.
    ''' </summary>
    Public Sub VorgabenLesen()
        MDEVersion = Basis.Vorgaben.VorgabeDouble.GetVorgabewert("Version")
        EvrovanServerNr = Basis.Vorgaben.VorgabeInt.GetVorgabewert("WarenkorbServerNr", 1)
        If (Basis.App.IsDebug()) Then
            EvrovanKdNr = 1
        Else
            EvrovanKdNr = Basis.Vorgaben.VorgabeInt.GetVorgabewert("EvrovanKundenNr", 999999)
        End If
    End Sub
    Private Function StundenberichtLoadListe(Optional ByVal Status As SbAuftragStatus = SbAuftragStatus.Alle) As Boolean
        Dim rc As Integer
        Dim FehlerTxt As String

        Dim SqlCommand As SqlCommand = MareonConnect.SqlConnector.CreateSqlCommand()
        ' 180 seconds, longer than the 120 used by the other calls.
        SqlCommand.CommandTimeout = 180
        SqlCommand.CommandType = CommandType.StoredProcedure
        SqlCommand.CommandText = "Stundenbericht_LoadListe"
        SqlCommand.Parameters.AddWithValue("@RechnerID", MareonConnect.SqlConnector.GetSqlComputerId())
        SqlCommand.Parameters.AddWithValue("@EvrovanServerNr", EvrovanServerNr)
        SqlCommand.Parameters.AddWithValue("@MDEVersion", MDEVersion)
        SqlCommand.Parameters.AddWithValue("@EvrovanKdNr", EvrovanKdNr)
        SqlCommand.Parameters.AddWithValue("@Status", Status)

        SqlCommand.Parameters.AddWithValue("@ReturnCode", 0)
        SqlCommand.Parameters("@ReturnCode").Direction = ParameterDirection.InputOutput
        ' Size -1 declares NVARCHAR(MAX), so error text of any length fits; the empty start value
        ' is set because an input-output parameter is also sent.
        SqlCommand.Parameters.Add("@FehlerText", SqlDbType.NVarChar, -1)
        SqlCommand.Parameters("@FehlerText").Value = ""
        SqlCommand.Parameters("@FehlerText").Direction = ParameterDirection.InputOutput
        SqlCommand.ExecuteNonQuery()
        rc = UtilInt.NZ(SqlCommand.Parameters("@ReturnCode").Value)
        FehlerTxt = UtilString.NZ(SqlCommand.Parameters("@FehlerText").Value)
        ' A non-zero code shows an error box with code and text and returns False.
        If rc = 0 Then
            Return True
        Else
            EvrovanErrorBox.Show("SbConnect", "StundenberichtLoadListe", "Fehler beim Zugriff auf Webserver." & vbCrLf & rc & " " & FehlerTxt)
            Return False
        End If
    End Function
    ''' <summary>
    ''' With NeuLaden True the list procedure runs first; its result is not checked, so the table is
    ''' queried either way.
    ''' </summary>
    Public Function GetStundenberichtListe(ByVal NeuLaden As Boolean, Optional ByVal Status As SbAuftragStatus = SbAuftragStatus.Alle) As DataTable
        ' Return a data table
        If (NeuLaden) Then
            StundenberichtLoadListe(Status)
        End If
        ' Status 1 reads Neu and 2 Erledigt; the CASE has no ELSE, so any other value shows as
        ' NULL. Columns are aliased for display, e.g. PDF_Groesse as PDF Größe.
        Return MareonConnect.SqlConnector.GetData("SELECT ID, eMailID, Datum, Von, CASE [Status] WHEN 1 THEN 'Neu' WHEN 2 THEN 'Erledigt' END As [Status], " &
                                     " XML_Dateiname As [XML Dateiname], " &
                                     " PDF_Dateiname As [PDF Dateiname], PDF_Groesse As [PDF Größe] " &
                                     " FROM StundenberichtListe WHERE RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId() & "'")
    End Function

    ''' <summary>
    ''' Asks the server to store one job's PDF in Directory and returns its file name through
    ''' Dateiname, which is assigned even when the call then fails.
    ''' </summary>
    Public Function GetPDFFile(ByVal eMailID As String, ByVal Directory As String, ByRef Dateiname As String) As Boolean

        Dim SqlCommand As SqlCommand = MareonConnect.SqlConnector.CreateSqlCommand()
        SqlCommand.CommandTimeout = 120
        SqlCommand.CommandType = CommandType.StoredProcedure
        SqlCommand.CommandText = "EvrovanStundenbericht_GetPDFFile"

        SqlCommand.Parameters.AddWithValue("@Evrovan_ServerNr", EvrovanServerNr)
        SqlCommand.Parameters.AddWithValue("@MDEVersion", MDEVersion)
        SqlCommand.Parameters.AddWithValue("@Evrovan_KdNr", EvrovanKdNr)
        SqlCommand.Parameters.AddWithValue("@eMailID", eMailID)
        SqlCommand.Parameters.AddWithValue("@Directory", Directory)
        SqlCommand.Parameters.Add("@Dateiname", SqlDbType.NVarChar, -1)
        SqlCommand.Parameters("@Dateiname").Value = ""
        SqlCommand.Parameters("@Dateiname").Direction = ParameterDirection.InputOutput
        SqlCommand.Parameters.AddWithValue("@rc", 0)
        SqlCommand.Parameters("@rc").Direction = ParameterDirection.InputOutput
        SqlCommand.Parameters.Add("@FehlerTxt", SqlDbType.NVarChar, -1)
        SqlCommand.Parameters("@FehlerTxt").Value = ""
        SqlCommand.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
        SqlCommand.ExecuteNonQuery()
        Dateiname = UtilString.NZ(SqlCommand.Parameters("@Dateiname").Value)
        Dim rc As Integer = UtilInt.NZ(SqlCommand.Parameters("@rc").Value)
        Dim FehlerTxt As String = UtilString.NZ(SqlCommand.Parameters("@FehlerTxt").Value)
        ' Any non-zero code shows a critical message with code and text and returns False.
        If rc = 0 Then
            Return True
        Else
            MsgBox("Fehler beim Zugriff auf Webserver!" & vbCrLf & rc & " " & FehlerTxt, MsgBoxStyle.Critical, "Achtung")
            Return False
        End If
    End Function

    Public Function GetAuftragDetails(ByVal eMailID As String) As Quatero.WebService.TelbeNia.WarenkorbXML.Warenkorb
        Dim SqlCommand As SqlCommand = MareonConnect.SqlConnector.CreateSqlCommand()
        SqlCommand.CommandTimeout = 120
        SqlCommand.CommandType = CommandType.StoredProcedure
        SqlCommand.CommandText = "EvrovanStundenbericht_GetXML"

        SqlCommand.Parameters.AddWithValue("@Evrovan_ServerNr", EvrovanServerNr)
        SqlCommand.Parameters.AddWithValue("@MDEVersion", MDEVersion)
        SqlCommand.Parameters.AddWithValue("@Evrovan_KdNr", EvrovanKdNr)
        SqlCommand.Parameters.AddWithValue("@eMailID", eMailID)

        SqlCommand.Parameters.Add("@Warenkorb", SqlDbType.NVarChar, -1)
        SqlCommand.Parameters("@Warenkorb").Value = ""
        SqlCommand.Parameters("@Warenkorb").Direction = ParameterDirection.InputOutput

        SqlCommand.Parameters.AddWithValue("@rc", 0)
        SqlCommand.Parameters("@rc").Direction = ParameterDirection.InputOutput
        SqlCommand.Parameters.Add("@FehlerTxt", SqlDbType.NVarChar, -1)
        SqlCommand.Parameters("@FehlerTxt").Value = ""
        SqlCommand.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
        SqlCommand.ExecuteNonQuery()
        Dim Warenkorb As String = UtilString.NZ(SqlCommand.Parameters("@Warenkorb").Value)
        Dim rc As Integer = UtilInt.NZ(SqlCommand.Parameters("@rc").Value)
        Dim FehlerTxt As String = UtilString.NZ(SqlCommand.Parameters("@FehlerTxt").Value)
        If rc = 0 Then
            ' XmlSerializer needs the XML root to match the Warenkorb type; empty text or another
            ' shape makes Deserialize throw InvalidOperationException, which is not caught here.
            Dim x As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(Quatero.WebService.TelbeNia.WarenkorbXML.Warenkorb))

            Dim reader As System.IO.StringReader = New System.IO.StringReader(Warenkorb)
            Dim test As WebService.TelbeNia.WarenkorbXML.Warenkorb = x.Deserialize(reader)
            Return test
        Else
            MsgBox("Fehler beim Zugriff auf Webserver!" & vbCrLf & rc & " " & FehlerTxt, MsgBoxStyle.Critical, "Achtung")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Sets the job's status on the server; SbAuftrag.SetEmailStatus mirrors it into the local list
    ''' only when this returns True.
    ''' </summary>
    Public Function SetEmailStatus(ByVal eMailID As String, ByVal neuerStatus As SbAuftragStatus) As Boolean

        ' Auftragstatus setzen
        Dim SqlCommand As SqlCommand = MareonConnect.SqlConnector.CreateSqlCommand()
        SqlCommand.CommandTimeout = 120
        SqlCommand.CommandType = CommandType.StoredProcedure
        SqlCommand.CommandText = "EvrovanStundenbericht_Set_eMailStatus"
        SqlCommand.Parameters.AddWithValue("@Evrovan_ServerNr", EvrovanServerNr)
        SqlCommand.Parameters.AddWithValue("@MDEVersion", MDEVersion)
        SqlCommand.Parameters.AddWithValue("@Evrovan_KdNr", EvrovanKdNr)
        SqlCommand.Parameters.AddWithValue("@eMailID", eMailID)
        ' AddWithValue passes the enum with its underlying integer type.
        SqlCommand.Parameters.AddWithValue("@NeuerStatus", neuerStatus)

        SqlCommand.Parameters.AddWithValue("@rc", 0)
        SqlCommand.Parameters("@rc").Direction = ParameterDirection.InputOutput
        SqlCommand.Parameters.Add("@FehlerTxt", SqlDbType.NVarChar, -1)
        SqlCommand.Parameters("@FehlerTxt").Value = ""
        SqlCommand.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
        SqlCommand.ExecuteNonQuery()
        Dim rc As Integer = UtilInt.NZ(SqlCommand.Parameters("@rc").Value)
        Dim FehlerTxt As String = UtilString.NZ(SqlCommand.Parameters("@FehlerTxt").Value)
        If rc = 0 Then
            Return True

        Else
            MsgBox("Fehler beim Zugriff auf Webserver!" & vbCrLf & rc & " " & FehlerTxt, MsgBoxStyle.Critical, "Achtung")
            Return False
        End If

    End Function


End Class
