' Wraps a SqlCommand with a second command that writes log rows into TMPDruck_Debug over the same
' connection. In debug mode each execute first logs its command text. Every failure is logged and
' swallowed, and the caller gets 0 or Nothing back. A module adds helpers for random doubles and
' for the larger or smaller of two values.
Namespace Global.Quatero.Utils
	Public Class SQLCommandProtokolliert
		Private objCmd As SqlClient.SqlCommand
		''' <summary>
		''' Log command. It shares the connection only when that is set through the Connection
		''' property.
		''' </summary>
		Private objCmdProtokoll As SqlClient.SqlCommand
		Private blnDebugMode As Boolean

		''' <summary><c>Rück</c>gabe des eigentlichen <c>SQL</c>-Objektes</summary>
		Public ReadOnly Property GetCommand() As SqlClient.SqlCommand
			Get
				Return objCmd
			End Get
		End Property

		''' <summary>Debug-<c>Mode</c> einschalten (Achtung: <c>Peformance</c>-Einbu<c>ß</c>en!)</summary>
		Public Property DebugMode() As Boolean
			Get
				DebugMode = blnDebugMode
			End Get
			Set(ByVal Value As Boolean)
				blnDebugMode = Value
			End Set
		End Property

		Public Overridable Property Connection() As SqlClient.SqlConnection
			Get
				Return objCmd.Connection
			End Get
			Set(ByVal Value As SqlClient.SqlConnection)
				' Setting the connection on GetCommand directly leaves the log command without
				' one, and its inserts then fail silently.
				objCmd.Connection = Value
				objCmdProtokoll.Connection = Value
			End Set
		End Property

		Public Property CommandText() As String
			Get
				Return objCmd.CommandText
			End Get
			Set(ByVal Value As String)
				objCmd.CommandText = Value
			End Set
		End Property

		Public Property CommandType() As CommandType
			Get
				Return objCmd.CommandType
			End Get
			Set(ByVal Value As CommandType)
				objCmd.CommandType = Value
			End Set
		End Property

		''' <summary><c>Execute</c>non<c>Query</c>-Aufruf (siehe entsprechende <c>SQL</c>-Dokumentation)</summary>
		Public Function ExecuteNonQuery() As Integer
			' The entry is written before execution, so it also exists when the call fails.
			If blnDebugMode Then ProtokollEintragErstellen("ExecuteNonQuery")
			Try
				ExecuteNonQuery = objCmd.ExecuteNonQuery
			Catch ex As Exception
				' The error is logged whether or not debug mode is on. It is not rethrown, so the
				' caller gets 0, the same value as for no affected rows.
				ProtokollEintragErstellen("Fehler " & ex.Message)
				ExecuteNonQuery = 0
			End Try
		End Function

		''' <summary><c>Execute</c>Reader-Aufruf (siehe entsprechende <c>SQL</c>-Dokumentation)</summary>
		Public Function ExecuteReader() As SqlClient.SqlDataReader
			If blnDebugMode Then ProtokollEintragErstellen("ExecuteReader")
			Try
				ExecuteReader = objCmd.ExecuteReader
			Catch ex As Exception
				ProtokollEintragErstellen("Fehler " & ex.Message)
				' Callers must check for Nothing before reading.
				ExecuteReader = Nothing
			End Try
		End Function

		''' <summary>Erzeugt einen <c>Message</c>-<c>Log</c>-<c>File</c>-Eintrag bzw. <c>Trace</c>-Sa<c>ß</c>t<c>z</c></summary>
		''' <param name="Meldung">Der einzutragende <c>String</c> in die Tabelle "<c>TMPDruck_Debug</c>"</param>
		Public Sub DebugMeldungErzeugen(ByVal Meldung As String)
			Try
				' Logging errors are swallowed, so writing a message never breaks the caller.
				objCmdProtokoll.Parameters("@Text").Value = Meldung
				objCmdProtokoll.ExecuteNonQuery()
			Catch ex As Exception

			End Try
		End Sub

		Private Sub ProtokollEintragErstellen(ByVal PrefixString As String)
			Try
				objCmdProtokoll.Parameters("@Text").Value = PrefixString & ":" & objCmd.CommandText
				objCmdProtokoll.ExecuteNonQuery()
			Catch ex As Exception

			End Try
		End Sub

		Sub New()
			objCmd = New SqlClient.SqlCommand()
			objCmdProtokoll = New SqlClient.SqlCommand()
			objCmdProtokoll.CommandType = CommandType.Text
			' The message is passed as the @Text parameter, not joined into the SQL text.
			objCmdProtokoll.CommandText = "INSERT INTO TMPDruck_Debug(Beschreibung) VALUES(@Text)"
			' 'Text' ist SQL-Keyword fürs DBMS!!
			objCmdProtokoll.Parameters.Add("@Text", Data.SqlDbType.Text)
		End Sub
    End Class

    ''' <summary><c>Utilities-Modul</c> für den Umgang mit Double-Größen</summary>
    Module modDouble

        ''' <summary>Ausgabe einer <c>Random</c>-<c>Double</c>-<c>Variable</c> im vorgegebenen Wertebereich</summary>
        Public Function GetRandomDouble(ByVal MinWert As Double, ByVal MaxWert As Double) As Double
            ' Rnd lies in [0, 1) and the width has +1 added. Example: Min 1 and Max 3 give values
            ' from 1 up to just under 4.
            GetRandomDouble = (MaxWert - MinWert + 1) * Rnd() + MinWert
        End Function

        ''' <summary>
        ''' Arguments and result are typed as the VariantType enum, so the values are compared as
        ''' that type.
        ''' </summary>
        Public Function Maximum(ByVal W1 As VariantType, ByVal W2 As VariantType) As VariantType
            If W1 < W2 Then
                Maximum = W2
            Else
                Maximum = W1
            End If
        End Function

        Public Function Minimum(ByVal W1 As VariantType, ByVal W2 As VariantType) As VariantType
            If W1 > W2 Then
                Minimum = W2
            Else
                Minimum = W1
            End If
        End Function

    End Module
End Namespace
