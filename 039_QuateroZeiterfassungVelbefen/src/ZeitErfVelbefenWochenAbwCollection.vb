' Sends the collected weekly deviations of employees to Velbefen by one of two paths: a single
' multi-row INSERT into the Import_WochenAbweichungen table, or an array of
' Import_WochenAbweichung objects passed to the web service client. The VelbefenWebservice setting
' chooses the path. Both paths send data only on a manual (button) call or when an automatic
' project or Regie export setting is on. The SQL path refuses to insert while the import table
' still holds rows. The result is False on that refusal or on a web error, and True otherwise,
' even when nothing was sent.
Imports System.Collections.ObjectModel
Imports System.Data.SqlClient
Imports Quatero.Basis.Vorgaben
Imports Quatero.Zeiterfassung.Velbefen.VelbefenService
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

''' <summary>
''' Collection von Daten zu Wochenabweichungen von Mitarbeitenden
''' </summary>
Public Class ZeitErfVelbefenWochenAbwCollection
	Inherits Collection(Of ZeitErfVelbefenWochenAbwDaten)


	''' <summary>
	''' Connection source for the SQL path; the connection is opened and closed only inside
	''' ExportWochenAbwDaten.
	''' </summary>
	Private VelbefenConnection As New ZeitErfVelbefenConnect
	''' <summary>
	''' Supplies the web service client and the login for the web service path.
	''' </summary>
	Private objVelbefenServiceProvider As New ServiceProvider

	''' <summary>
	''' exportiert die Wochenabweichungsdaten in den SQL-View 
	''' </summary>
	Public Function ExportWochenAbwDaten(Optional ByVal button As Boolean = 0) As Boolean

		' Any setting value other than "1" selects direct SQL; "1" is passed as the default and
		' selects the web service.
		If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
			Dim sqlcon As SqlConnection = VelbefenConnection.GetConnection()
			Dim strSqlStmt As String = "INSERT INTO Import_WochenAbweichungen (ID,PersNr,KWStart,KWEnde,AZMNr,Jahr,Intervall,Jaehrlich) VALUES "
			' Counts appended tuples; it decides whether a comma goes before the next tuple and
			' whether the INSERT runs at all.
			Dim i As Integer = 0

			For Each DatenObj As ZeitErfVelbefenWochenAbwDaten In Items
				' Only negative AzModellNr values are skipped here, so 0 is still inserted,
				' whereas the web path requires a value above 0.
				If Not DatenObj.AzModellNr < 0 Then
					If i <> 0 Then
						strSqlStmt &= ","

					End If

					' A yearly entry gets Intervall 12, any other entry gets 0; for example,
					' Jaehrlich True ends the tuple with ",12," and NZ(True).
					Dim lngIntervall As Integer
					If DatenObj.Jaehrlich Then
						lngIntervall = 12
					Else
						lngIntervall = 0
					End If

					' A button call always appends the tuple; an automatic call appends it only if
					' either automatic export setting is on, otherwise i stays 0.
					If button Then
						strSqlStmt &= "(" & DatenObj.WochenAbwID & "," & DatenObj.MitarbeiterNr & "," & DatenObj.VonKW & "," & _
							DatenObj.BisKW & "," & DatenObj.AzModellNr & "," & DatenObj.Jahr & "," & lngIntervall & "," & _
							UtilInt.NZ(DatenObj.Jaehrlich) & ")"

						i += 1
					Else
						If VorgabeBool.GetVorgabewert("automatischerProjektExport", False) Or VorgabeBool.GetVorgabewert("automatischerRegieExport", False) Then
							strSqlStmt &= "(" & DatenObj.WochenAbwID & "," & DatenObj.MitarbeiterNr & "," & DatenObj.VonKW & "," & _
							DatenObj.BisKW & "," & DatenObj.AzModellNr & "," & DatenObj.Jahr & "," & lngIntervall & "," & _
							UtilInt.NZ(DatenObj.Jaehrlich) & ")"

							i += 1
						End If
					End If
				End If
			Next

			' With no tuple appended, the statement would end after "VALUES " and is never
			' executed.
			If i <> 0 Then
				sqlcon.Open()

				Dim cmd As New System.Data.SqlClient.SqlCommand
				cmd.Connection = sqlcon
				cmd.CommandText = "SELECT * FROM Import_WochenAbweichungen"
				Dim Dt As New DataTable

				Dim reader As System.Data.SqlClient.SqlDataReader = cmd.ExecuteReader()
				Dt.Load(reader)

				' Rows still in the import table have not yet been taken over by Velbefen, so
				' the export stops here with 0 and inserts nothing.
				If Dt.Rows.Count > 0 Then
					Dim z As String = "Es sind noch nicht importierte Datensätze bei Velbefen vorhanden. Bitte Importieren Sie diese bevor Sie weitere Datensätze exportieren."

					Basis.Forms.EvrovanMsgBox.Show(z, Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)

					sqlcon.Close()
					Return 0

				End If

				' A fresh command on the still-open connection runs the INSERT; two entries yield
				' "VALUES (1,...),(2,...)".
				cmd = New System.Data.SqlClient.SqlCommand
				cmd.Connection = sqlcon
				cmd.CommandText = strSqlStmt

				cmd.ExecuteNonQuery()
				sqlcon.Close()

			End If
		Else
			Try
				Dim objEvrovanClient As ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient
				' Sized to every item and indexed like the collection, so entries skipped by the
				' AzModellNr check remain Nothing; an empty collection gives a zero-length array.
				Dim VelbefenWochenAbwCollection(Items.Count - 1) As Import_WochenAbweichung

				' OrElse short-circuits on button, while the two settings are joined with Or and
				' are both read.
				If button OrElse VorgabeBool.GetVorgabewert("automatischerProjektExport", False) Or VorgabeBool.GetVorgabewert("automatischerRegieExport", False) Then

					For intCounter As Integer = 0 To Items.Count - 1
						Dim WochenAbweichungObjekt As ZeitErfVelbefenWochenAbwDaten = Items(intCounter)
						If WochenAbweichungObjekt IsNot Nothing Then
							If WochenAbweichungObjekt.AzModellNr > 0 Then
								Dim VelbefenWochenAbwDaten As New Import_WochenAbweichung
								VelbefenWochenAbwDaten.ID = WochenAbweichungObjekt.WochenAbwID
								VelbefenWochenAbwDaten.PersNr = WochenAbweichungObjekt.MitarbeiterNr
								VelbefenWochenAbwDaten.KWStart = WochenAbweichungObjekt.VonKW
								VelbefenWochenAbwDaten.KWEnde = WochenAbweichungObjekt.BisKW
								VelbefenWochenAbwDaten.AZMNr = WochenAbweichungObjekt.AzModellNr
								VelbefenWochenAbwDaten.Jahr = WochenAbweichungObjekt.Jahr

								If WochenAbweichungObjekt.Jaehrlich Then
									VelbefenWochenAbwDaten.Intervall = 12
								Else
									VelbefenWochenAbwDaten.Intervall = 0
								End If

								VelbefenWochenAbwDaten.Jaehrlich = WochenAbweichungObjekt.Jaehrlich

								VelbefenWochenAbwCollection(intCounter) = VelbefenWochenAbwDaten

							End If
						End If
					Next
					' The whole array, including any Nothing gaps, goes out in one call together
					' with the provider's login.
					objEvrovanClient.InsertEvrovanWochenAbweichung(objVelbefenServiceProvider.GetLogin, VelbefenWochenAbwCollection)
				End If

			Catch ex As Exception
				' Any exception from getting the client, mapping or the call is shown and turns
				' the result into False.
				MsgBox(ex.Message, , "WebFehler export Wochenabweichung")
				Return (0)
			End Try
		End If

		Return (1)
	End Function

End Class

''' <summary>
''' Klasse zum Speichern von Zeiterfassungsdaten eines Arbeitszeitmodels von Velbefen
''' </summary>
Public Class ZeitErfVelbefenWochenAbwDaten

	''' <summary>
	''' ID für die abweichung
	''' </summary>
	Public Property WochenAbwID As Integer
	''' <summary>
	''' Mitarbeiternummer
	''' </summary>
	Public Property MitarbeiterNr As Integer
	''' <summary>
	''' Von KW
	''' </summary>
	Public Property VonKW As Integer
	''' <summary>
	''' Bis KW
	''' </summary>
	Public Property BisKW As Integer
	''' <summary>
	''' Flag ob das jährlich abgearbeitet werden soll
	''' </summary>
	Public Property Jaehrlich As Boolean
	''' <summary>
	''' Das Jahr, das die Abweichung hat sowie ev auch das Intervall von 12 bei jährlich oder 0 bei normal
	''' </summary>
	Public Property Jahr As Integer
	''' <summary>
	''' Nummer des Arbeitszeitmodells
	''' </summary>
	Public Property AzModellNr As Integer

End Class
