' Part of the single-article search form that selects an article row in the grid and fills the
' detail flow panel with caption and value controls built by the factory helpers.
' showPublisherData and showAnbieterData each append a highlighted caption label and a read-only
' value box for every non-empty address field, in statement order, so the panel fills in the order
' the code adds controls. DetailAnsichtOeffnen can clear all grids before loading an article by
' its internal number. Every value box from getDetaillTextBox gets the form's mouse, key and wheel
' handlers. The Verlag, Titel and Autor click handlers copy a clicked control's text into the
' matching filter box.
Option Explicit On
Imports ListLabel

Partial Public Class Artikel_Suchen_Einzel
	Inherits Quatero.Basis.Forms.EvrovanForm
	Implements IArtikel_Suchen_Unterform

#Region "Other"
	''' <summary>
	''' Finds the first grid row whose first cell, as text, equals the article's LfdNrIntern, then
	''' focuses, selects and scrolls that row to the top before showing the article. Any exception
	''' in the loop is swallowed, for example a cell value of Nothing. When no row matches, the
	''' selection is left unchanged and showArtikel is not called here.
	''' </summary>
	Public Sub OpenAndSelectArtikel(ByVal artikel As clsBaseArtikel)
		Try
			For i As Integer = 0 To grdArtikel.RowCount - 1
				If (grdArtikel.Rows(i).Cells(0).Value.ToString() = artikel.LfdNrIntern.ToString()) Then
					Me.grdArtikel.Focus()
					Me.grdArtikel.Rows.Item(i).Selected = True
					Me.grdArtikel.FirstDisplayedScrollingRowIndex = i
					' Update and DoEvents let the grid repaint the new selection before
					' showArtikel builds the detail controls.
					Me.grdArtikel.Update()
					Application.DoEvents()
					Me.showArtikel(artikel, ObjectHandler.Grunddaten.Allgemein.RabattImmerAnzeigen, False, True)
					Exit For
				End If
			Next
		Catch ex As Exception
		End Try
		Application.DoEvents()

		' Moving the cursor one pixel left and then pumping messages makes Windows raise a mouse
		' move over whatever control is under the pointer after the selection change.
		Dim po As New Point
		po = Cursor.Position
		po.X = po.X - 1
		Cursor.Position = po

		Application.DoEvents()
	End Sub

#Region "Detaills"
	''' <summary>
	''' Clearing with loeschen happens even when Nummer is empty, and the method then returns
	''' without showing anything. CLng turns "4711" into 4711. Non-numeric text such as "12a"
	''' throws, because this method has no handler.
	''' </summary>
	Private Sub DetailAnsichtOeffnen(Nummer As String, Optional loeschen As Boolean = False, Optional forceUpdate As Boolean = False)
		If loeschen Then
			clsBaseFunctions.ClearAllDataGrids()
		End If

		If Nummer = "" Then
			Exit Sub
		End If

		showArtikel(ArtikelHandler.getArtikelViaInterneNummer(CLng(Nummer), ArtikelHandler.fertigeArtikel, True), ObjectHandler.Grunddaten.Allgemein.RabattImmerAnzeigen, forceUpdate, True)
	End Sub

	''' <summary>
	''' Copies the clicked control's Text into the publisher filter box of propArtikel_Filter. The
	''' title and author handlers below do the same for their own filter boxes.
	''' </summary>
	Private Sub Detaill_Verlag_Click(sender As Object, e As EventArgs)
		propArtikel_Filter.Verlag_Filter.Text = CType(sender, Control).Text
	End Sub

	Private Sub Detaill_Titel_Click(sender As Object, e As EventArgs)
		propArtikel_Filter.Titel_Filter.Text = CType(sender, Control).Text
	End Sub

	Private Sub Detaill_Autor_Click(sender As Object, e As EventArgs)
		propArtikel_Filter.Autor_Filter.Text = CType(sender, Control).Text
	End Sub

	''' <summary>
	''' Holding coverlock makes concurrent callers set the picture one at a time. When img is
	''' Nothing, showDefaultPicture chooses between the Buch resource and an empty box. Zoom scales
	''' the image to fit and keeps its aspect ratio. Any exception is swallowed.
	''' </summary>
	Public Sub setCover(ByVal img As Image, ByVal showDefaultPicture As Boolean)
		SyncLock coverlock
			Try
				If img Is Nothing Then
					Application.DoEvents()
					If showDefaultPicture Then Picture_main.Image = My.Resources.Buch Else Picture_main.Image = Nothing
				Else
					Application.DoEvents()
					Picture_main.Image = img
				End If
				Picture_main.SizeMode = PictureBoxSizeMode.Zoom
			Catch ex As Exception
			End Try
		End SyncLock
	End Sub

	''' <summary>
	''' Walks only the direct children of the detail panel and sets ReadOnly to False on each
	''' EvrovanTextBox it finds; controls nested inside other containers are not visited.
	''' </summary>
	Private Sub setReadOnly(Optional ByVal val As Boolean = True)
		For Each o As Object In FlowPanel_Detaill.Controls
			If TypeOf (o) Is Quatero.Controls.EvrovanTextBox Then
				CType(o, Quatero.Controls.EvrovanTextBox).ReadOnly = False
			End If
		Next
	End Sub

	''' <summary>
	''' After the last row is removed, the counter text becomes "0 Sätze" and the main form's
	''' lastSelectedArtikelEinzel becomes -1, so no row is remembered as selected.
	''' </summary>
	Private Sub grdArtikel_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles grdArtikel.RowsRemoved
		If grdArtikel.Rows.Count = 0 Then
			Me.BindingNavigatorCountItem.Text = "0 Sätze"
			ObjectHandler.MainForm.lastSelectedArtikelEinzel = -1
		End If
	End Sub
