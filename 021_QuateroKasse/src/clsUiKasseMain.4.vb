' Runs the register's daily closing and resets the main screen afterwards. AbschlussBelegeChecken
' looks for receipts that have no closing yet and may switch KassenNr to the register that owns
' them. It then opens the closing dialog through AbschlussFormÖffnen, which closes other windows,
' takes a file semaphore, offers to book out deposits before a VAT-rate change and settles TSS
' transactions still marked STARTED. After each pass KassenNr is restored from MerkeKasse, the
' semaphore is released and the check runs again until no open receipts remain. When called with
' "Start", it ends by resetting the screen through InitialisierungDerKasse.
Imports System.Windows

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.Vorgaben

Imports BelleTra.Artikel
Imports AdreA = BelleTra.Adressen.Allgemein

Imports Belletra.Basis.Variables
Imports System.Windows.Threading
Imports Quatero.Basis.WPF
Partial Public Class clsUiKasseMain
	''' <summary>
	''' The closing check tagged "Start" also ends in KassenInitialisieren, so it must run after
	''' InitBasic. Any exception is shown in a message box instead of propagating.
	''' </summary>
	Public Sub Init()
		Try
			InitBasic()
			FocusWeg()
			AbschlussBelegeChecken("Start")
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Sub

	''' <summary>
	''' Created lazily, with its name taken from KassenNr at the first read after a reset.
	''' KasseWährendAbschlussFreigeben sets it to Nothing, so the next access builds an instance for
	''' whatever KassenNr is current then. This matters because AbschlussBelegeChecken temporarily
	''' switches KassenNr to another register.
	''' </summary>
	Private Property SperrDatei As clsFileSemaphor
		Get
			If m_SperrDatei Is Nothing Then
				m_SperrDatei = New clsFileSemaphor("Kassen_Abschluss" & Me.KassenNr.ToString)
			End If
			Return m_SperrDatei
		End Get
		Set(value As clsFileSemaphor)
			m_SperrDatei = value
		End Set
	End Property
	''' <summary>
	''' The getter never yields Nothing, so CheckSemaphore always runs; the result is True exactly
	''' when CheckSemaphore returns False.
	''' </summary>
	Private Function AbschlussInProgress() As Boolean
		AbschlussInProgress = False
		If Not SperrDatei Is Nothing Then

			If Not SperrDatei.CheckSemaphore("", False, "") Then AbschlussInProgress = True
		End If
	End Function
	''' <summary>
	''' Discarding the instance after closing forces the property getter to rebuild it with the
	''' current KassenNr.
	''' </summary>
	Private Sub KasseWährendAbschlussFreigeben()
		If Not SperrDatei Is Nothing Then
			SperrDatei.CloseSemaphore()
			SperrDatei = Nothing
		End If
	End Sub
	Private Sub KasseWährendAbschlussSperren()
		' Uses the same name pattern as the property getter, so the opened semaphore matches the
		' instance's name.
		SperrDatei.OpenSemaphore("Kassen_Abschluss" & Me.KassenNr.ToString)
	End Sub
	''' <summary>
	''' Counterpart to AnzahlungenAusbuchen_WegenMwSt, for companies whose country is empty, "D" or
	''' "DE". It only acts when Kasse_AusZahlungAnzahlung_Gesamt is nonzero, and after confirmation
	''' it passes 2 to Aktive_AnzahlungAusEinbuchen, where booking out passes 1.
	''' </summary>
	Private Sub AnzahlungenEinbuchen_WegenMwSt()
		If GlobalVar.getFirmierung.Land = "" Or GlobalVar.getFirmierung.Land = "D" Or GlobalVar.getFirmierung.Land = "DE" Then
			If VorgabeDouble.GetVorgabewert("Kasse_AusZahlungAnzahlung_Gesamt", "0") <> 0 Then

				If EvrovanWpfMsgBox.ShowSimple("Mwst-Wechsel aktivieren: Anzahlungen jetzt einbuchen. " & vbNewLine &
											"WICHTIG - Diese Funktion darf nur an einer Kasse, am Anfang des Tages und direkt vor dem ersten Kassenvorgang ausgeführt werden",
											"Änderung der Mwst-Sätze",
											"JA - Anzahlungen einbuchen", "Nein - ich bin noch nicht soweit") = MessageBoxResult.Yes Then
					Dim aktAnzahlung As New clsDaten_Anzahlungen
					aktAnzahlung.KassenNr = KassenNr
					aktAnzahlung.Aktive_AnzahlungAusEinbuchen(2)


				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Decides whether the closing may go on. The result is False only when the booking-out prompt
	''' is shown and declined; every other path, including an exception, returns True.
	''' </summary>
	Private Function AnzahlungenAusbuchen_WegenMwSt() As Boolean
		Dim ret As Boolean = True
		Try
			Dim ResetIstAbweichend As Boolean = False
			Dim TestDatum As Date
			' Runs on every closing, before any date check: open deposit rows with a negative
			' amount are marked done and their amount is set to 0.
			Vorgabewerte.SqlConnector.RunSql("UPDATE Kasse_Anzahlungen SET Erledigt = -1, Betrag = 0 where Erledigt = 0 and Betrag < 0")
			' Picks the boundary day. Before the deviating period starts, while it is inactive,
			' the start date is used. Inside the period (after its start, up to its end), while it
			' is active, the end date is used and ResetIstAbweichend is set. Otherwise TestDatum
			' keeps the default Date value, the test below fails and no prompt appears.
			If Now.Date < GlobalVar.MwstAbweichend_Ab And GlobalVar.MwstAbweichend_Aktiv = False Then
				TestDatum = GlobalVar.MwstAbweichend_Ab
			ElseIf Now.Date > GlobalVar.MwstAbweichend_Ab And Now.Date <= GlobalVar.MwstAbweichend_Bis And GlobalVar.MwstAbweichend_Aktiv = True Then
				ResetIstAbweichend = True
				TestDatum = GlobalVar.MwstAbweichend_Bis
			End If
			If GlobalVar.getFirmierung.Land = "" Or GlobalVar.getFirmierung.Land = "D" Or GlobalVar.getFirmierung.Land = "DE" Then
				If VorgabeDouble.GetVorgabewert("Kasse_AusZahlungAnzahlung_Gesamt", 0) = 0 Then
					If IsDate(TestDatum) Then
						If (GlobalVar.MwstAbweichend_Aktiv = False And Now.Date < TestDatum) Or (GlobalVar.MwstAbweichend_Aktiv = True And Now.Date > GlobalVar.MwstAbweichend_Ab And Now.Date <= GlobalVar.MwstAbweichend_Bis) Then
							' For the start boundary, the last day before the change is the target
							' day. For the end boundary, the end date itself is the target,
							' because the period includes it.
							If Not ResetIstAbweichend Then
								TestDatum = DateAdd(DateInterval.Day, -1, TestDatum)
							End If
							' A Sunday target moves back one day. Example: a new rate starts on a
							' Monday, the day before is Sunday, so the prompt appears at
							' Saturday's closing.
							If TestDatum.DayOfWeek = DayOfWeek.Sunday Then
								TestDatum = DateAdd(DateInterval.Day, -1, TestDatum)
							End If
							' Prompts only on the target day itself, and only while no total has
							' been booked out yet (the setting is still 0).
							If TestDatum = Now.Date AndAlso VorgabeDouble.GetVorgabewert("Kasse_AusZahlungAnzahlung_Gesamt", "0") = 0 Then

								If EvrovanWpfMsgBox.ShowSimple("Vorbereitung Mwst-Wechsel: Anzahlungen jetzt ausbuchen. " & vbNewLine &
															"WICHTIG - Diese Funktion darf nur an einer Kasse, am Ende des Tages und direkt vor dem Abschluss ausgeführt werden",
															"Änderung der Mwst-Sätze",
															"JA - Anzahlungen ausbuchen", "Nein - ich bin noch nicht soweit", EvrovanWpfMsgBox.FocusedButton.Button2) = MessageBoxResult.Yes Then
									Dim aktAnzahlung As New clsDaten_Anzahlungen
									aktAnzahlung.KassenNr = KassenNr

									aktAnzahlung.Aktive_AnzahlungAusEinbuchen(1)
									ret = True

								Else
									ret = False
								End If

							End If
						End If
					End If
				End If
			End If
		Catch ex As Exception
			' Exceptions are swallowed and return True, so this check never blocks the closing.
			ex.ToString()
			ret = True
		End Try
		Return ret
	End Function
	Private Sub AbschlussFormÖffnen(VonDatum As Date, BisDatum As Date)
		'Die belege enden hinter dem Abschluss
		OffeneFensterSchließen()
		' Windows are closed and the semaphore is taken before the deposit prompt. When the prompt
		' is declined, the method returns without showing the dialog.
		KasseWährendAbschlussSperren()
		If AnzahlungenAusbuchen_WegenMwSt() = True Then
			' Whenever the check passes, the end date handed in by the caller is replaced by the
			' current time.
			BisDatum = Now
		Else
			Exit Sub
		End If

		' Example: closing at 18:00 gives an end of 18:02 for the receipt range passed to
		' clsUIAbschluss.
		BisDatum = DateAdd(DateInterval.Minute, 2, BisDatum)

		Dim Form_Abschluss
		If VorgabenVerwalten.globalVorgaben.Is_Dalberel_Kasse Then
			Form_Abschluss = New Abschluss_Dalberel
		Else
			Form_Abschluss = New Abschluss_Dalberel
		End If

		' With TSS version 2 active, transactions still STARTED are resolved before the closing
		' values are computed. Each one is looked up in Kassenbelege by transaction GUID and this
		' KassenNr. Exactly one row leads to cancel if the receipt is storniert, otherwise to
		' finish. Zero rows or several rows lead to active with receipt number 0.
		If VorgabenVerwalten.globalVorgaben().KassenSichV_Aktiv = True Then
			If GlobalVar.Fiskaly_TssVersion = GlobaleVariablen.TssVersionType.TssVersionV2 Then

				Dim lstTra As List(Of BelleTra.POS.FiskalyConnector.Datenklassen.FiskalyTransaction) = KassenSichV.getClient().ListTransactions(GlobalVar.Fiskaly_TssID, BelleTra.POS.FiskalyConnector.FiskalyClient.TransactionState.STARTED) 'Liste STARTED
				If lstTra IsNot Nothing Then
					If lstTra.Count > 0 Then
						For Each oneTra As BelleTra.POS.FiskalyConnector.Datenklassen.FiskalyTransaction In lstTra
							If oneTra IsNot Nothing Then
								If oneTra.Id <> "" Then
									If oneTra.State.ToUpper = BelleTra.POS.FiskalyConnector.FiskalyClient.TransactionState.STARTED.ToString Then
										' Single quotes in the transaction id are doubled before
										' the id is embedded in the SQL text. When the query
										' returns Nothing, the transaction is left untouched.
										Dim dt As DataTable = Vorgabewerte.SqlConnector.GetData(String.Format("SELECT kb.BelegNr, kb.Storniert FROM Kassenbelege as kb " & vbCrLf &
											"                                                          where kb.TransactionGUID='{0}' AND kb.KassenNr={1}", oneTra.Id.Replace("'", "''"), KassenNr))
										If dt IsNot Nothing Then
											If dt.Rows.Count = 1 Then
												Dim BelegNr = UtilInt.NZ(dt.Rows(0).Item("BelegNr"), 0)
												Dim IstStorniert = UtilBool.NZ(dt.Rows(0).Item("Storniert"))
												If IstStorniert = True Then
													'zombie Transaction rettungsWurf: Bei Storno: Cancel, Sonst: Finish
													KassenSichV.getClient().UpdateTransaction(KassenNr, CInt(BelegNr), oneTra.Id, GlobalVar.Fiskaly_TssID, BelleTra.POS.FiskalyConnector.FiskalyClient.ActionType.cancelation)
												Else
													KassenSichV.getClient().UpdateTransaction(KassenNr, CInt(BelegNr), oneTra.Id, GlobalVar.Fiskaly_TssID, BelleTra.POS.FiskalyConnector.FiskalyClient.ActionType.finished)
												End If
											Else
												'Der Beleg ist noch gar nicht eingetragen also Process
												KassenSichV.getClient().UpdateTransaction(KassenNr, 0, oneTra.Id, GlobalVar.Fiskaly_TssID, BelleTra.POS.FiskalyConnector.FiskalyClient.ActionType.active)
											End If
										End If
									End If
								End If
							End If


						Next

					End If
				End If
			End If
		End If


		' The closing values are computed before the dialog opens. ShowDialog blocks, so the
		' callers' code after the call runs only once the dialog is closed.
		Form_Abschluss.DataContext = New clsUIAbschluss(KassenNr, KassiererNr, VonDatum, BisDatum)
		Form_Abschluss.DataContext.AbschlussWerteErmittlen()
		Form_Abschluss.ShowDialog()
	End Sub
	Public Sub BelegeAddierenFormÖffnen()
		' The receipt list is loaded into the view model before the modal dialog appears.
		Dim frm As New BelegeAddieren
		frm.DataContext = New clsUI_BelegeAddieren(Me)
		frm.DataContext.Get_Belege
		frm.ShowDialog()
	End Sub
	''' <summary>
	''' Closes every open window that has a non-empty title and is not named KasseMain; untitled
	''' windows stay open. Errors are ignored.
	''' </summary>
	Private Sub OffeneFensterSchließen()
		Dim wc As Windows.WindowCollection
		Try
			wc = Application.Current.Windows
			For Each w As Windows.Window In wc
				If w IsNot Nothing Then
					If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(w.Title) AndAlso w.Name <> "KasseMain" Then
						w.Close()
					End If
				End If
			Next
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Set to True only while a closing dialog runs for a switched or forced KassenNr.
	''' </summary>
	Private Property BeimAbschluss As Boolean

	''' <summary>
	''' Prüft, ob Belege mit Abschluss_FK = 0 aber AbschlussGebucht = 1 vorhanden sind, und setzt AbschlussGebucht dann zurück
	''' </summary>
	''' <param name="hKassenNr"></param>
	''' <param name="abDatum"></param>
	Private Sub PrüfenObGebuchtGesetzt(hKassenNr As Integer, abDatum As Date)
		Try
			' Only receipts dated on or after abDatum count; AbschlussBelegeChecken passes today's
			' date.
			If Vorgabewerte.SqlConnector.DCount("KassenNr", "Kassenbelege", "KassenNr=" & hKassenNr & " AND Isnull(Abschluss_FK,0)=0 AND isnull(AbschlussGebucht,0)=1 " &
				" AND Datum>='" & UtilDate.DateToSQLFormat(abDatum) & "'") > 0 Then
				If Vorgabewerte.SqlConnector.DCount("KassenNr", "Kassenbelege", "KassenNr=" & hKassenNr & " AND Beleg_VorgangsArt=99 AND Datum>='" & UtilDate.DateToSQLFormat(abDatum) & "'") = 0 Then 'Prüffall, wenn VorgangsArt 99 vorhanden dann interessiert mich das nicht
					Logging.Warn(Logging.LibrasModul.POS, "Es wurden Belege gefunden mit AbschlussGebucht=true und Abschluss_FK=false")
					Vorgabewerte.SqlConnector.RunSql("Update Kassenbelege SET AbschlussGebucht=0 WHERE KassenNr=" & hKassenNr & " AND Isnull(Abschluss_FK,0)=0 AND isnull(AbschlussGebucht,0)=1 " &
						" AND Datum>='" & UtilDate.DateToSQLFormat(abDatum) & "'")

				End If
			End If
		Catch ex As Exception
			Logging.Warn(Logging.LibrasModul.POS, "Fehler bei PrüfenObGebuchtGesetzt")
			Logging.Warn(Logging.LibrasModul.POS, ex)
		End Try

	End Sub

	''' <summary>
	''' AufgerufenVon is "Start" at startup, "AbschlussAufruf" from the closing function, and empty
	''' when the method calls itself again after a closing.
	''' </summary>
	Public Sub AbschlussBelegeChecken(Optional AufgerufenVon As String = "", Optional AllesOKMeldungAnzeigen As Boolean = True)
		''Zweck: 
		''dem Kassierer bei kassenstart mitteilen ob noch nicht abgeschlossene Belege vorliegen, und falls OK einen Kassenabschluss anbieten
		'Ermitteln ob offene Abschlussbelege existieren -> Anbieten hiermit abschluss zu machen
		Dim KasseVorher As Date
		Dim BelegnummerVon As Integer = 0
		Dim BelegnummerBis As Integer = 0
		' Read before objBelegeDaten gets the KassenNr, and read again after any switch of
		' registers.
		KasseVorher = objBelegeDaten.Get_BelegDatumOhneAbschluss_Max
		Dim KasseOK As Boolean
		Dim BelegDatumAb As Date
		If AufgerufenVon = "AbschlussAufruf" Then
			PrüfenObGebuchtGesetzt(KassenNr, Now.Date)
		End If

		objBelegeDaten.KassenNr = KassenNr
		Dim NichtBeimStart As Boolean = (AufgerufenVon <> "Start")
		' A True result means open receipts exist. BelegnummerVon, filled by reference, is used
		' below as the register number that owns them.
		KasseOK = (objBelegeDaten.Get_BelegDatumOhneAbschluss_Min(BelegnummerVon, BelegnummerBis, BelegDatumAb, True) = False)
		If Not KasseOK Then 'offene abschlussbelege vorhanden 
			If AufgerufenVon = "AbschlussAufruf" Then 'abschluss kann gemacht werden, da button nur aktiv wenn in Abschlussfunktion
				'hier eine Möglichkeit andere Kassen abzuschließen
				BeimAbschluss = True
				MerkeKasse = KassenNr
				' MerkeKasse keeps the own register number, so it can be restored after the
				' closing for the other register.
				KassenNr = BelegnummerVon
				If KassenNr <> VorgabenVerwalten.globalVorgaben.TerminalNummer Then

					If EvrovanWpfMsgBox.Show("Kasse", "KasseAbschluss", "Achtung -" &
										" es wurden noch nicht abgeschlossene Belege der Kasse: " & KassenNr.ToString & " gefunden.",
																		  "Abschluss anderes Terminal", "Abschluss für Kasse: " & KassenNr,
																		  "Kein Abschluss für diese Kasse") = MessageBoxResult.Yes Then
						KasseVorher = objBelegeDaten.Get_BelegDatumOhneAbschluss_Max
						Call AbschlussFormÖffnen(BelegDatumAb, KasseVorher)
						BeimAbschluss = False
						KassenNr = MerkeKasse

						KasseWährendAbschlussFreigeben()
						' Calls itself with the same tag after closing another register, so any
						' further registers with open receipts are offered in turn.
						AbschlussBelegeChecken(AufgerufenVon)
					End If
				Else
					KasseVorher = objBelegeDaten.Get_BelegDatumOhneAbschluss_Max
					Call AbschlussFormÖffnen(BelegDatumAb, KasseVorher)
					KassenNr = MerkeKasse
					BeimAbschluss = False


					' Calls itself without a tag, so open receipts that remain are handled like
					' older receipts and not offered again here. With a clean state it shows the
					' all-done message.
					AbschlussBelegeChecken()
				End If
			Else
				' The year-2000 bound excludes empty dates. Open receipts from an earlier day
				' force a closing: yesterday gives a DateDiff of 1, which opens the dialog.
				' Receipts from today only produce a reminder.
				If BelegDatumAb > CDate("01.01.2000") AndAlso DateDiff(DateInterval.Day, BelegDatumAb.Date, Now.Date) <> 0 Then
					EvrovanMsgBox.Show("Es sind Belege für Kasse: " & BelegnummerVon & " im System, für die noch kein Abschluss gemacht wurde. Ohne Abschluss kann kein neuer Beleg erstellt werden", EvrovanMsgBoxStyle.ButtonOKOnly)
					KasseWährendAbschlussFreigeben()
					MerkeKasse = KassenNr
					KassenNr = BelegnummerVon
					KasseVorher = objBelegeDaten.Get_BelegDatumOhneAbschluss_Max
					BeimAbschluss = True
					AbschlussFormÖffnen(BelegDatumAb, KasseVorher)
					BeimAbschluss = False
					KassenNr = MerkeKasse

					AbschlussBelegeChecken()
				ElseIf BelegDatumAb > CDate("01.01.2000") AndAlso DateDiff(DateInterval.Day, BelegDatumAb.Date, Now.Date) = 0 Then
					Call EvrovanMsgBox.Show("Abschluss vergessen? Es sind noch Belege für Kasse: " & BelegnummerVon & "  im System, für die noch kein Abschluss gemacht wurde",
										 EvrovanMsgBoxStyle.PictureInformation, "OK", "OK", "Kasse", "BelegeVorhanden")
					KasseWährendAbschlussFreigeben()
				End If


			End If

		Else	    'alle buchungen sind OK
			' At startup the all-done branch shows nothing and skips the TSS update and the data
			' reorganisation; it only releases the semaphore.
			If NichtBeimStart Then
				If AllesOKMeldungAnzeigen Then
					EvrovanWpfMsgBox.Show("clsUiKasseMain", "Perfekt", "Es wurde für alle Belege ein Abschluss erzeugt", "Perfekt", "OK")

					If VorgabenVerwalten.globalVorgaben().KassenSichV_Aktiv = True Then
						' A version 1 TSS with an id is deactivated and switched to version 2,
						' which requires a restart. Without an id, only the version flag is
						' switched.
						If GlobalVar.Fiskaly_TssVersion = GlobaleVariablen.TssVersionType.TssVersionV1 Then
							If Quatero.Basis.Datentypen.UtilString.IsStringLeer(GlobalVar.Fiskaly_TssID) = False Then
								EvrovanWpfMsgBox.Show("clsUiKasseMain", "KassenSichV Update", "Die KassenSichV Version wird wegen gesetzlicher Änderungen nun von Version 1 auf Version 2 aktualisiert." & vbCrLf &
									"Dabei wird die alte TSE deaktiviert und eine neue angelegt." & vbCrLf & vbCrLf &
									"Alle Daten von V1 bleiben erhalten!", "KassenSichV Update", "OK")
								If VorgabenVerwalten.globalVorgaben().DeactivateTss("KassenSichV V1 wird deaktiviert und auf V2 aktualisiert") = True Then
									VorgabenVerwalten.globalVorgaben().KassenSichV_Aktiv = True
									GlobalVar.UpdateTSSVersion(GlobaleVariablen.TssVersionType.TssVersionV2)
									EvrovanWpfMsgBox.Show("clsUiKasseMain", "KassenSichV Update", $"Die deaktivierung der alten TSE war erfolgreich.{vbNewLine}{vbNewLine}Bitte starten Sie die Kassensoftware neu damit die TSE V2 aktiviert werden kann", "KassenSichV Update", "OK")
								Else
									EvrovanWpfMsgBox.Show("clsUiKasseMain", "KassenSichV Update", "Fehler beim Deaktivieren der KassenSichV V1 - Bitte Nordwerk Informieren!", "KassenSichV Update", "OK")

								End If
							Else
								GlobalVar.UpdateTSSVersion(GlobaleVariablen.TssVersionType.TssVersionV2)
							End If
						End If
					End If

				End If


				' The reorganisation runs first. Once it has been started, the follow-up fix runs,
				' but only if that fix has not been started yet.
				If VorgabenVerwalten.globalVorgaben().GoBD_Daten_Reorg_Wurde_gestartet = False Then
					GoBD_Daten_Reorg()
				Else
					If VorgabenVerwalten.globalVorgaben().GoBD_Daten_Reorg_Fix_Wurde_gestartet = False Then
						'Finale Bereinigung bei ersten Systemstart nach Update
						EvrovanWpfMsgBox.Show("clsUiKasseMain", "Sicherheitscheck", "Die Kassendaten werden kurz auf Inkonsistenzen geprüft - Vorgang dauert nur einen Moment", "Sicherheitscheck", "OK")
						If GoBD_Reorg_Fix() Then
							EvrovanWpfMsgBox.Show("clsUiKasseMain", "Perfekt", "Die Kassendaten sind konsistent - alles in Ordnung", "Perfekt", "OK")
						Else
							MsgBox("Bitte beim Support melden - Kasssendaten müssen manuel geprüft werden")
						End If
					End If
				End If
			End If
			KasseWährendAbschlussFreigeben()
		End If
		' Only at startup: the optional plausibility check runs, then the screen is reset with an
		' automatic new transaction allowed.
		If AufgerufenVon = "Start" Then
			If VorgabenVerwalten.globalVorgaben.PlausiCheckAn Then
				NochNichtAbgeschlosseneBelegPrüfen()
			End If
			KassenInitialisieren(True)
		End If

	End Sub
	Public Function IsAbschlussBuchungVorhanden(VonDatum As Date, BisDatum As Date) As Boolean
		Dim Vorgänge As New Daten.clsDaten_Vorgänge
		Vorgänge.KassenNr = KassenNr
		' True when the lookup returns a non-empty closing-booking receipt number for the current
		' KassenNr within the date range.
		Return Not Quatero.Basis.Datentypen.UtilInt.NumLeer(Vorgänge.IsAbschlussBuchungVorhanden_GetBelegNr(VonDatum, BisDatum))
	End Function
	Public Function DisplayAnzeigen(Zeile As String) As Boolean

		Try
			' A DisplayTyp of 0 or below means no display: True is returned without writing
			' anything.
			If VorgabenVerwalten.globalVorgaben.DisplayTyp <= 0 Then Return True
			' Repeating the same text is skipped and returns False, unless it is the default
			' DisplayText, which is always rewritten.
			If MerkeDisplayText <> Zeile Or Zeile = VorgabenVerwalten.globalVorgaben.DisplayText Then
				MerkeDisplayText = Zeile
			Else
				Return False
			End If
			DiverseFunktionen.Display_Löschen()
			Dim tmp As String

			' The text is wrapped to 20 characters per line; only two lines are written, each cut
			' to 20 characters.
			tmp = Quatero.Basis.Datentypen.UtilString.FlattenString(Zeile, 20, vbNewLine, ",.;:-?!")
			Dim Zeile_1 As String = Quatero.Basis.Datentypen.UtilString.CutBeforeChar(tmp, vbNewLine, "l")
			Dim Zeile_2 As String = Quatero.Basis.Datentypen.UtilString.CutBeforeChar(tmp, vbNewLine, "l")

			DiverseFunktionen.Display_Schreiben(UtilString.Left(Zeile_1, 20), False)
			DiverseFunktionen.Display_Schreiben(vbNewLine, False)
			DiverseFunktionen.Display_Schreiben(UtilString.Left(Zeile_2, 20), False)
			Return True
		Catch ex As Exception
			Return False
		End Try


	End Function

	Private Sub InitialisierungDerKasse(Optional SofortNeuerBelegErlaubt As Boolean = True)
		''Kassemain vollständig initialisieren
		m_PersonalNr = 0
		m_Initialien = ""
		'Personalnr löst Schnellzugriff-init aus -> muss deshalb vor CtrlsAktivieren gesetzt werden
		AktuelleKundenName = ""

		' Clears the customer state and hides every panel before any control is enabled again.
		KassenTitelSetzen("", True)
		FocusWeg()
		DisplayAnzeigen(VorgabenVerwalten.globalVorgaben.DisplayText)
		KundenRabatt = 0
		KassenModus = eModus.Neutral

		TELNOREN_KundeAktiv = False
		objArtikelGefunden.Artikel_GefundenVisibility = AnzeigeAusblenden
		ZahlungVisibility = AnzeigeAusblenden
		Gutschein_GefundenVisibility = Visibility.Hidden
		Tools_ZahlungsArtAendernVisibility = AnzeigeAusblenden
		PositionenVisibility = Visibility.Hidden
		AnzahlungVisibility = AnzeigeAusblenden
		Anzahlung_GefundenVisibility = AnzeigeAusblenden
		Artikel_DetailsAnzeigenVisibility = AnzeigeAusblenden

		PositionenEnabled = False
		TerminalNrEnabledSetzen(True)
		GeparkteVisibility = Visibility.Visible
		If Not objArtikelSchnellZugriff Is Nothing Then
			If m_objArtikelSchnellZugriff.ArtikelSchnellZugriff_Visibility <> AnzeigeAusblenden Then
				objArtikelSchnellZugriff.ArtikelSchnellZugriff_Visibility = AnzeigeAusblenden
			End If
		End If
		Haupt_F_Tasten_99_Visibility = Visibility.Visible
		If VorgabenVerwalten.globalVorgaben.TestModus_OhneArtikelDetails Then
			Artikel_DetailsAnzeigenVisibility = AnzeigeAusblenden
		End If
		lblNachlass_Caption = "Rabatt"
		lblNachlassEinheit_Caption = "%"
		If Not objKassieren Is Nothing Then objKassieren.TextFarbeInit_Buttons()

		' If KassenNr is still switched to another register, it is reset to this terminal's number
		' and MerkeKasse is cleared.
		If KassenNr <> VorgabenVerwalten.globalVorgaben.TerminalNummer Then
			KassenNr = VorgabenVerwalten.globalVorgaben.TerminalNummer
			EvrovanWpfMsgBox.Show("Kasse", "Auf Hauptterminal", "Die KassenNr wurde wieder auf Kasse: " & KassenNr & " zurückgesetzt", "TerminalNr zurückgesetzt", "OK", "")
			MerkeKasse = 0
		End If


		' CtrlsAktivieren(False) also clears FunktionsButtonsEnabled, so it is set back to True
		' right after.
		CtrlsAktivieren(False)
		FunktionsButtonsEnabled = True
		objGeparkte.Get_GeparkteBelege()
		DisplayAnzeigen(VorgabenVerwalten.globalVorgaben.DisplayText)
		DobtnNeuerVorgangFocusSetzen()
		DobtnNeuerVorgangFocusSetzen()


		' A new transaction starts automatically only on the own terminal and when
		' SofortNeuerBeleg is set. Before it starts, the UI pumps pending events around a
		' two-second pause.
		If SofortNeuerBelegErlaubt Then
			If KassenNr = VorgabenVerwalten.globalVorgaben.TerminalNummer Then
				If VorgabenVerwalten.globalVorgaben.SofortNeuerBeleg Then
					App.AccessDoEvents()
					System.Threading.Thread.Sleep(2000)
					App.AccessDoEvents()
					ExecNeuerVorgang()
				End If
			End If
		End If

	End Sub
	Public Sub KassenInitialisieren(Optional SofortNeuerBelegErlaubt As Boolean = True)
		Call InitialisierungDerKasse(SofortNeuerBelegErlaubt)
	End Sub
	Private Sub FelderInit()
		lblNachlass_Caption = "Rabatt"
		lblNachlassEinheit_Caption = "%"
	End Sub
	''' <summary>
	''' AbholfachEnabled is set to False regardless of Aktiv; the other five flags follow Aktiv.
	''' </summary>
	Private Sub CtrlsAktivieren(Aktiv As Boolean)
		EinAusButtonsEnabled = Aktiv
		AbholfachEnabled = False
		PositionenEnabled = Aktiv
		FunktionsButtonsEnabled = Aktiv
		Artikel_SchnellAuswahl_Enabled = Aktiv
		Artikel_SuchAnzeige_Klein_Enabled = Aktiv
	End Sub
End Class
