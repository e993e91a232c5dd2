' Draws a row of weekday header buttons above a DataGridView, each sized to span the grid columns
' of its day, and reports clicks on them as a date. Refresh first fits the control's width and
' left edge to the grid's data area, then PaintControl hides every button and lays out the first
' SkalaTage of them again. Layout and captions read ReferedDataGridView, SkalaTage and Woche, and
' a click calls DayOnClick.
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls.UtilControls

Public Class ctlWochenSkala
	Private m_DataGridView As DataGridView
	''' <summary>
	''' The enum value is used as a count of day buttons: PaintControl loops from 1 to it and
	''' divides the grid columns by it.
	''' </summary>
	Private m_SkalaTage As ctlWochenSkalaTage = ctlWochenSkalaTage.MontagBisFreitrag
	Private m_Font As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Pixel)
	Private m_Woche As Date = Date.MinValue
	Private m_DayOnClick As tpKalenderWocheDayOnClick

#Region "Overrides"
	Protected Overrides Sub OnCreateControl()
		If Not Me.DesignMode Then Me.DoubleBuffered = True
	End Sub

	Private Sub ctlWochenSkala_Load(sender As Object, e As EventArgs) Handles Me.Load
		PaintControl()
	End Sub

	Private Sub ctlWochenSkala_Resize(sender As Object, e As EventArgs) Handles Me.Resize
		PaintControl()
	End Sub

	Private Sub PaintControl()
		Dim rec As Rectangle
		Dim SkalenMitte As Integer
		Dim Woche As Integer
		Dim Tag As Integer
		Dim Spalte As Integer
		Dim DatagridBreite As Integer
		Dim SkalenStart As Integer

		Dim Skala As New StringFormat()

		Skala.Alignment = StringAlignment.Center
		Skala.LineAlignment = StringAlignment.Center


		Woche = 0
		DatagridBreite = 0
		SkalenStart = 0

		' All buttons are hidden first, so buttons beyond the current day count stay hidden after
		' the loop.
		SetButtonVisible(False)

		If m_DataGridView IsNot Nothing Then
			' Columns per day: the Integer assignment rounds the quotient, so 14 columns over 7
			' days give 2, and 15 over 7 also give 2, leaving the last column without a button.
			SkalenMitte = m_DataGridView.Columns.Count / m_SkalaTage
			' Vorgabe des Tagvektors
			For Tag = 1 To m_SkalaTage
				' Wochen der Skala ermitteln
				For Spalte = 0 To SkalenMitte - 1
					' Ist der erste Tag grösser als die Wochen in der Anzeige, wird die weitere Berechnung übersprungen
					Try
						' Woche is a running column index that keeps counting across days, so day
						' 2 starts at column SkalenMitte; indexes past the last column add
						' nothing.
						If Woche <= m_DataGridView.ColumnCount - 1 Then ' -1 da die Spalte mit 0 beginnt
							' Breite der jew. Wochnspalte addieren
							DatagridBreite += m_DataGridView.Columns(Woche).Width
						End If
					Catch ex As ArgumentOutOfRangeException
						Debug.Print("#ctlWochenSkala:OnPaint():Falsche Skala")
					End Try
					Woche += 1
				Next
				' Fallunterscheidungn wenn ReferedDataGridView.Column ungültig sind
				If DatagridBreite = 0 Then DatagridBreite = (Me.Width / m_SkalaTage) - 1

				' When no column width was added, the button falls back to an equal share of the
				' control width; a width of 701 and 7 days gives 99.
				Dim b As Button

				' GetButton maps 1 to Monday through 7 to Sunday and returns Nothing otherwise, so
				' the day count has to stay within 1 to 7.
				b = GetButton(Tag)
				' Berechnung eines Rechtecks aus der Ferned DatagridView Column und der Skala Tage
				rec = New Rectangle(SkalenStart, 0, DatagridBreite, Me.Height - 1)
				b.Left = SkalenStart
				b.Top = 0
				b.Width = DatagridBreite
				b.Height = Me.Height - 1
				b.TextAlign = ContentAlignment.MiddleCenter
				' Die Überschriften eintragen
				b.Text = GetDayString(Tag)
				b.Visible = True
				' Buttons sit edge to edge: the next one starts where this one ends, and the width
				' sum is reset for the next day.
				SkalenStart += DatagridBreite
				DatagridBreite = 0
			Next
		End If
	End Sub
#End Region

	Private Sub btnTag_Click(sender As Object, e As EventArgs) Handles btnDienstag.Click, btnDonnerstag.Click, btnFreitag.Click, btnMittwoch.Click, btnMontag.Click, btnSamstag.Click, btnSonntag.Click
		Dim day As Integer
		' The button's Name, not its text, decides the day number; the date is then m_Woche
		' shifted by the gap between that number and the helper's weekday number for m_Woche.
		Select Case DirectCast(sender, Button).Name
			Case "btnMontag"
				day = 1
			Case "btnDienstag"
				day = 2
			Case "btnMittwoch"
				day = 3
			Case "btnDonnerstag"
				day = 4
			Case "btnFreitag"
				day = 5
			Case "btnSamstag"
				day = 6
			Case "btnSonntag"
				day = 7
		End Select
		' Selektierten Tag ermitteln
		Dim selectedDay As Date = m_Woche.AddDays(day - UtilDate.GetDayOfWeekSondaySeven(m_Woche))
		' Event auslösen
		m_DayOnClick.Invoke(selectedDay)
	End Sub