#End Region

#End Region

#Region "Helper Display Funktions"

	''' <summary>
	''' Each non-empty publisher field adds a caption label and then an auto-height value box. When
	''' the address is Nothing or DatenVorhanden is False, only a spacer and a centered notice are
	''' added. mitUeberschrift False drops only the heading, not that notice.
	''' </summary>
	Private Sub showPublisherData(ByVal artikel As clsBaseArtikel, Optional mitUeberschrift As Boolean = True)
		Dim hinweiseString As String = ""

		If artikel.AdresseVerlag Is Nothing OrElse artikel.AdresseVerlag.DatenVorhanden = False Then
			' The empty text box serves as a spacer row. The notice label is the panel width minus
			' 30, so it spans almost the whole panel.
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox("", False, "", False))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Keine Verlagsdaten vorhanden", FlowPanel_Detaill.Width - 30, ContentAlignment.MiddleCenter, DetailColor.Hervorgehoben))
			Exit Sub
		End If

		Dim verlag As clsBaseAdresse = artikel.AdresseVerlag

		If mitUeberschrift Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox("", False, "", False))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Verlagsdaten", FlowPanel_Detaill.Width - 30, ContentAlignment.MiddleCenter, DetailColor.Hervorgehoben))
		End If

		If verlag.VerlagsKurzbezeichnung <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Bezeichnung", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.VerlagsKurzbezeichnung, , , True))
		End If
		If verlag.Strasse <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Strasse", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.Strasse, , , True))
		End If
		If verlag.Postfach <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Postfach", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.Postfach, , , True))
		End If

		If verlag.Ort <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Ort", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.Ort, , , True))
		End If

		If verlag.Telefon <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Telefon", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.Telefon, , , True))
		End If

		If verlag.Fax <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Fax", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.Fax, , , True))
		End If

		If verlag.Email <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Email", , , DetailColor.Hervorgehoben))
			' The email box is the only one here created with withEvent and the name "EMAIL". When
			' its text is at most 50 characters, it is styled as a link and clicking it calls
			' setFilterFromObject.
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.Email, True, "EMAIL", True))
		End If

		If verlag.URL <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Website", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.URL, , , True))
		End If

		If verlag.UmsatzSteuerID <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("UstID", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.UmsatzSteuerID, , , True))
		End If

		If verlag.Verkehrsnummer <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("VerkehrsNr", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.Verkehrsnummer, , , True))
		End If

		If verlag.MVBNummer <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("MVB Nr", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.MVBNummer, , , True))
		End If

		If verlag.BAG <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("BAG", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.BAG, , , True))
		End If

		If verlag.AnsetzungFirma <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Ansetzung", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.AnsetzungFirma, , , True))
		End If

		If verlag.ISBNPrefix <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("ISBN Prefix", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.ISBNPrefix, , , True))
		End If

		If verlag.Strasse <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Strasse", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.Strasse, , , True))
		End If

		If verlag.Auslieferung <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Auslieferungsknz.", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.Auslieferung, , , True))
		End If

		If verlag.Auslieferung_BS <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Auslieferungsknz.", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.Auslieferung_BS, , , True))
		End If

		' DatenVorhanden is always True at this point because of the early exit, so the legal note
		' is always appended in italics, even when its text is empty.
		If verlag.DatenVorhanden Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Hinweis", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(verlag.RechtlicherHinweis, , , True, FontStyle.Italic))
		End If

		verlag = Nothing
	End Sub

	''' <summary>
	''' Follows the same caption and value pattern for the contact address, but AdresseAnbieter must
	''' be set because its DatenVorhanden is read without a Nothing check. The heading depends on
	''' which of the two GUID properties is non-empty; when both are empty, only the spacer is
	''' added. The numeric KdNummer and KdGruppe fields are shown only when they are non-zero,
	''' converted with CStr.
	''' </summary>
	Private Sub showAnbieterData(ByVal artikel As clsBaseArtikel, Optional mitUeberschrift As Boolean = True)
		Dim hinweiseString As String = ""

		If artikel.AdresseAnbieter.DatenVorhanden = False Then
			' This spacer uses the default flags, so unlike the value boxes below it is not
			' created with autoheight.
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox("", False))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Keine Anbieterdaten vorhanden", FlowPanel_Detaill.Width - 30, ContentAlignment.MiddleCenter, DetailColor.Hervorgehoben))
			Exit Sub
		End If

		Dim anbieterAdresse As clsAnbieterAdresse = artikel.AdresseAnbieter

		If mitUeberschrift Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox("", False))
			If artikel.BELLETRA_AngebotsGUID <> "" Then
				Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Kontaktdaten des Anbieters", FlowPanel_Detaill.Width - 30, ContentAlignment.MiddleCenter, DetailColor.Hervorgehoben))
			ElseIf artikel.BELLETRA_GesuchsGUID <> "" Then
				Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Kontaktdaten des Suchenden", FlowPanel_Detaill.Width - 30, ContentAlignment.MiddleCenter, DetailColor.Hervorgehoben))
			End If
		End If

		If anbieterAdresse.AnbieterGUID <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Anbieter-GUID", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(anbieterAdresse.AnbieterGUID, , , True))
		End If

		If anbieterAdresse.KdNummer <> 0 Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("KundenNr", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(CStr(anbieterAdresse.KdNummer), , , True))
		End If

		If anbieterAdresse.KdGruppe <> 0 Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Kundengruppe", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(CStr(anbieterAdresse.KdGruppe), , , True))
		End If

		If anbieterAdresse.Name1 <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Name 1", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(anbieterAdresse.Name1, , , True))
		End If

		If anbieterAdresse.Name2 <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Name 2", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(anbieterAdresse.Name2, , , True))
		End If

		If anbieterAdresse.Name3 <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Name 3", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(anbieterAdresse.Name3, , , True))
		End If

		If anbieterAdresse.Strasse <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Strasse", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(anbieterAdresse.Strasse, , , True))
		End If

		If anbieterAdresse.PLZ <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("PLZ", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(anbieterAdresse.PLZ, , , True))
		End If

		If anbieterAdresse.Ort <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Ort", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(anbieterAdresse.Ort, , , True))
		End If

		If anbieterAdresse.Telefon <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Telefon", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(anbieterAdresse.Telefon, , , True))
		End If

		If anbieterAdresse.Email <> "" Then
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Email", , , DetailColor.Hervorgehoben))
			Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(anbieterAdresse.Email, True, "EMAIL", True))
		End If

		anbieterAdresse = Nothing
	End Sub

	''' <summary>
	''' Joins all notes that are not Nothing, with a blank line after every entry except the last
	''' index. For example, ["A","B"] gives "A", CrLf, CrLf, "B", while ["A", Nothing] leaves "A"
	''' followed by the separator. The caption and box are added only when the result is non-empty.
	''' </summary>
	Private Sub insertHinweise(ByRef aArtikel As clsBaseArtikel)
		If aArtikel.Hinweise IsNot Nothing AndAlso aArtikel.Hinweise.Count > 0 Then
			Dim hinweise As String = ""

			For i As Integer = 0 To aArtikel.Hinweise.Count - 1
				If aArtikel.Hinweise(i) IsNot Nothing Then
					If i < aArtikel.Hinweise.Count - 1 Then
						hinweise &= aArtikel.Hinweise(i).ToString() & vbCrLf & vbCrLf
					Else
						hinweise &= aArtikel.Hinweise(i).ToString()
					End If
				End If
			Next

			If hinweise <> "" Then
				Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillLable("Hinweise", , , DetailColor.Hervorgehoben))
				Me.FlowPanel_Detaill.Controls.Add(Me.getDetaillTextBox(hinweise, , , , FontStyle.Bold))
			End If
		End If

	End Sub

	''' <summary>
	''' Builds a 350 by 2 disabled text box with a 3D border, which draws as a horizontal separator
	''' line.
	''' </summary>
	Private Function getTrennleiste() As TextBox
		Dim trenner As New TextBox
		trenner.Size = New Size(350, 2)
		trenner.Enabled = False
		trenner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Return trenner
	End Function

	''' <summary>
	''' Builds a caption label in Arial 9, or in the configured detail font when a debugger is
	''' attached. It is 15 pixels high for small boxes and 20 otherwise. Hervorgehoben gives
	''' RGB(218,230,208), FlowPanelFarbe copies the panel background, and any other value keeps the
	''' default colour. A zero margin keeps the rows tight.
	''' </summary>
	Private Function getDetaillLable(ByVal strText As String, Optional ByVal width As Integer = 120, Optional ByVal textAlign As ContentAlignment = ContentAlignment.MiddleLeft, Optional ByVal bgcolor As DetailColor = DetailColor.Hervorgehoben, Optional ByVal isSmallBox As Boolean = False) As Label
		Dim lbl As New Label
		lbl.Text = strText
		lbl.Font = New Font("Arial", 9)
		If Debugger.IsAttached Then
			lbl.Font = ObjectHandler.Grunddaten.Allgemein.getFontDetail(FontStyle.Regular)
		End If

		If isSmallBox Then
			lbl.Size = New Size(width, 15)
		Else
			lbl.Size = New Size(width, 20)
		End If

		If bgcolor = DetailColor.Hervorgehoben Then
			lbl.BackColor = Color.FromArgb(218, 230, 208)
		ElseIf bgcolor = DetailColor.FlowPanelFarbe Then
			lbl.BackColor = FlowPanel_Detaill.BackColor
		End If

		lbl.TextAlign = textAlign
		lbl.Margin = New Padding(0)
		Return lbl
	End Function

	''' <summary>
	''' The width of panel width minus 165 matches the value text boxes, so pictures line up in the
	''' same column.
	''' </summary>
	Private Function getDetaillPicture(ByVal pic As Image) As PictureBox
		Dim picBox As New PictureBox
		picBox.Height = 14
		picBox.Width = FlowPanel_Detaill.Width - 165
		picBox.SizeMode = PictureBoxSizeMode.Normal
		picBox.Padding = New Padding(0)
		picBox.Image = pic
		Return picBox
	End Function

	''' <summary>
	''' Builds a multiline, read-only value box with shortcuts disabled. All boxes share the same
	''' colour, the same borderless style and the same four event handlers.
	''' </summary>
	Private Function getDetaillTextBox(ByVal strText As String, Optional ByVal withEvent As Boolean = False, Optional ByVal ControlName As String = "", Optional ByVal autoheight As Boolean = False, Optional ByVal StyleOfFont As FontStyle = FontStyle.Regular, Optional ByVal wordwrap As Boolean = True, Optional ByVal isLongText As Boolean = False, Optional ByVal isSmallBox As Boolean = False) As TextBox
		Dim txt As New Quatero.Controls.EvrovanTextBox
		txt.Multiline = True
		txt.WordWrap = True
		txt.ScrollBars = ScrollBars.None
		txt.ShortcutsEnabled = False
		txt.ReadOnly = True

		' The wrap width works out to 5/33 of the column width. With a panel width of 495 the
		' column is 330 pixels, and 330 × 0.1515… gives 50 characters per line. Text is assigned
		' only inside this branch.
		If wordwrap Then
			txt.Text = objStrings.WordWrap(strText, CInt(0.15151515151515152 * (FlowPanel_Detaill.Width - 165)))
		End If

		txt.Font = New Font("Arial", 9, StyleOfFont)
		' This assignment replaces the Arial font set on the previous line, so the configured
		' detail font in the requested style is the one that takes effect.
		txt.Font = ObjectHandler.Grunddaten.Allgemein.getFontDetail(StyleOfFont)

		If isSmallBox Then
			txt.Size = New Size(FlowPanel_Detaill.Width - 165, 15)
		Else
			txt.Size = New Size(FlowPanel_Detaill.Width - 165, calculateHeight(txt, isLongText))
		End If

		txt.BackColor = Color.FromArgb(237, 240, 224)
		txt.BorderStyle = System.Windows.Forms.BorderStyle.None
		' An empty ContextMenu replaces the text box's built-in edit menu, so right-clicking shows
		' no cut, copy or paste menu.
		txt.ContextMenu = New ContextMenu()
		txt.Margin = New Padding(0)

		AddHandler txt.MouseDown, AddressOf PopUpFromObject
		AddHandler txt.KeyUp, AddressOf txtKeyUp
		AddHandler txt.KeyDown, AddressOf txtKeyDown
		AddHandler txt.MouseWheel, AddressOf txtScroll

		' The box is made clickable only when withEvent is set, ControlName is non-empty and the
		' final text is 50 characters or fewer. In that case it gets the control name, dark blue
		' text, a hand cursor and the setFilterFromObject click handler.
		If withEvent AndAlso (Not (ControlName = String.Empty) And txt.Text.Length <= 50) Then
			txt.Name = ControlName
			txt.ForeColor = Color.DarkBlue
			txt.Cursor = Cursors.Hand
			AddHandler txt.MouseClick, AddressOf setFilterFromObject
		End If

		Return txt
	End Function

#End Region

End Class
