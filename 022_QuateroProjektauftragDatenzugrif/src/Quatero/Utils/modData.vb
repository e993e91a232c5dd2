Option Compare Text
Option Explicit On
Option Strict On

Namespace Global.Quatero.Utils
	''' <summary>Utility-Funktionen für den Umgang mit Daten allgemeiner <c>Type</c></summary>
	Public Module modData
		''' <summary>
		''' Fill opens a closed connection and closes it again afterwards, while an open connection
		''' stays open. SelectCommand runs exactly as given.
		''' </summary>
		Public Function OpenDataset(ByVal SelectCommand As String, ByVal objCon As SqlClient.SqlConnection) As DataSet
			Dim Cmd As New SqlClient.SqlCommand
			Dim Ds As New DataSet
			Dim Da As New SqlClient.SqlDataAdapter

			Cmd.Connection = objCon
			Cmd.CommandType = CommandType.Text
			Cmd.CommandText = SelectCommand
			Da.SelectCommand = Cmd

			Da.Fill(Ds)

			OpenDataset = Ds

		End Function

		''' <summary>Konvertierung a<c>ller</c> Datums<c>angaben</c> in das erforderliche Format für die Daten<c>bank</c> (wird auch beim Hinzufügen von <c>Time</c>-<c>Field</c>-Angaben verwendet!)</summary>
		''' <param name="Datum">Das zu konvertierende Datum-<c>Field</c></param>
		''' <param name="FormatOption">
		''' <list>
		'''    <item>- "<c>MSSQL</c>" (Datenbanksystem <c>Microsoft</c> <c>SQL</c>-<c>Server</c>)</item>
		'''    <item>- "<c>ZEIT</c>" (Uhrzeit ohne <c>Date</c>-<c>Field</c>)</item>
		'''    <item>- sonst: Datenbank <c>Microsoft</c> <c>Access</c></item>
		''' </list></param>
		Public Function KonvertDatumforSQL(ByVal Datum As Date, Optional ByVal FormatOption As String = "") As String
			Select Case FormatOption
				Case "MSSQL"
					' This is the ODBC timestamp escape accepted by SQL Server. Seconds are kept
					' and fractions of a second are dropped.
					KonvertDatumforSQL = "{ ts '" & Format$(Datum, "yyyy-MM-dd HH:mm:ss") & "'}"
				Case "ZEIT"
					KonvertDatumforSQL = Format$(Datum, "\#HH:mm:ss\#")
				Case Else
					' This is an Access date literal in US month/day order. "\/" keeps a literal
					' slash where Format would otherwise insert the culture's date separator.
					KonvertDatumforSQL = Format$(Datum, "\#M\/d\/yyyy HH:mm:ss\#")
			End Select
		End Function

		''' <summary>Konvertierung von <c>Double</c>-Zahlenangaben auf das sichere US-System mittels Punkt- statt <c>Komma</c>-Separation</summary>
		Public Function KonvertDoubleForSQL(ByVal dblW As Double) As String
			' Str always uses a period as decimal separator and prefixes non-negative numbers with
			' a space, so 1.5 gives " 1.5".
			KonvertDoubleForSQL = Replace(Str(dblW), ",", ".")
		End Function
	End Module
End Namespace