#Region "Interface"
	Public Overrides Sub Refresh()
		If m_DataGridView IsNot Nothing Then
			' Leaving out the row headers and a visible vertical scrollbar, and starting after the
			' row headers, keeps the buttons over the data columns only.
			Me.Width = m_DataGridView.Width - GetVScrollbarWidth() - m_DataGridView.RowHeadersWidth
			Me.Location = New Point(m_DataGridView.Location.X + m_DataGridView.RowHeadersWidth, Me.Location.Y)
			PaintControl()
		End If
		MyBase.Refresh()
	End Sub

	Public Sub SetButtonVisible(ByVal Visible As Boolean)
		' Each change runs through Invoke on the button's own thread; buttons without a handle yet
		' are skipped, since Invoke needs one.
		If btnMontag.IsHandleCreated Then btnMontag.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 1, Visible)
		If btnDienstag.IsHandleCreated Then btnDienstag.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 2, Visible)
		If btnMittwoch.IsHandleCreated Then btnMittwoch.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 3, Visible)
		If btnDonnerstag.IsHandleCreated Then btnDonnerstag.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 4, Visible)
		If btnFreitag.IsHandleCreated Then btnFreitag.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 5, Visible)
		If btnSamstag.IsHandleCreated Then btnSamstag.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 6, Visible)
		If btnSonntag.IsHandleCreated Then btnSonntag.Invoke(New DelSetDayButtonVisible(AddressOf SetDayButtonVisible), 7, Visible)
	End Sub
	Private Delegate Sub DelSetDayButtonVisible(ByVal nDay As Integer, ByVal nVisible As Boolean)
	Private Sub SetDayButtonVisible(ByVal nDay As Integer, ByVal nVisible As Boolean)
		Dim b As Button

		b = GetButton(nDay)

		b.Visible = nVisible
	End Sub
	Public Function GetButton(ByVal day As Integer) As Button
		Select Case day
			Case 1
				Return btnMontag
			Case 2
				Return btnDienstag
			Case 3
				Return btnMittwoch
			Case 4
				Return btnDonnerstag
			Case 5
				Return btnFreitag
			Case 6
				Return btnSamstag
			Case 7
				Return btnSonntag
		End Select
		Return Nothing
	End Function

	Private Function GetDayString(ByVal day As Byte) As String
		Select Case day
			Case 1
				Return "Montag" & GetTag(day)
			Case 2
				Return "Dienstag" & GetTag(day)
			Case 3
				Return "Mittwoch" & GetTag(day)
			Case 4
				Return "Donnerstag" & GetTag(day)
			Case 5
				Return "Freitag" & GetTag(day)
			Case 6
				Return "Samstag" & GetTag(day)
			Case 7
				Return "Sonntag" & GetTag(day)
			Case Else
				Debug.Print("#ctlWochenSkala:GetDayName:FalscherWert" & day)
				Return "Error"
		End Select
	End Function

	Private Function GetTag(ByVal day As Byte) As String

		If m_Woche <> Date.MinValue Then
			' Counts from m_Woche's DayOfWeek, where Sunday is 0: if m_Woche is a Wednesday, day 1
			' adds -2 days and shows the Monday's day of month.
			Return " " & m_Woche.AddDays(day - m_Woche.DayOfWeek).Day & "."
		Else
			Return ""
		End If
	End Function

	Private Function GetVScrollbarWidth() As Integer
		Dim myVScr As VScrollBar = GetDataGridViewVScrollbar(m_DataGridView)
		If myVScr IsNot Nothing Then
			' A hidden scrollbar counts as zero width, as does a grid where none is found.
			If myVScr.Visible Then Return myVScr.Width
		End If
		Return 0
	End Function
#End Region

#Region "Eigenschaften"
	Public Property ReferedDataGridView As DataGridView
		Get
			Return m_DataGridView
		End Get
		Set(value As DataGridView)
			m_DataGridView = value
		End Set
	End Property
	Public Property SkalaTage As ctlWochenSkalaTage
		Get
			Return m_SkalaTage
		End Get
		Set(value As ctlWochenSkalaTage)
			m_SkalaTage = value
		End Set
	End Property
	Public Property TitelFont As Font
		Get
			Return m_Font
		End Get
		Set(value As Font)
			m_Font = value
		End Set
	End Property

	Public Property Woche As Date
		Get
			Return m_Woche
		End Get
		Set(Value As Date)
			m_Woche = Value
		End Set
	End Property

	Public Property DayOnClick As tpKalenderWocheDayOnClick
		Get
			Return m_DayOnClick
		End Get
		Set(Value As tpKalenderWocheDayOnClick)
			m_DayOnClick = Value
		End Set
	End Property
#End Region

End Class
