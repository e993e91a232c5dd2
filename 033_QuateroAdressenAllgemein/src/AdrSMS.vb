' Sends SMS messages, checks a login, shows a connection log and submits a change request, each by
' calling a stored procedure through AdrConnect.SqlConnector. The constructor reads the user name,
' password and sender number once by key, and every later call reuses those fields. SendSMS and
' SendUmstellungsAntrag check their inputs in a fixed order and return the first failure as an
' SMSSendResult; otherwise they build one from the procedure's @rc and @FehlerTxt outputs.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web

Public Class AdrSMS
    Public Class SMSSendResult
        Public Property SendenOK As Boolean
        Public Property MsgText As String
        Public Sub New(nSendenOK As Boolean, nMsgText As String)
            SendenOK = nSendenOK
            MsgText = nMsgText
        End Sub
    End Class

    Public Property TelefonNr As String
    Public Property Nachricht As String
    ''' <summary>
    ''' Credentials and sender number are loaded only in the constructor, so an existing instance
    ''' does not see a settings change made after it was built.
    ''' </summary>
    Private m_UserName As String
    Private m_Passwort As String
    Private m_SenderNr As String

    ''' <summary>
    ''' Passes empty strings, so SendSMS fails with the TelefonNr message until TelefonNr and
    ''' Nachricht are set.
    ''' </summary>
    Public Sub New()
        Me.New("", "")
    End Sub

    Public Sub New(ByVal nTelefonNr As String, ByVal nNachricht As String)
        Me.TelefonNr = nTelefonNr
        Me.Nachricht = nNachricht
        Me.VorgabenNachlesen()
    End Sub

    ''' <summary>
    ''' An empty value here makes the matching check in SendSMS, LoginSoap or SendUmstellungsAntrag
    ''' fail.
    ''' </summary>
    Private Sub VorgabenNachlesen()
        m_UserName = VorgabeStr.GetVorgabewert("DorvaTia_Username")
        m_Passwort = VorgabeStr.GetVorgabewert("DorvaTia_Password")
        m_SenderNr = VorgabeStr.GetVorgabewert("DorvaTia_SenderNr")
    End Sub

    ''' <summary>
    ''' Keeps only digits, '+', '(' and ')': for example "+49 (0)171-123 45" becomes
    ''' "+49(0)17112345", and empty input gives an empty string. SendSMS does not call this, so
    ''' callers must clean the number before setting TelefonNr.
    ''' </summary>
    Public Shared Function PrepareTelefonNr(ByVal TelefonNr As String) As String
        Dim TelefonNrOK As String = ""
        Dim Ch As String
        Dim i As Integer
        For i = 1 To Len(TelefonNr)
            Ch = Mid(TelefonNr, i, 1)
            Select Case Ch
                Case "0" To "9", "+", "(", ")"
                    TelefonNrOK = TelefonNrOK & Ch
                Case Else
                    'Do Nothing
            End Select
        Next

        Return TelefonNrOK
    End Function

    Public Function SendSMS() As SMSSendResult
        ' The first empty value decides the message, so an empty number is reported even when the
        ' credentials are also missing.
        If UtilString.IsStringLeer(Me.TelefonNr) Then
            Return New SMSSendResult(False, "TelefonNr ist leer!")
        End If
        If UtilString.IsStringLeer(Me.Nachricht) Then
            Return New SMSSendResult(False, "Nachricht ist leer!")
        End If
        If UtilString.IsStringLeer(m_UserName) Then
            Return New SMSSendResult(False, "Benutzername ist leer!")
        End If
        If UtilString.IsStringLeer(m_Passwort) Then
            Return New SMSSendResult(False, "Passwort ist leer!")
        End If
        If UtilString.IsStringLeer(m_SenderNr) Then
            Return New SMSSendResult(False, "SenderNr ist leer!")
        End If

        ' Any exception from ExecuteNonQuery is not caught here and reaches the caller.
        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = "SMS_Send"
        SqlCmd.CommandType = System.Data.CommandType.StoredProcedure
        SqlCmd.Parameters.AddWithValue("@Username", UtilString.NZLeft(m_UserName, 40))
        SqlCmd.Parameters.AddWithValue("@Password", UtilString.NZLeft(m_Passwort, 40))
        SqlCmd.Parameters.AddWithValue("@TelefonNr", UtilString.NZLeft(Me.TelefonNr, 50))
        SqlCmd.Parameters.AddWithValue("@SenderNr", UtilString.NZLeft(m_SenderNr, 50))
        SqlCmd.Parameters.AddWithValue("@Nachricht", UtilString.NZLeft(Me.Nachricht, 4000))
        ' @rc and @FehlerTxt are InputOutput and preset to 0 and empty, so if the procedure leaves
        ' them unset, the call reads back as success with no text.
        SqlCmd.Parameters.Add("@rc", SqlDbType.Int)
        SqlCmd.Parameters("@rc").Value = 0
        SqlCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
        SqlCmd.Parameters.Add("@FehlerTxt", SqlDbType.NVarChar, 4000)
        SqlCmd.Parameters("@FehlerTxt").Value = ""
        SqlCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
        SqlCmd.ExecuteNonQuery()

        Dim rc As Integer = UtilInt.NZ(SqlCmd.Parameters("@rc").Value)
        Dim FehlerTxt As String = UtilString.NZ(SqlCmd.Parameters("@FehlerTxt").Value)

        ' A nonzero code is folded into the text: rc 3 with text "X" gives "Fehler: 3", a blank
        ' line, then "X".
        If (rc = 0) Then
            Dim MsgText As String = FehlerTxt
            Return New SMSSendResult(True, MsgText)
        Else
            Dim MsgText As String = "SMS konnte nicht gesendet werden."
            MsgText = "Fehler: " & rc & vbCrLf & vbCrLf & FehlerTxt
            Return New SMSSendResult(False, MsgText)
        End If

    End Function

    Public Function LoginSoap() As String
        Return Me.LoginSoap(m_UserName, m_Passwort)
    End Function

    ''' <summary>
    ''' Returns display text rather than a flag: a validation message for empty input, otherwise
    ''' "UserID n." and a blank line, followed by the success or failure sentence.
    ''' </summary>
    Public Function LoginSoap(ByVal Username As String, ByVal Password As String) As String
        If UtilString.IsStringLeer(Username) Then
            Return "Benutzername ist leer!"
        End If
        If UtilString.IsStringLeer(Password) Then
            Return "Passwort ist leer!"
        End If

        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = "SMS_Login"
        SqlCmd.CommandType = System.Data.CommandType.StoredProcedure
        SqlCmd.Parameters.AddWithValue("@Username", UtilString.NZLeft(Username, 40))
        SqlCmd.Parameters.AddWithValue("@Password", UtilString.NZLeft(Password, 40))
        SqlCmd.Parameters.Add("@UserID", SqlDbType.Int)
        SqlCmd.Parameters("@UserID").Value = 0
        SqlCmd.Parameters("@UserID").Direction = ParameterDirection.InputOutput
        SqlCmd.ExecuteNonQuery()

        Dim UserID As Integer = UtilInt.NZ(SqlCmd.Parameters("@UserID").Value)
        Dim Ergebnis As String = _
            "UserID " & (UserID) & "." & vbCrLf & vbCrLf

        ' Only a positive UserID counts as a successful login. 0, which includes the preset value
        ' left unchanged, and negative values give the failure text.
        If (UserID > 0) Then
            Ergebnis &= "Login erfolgreich."
        Else
            Ergebnis &= "Login fehlerhaft." & vbCrLf & vbCrLf & "Bitte Username und Passwort überprüfen."
        End If

        Return Ergebnis
    End Function

    Public Sub VerbindungsLog()
        ' Returns silently without any message when the user name or password is empty; the sender
        ' number is not needed here.
        If (UtilString.IsStringLeer(m_UserName) Or UtilString.IsStringLeer(m_Passwort)) Then
            Exit Sub
        End If

        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = "SMS_VerbindungsLog"
        SqlCmd.CommandType = System.Data.CommandType.StoredProcedure
        SqlCmd.Parameters.AddWithValue("@Username", UtilString.NZLeft(m_UserName, 40))
        SqlCmd.Parameters.AddWithValue("@Password", UtilString.NZLeft(m_Passwort, 40))
        SqlCmd.Parameters.Add("@AnzGesendet", SqlDbType.Int)
        SqlCmd.Parameters("@AnzGesendet").Value = 0
        SqlCmd.Parameters("@AnzGesendet").Direction = ParameterDirection.InputOutput
        SqlCmd.Parameters.Add("@AnzGuthaben", SqlDbType.Int)
        SqlCmd.Parameters("@AnzGuthaben").Value = 0
        SqlCmd.Parameters("@AnzGuthaben").Direction = ParameterDirection.InputOutput
        SqlCmd.Parameters.Add("@rc", SqlDbType.Int)
        SqlCmd.Parameters("@rc").Value = 0
        SqlCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
        SqlCmd.Parameters.Add("@FehlerTxt", SqlDbType.NVarChar, 4000)
        SqlCmd.Parameters("@FehlerTxt").Value = ""
        SqlCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
        ' GetData returns the rows shown as the dialog's table, while the counts and the code come
        ' back in the InputOutput parameters.
        Dim DataTable As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)

        Dim AnzGesendet As Integer = UtilInt.NZ(SqlCmd.Parameters("@AnzGesendet").Value)
        Dim AnzGuthaben As Integer = UtilInt.NZ(SqlCmd.Parameters("@AnzGuthaben").Value)
        Dim rc As Integer = UtilInt.NZ(SqlCmd.Parameters("@rc").Value)
        Dim FehlerTxt As String = UtilString.NZ(SqlCmd.Parameters("@FehlerTxt").Value)

        ' On error only the message box appears. On success the table opens in a modal 550 by 500
        ' dialog whose title carries both counts.
        If (rc <> 0) Then
            Dim ErrMsg As String = "Fehler: " & rc & vbCrLf & vbCrLf & FehlerTxt
            MsgBox(ErrMsg, MsgBoxStyle.Exclamation, "SMS VerbindungsLog abrufen")
        Else
            Dim Dlg As FormData = New FormData(DataTable, False, "Einzelverbindungsnachweis  Anzahl gesendet: " & AnzGesendet & "  Anzahl Guthaben: " & AnzGuthaben)
            Dlg.Width = 550
            Dlg.Height = 500
            Dlg.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Needs only the user name and password; TelefonNr, Nachricht and the sender number are not
    ''' sent.
    ''' </summary>
    Public Function SendUmstellungsAntrag() As SMSSendResult
        If UtilString.IsStringLeer(m_UserName) Then
            Return New SMSSendResult(False, "Benutzername ist leer!")
        End If
        If UtilString.IsStringLeer(m_Passwort) Then
            Return New SMSSendResult(False, "Passwort ist leer!")
        End If

        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = "SMS_SendUmstellungsAntrag"
        SqlCmd.CommandType = System.Data.CommandType.StoredProcedure
        SqlCmd.Parameters.AddWithValue("@Username", UtilString.NZLeft(m_UserName, 40))
        SqlCmd.Parameters.AddWithValue("@Password", UtilString.NZLeft(m_Passwort, 40))
        SqlCmd.Parameters.Add("@rc", SqlDbType.Int)
        SqlCmd.Parameters("@rc").Value = 0
        SqlCmd.Parameters("@rc").Direction = ParameterDirection.InputOutput
        ' Size -1 declares nvarchar(max), so unlike in SendSMS the returned text is not capped at
        ' 4000 characters.
        SqlCmd.Parameters.Add("@FehlerTxt", SqlDbType.NVarChar, -1)
        SqlCmd.Parameters("@FehlerTxt").Value = ""
        SqlCmd.Parameters("@FehlerTxt").Direction = ParameterDirection.InputOutput
        SqlCmd.ExecuteNonQuery()

        Dim rc As Integer = UtilInt.NZ(SqlCmd.Parameters("@rc").Value)
        Dim FehlerTxt As String = UtilString.NZ(SqlCmd.Parameters("@FehlerTxt").Value)

        If (rc = 0) Then
            Dim MsgText As String = FehlerTxt
            Return New SMSSendResult(True, MsgText)
        Else
            Dim MsgText As String = "Antrag konnte nicht gesendet werden."
            MsgText = "Fehler: " & rc & vbCrLf & vbCrLf & FehlerTxt
            Return New SMSSendResult(False, MsgText)
        End If
    End Function

End Class
