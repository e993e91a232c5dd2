' A registration dialog for company address data and the program's registration key. On load, it
' fills eight company-address boxes from Vorgaben rows whose field names start with FIRMA_, and it
' shows the key from Registrierung in RegText. On close, the boxes are written back to those rows.
' The buttons email the address and key, save the key to an .SLD file, load a received code from
' an .SLD file, and apply that code. Option Compare Text makes every = and Select Case string test
' here case-insensitive.
Option Compare Text

Public Class frmAnfang_Registrierung
	Inherits EvrovanWindow

#Region "statische Daten"
	''' <summary>
	''' Shows the form modally and always returns True, whatever the user did in the dialog.
	''' </summary>
	Public Shared Function ShowRegistrierung() As Boolean
		Dim frm As New frmAnfang_Registrierung
		frm.ShowDialog()
		Return True
	End Function
#End Region ' statische Daten

#Region "private Methoden"

	''' <summary>
	''' Runs on every close, including after a successful registration. Each of the eight suffixes
	''' either overwrites Wert of its loaded row or adds a new row named FIRMA_ plus the suffix. A
	''' single Update then writes all changes. For example, if no FIRMA_Fax row exists, one is
	''' inserted holding the Fax box text.
	''' </summary>
	Private Sub frmAnfang_Registrierung_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		Dim FirmaAdresse As DataSets.tblVorgaben.VorgabenDataTable
		Dim drAdressen As DataSets.tblVorgaben.VorgabenRow
		Dim st As String = ""

		Using dta As New DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
			FirmaAdresse = dta.GetDataByFeldnameLike("FIRMA_%")
		End Using

		Dim feldnamen() As String = {"Bez1", "Bez2", "Straße", "PLZ", "Ort", "Telefon", "Fax", "EMail"}
		For Each feldname As String In feldnamen
			' Because comparison is case-insensitive, "Firma_PLZ" matches a stored "FIRMA_PLZ". If
			' several rows match, only the first is changed.
			Dim sa = FirmaAdresse.Cast(Of DataSets.tblVorgaben.VorgabenRow)().Where(Function(s) s.Feldname = "Firma_" & feldname).Select(Function(s) s).ToList()

			Select Case feldname
				Case "Bez1"
					st = FirmenBez1.Text.ToString
				Case "Bez2"
					st = FirmenBez2.Text.ToString
				Case "Straße"
					st = FirmenStrasseNr.Text.ToString
				Case "PLZ"
					st = FirmenPLZ.Text.ToString
				Case "Ort"
					st = FirmenOrt.Text.ToString
				Case "Telefon"
					st = FirmenTelefon.Text.ToString
				Case "Fax"
					st = FirmenFax.Text.ToString
				Case "EMail"
					st = FirmenMail.Text.ToString
			End Select

			If sa.Count > 0 Then
				drAdressen = sa.First
				drAdressen.Wert = st
			Else
				FirmaAdresse.AddVorgabenRow("FIRMA_" & feldname, st)
			End If
		Next

		Using dta As New DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
			dta.Update(FirmaAdresse)
		End Using
	End Sub

#End Region ' private Methoden

#Region "Event Handler"

	''' <summary>
	''' A known placeholder text is shown as an empty box, so the closing handler stores an empty
	''' string in its place. Any other value is shown unchanged. Rows with unlisted FIRMA_ names are
	''' ignored.
	''' </summary>
	Private Sub frmAnfang_Registrierung_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded
		Dim FirmaAdresse As DataSets.tblVorgaben.VorgabenDataTable
		Using dta As New DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
			FirmaAdresse = dta.GetDataByFeldnameLike("FIRMA_%")
		End Using
		For Each dr As DataSets.tblVorgaben.VorgabenRow In FirmaAdresse
			Select Case dr.Feldname
				Case "FIRMA_Bez1"
					If dr.Wert = "Firmenbezeichnung eins" Then
						FirmenBez1.Text = ""
					Else
						FirmenBez1.Text = dr.Wert
					End If
				Case "FIRMA_Bez2"
					If dr.Wert = "Firmenbezeichnung zwei" Then
						FirmenBez2.Text = ""
					Else
						FirmenBez2.Text = dr.Wert
					End If
				Case "FIRMA_Straße"
					If dr.Wert = "Straße der Firma" Then
						FirmenStrasseNr.Text = ""
					Else
						FirmenStrasseNr.Text = dr.Wert
					End If
				Case "FIRMA_PLZ"
					If dr.Wert = "PLZ der Firma" Then
						FirmenPLZ.Text = ""
					Else
						FirmenPLZ.Text = dr.Wert
					End If
				Case "FIRMA_Ort"
					If dr.Wert = "Ort der Firma" Then
						FirmenOrt.Text = ""
					Else
						FirmenOrt.Text = dr.Wert
					End If
				Case "FIRMA_Telefon"
					If dr.Wert = "Telefon der Firma" Then
						FirmenTelefon.Text = ""
					Else
						FirmenTelefon.Text = dr.Wert
					End If
				Case "FIRMA_Fax"
					If dr.Wert = "Fax der Firma" Then
						FirmenFax.Text = ""
					Else
						FirmenFax.Text = dr.Wert
					End If
				Case "FIRMA_EMail"
					If dr.Wert = "EMail der Firma" Then
						FirmenMail.Text = ""
					Else
						FirmenMail.Text = dr.Wert
					End If
			End Select
		Next

		' The key shown here is what the mail and file buttons send. Button_Click_4 also checks
		' the received code against it.
		RegText.Text = Registrierung.GetRegistrierung(True)
	End Sub

	Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
		Dim EmpfTxt As String
		Dim Kdnr As String
		' If the registration counts as manipulated, the fixed number 999999 and the name
		' "Manipuliert" are reported instead of the stored customer data.
		If Registrierung.IstVersion(Registrierung.enuVersion.manipuliert) Then
			Kdnr = "999999"
			EmpfTxt = "bisherige Reg: KdNr: " & Kdnr & " , registriert für: " & "Manipuliert" & vbCrLf
		Else
			Kdnr = Registrierung.GetKundennummer()
			EmpfTxt = "bisherige Reg: KdNr: " & Kdnr & " , registriert für: " & Registrierung.GetKundenname() & vbCrLf
		End If
		EmpfTxt += "Firmenbez1: " & FirmenBez1.Text & vbCrLf
		EmpfTxt += "Firmenbez2: " & FirmenBez2.Text & vbCrLf
		EmpfTxt += "Strasse+Nr: " & FirmenStrasseNr.Text & vbCrLf
		EmpfTxt += "PLZ + Ort: " & FirmenPLZ.Text & " " & FirmenOrt.Text & vbCrLf
		EmpfTxt += "Telefon: " & FirmenTelefon.Text & vbCrLf
		EmpfTxt += "Fax: " & FirmenFax.Text & vbCrLf
		EmpfTxt += "EMail: " & FirmenMail.Text & vbCrLf
		EmpfTxt += vbCrLf & "RegistrierungsKey des Kunden" & vbCrLf & RegText.Text
		Dim MailSender As New EvrovanSendMail
		' The subject carries the customer number. The body holds the previous registration, the
		' address lines and the key.
		DirectCast(MailSender, clsBaseMailEmpfänger).SendMail("Quatero-Programmregistrierung für KdNr " & Kdnr, {"Registrierung@softwarehaus.example"}, EmpfTxt)
	End Sub
	Private Sub Button_Click_1(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)

	End Sub

	Private Sub Button_Click_2(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
		Dim dialZielDatei As New System.Windows.Forms.SaveFileDialog
		Dim Kdnr As String

		If Registrierung.IstVersion(Registrierung.enuVersion.manipuliert) Then
			Kdnr = "999999"
		Else
			Kdnr = Registrierung.GetKundennummer()
		End If

		dialZielDatei.Title = "quatero - Lizenzdatei erzeugen"
		dialZielDatei.Filter = "*.SLD (Quatero-Lizenz-Datei)|*.SLD"
		' The suggested name is the customer number, an underscore, today's date as ddMMyyyy and
		' the .SLD extension.
		dialZielDatei.FileName = Kdnr & "_" & Format(Now, "ddMMyyyy") & ".SLD"
		dialZielDatei.CheckFileExists = False

		If dialZielDatei.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			Dim FileFreeFile As Integer = FreeFile()
			Try
				' Output mode creates or overwrites the chosen file. Any error is only shown in a
				' message box.
				FileOpen(FileFreeFile, dialZielDatei.FileName, OpenMode.Output)
				Print(FileFreeFile, RegText.Text)
				FileClose(FileFreeFile)
			Catch ex As Exception
				MsgBox(ex.Message)
			End Try
		End If
	End Sub

	Private Sub Button_Click_3(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
		Dim dlgZieldatei As New System.Windows.Forms.OpenFileDialog
		dlgZieldatei.Title = "quatero - Lizenzdatei wählen"
		dlgZieldatei.Filter = "*.SLD (Quatero-Lizenz-Datei)|*.SLD"
		dlgZieldatei.FileName = "*.SLD"
		If dlgZieldatei.ShowDialog Then
			' The whole file replaces whatever code is already in EmpfangenCode. Nothing changes
			' if the file does not exist.
			If IO.File.Exists(dlgZieldatei.FileName) Then EmpfangenCode.Text = IO.File.ReadAllText(dlgZieldatei.FileName)
		End If
	End Sub

	''' <summary>
	''' Applies the received code. An empty code returns at once. Otherwise both RegKeyOK and
	''' SerNrOK, which checks against the key in RegText, are evaluated and both must pass.
	''' </summary>
	Private Sub Button_Click_4(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
		Dim [Module]() As Long = New Long(52) {}
		Dim i As Long
		Dim n As Long
		Dim Code As String = RegText.Text
		Dim RegCode As String = EmpfangenCode.Text

		If Len(RegCode) = 0 Then Exit Sub

		If Registrierung.RegKeyOK(RegCode) And Registrierung.SerNrOK(RegCode, Code) Then
			n = 1
			For i = 1 To 51
				' The usage counts for modules 1 to 51 are captured before SetRegistrierung so
				' they can be written back after the new registration is set.
				[Module](i) = Registrierung.GetModulbenutzungen(CByte(i))
				n += 1
			Next i
			Registrierung.SetRegistrierung(RegCode)
			n += 1
			For i = 1 To 51
				' Only positive counts are restored, then RegistrierungSpeichern persists the
				' result.
				If [Module](i) > 0 Then
					Registrierung.SetModulbenutzungen(CByte(i), [Module](i), False)
				End If
				n += 1
			Next i

			Registrierung.RegistrierungSpeichern()
			EvrovanWpfMsgBox.ShowSimple("Das Programm wurde erfolgreich registriert.", "Programm Registrierung", "OK")
			Me.Close()
			Me.DialogResult = True
		Else
			' An invalid code leaves the form open and the registration unchanged.
			EvrovanWpfMsgBox.ShowSimple("Das Programm kann nicht registriert werden. Der Freischaltcode ist ungültig.", "Programm Registrierung", "OK")
		End If
	End Sub


#End Region ' Event Handler

End Class
