' Moves an order's addresses between a loaded DataTable row and the shared RegieAdressDaten
' properties, and writes them back to the KleinteilKopf row whose Nummer equals the order number.
' Each nested class pairs a DatenLesen, which calls Init and then fills from row 0, with a
' DatenSchreiben that builds one SqlShortUpdate. The roles differ only by column prefix: none for
' Rechnung, B_ for Arbeitsstelle, P_ for Post and WB_ for WoBau. Each method catches its own
' exceptions, shows them through EvrovanMsgBox and reports False.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

Public Class Anschrift
	''' <summary>
	''' Only the customer number and group of this address are kept on the order; the address text
	''' comes from the address master each time it is read.
	''' </summary>
	Public Class WoBau
		Inherits RegieAdressDaten
		Public Function DatenLesen(dt As DataTable) As Boolean
			Try
				' Init runs before the row check, so it also runs when the table is empty.
				Init()
				If dt.Rows.Count > 0 Then
					Dim KdNo As Long = CLng(dt.Rows(0)("WB_KundenNummer"))
					Dim Gruppe As AdrGruppe = CType(dt.Rows(0)("WB_Gruppe"), AdrGruppe)
					' CInt narrows the Long number, so a value above Integer.MaxValue, such as
					' 3000000000, throws OverflowException, which the Catch turns into a message
					' box.
					Dim WbAdr As New Adresse(CInt(KdNo), Gruppe)
					' The name, street and phone fields are filled by Nachlesen from the stored
					' address, not from the order row.
					WbAdr.Nachlesen()
					KundenNummer = WbAdr.Nummer
					Anrede = UtilString.NZ(WbAdr.Anrede)
					Suchname = UtilString.NZ(WbAdr.SuchName)
					Name1 = UtilString.NZ(WbAdr.Name1)
					Name2 = UtilString.NZ(WbAdr.Name2)
					' The zuHänden line is mapped into Name3, and Name4 is not assigned here.
					Name3 = UtilString.NZ(WbAdr.zuHänden)
					Straße = UtilString.NZ(WbAdr.Strasse)
					Land = UtilString.NZ(WbAdr.Land)
					PLZ = UtilString.NZ(WbAdr.PLZ)
					Ort = UtilString.NZ(WbAdr.Ort)
					Telefax = UtilString.NZ(WbAdr.Fax)
					Telefon = UtilString.NZ(WbAdr.Telefon)
					Handy = UtilString.NZ(WbAdr.Handy)
				End If
			Catch ex As Exception
				EvrovanMsgBox.Show(ex.ToString)
				Return False
			End Try
			Return False
		End Function
		Public Function DatenSchreiben(VorgangsNummer As String) As Boolean
			Dim Ergebnis As Boolean = True
			Try
				' Doubling apostrophes keeps the number inside the SQL literal, so "A'1" becomes
				' 'A''1'.
				Dim uC As New SqlShortUpdate("KleinteilKopf", "Nummer='" & Replace(VorgangsNummer, "'", "''") & "'")
				' Only the two key columns are written, so the text fields copied in DatenLesen
				' are never stored on the order.
				uC.AddFeldWithValue("WB_KundenNummer", KundenNummer)			'd int8
				uC.AddFeldWithValue("WB_Gruppe", Gruppe)						'd int4
				uC.Execute()
			Catch ex As Exception
				EvrovanMsgBox.Show(ex.ToString)
				Ergebnis = False
			End Try
			Return Ergebnis
		End Function
	End Class

	Public Class Rechnung
		Inherits RegieAdressDaten
		''' <summary>
		''' Extra contact field found only on the invoice address, read from and written to the
		''' unprefixed VertretenDurch column.
		''' </summary>
		Public Property VertretenDurch As String

		Public Function DatenLesen(dt As DataTable) As Boolean
			Try
				Init()
				' True is returned only when a row exists; an empty table falls through to the
				' final Return False.
				If dt.Rows.Count > 0 Then
					KundenNummer = UtilInt.NZ(dt.Rows(0)("KundenNummer"))
					Gruppe = CType(UtilInt.NZ(dt.Rows(0)("Gruppe")), Short)
					Anrede = UtilString.NZ(dt.Rows(0)("Anrede"))
					Suchname = UtilString.NZ(dt.Rows(0)("Suchname"))
					Name1 = UtilString.NZ(dt.Rows(0)("Name1"))
					Name2 = UtilString.NZ(dt.Rows(0)("Name2"))
					Name3 = UtilString.NZ(dt.Rows(0)("Name3"))
					Name4 = UtilString.NZ(dt.Rows(0)("Name4"))
					Straße = UtilString.NZ(dt.Rows(0)("Strasse"))
					Land = UtilString.NZ(dt.Rows(0)("Land"))
					PLZ = UtilString.NZ(dt.Rows(0)("PLZ"))
					Ort = UtilString.NZ(dt.Rows(0)("Ort"))
					' No fax column exists for this role, so Telefax is cleared and DatenSchreiben
					' never writes it.
					Telefax = ""
					Telefon = UtilString.NZ(dt.Rows(0)("Telefon"))
					Handy = UtilString.NZ(dt.Rows(0)("Handy"))
					VertretenDurch = UtilString.NZ(dt.Rows(0)("VertretenDurch"))
					Return True
				End If
			Catch ex As Exception
				EvrovanMsgBox.Show(ex.ToString)
				Return False
			End Try
			Return False
		End Function

		' SonstDaten nur Rechnungs-EMail
		Private Sub RechEmailSchreiben(VorgangsNummer As String)
			' The count of matching rows decides between insert and update: 0 inserts a new row,
			' while any higher count updates every matching row.
			Dim Key As Integer = UtilInt.NZ(RegieAuftrag.SqlConnector.DCount("WertID", "Kleinteil_SonstDaten",
																	  "AuftragNr='" & Replace(VorgangsNummer, "'", "''") & "' AND Status=1 AND WertID=63"))


			If Key = 0 Then
				Dim IC As New SqlShortInsert("Kleinteil_SonstDaten")
				IC.AddFeldWithValue("AuftragNr", VorgangsNummer)				'd text
				IC.AddFeldWithValue("Status", 1)								'd int2
				' SonstKey gets empty text, and WertID 63 with Status 1 is the same pair that the
				' count and the update filter on.
				IC.AddFeldWithValue("SonstKey", "")								'd text
				IC.AddFeldWithValue("WertID", 63)								'd int2
				IC.AddFeldWithValue("Wert", RechnungsEmail)				'd text
				IC.Execute()
			Else
				Dim UC As New SqlShortUpdate("Kleinteil_SonstDaten", "AuftragNr='" & Replace(VorgangsNummer, "'", "''") & "' AND Status=1 AND WertID=63")
				UC.AddFeldWithValue("Wert", RechnungsEmail)				'd text
				UC.Execute()
			End If

		End Sub

		''' <summary>
		''' Writes the header columns first and then the invoice e-mail; a failure in either step
		''' makes the method return False.
		''' </summary>
		Public Function DatenSchreiben(VorgangsNummer As String) As Boolean
			Dim Ergebnis As Boolean = True
			Try
				Dim uC As New SqlShortUpdate("KleinteilKopf", "Nummer='" & Replace(VorgangsNummer, "'", "''") & "'")
				uC.AddFeldWithValue("KundenNummer", KundenNummer)				'd int8
				uC.AddFeldWithValue("Gruppe", Gruppe)							'd int2
				uC.AddFeldWithValue("Anrede", Anrede)							'd text
				uC.AddFeldWithValue("Suchname", Suchname)						'd text
				uC.AddFeldWithValue("Name1", Name1)								'd text
				uC.AddFeldWithValue("Name2", Name2)								'd text
				uC.AddFeldWithValue("Name3", Name3)								'd text
				uC.AddFeldWithValue("Name4", Name4)								'd text
				uC.AddFeldWithValue("Strasse", Straße)							'd text
				uC.AddFeldWithValue("Land", Land)								'd text
				uC.AddFeldWithValue("PLZ", PLZ)									'd text
				uC.AddFeldWithValue("Ort", Ort)									'd text
				uC.AddFeldWithValue("Telefon", Telefon)							'd text
				uC.AddFeldWithValue("Handy", Handy)								'd text
				uC.AddFeldWithValue("VertretenDurch", VertretenDurch)			'd text
				uC.Execute()
				' SonstDaten
				RechEmailSchreiben(VorgangsNummer)
			Catch ex As Exception
				EvrovanMsgBox.Show(ex.ToString)
				Ergebnis = False
			End Try
			Return Ergebnis
		End Function
	End Class

	''' <summary>
	''' Work-site address stored in the B_-prefixed columns of KleinteilKopf.
	''' </summary>
	Public Class Arbeitsstelle
		Inherits RegieAdressDaten
		Public Function DatenLesen(dt As DataTable) As Boolean
			Try
				Init()
				If dt.Rows.Count > 0 Then
					KundenNummer = UtilInt.NZ(dt.Rows(0)("B_KundenNummer"))
					Gruppe = CType(UtilInt.NZ(dt.Rows(0)("B_Gruppe")), Short)
					Anrede = UtilString.NZ(dt.Rows(0)("B_Anrede"))
					Suchname = UtilString.NZ(dt.Rows(0)("B_Suchname"))
					Name1 = UtilString.NZ(dt.Rows(0)("B_Name1"))
					Name2 = UtilString.NZ(dt.Rows(0)("B_Name2"))
					Name3 = UtilString.NZ(dt.Rows(0)("B_Name3"))
					Name4 = UtilString.NZ(dt.Rows(0)("B_Name4"))
					Straße = UtilString.NZ(dt.Rows(0)("B_Strasse"))
					Land = UtilString.NZ(dt.Rows(0)("B_Land"))
					PLZ = UtilString.NZ(dt.Rows(0)("B_PLZ"))
					Ort = UtilString.NZ(dt.Rows(0)("B_Ort"))
					Telefax = ""
					Telefon = UtilString.NZ(dt.Rows(0)("B_Telefon"))
					Handy = UtilString.NZ(dt.Rows(0)("B_Handy"))
					' As with Rechnung, True is returned only when the table has a row.
					Return True
				End If
			Catch ex As Exception
				EvrovanMsgBox.Show(ex.ToString)
				Return False
			End Try
			Return False
		End Function
		Public Function DatenSchreiben(VorgangsNummer As String) As Boolean
			Dim Ergebnis As Boolean = True
			Try
				Dim uC As New SqlShortUpdate("KleinteilKopf", "Nummer='" & Replace(VorgangsNummer, "'", "''") & "'")
				uC.AddFeldWithValue("B_KundenNummer", KundenNummer)			'd int8
				uC.AddFeldWithValue("B_Gruppe", Gruppe)						'd int4
				' Unlike the other roles, each text value passes through UtilString.NZ again
				' before it is written.
				uC.AddFeldWithValue("B_Anrede", UtilString.NZ(Anrede))							'd text
				uC.AddFeldWithValue("B_Suchname", UtilString.NZ(Suchname))						'd text
				uC.AddFeldWithValue("B_Name1", UtilString.NZ(Name1))								'd text
				uC.AddFeldWithValue("B_Name2", UtilString.NZ(Name2))								'd text
				uC.AddFeldWithValue("B_Name3", UtilString.NZ(Name3))								'd text
				uC.AddFeldWithValue("B_Name4", UtilString.NZ(Name4))								'd text
				uC.AddFeldWithValue("B_Strasse", UtilString.NZ(Straße))							'd text
				uC.AddFeldWithValue("B_Land", UtilString.NZ(Land))								'd text
				uC.AddFeldWithValue("B_PLZ", UtilString.NZ(PLZ))									'd text
				uC.AddFeldWithValue("B_Ort", UtilString.NZ(Ort))									'd text
				uC.AddFeldWithValue("B_Telefon", UtilString.NZ(Telefon))							'd text
				uC.AddFeldWithValue("B_Handy", UtilString.NZ(Handy))								'd text
				uC.Execute()
			Catch ex As Exception
				EvrovanMsgBox.Show(ex.ToString)
				Ergebnis = False
			End Try
			Return Ergebnis
		End Function
	End Class

	''' <summary>
	''' Postal address stored in the P_-prefixed columns, which have no Name4, fax or mobile column.
	''' </summary>
	Public Class Post
		Inherits RegieAdressDaten
		Public Function DatenLesen(dt As DataTable) As Boolean
			Try
				Init()
				If dt.Rows.Count > 0 Then
					KundenNummer = UtilInt.NZ(dt.Rows(0)("P_KundenNummer"))
					Gruppe = CType(UtilInt.NZ(dt.Rows(0)("P_Gruppe")), Short)
					Anrede = UtilString.NZ(dt.Rows(0)("P_Anrede"))
					Suchname = UtilString.NZ(dt.Rows(0)("P_Suchname"))
					Name1 = UtilString.NZ(dt.Rows(0)("P_Name1"))
					Name2 = UtilString.NZ(dt.Rows(0)("P_Name2"))
					Name3 = UtilString.NZ(dt.Rows(0)("P_Name3"))
					' Name4 is skipped here, so it keeps whatever value Init left.
					Straße = UtilString.NZ(dt.Rows(0)("P_Strasse"))
					Land = UtilString.NZ(dt.Rows(0)("P_Land"))
					PLZ = UtilString.NZ(dt.Rows(0)("P_PLZ"))
					Ort = UtilString.NZ(dt.Rows(0)("P_Ort"))
					Telefax = ""
					Telefon = UtilString.NZ(dt.Rows(0)("P_Telefon"))
					' Handy and Telefax are blanked because the postal role has no column for
					' either.
					Handy = ""
					Return True
				End If
			Catch ex As Exception
				EvrovanMsgBox.Show(ex.ToString)
				Return False
			End Try
			Return False
		End Function
		Public Function DatenSchreiben(VorgangsNummer As String) As Boolean
			Dim Ergebnis As Boolean = True
			Try
				Dim uC As New SqlShortUpdate("KleinteilKopf", "Nummer='" & Replace(VorgangsNummer, "'", "''") & "'")
				uC.AddFeldWithValue("P_KundenNummer", KundenNummer)				'd int8
				uC.AddFeldWithValue("P_Gruppe", Gruppe)							'd int2
				uC.AddFeldWithValue("P_Anrede", Anrede)							'd text
				uC.AddFeldWithValue("P_Suchname", Suchname)						'd text
				uC.AddFeldWithValue("P_Name1", Name1)								'd text
				uC.AddFeldWithValue("P_Name2", Name2)								'd text
				uC.AddFeldWithValue("P_Name3", Name3)								'd text
				uC.AddFeldWithValue("P_Strasse", Straße)							'd text
				uC.AddFeldWithValue("P_Land", Land)								'd text
				uC.AddFeldWithValue("P_PLZ", PLZ)									'd text
				uC.AddFeldWithValue("P_Ort", Ort)									'd text
				uC.AddFeldWithValue("P_Telefon", Telefon)							'd text
				uC.Execute()
			Catch ex As Exception
				EvrovanMsgBox.Show(ex.ToString)
				Ergebnis = False
			End Try
			Return Ergebnis
		End Function
	End Class
End Class
