' Edits the print texts, the sender line and the unit-column font for one row of
' Auftrag_Formular_Neu, plus a Vorgaben value that says which extra closing text is active.
' LoadDruckForm fills the controls, clears Dirty and only then hooks SetDirty to every text and
' check box. SaveDruckForm later writes everything back to the same row and Vorgaben key, but only
' when a hooked change has set Dirty. RemoveEventHandler undoes the hooks. DatenProvider and
' IntellisenseBox are handed on to the three rich-text controls, and the Enter handlers point the
' one shared suggestion box at whichever of them has focus.
Option Compare Text

Public Class ufrmProjektRegieTexte
    Implements IFormGestaltungLoadSave

#Region "Interface-Implementierung für das Laden und Speichern"

	''' <summary>
	''' Set only by LoadDruckForm and read by SaveDruckForm and the sender menu items, so a load
	''' must come before a save for the UPDATE and the Vorgaben key to address the same record.
	''' </summary>
	Dim intFormNummer As Integer
	Dim intVorlageNr As Integer

	''' <summary>
	''' Always reports True; the form sets no condition for saving.
	''' </summary>
	Public Function CanSave() As Boolean _
	  Implements IFormGestaltungLoadSave.CanSave
		Return True
	End Function

	Dim objDatenProvider As quatero.Druckengine.clsBaseLLDatenProvider

	Property Dirty() As Boolean Implements IFormGestaltungLoadSave.Dirty

	''' <summary>
	''' Attached by LoadDruckForm to every editable control, so any edit after loading marks the
	''' form as changed.
	''' </summary>
	Private Sub SetDirty(ByVal sender As Object, ByVal e As EventArgs)
		Dirty = True
	End Sub

	''' <summary>
	''' The row is matched with the column FormNummer against VorlageNr and FormStatus against
	''' FormNummer, and SaveDruckForm uses the same pairing. If no row matches, the controls keep
	''' their old texts and only the check boxes are reset.
	''' </summary>
	Sub LoadDruckForm(ByVal RechnerName As String, _
	  ByVal FormNummer As Integer, ByVal VorlageNr As Integer) Implements IFormGestaltungLoadSave.LoadDruckForm
		Dim strFromFeldName As String

		Dim objDataset As DataSet
		Dim dr As DataRow

		' Str puts a leading space before a non-negative number and Trim removes it, so FormNummer
		' 3 and VorlageNr 12 give "DRK_SchlussText_3_12".
		strFromFeldName = "DRK_SchlussText_" & Trim(Str(FormNummer)) & "_" & Trim(Str(VorlageNr))

		' Cleared before filling the controls; the handlers are not attached yet, so loading
		' cannot set Dirty.
		Dirty = False
		intFormNummer = FormNummer
		intVorlageNr = VorlageNr
		objDataset = Basis.Datenbank.SqlConnect.OpenDataset(Basis.Datenbank.SqlConnect.GetSqlConNeu(), "SELECT * FROM Auftrag_Formular_Neu WHERE FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer)
		If objDataset.Tables(0).Rows.Count > 0 Then
			dr = objDataset.Tables(0).Rows(0)
			Me.AbsenderSichtfenster.Text = dr("Absender").ToString

			Me.ÜberschriftText.Text = dr("ÜberschriftText").ToString
			Me.GewerkText.Text = dr("GewerkText").ToString
			Me.AngebotNrText.Text = dr("AngebotNrText").ToString
			Me.ProjektNrText.Text = dr("ProjektNrText").ToString
			Me.KundenNrText.Text = dr("KundenNrText").ToString
			Me.SachbearbeiterText.Text = dr("SachbearbeiterText").ToString
			Me.DatumText.Text = dr("DatumText").ToString

			' Shows today's date for preview only; this control is neither hooked to SetDirty nor
			' saved.
			Me.DatumAnzeige.Text = Date.Today

			Me.NettoBetragText.Text = dr("NettoBetragText").ToString
			Me.MWSTText.Text = dr("MWSTText").ToString
			Me.EndBetragText.Text = dr("EndbetragText").ToString

			Me.AllgemeinerSchlussText.Text = dr("AllgemeinSchlussText").ToString

			Me.BetreffText.Text = dr("Kopftext").ToString


			' Selects the first ten characters so the font set below applies to that text.
			Me.EinheitFormat.SelectionStart = 0
			Me.EinheitFormat.SelectionLength = 10
			' With Option Compare Text the empty-name test ignores case. Only the selection font
			' is set in this branch; EinheitFormat.Font, which SaveDruckForm reads, is left as it
			' was.
			If dr("MEFont_Name").ToString = "" Then
				Me.EinheitFormat.SelectionFont = New Font("Arial", 10, System.Drawing.FontStyle.Regular)
			Else
				' Flags are OR-ed in, so Bold and Italic both true give Bold Or Italic.
				Dim DefaultFontStyle As FontStyle = FontStyle.Regular
				If dr("MEFont_Bold") Then DefaultFontStyle = FontStyle.Bold
				If dr("MEFont_Italic") Then DefaultFontStyle = DefaultFontStyle Or FontStyle.Italic
				If dr("MEFont_Underline") Then DefaultFontStyle = DefaultFontStyle Or FontStyle.Underline
				If dr("MEFont_Strikethrough") Then DefaultFontStyle = DefaultFontStyle Or FontStyle.Strikeout
				Me.EinheitFormat.SelectionFont = New Font(dr("MEFont_Name").ToString, dr("MEFont_Size"), DefaultFontStyle)
				Me.EinheitFormat.Font = Me.EinheitFormat.SelectionFont
			End If
		End If
		objDataset.Clear()

		objDataset = Basis.Datenbank.SqlConnect.OpenDataset(Basis.Datenbank.SqlConnect.GetSqlConNeu(), "SELECT * FROM Vorgaben WHERE FeldName='" & strFromFeldName & "'")
		' Both boxes start unchecked, so a missing Vorgaben row, or a Wert that Val reads as
		' neither 1 nor 2 (a non-numeric value gives 0), leaves neither checked.
		Me.blnZusatzSchlußtext1.Checked = False
		Me.blnZusatzSchlußtext2.Checked = False
		If objDataset.Tables(0).Rows.Count > 0 Then
			Select Case Val(objDataset.Tables(0).Rows(0).Item("Wert"))
				Case 1
					Me.blnZusatzSchlußtext1.Checked = True

				Case 2
					Me.blnZusatzSchlußtext2.Checked = True

			End Select
		End If

		' Hooked after all values are in place. A second load without RemoveEventHandler adds the
		' handler again, which only makes SetDirty run twice on the same flag.
		AddHandler AbsenderSichtfenster.TextChanged, AddressOf SetDirty
		AddHandler ÜberschriftText.TextChanged, AddressOf SetDirty
		AddHandler GewerkText.TextChanged, AddressOf SetDirty
		AddHandler AngebotNrText.TextChanged, AddressOf SetDirty
		AddHandler ProjektNrText.TextChanged, AddressOf SetDirty
		AddHandler KundenNrText.TextChanged, AddressOf SetDirty
		AddHandler SachbearbeiterText.TextChanged, AddressOf SetDirty
		AddHandler DatumText.TextChanged, AddressOf SetDirty

		AddHandler NettoBetragText.TextChanged, AddressOf SetDirty
		AddHandler MWSTText.TextChanged, AddressOf SetDirty
		AddHandler EndBetragText.TextChanged, AddressOf SetDirty

		AddHandler AllgemeinerSchlussText.TextChanged, AddressOf SetDirty
		AddHandler blnZusatzSchlußtext1.CheckedChanged, AddressOf SetDirty
		AddHandler blnZusatzSchlußtext2.CheckedChanged, AddressOf SetDirty

		AddHandler BetreffText.TextChanged, AddressOf SetDirty

	End Sub

	''' <summary>
	''' Passes the provider on to the three rich-text controls as well as keeping it for the getter.
	''' </summary>
	Property DatenProvider() As clsBaseLLDatenProvider Implements IFormGestaltungLoadSave.DatenProvider
		Get
			Return objDatenProvider
		End Get
		Set(ByVal value As clsBaseLLDatenProvider)
			objDatenProvider = value
			Me.BetreffText.DatenProvider = value
			Me.AllgemeinerSchlussText.DatenProvider = value
			Me.ÜberschriftText.DatenProvider = value
		End Set
	End Property

	''' <summary>
	''' Removes exactly the handlers LoadDruckForm added.
	''' </summary>
	Public Sub RemoveEventHandler() Implements IFormGestaltungLoadSave.RemoveEventHandler
		RemoveHandler AbsenderSichtfenster.TextChanged, AddressOf SetDirty
		RemoveHandler ÜberschriftText.TextChanged, AddressOf SetDirty
		RemoveHandler GewerkText.TextChanged, AddressOf SetDirty
		RemoveHandler AngebotNrText.TextChanged, AddressOf SetDirty
		RemoveHandler ProjektNrText.TextChanged, AddressOf SetDirty
		RemoveHandler KundenNrText.TextChanged, AddressOf SetDirty
		RemoveHandler SachbearbeiterText.TextChanged, AddressOf SetDirty
		RemoveHandler DatumText.TextChanged, AddressOf SetDirty
		RemoveHandler NettoBetragText.TextChanged, AddressOf SetDirty
		RemoveHandler MWSTText.TextChanged, AddressOf SetDirty
		RemoveHandler EndBetragText.TextChanged, AddressOf SetDirty
		RemoveHandler AllgemeinerSchlussText.TextChanged, AddressOf SetDirty
		RemoveHandler blnZusatzSchlußtext1.CheckedChanged, AddressOf SetDirty
		RemoveHandler blnZusatzSchlußtext2.CheckedChanged, AddressOf SetDirty
		RemoveHandler BetreffText.TextChanged, AddressOf SetDirty
	End Sub

	''' <summary>
	''' Each entry is a two-element string array of control name and text. For the two check boxes
	''' it stores their Text, not their Checked state.
	''' </summary>
	Function TexteToCollection() As Collection
		Dim Collection As New Collection
		Collection.Add(New String() {"AbsenderSichtfenster", Me.AbsenderSichtfenster.Text})
		Collection.Add(New String() {"ÜberschriftText", Me.ÜberschriftText.Text})
		Collection.Add(New String() {"GewerkText", Me.GewerkText.Text})
		Collection.Add(New String() {"AngebotNrText", Me.AngebotNrText.Text})
		Collection.Add(New String() {"ProjektNrText", Me.ProjektNrText.Text})
		Collection.Add(New String() {"KundenNrText", Me.KundenNrText.Text})
		Collection.Add(New String() {"SachbearbeiterText", Me.SachbearbeiterText.Text})
		Collection.Add(New String() {"DatumText", Me.DatumText.Text})
		Collection.Add(New String() {"NettoBetragText", Me.NettoBetragText.Text})
		Collection.Add(New String() {"MWSTText", Me.MWSTText.Text})
		Collection.Add(New String() {"EndBetragText", Me.EndBetragText.Text})
		Collection.Add(New String() {"AllgemeinerSchlussText", Me.AllgemeinerSchlussText.Text})
		Collection.Add(New String() {"blnZusatzSchlußtext1", Me.blnZusatzSchlußtext1.Text})
		Collection.Add(New String() {"blnZusatzSchlußtext2", Me.blnZusatzSchlußtext2.Text})
		Collection.Add(New String() {"BetreffText", Me.BetreffText.Text})

		Return Collection
	End Function


	''' <summary>
	''' Each item is indexed late-bound as o(0) and o(1). Names match case-insensitively because of
	''' Option Compare Text, and unknown names are skipped. Setting Text on hooked controls will set
	''' Dirty.
	''' </summary>
	Sub ReadFromCollection(ByVal C As Collection)
		Dim strFieldName As String
		Dim strValue As String
		For Each o In C
			strFieldName = o(0)
			strValue = o(1)

			Select Case strFieldName
				Case "AbsenderSichtfenster"
					Me.AbsenderSichtfenster.Text = strValue
				Case "ÜberschriftText"
					Me.ÜberschriftText.Text = strValue
				Case "GewerkText"
					Me.GewerkText.Text = strValue
				Case "AngebotNrText"
					Me.AngebotNrText.Text = strValue
				Case "ProjektNrText"
					Me.ProjektNrText.Text = strValue
				Case "KundenNrText"
					Me.KundenNrText.Text = strValue
				Case "SachbearbeiterText"
					Me.SachbearbeiterText.Text = strValue
				Case "DatumText"
					Me.DatumText.Text = strValue
				Case "NettoBetragText"
					Me.NettoBetragText.Text = strValue
				Case "MWSTText"
					Me.MWSTText.Text = strValue
				Case "EndBetragText"
					Me.EndBetragText.Text = strValue
				Case "AllgemeinerSchlussText"
					Me.AllgemeinerSchlussText.Text = strValue
				Case "blnZusatzSchlußtext1"
					Me.blnZusatzSchlußtext1.Text = strValue
				Case "blnZusatzSchlußtext2"
					Me.blnZusatzSchlußtext2.Text = strValue
				Case "BetreffText"
					Me.BetreffText.Text = strValue
			End Select
		Next
	End Sub

	''' <summary>
	''' Writes nothing unless Dirty is set. A font change made through EvrovanButton1 does not set
	''' Dirty on its own.
	''' </summary>
	Sub SaveDruckForm() Implements IFormGestaltungLoadSave.SaveDruckForm
		Dim objComand As SqlClient.SqlCommand = New SqlClient.SqlCommand
		Dim Daten As Font = Me.EinheitFormat.Font

		If Me.Dirty Then
			objComand.CommandType = CommandType.Text
			objComand.Connection = Basis.Datenbank.SqlConnect.GetSqlConNeu
			' The font size goes into the SQL text rather than into a parameter. Math.Round on a
			' Double rounds halves to even, so 10.5 is stored as 10 and 11.5 as 12.
			objComand.CommandText = "UPDATE Auftrag_Formular_Neu SET Absender=@Absender,ÜberschriftText=@ÜberschriftText,GewerkText=@GewerkText,AngebotNrText=@AngebotNrText,ProjektNrText=@ProjektNrText,KundenNrText=@KundenNrText,SachbearbeiterText=@SachbearbeiterText,DatumText=@DatumText,NettoBetragText=@NettoBetragText,MWSTText=@MWSTText,EndBetragText=@EndBetragText,AllgemeinSchlussText=@AllgSchlusstext,KopfText=@KopfText, " & _
		"MEFont_Name=@MEFont_Name,MEFont_Size=" & Math.Round(Daten.Size, 0) & ",MEFont_Bold=@MEFont_Bold,MEFont_Italic=@MEFont_Italic,MEFont_Underline=@MEFont_Underline,MEFont_Strikethrough=@MEFont_Strikethrough WHERE FormNummer=" & intVorlageNr & " AND FormStatus=" & intFormNummer


			' The sender field has size 70 and the other short texts have 50; the closing text and
			' the header text use the Text type.
			objComand.Parameters.Add("@Absender", SqlDbType.VarChar, 70)
			objComand.Parameters.Add("@ÜberschriftText", SqlDbType.VarChar, 50)
			objComand.Parameters.Add("@GewerkText", SqlDbType.VarChar, 50)
			objComand.Parameters.Add("@AngebotNrText", SqlDbType.VarChar, 50)
			objComand.Parameters.Add("@ProjektNrText", SqlDbType.VarChar, 50)
			objComand.Parameters.Add("@KundenNrText", SqlDbType.VarChar, 50)
			objComand.Parameters.Add("@SachbearbeiterText", SqlDbType.VarChar, 50)
			objComand.Parameters.Add("@DatumText", SqlDbType.VarChar, 50)
			objComand.Parameters.Add("@NettoBetragText", SqlDbType.VarChar, 50)
			objComand.Parameters.Add("@MWSTText", SqlDbType.VarChar, 50)
			objComand.Parameters.Add("@EndBetragText", SqlDbType.VarChar, 50)
			objComand.Parameters.Add("@AllgSchlusstext", SqlDbType.Text)

			objComand.Parameters.Add("@MEFont_Name", SqlDbType.VarChar)
			objComand.Parameters.Add("@MEFont_Bold", SqlDbType.Bit)

			objComand.Parameters.Add("@MEFont_Italic", SqlDbType.Bit)
			objComand.Parameters.Add("@MEFont_Underline", SqlDbType.Bit)
			objComand.Parameters.Add("@MEFont_Strikethrough", SqlDbType.Bit)

			objComand.Parameters.Add("@Kopftext", SqlDbType.Text)


			objComand.Parameters("@Absender").Value = Me.AbsenderSichtfenster.Text
			objComand.Parameters("@ÜberschriftText").Value = Me.ÜberschriftText.Text
			objComand.Parameters("@GewerkText").Value = Me.GewerkText.Text
			objComand.Parameters("@AngebotNrText").Value = Me.AngebotNrText.Text
			objComand.Parameters("@ProjektNrText").Value = Me.ProjektNrText.Text
			objComand.Parameters("@KundenNrText").Value = Me.KundenNrText.Text
			objComand.Parameters("@SachbearbeiterText").Value = Me.SachbearbeiterText.Text
			objComand.Parameters("@DatumText").Value = Me.DatumText.Text
			objComand.Parameters("@NettoBetragText").Value = Me.NettoBetragText.Text
			objComand.Parameters("@MWSTText").Value = Me.MWSTText.Text
			objComand.Parameters("@EndBetragText").Value = Me.EndBetragText.Text
			objComand.Parameters("@AllgSchlusstext").Value = Me.AllgemeinerSchlussText.Text

			objComand.Parameters("@MEFont_Name").Value = Daten.Name
			objComand.Parameters("@MEFont_Bold").Value = Daten.Bold
			objComand.Parameters("@MEFont_Italic").Value = Daten.Italic
			objComand.Parameters("@MEFont_Underline").Value = Daten.Underline
			objComand.Parameters("@MEFont_Strikethrough").Value = Daten.Strikeout

			' The Betreff control feeds the KopfText column, the same column LoadDruckForm reads
			' into it.
			objComand.Parameters("@Kopftext").Value = Me.BetreffText.Text

			objComand.ExecuteNonQuery()

			Dim strFromFeldName As String

			' Built exactly as in LoadDruckForm, so the value written here is the one read back
			' there.
			strFromFeldName = "DRK_SchlussText_" & Trim(Str(intFormNummer)) & "_" & Trim(Str(intVorlageNr))

			' If both boxes are checked, the first one wins and 1 is stored; neither checked
			' stores 0, which LoadDruckForm shows as both unchecked.
			If Me.blnZusatzSchlußtext1.Checked Then
				Basis.Vorgaben.VorgabeInt.SaveVorgabewert(strFromFeldName, 1)
			ElseIf Me.blnZusatzSchlußtext2.Checked Then
				Basis.Vorgaben.VorgabeInt.SaveVorgabewert(strFromFeldName, 2)
			Else
				Basis.Vorgaben.VorgabeInt.SaveVorgabewert(strFromFeldName, 0)
			End If


		End If
	End Sub

	''' <summary>
	''' Starts the dialog from the current font; only OK replaces it, so Cancel leaves the font
	''' unchanged.
	''' </summary>
	Private Sub EvrovanButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvrovanButton1.Click
		Me.FontDialog.Font = Me.EinheitFormat.Font
		If Me.FontDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
			Me.EinheitFormat.Font = Me.FontDialog.Font
		End If
	End Sub

	''' <summary>
	''' The getter reads only BetreffText's box, while the setter gives all three rich-text controls
	''' the same box.
	''' </summary>
	Property IntellisenseBox() As IntellisenseListBox Implements IFormGestaltungLoadSave.IntellisenseBox
		Get
			Return Me.BetreffText.IntellisenseBox
		End Get
		Set(ByVal value As IntellisenseListBox)
			Me.BetreffText.IntellisenseBox = value
			Me.AllgemeinerSchlussText.IntellisenseBox = value
			Me.ÜberschriftText.IntellisenseBox = value
		End Set
	End Property

	Property SchachtEinstellungen() As clsBaseDruckerSchacht Implements IFormGestaltungLoadSave.SchachtEinstellungen

#End Region

	''' <summary>
	''' Moves the shared suggestion box to this control on focus and clears its
	''' VariablenFürDateinameerzeugung flag; the two handlers below do the same for their controls.
	''' </summary>
	Private Sub BetreffText_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BetreffText.Enter
		Me.BetreffText.IntellisenseBox.evrovanParentRTFControl = Me.BetreffText
		Me.BetreffText.IntellisenseBox.VariablenFürDateinameerzeugung = False
	End Sub

	Private Sub AllgemeinerSchlussText_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AllgemeinerSchlussText.Enter
		Me.AllgemeinerSchlussText.IntellisenseBox.evrovanParentRTFControl = Me.AllgemeinerSchlussText
		Me.AllgemeinerSchlussText.IntellisenseBox.VariablenFürDateinameerzeugung = False
	End Sub

	Private Sub ÜberschriftText_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÜberschriftText.Enter
		Me.ÜberschriftText.IntellisenseBox.evrovanParentRTFControl = Me.ÜberschriftText
		Me.ÜberschriftText.IntellisenseBox.VariablenFürDateinameerzeugung = False
	End Sub

	''' <summary>
	''' Passes the sender text with 0 where the item below passes intVorlageNr, and uses GetSqlCon
	''' instead of the GetSqlConNeu used elsewhere in this form.
	''' </summary>
	Private Sub AbsenderFürAlleFormulareÜbernehmenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbsenderFürAlleFormulareÜbernehmenToolStripMenuItem.Click
		AbsenderEintragen(Basis.Datenbank.SqlConnect.GetSqlCon, Me.AbsenderSichtfenster.Text, 0)
	End Sub

	Private Sub AbsenderGleicheVorlageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbsenderGleicheVorlageToolStripMenuItem.Click
		AbsenderEintragen(Basis.Datenbank.SqlConnect.GetSqlCon, Me.AbsenderSichtfenster.Text, intVorlageNr)
	End Sub

End Class
