''' <summary>
''' A header bar of day buttons that lines up above a DataGridView. Load, Resize and Refresh each
''' call PaintControl, which gives each of the first SkalaTage buttons the combined width of its
''' share of grid columns and labels it with a weekday name and, once Woche is set, the day of the
''' month. Refresh first resizes the bar to the grid's client width and moves it past the row
''' headers. Clicking a button works out that day's date from Woche and passes it to the DayOnClick
''' delegate. The property setters only store their values, so changes show after the next Refresh
''' or resize.
''' </summary>
Public Class ctlWochenSkala
    Private m_DataGridView As DataGridView
    Private m_SkalaTage As ctlWochenSkalaTage = ctlWochenSkalaTage.MontagBisFreitrag
    Private m_Font As Drawing.Font = New Drawing.Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Pixel)
    ''' <summary>
    ''' DateTime.MinValue is the same as Nothing for a Date, so until Woche is set GetTag returns an
    ''' empty string and the buttons show names without day numbers.
    ''' </summary>
    Private m_Woche As DateTime = DateTime.MinValue
    ''' <summary>
    ''' Must be assigned before any button is clicked, because btnTag_Click invokes it without
    ''' checking it.
    ''' </summary>
    Private m_DayOnClick As tpKalenderWocheDayOnClick

    Private Sub ctlWochenSkala_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintControl()
    End Sub

    Private Sub ctlWochenSkala_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        PaintControl()
    End Sub

    Private Sub PaintControl()
        Dim myStringFormat As New System.Drawing.StringFormat
        myStringFormat.Alignment = StringAlignment.Center
        myStringFormat.LineAlignment = StringAlignment.Center
        Dim nShowDays As Integer
        Dim iTag As Integer
        Dim iSpalte As Integer
        Dim iSpalteSum As Integer = 0
        Dim ButtonWidth As Integer = 0
        Dim ButtonLeft As Integer = 0
        Dim button As Button
        ' Every button is hidden first, so only the first SkalaTage buttons reappear and any other
        ' buttons stay hidden.
        SetButtonVisible(False)
        If Not m_DataGridView Is Nothing Then
            ' Columns are shared evenly among the days: 14 columns over 7 days gives 2 per button.
            ' CInt rounds a fractional result, so 14 columns over 5 days gives 3.
            nShowDays = CInt(m_DataGridView.Columns.Count / CInt(m_SkalaTage))
            For iTag = 1 To CInt(m_SkalaTage)
                For iSpalte = 0 To nShowDays - 1
                    Try
                        ' The running column index carries over from one day to the next; once it
                        ' passes the last column, the remaining days add no width.
                        If iSpalteSum <= m_DataGridView.ColumnCount - 1 Then
                            ButtonWidth = ButtonWidth + m_DataGridView.Columns.Item(iSpalteSum).Width
                        End If
                    Catch exc As ArgumentOutOfRangeException
                        Debug.Print("#ctlWochenSkala:OnPaint():Falsche Skala")
                    End Try
                    iSpalteSum = iSpalteSum + 1
                Next

                ' A day with no columns left falls back to an even share of the control, for
                ' example 700 pixels and 7 days give 99 pixels.
                If ButtonWidth = 0 Then
                    ButtonWidth = CInt(Me.Width / CInt(m_SkalaTage) - 1)
                End If
                button = GetButton(iTag)
                Dim rect As New Rectangle(ButtonLeft, 0, ButtonWidth, Me.Height - 1)
                button.Left = ButtonLeft
                button.Top = 0
                button.Width = ButtonWidth
                button.Height = Me.Height - 1
                button.Visible = True
                button.TextAlign = ContentAlignment.MiddleCenter
                button.Text = GetDayString(iTag)
                ' The buttons sit edge to edge, each starting where the one before ended; the
                ' width is reset for the next day.
                ButtonLeft = ButtonLeft + ButtonWidth
                ButtonWidth = 0
            Next
        End If
    End Sub

    Private Sub btnTag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMontag.Click, btnDienstag.Click, btnMittwoch.Click, _
                                                                                         btnDonnerstag.Click, btnFreitag.Click, btnSamstag.Click, btnSonntag.Click
        Dim DayOfWeek As Integer
        Dim buttonClicked As Button
        buttonClicked = CType(sender, Button)
        ' Buttons are numbered from Monday = 1 to Sunday = 7, the same numbering as GetButton and
        ' GetDayString.
        Select Case buttonClicked.Name
            Case "btnMontag"
                DayOfWeek = 1
            Case "btnDienstag"
                DayOfWeek = 2
            Case "btnMittwoch"
                DayOfWeek = 3
            Case "btnDonnerstag"
                DayOfWeek = 4
            Case "btnFreitag"
                DayOfWeek = 5
            Case "btnSamstag"
                DayOfWeek = 6
            Case "btnSonntag"
                DayOfWeek = 7
        End Select

        Dim DayClicked As DateTime
        ' Montag-1, Dienstag-1
        ' So-Mo, Di-Di
        DayClicked = m_Woche.AddDays(DayOfWeek - Basis.Datentypen.UtilDate.GetDayOfWeekSondaySeven(m_Woche))

        m_DayOnClick.Invoke(DayClicked)
    End Sub

    Public Overrides Sub Refresh()
        If Not m_DataGridView Is Nothing Then
            ' The bar covers only the data columns: an 800-pixel grid with 40-pixel row headers
            ' and a visible 17-pixel scrollbar gives a width of 743.
            Me.Width = m_DataGridView.Width - GetVScrollbarWidth() - m_DataGridView.RowHeadersWidth
            ' Only X is aligned to the grid; the vertical position stays where the layout put it.
            Me.Location = New Point(m_DataGridView.Location.X + m_DataGridView.RowHeadersWidth, Me.Location.Y)
            PaintControl()
        End If
        MyBase.Refresh()
    End Sub

    Public Sub SetButtonVisible(ByVal Visible As Boolean)
        btnMontag.Visible = Visible
        btnDienstag.Visible = Visible
        btnMittwoch.Visible = Visible
        btnDonnerstag.Visible = Visible
        btnFreitag.Visible = Visible
        btnSamstag.Visible = Visible
        btnSonntag.Visible = Visible
    End Sub

    ''' <summary>
    ''' Valid days are 1 to 7; PaintControl would fail on a Nothing result if SkalaTage ever
    ''' exceeded 7.
    ''' </summary>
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
            Case Else
                Return Nothing 'ERROR
        End Select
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
                Debug.Print("#ctlWochenSkala:GetDayName:FalscherWert" & CStr(day))
                Return "Error"
        End Select
    End Function

    Private Function GetTag(ByVal day As Byte) As String
        If m_Woche <> Nothing Then
            ' Uses .NET's DayOfWeek, where Sunday is 0 and Monday is 1. For a Wednesday week date,
            ' day 1 is AddDays(1 - 3), the Monday two days earlier; for a Sunday, day 1 is the
            ' following Monday.
            Return " " & CStr(m_Woche.AddDays(day - m_Woche.DayOfWeek).Day) & "."
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' A hidden scrollbar counts as zero, so the bar widens again when the grid no longer needs to
    ''' scroll.
    ''' </summary>
    Private Function GetVScrollbarWidth() As Integer
        Dim vscrollbar As VScrollBar
        vscrollbar = UtilControls.GetDataGridViewVScrollbar(m_DataGridView)
        If Not vscrollbar Is Nothing AndAlso vscrollbar.Visible = True Then
            Return vscrollbar.Width
        Else
            Return 0
        End If
    End Function

    Public Property ReferedDataGridView() As DataGridView
        Get
            Return m_DataGridView
        End Get
        Set(ByVal value As DataGridView)
            m_DataGridView = value
        End Set
    End Property

    Public Property SkalaTage() As ctlWochenSkalaTage
        Get
            Return m_SkalaTage
        End Get
        Set(ByVal value As ctlWochenSkalaTage)
            m_SkalaTage = value
        End Set
    End Property

    Public Property TitelFont() As Drawing.Font
        Get
            Return m_Font
        End Get
        Set(ByVal value As Drawing.Font)
            m_Font = value
        End Set
    End Property

    Public Property Woche() As Date
        Get
            Return m_Woche
        End Get
        Set(ByVal value As Date)
            m_Woche = value
        End Set
    End Property

    Public Property DayOnClick() As tpKalenderWocheDayOnClick
        Get
            Return m_DayOnClick
        End Get
        Set(ByVal value As tpKalenderWocheDayOnClick)
            m_DayOnClick = value
        End Set
    End Property
End Class
