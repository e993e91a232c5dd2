' Extends TextBox with optional formatting when focus leaves, selection of the text on entry,
' percent conversion and two change events. The event handlers set flags that LostFocus reads.
' TextChanged marks any change, and KeyPress and KeyDown mark typed edits. LostFocus formats the
' text through FormatText, raises the event for each set flag and clears it. For a percent box
' bound to a DataTable, Validating writes the typed value divided by 10000 into the first row.
' GotFocus, MouseUp and Leave share m_AlreadyFocused so that the text is selected once per visit.
Imports System
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel

Public Class EvrovanTextBox

    Inherits TextBox

    ''' <summary>
    ''' Raised from LostFocus when any TextChanged occurred since the last raise, including changes
    ''' made by code or by FormatText.
    ''' </summary>
    Public Event TextWurdeGeaendert(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised from LostFocus only when a printable key, Delete, Backspace, Ctrl+V, Ctrl+X or one of
    ''' the handled OEM keys was seen since the last raise.
    ''' </summary>
    Public Event TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As EventArgs)
    Public Event EvrovanPreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs)

    ' Properties
    Public Property EvrovanOnFocusCursorOnTextEnd As Boolean = False
    Public Property EvrovanOnFocusTextSelected As Boolean = False
    ''' <summary>
    ''' Enables the write-back in Validating and makes the key handlers also set
    ''' m_KeyPressedProzentEingabe.
    ''' </summary>
    Public Property EvrovanDataBoundProzentBox As Boolean = False
    ''' <summary>
    ''' Gates both directions of EvrovanProzentText; when False the getter returns a formatted zero
    ''' and the setter leaves Text alone.
    ''' </summary>
    Public Property EvrovanProzentAusgabeAktivieren As Boolean = False
    ''' <summary>
    ''' Read only in OnCreateControl, so a change after the control is created has no effect.
    ''' </summary>
    Public Property EvrovanWinContextMenuEnabled As Boolean = True
    Public Property EvrovanSetDefaultValue As Boolean = True

    ' Variablen
    Private m_EvrovanFormatStringProzent As String = "#,##0.00000"
    ''' <summary>
    ''' Shared by every value type in FormatText and by the EvrovanProzentText setter, so a
    ''' DateValue box uses this numeric pattern unless another one is assigned.
    ''' </summary>
    Private m_EvrovanFormatString As String = "#,##0.00"
    ''' <summary>
    ''' Off by default, which makes FormatText do nothing whatever the value type.
    ''' </summary>
    Private m_EvrovanFormatEnabled As Boolean = False
    Private m_EvrovanFormatValueTyp As EvrovanFormatValueType = EvrovanFormatValueType.DoubleValue

    ' Sonstige
    Private m_IsTextChanged As Boolean = False
    Private m_KeyPressed As Boolean = False
    ''' <summary>
    ''' Validating writes to the data source only while this is set, and it clears the flag
    ''' afterwards.
    ''' </summary>
    Private m_KeyPressedProzentEingabe As Boolean = False
    ''' <summary>
    ''' Overwritten with the current text on every LostFocus and by the EvrovanProzentText setter;
    ''' the getter never reads it.
    ''' </summary>
    Private m_EvrovanProzentText As String
    ''' <summary>
    ''' True once the text was selected in the current visit, so a later MouseUp does not select
    ''' everything again.
    ''' </summary>
    Private m_AlreadyFocused = False

    Protected Overrides Sub OnCreateControl()

        MyBase.OnCreateControl()

        ' An empty ContextMenuStrip takes the place of the system edit menu, so a right-click
        ' shows no entries.
        If EvrovanWinContextMenuEnabled = False Then
            'Contextmenu anlegen d.h. imer leere Contextmenu setzen
            Me.ContextMenuStrip = New ContextMenuStrip
        End If
    End Sub

#Region "Methods"

    Private Sub EvrovanTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave

        ' Clearing the flag lets the next visit, by keyboard or click, select the whole text
        ' again.
        If EvrovanOnFocusTextSelected Then
            m_AlreadyFocused = False
        End If

    End Sub

    Protected Overrides Sub OnPreviewKeyDown(ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs)
        MyBase.OnPreviewKeyDown(e)
        RaiseEvent EvrovanPreviewKeyDown(Me, e)
    End Sub

    Private Sub EvrovanTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

        ' Moving the caret to the end takes precedence; with both options set, GotFocus never
        ' selects, though MouseUp may still do so on a click.
        If Me.Text IsNot Nothing AndAlso EvrovanOnFocusCursorOnTextEnd = True Then
            Me.SelectionStart = Me.Text.Length
            Exit Sub
        ElseIf Me.Text IsNot Nothing AndAlso EvrovanOnFocusTextSelected = True AndAlso Control.MouseButtons = Windows.Forms.MouseButtons.None Then
            Me.SelectAll()
            m_AlreadyFocused = True
        End If

    End Sub

    Private Sub EvrovanTextBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        If Me.Text IsNot Nothing AndAlso EvrovanOnFocusTextSelected = True Then

            ' Selects only on the first mouse-up of a visit and only if no selection was dragged;
            ' later clicks place the caret normally.
            If Not m_AlreadyFocused AndAlso Me.SelectionLength = 0 Then
                m_AlreadyFocused = True
                Me.SelectAll()
            End If

        End If

    End Sub

#End Region

#Region "Ereignisse"

    Private Sub EvrovanTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Only characters 32 to 126 count as typing; Backspace (8) and other control characters
        ' are left to KeyDown.
        If Asc(e.KeyChar) >= 32 And Asc(e.KeyChar) <= 126 Then
            m_KeyPressed = True

            If EvrovanDataBoundProzentBox = True Then
                m_KeyPressedProzentEingabe = True
            End If
        End If
    End Sub

    Private Sub EvrovanTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Delete raises no KeyPress, and Ctrl+V and Ctrl+X change the text without a printable
        ' character, so they are counted here; the three OEM keys count whatever they produce.
        If e.KeyCode = Keys.OemSemicolon OrElse _
            e.KeyCode = Keys.OemQuotes OrElse _
            e.KeyCode = Keys.Oemtilde OrElse _
            e.KeyCode = Keys.Delete OrElse _
            e.KeyCode = Keys.Back OrElse _
            (e.Control = True AndAlso e.KeyCode = Keys.V) OrElse _
            (e.Control = True AndAlso e.KeyCode = Keys.X) Then

            m_KeyPressed = True

            If EvrovanDataBoundProzentBox = True Then
                m_KeyPressedProzentEingabe = True
            End If

        End If
    End Sub


    Private Sub EvrovanTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged

        ' Also fires for text set by code, so this flag alone does not mean the user edited the
        ' box.
        m_IsTextChanged = True
    End Sub

    Private Sub EvrovanTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus

        m_EvrovanProzentText = Me.Text
        ' With EvrovanSetDefaultValue False, an empty box is skipped. Otherwise a DoubleValue
        ' box turns empty text into a formatted zero.
        If EvrovanSetDefaultValue = True Or m_EvrovanProzentText <> "" Then
            ' Runs before the flag checks, so a reformat that alters the text sets
            ' m_IsTextChanged, and TextWurdeGeaendert fires even without a user edit.
            FormatText()
        End If
        If m_IsTextChanged = True Then
            RaiseEvent TextWurdeGeaendert(Me, e)
            m_IsTextChanged = False
        End If

        If m_KeyPressed = True Then
            RaiseEvent TextDurchEingabeGeaendert(Me, e)
            m_KeyPressed = False
        End If

    End Sub

    Public Sub FormatText()

        If m_EvrovanFormatEnabled = True Then
            Select Case m_EvrovanFormatValueTyp
                Case EvrovanFormatValueType.DoubleValue
                    ' Formatstring auswerten und fehlendes Format richten
                    If IsNumeric(Me.Text) = True Then
                        ' With the default pattern and an en-US culture, 1234.5 becomes 1,234.50;
                        ' text that is neither numeric nor empty is left as it is.
                        Me.Text = Format(CDbl(Me.Text), m_EvrovanFormatString)
                    End If
                    If UtilString.IsStringLeer(Me.Text) = True Then
                        Me.Text = Format(0, m_EvrovanFormatString)
                    End If
                Case EvrovanFormatValueType.DateValue
                    ' Text that IsDate rejects stays as typed.
                    If IsDate(Me.Text) = True Then
                        Me.Text = Format(CDate(Me.Text), m_EvrovanFormatString)
                    End If
                Case EvrovanFormatValueType.TimeValue
                    ' Empty text is skipped, so TimeFormat never receives an empty string.
                    If Me.Text.Length > 0 Then
                        Me.Text = TimeFormat(Me.Text)
                    End If
                Case Else
                    ' StringValue passes the text itself through Format with the format
                    ' string; a numeric text is formatted as its number, as Format does with
                    ' Visual Basic's runtime on Windows (Mono's returns the format string).
                    Me.Text = Format(If(IsNumeric(Me.Text), CObj(CDbl(Me.Text)), Me.Text), m_EvrovanFormatString)
            End Select
        End If

    End Sub

    Private Sub EvrovanTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating

        ' The flag below is cleared on every validation of a percent box, even when nothing is
        ' written.
        If EvrovanDataBoundProzentBox = True Then

            Dim oTB As TextBox = DirectCast(sender, TextBox)
            If oTB.Text IsNot Nothing AndAlso oTB.ReadOnly = False AndAlso oTB.Enabled = True Then

                If oTB.DataBindings.Count > 0 Then
                    ' Only the first binding is used, and only when it is a BindingSource over a
                    ' DataTable; any other case just prints a debug line.
                    Dim bs As BindingSource = TryCast(DirectCast(oTB.DataBindings, BindingsCollection)(0).DataSource, BindingSource)

                    If bs IsNot Nothing Then
                        Dim dt As DataTable = TryCast(bs.DataSource, DataTable)

                        If dt IsNot Nothing Then
                            If dt.Rows.Count > 0 Then

                                Try
                                    ' Commits pending edits of the BindingSource before the
                                    ' converted value is written into the row.
                                    bs.EndEdit()

                                    If UtilString.IsStringLeer(oTB.Text) = False AndAlso m_KeyPressedProzentEingabe = True Then

                                        ' Always writes row 0. The text without '%' goes through
                                        ' UtilDouble.NZ and is divided by 10000, so 250 is stored
                                        ' as 0.025.
                                        dt.Rows(0)(DirectCast(oTB.DataBindings, BindingsCollection)(0).BindingMemberInfo.BindingMember) = UtilDouble.NZ(oTB.Text.Replace("%", "")) / 10000

                                        bs.EndEdit()

                                    End If

                                    Debug.Print("EvrovanTextBox.txtProzent_Validated Neuer Wert:" & UtilString.NZ(dt.Rows(0)(DirectCast(oTB.DataBindings, BindingsCollection)(0).BindingMemberInfo.BindingMember)))
                                Catch ex As Exception
                                    Debug.Print("EvrovanTextBox.txtProzent_Validated: " & oTB.Name & " " & ex.Message)
                                End Try ' Errorhandler der über keinen Event abgefangen werden kann

                            Else
                                Debug.Print("EvrovanTextBox.txtProzent_Validated: " & oTB.Name & " DataTable enthält keine Zeilen")
                            End If

                        Else
                            Debug.Print("EvrovanTextBox.txtProzent_Validated: " & oTB.Name & " DataSource von BindingSource ist keine DataTable")
                        End If

                    Else
                        Debug.Print("EvrovanTextBox.txtProzent_Validated: " & oTB.Name & " DataSource ist kein BindingSource")
                    End If

                End If

            End If

            m_KeyPressedProzentEingabe = False
        End If

    End Sub

    ''' <summary>
    ''' Turns a short entry into HH:MM, with a comma counting as a colon: '2,3' gives '02:30', '7'
    ''' gives '07:00', '2130' gives '21:30'. Invalid input shows a message and returns '00:00',
    ''' which FormatText then puts into the box.
    ''' </summary>
    Private Function TimeFormat(ByVal str As String) As String

        Dim hStd As String = "00" 'Defaultwert für Std
        Dim hMin As String = "00" 'Defaultwert für Min

        str = str.Replace(",", ":") 'Falls mit, getrennt werden soll z.B. 2130 oder 21,30

        If str.Contains(":") Then 'Es wurde mit ":" getrennt sowas wie so 1:1 oder 15:36

            Dim strArray() As String
            strArray = str.Split(":")

            ' Both parts must be numeric and at most two characters long; ':30' fails because its
            ' empty hour part is not numeric, and parts after a second colon are ignored.
            If strArray(1).Length <= 2 And strArray(0).Length <= 2 And IsNumeric(strArray(0)) And IsNumeric(strArray(1)) Then
                'Die Elemente lagen vor dem ":" und nach dem ":"

                If strArray(0).Length = 2 Then        'wenn z.B. 21
                    hStd = strArray(0)                'Nimm es so wie es ist
                ElseIf strArray(0).Length = 1 Then   ' wenn z.B. nur 2
                    hStd = "0" & strArray(0)          ' fügt 0davor, d.h. 02
                End If

                If strArray(1).Length = 2 Then       'wenn z.B. 30
                    hMin = strArray(1)                'Nimm es so wie es kommt
                ElseIf strArray(1).Length = 1 Then  'wenn nur 3
                    ' A single minute digit counts as tens, so 1:5 becomes 01:50.
                    hMin = strArray(1) & "0"         'Fügt 0 hinter die, also 30
                End If

            Else 'Es sind Objekte verlinkt die nicht in die Zeit-Style passen

                MsgBox("Es würde keine gültige zeit eingegeben", MsgBoxStyle.OkOnly, "Hinweis")
            End If

        Else 'Keine ":" getrennt Entweder keine Ziffer dann ungültig oder 3 oder 4 Zeichen

            If str.Length <= 4 Then 'Wenn 3,4 Zeichen eingeben wird

                If str.Length = 1 Then       'Steht nur 1 Ziffer
                    hStd = "0" & str         '0 davor

                ElseIf str.Length = 2 Then   'Z.B. 21 Uhr
                    hStd = str                'Ganz normal

                ElseIf str.Length = 3 Then
                    hStd = str.Remove(2)      'Die ersten 2
                    ' The first two characters are hours and the last one is the minute tens, so
                    ' 213 becomes 21:30.
                    hMin = str.Remove(0, 2) & "0"     '& 3 (Die letzte Ziffer + 0 hintendran)
                ElseIf str.Length = 4 Then
                    hStd = str.Remove(2)      'Die ersten 2
                    hMin = str.Remove(0, 2)   'DiePassende hMin

                End If

            Else 'Es wurden mehr als bisher erlaubt ignorieren

                ' Five or more characters end here, and the result is 00:00.
                MsgBox("Es würde keine gültige zeit eingegeben", MsgBoxStyle.OkOnly, "Hinweis")
            End If

        End If

        Return hStd & ":" & hMin

    End Function

#End Region

#Region "m_EvrovanFormat"

    ''' <summary>
    ''' Selects the branch in FormatText; StringValue goes through Case Else.
    ''' </summary>
    Public Enum EvrovanFormatValueType
        DoubleValue
        StringValue
        DateValue
        TimeValue
    End Enum

#End Region

#Region "Property"

    Public Property EvrovanProzentText As String
        Get

            ' With activation on and numeric text 12.5 the result is 0.12500; in every other case
            ' it is 0.00000.
            If EvrovanProzentAusgabeAktivieren Then

                If IsNumeric(UtilString.NZ(Me.Text)) Then
                    Return Format(UtilDouble.NZ(Me.Text, 0) / 100, m_EvrovanFormatStringProzent)
                Else
                    Return Format(0, m_EvrovanFormatStringProzent)
                End If

            Else
                Return Format(0, m_EvrovanFormatStringProzent)
            End If

        End Get
        Set(ByVal value As String)

            m_EvrovanProzentText = UtilString.NZ(value)

            If IsNumeric(m_EvrovanProzentText) AndAlso EvrovanProzentAusgabeAktivieren Then
                ' The inverse of the getter: 0.125 becomes 12.5, stored back into the string
                ' field, and Text then shows 12.50 with formatting on.
                m_EvrovanProzentText = UtilDouble.NZ(m_EvrovanProzentText, 0) * 100

                If m_EvrovanFormatEnabled = True Then
                    Me.Text = Format(UtilDouble.NZ(m_EvrovanProzentText), m_EvrovanFormatString)
                Else
                    Me.Text = m_EvrovanProzentText
                End If
                Exit Property
            End If

            ' Non-numeric input shows 0 only when activation is on; otherwise Text is left as it
            ' is.
            If EvrovanProzentAusgabeAktivieren Then
                Me.Text = 0
            End If

        End Set
    End Property

    ''' <summary>
    ''' Formats at once instead of waiting for LostFocus; the TextChanged this raises still makes
    ''' TextWurdeGeaendert fire on the next LostFocus.
    ''' </summary>
    Public WriteOnly Property EvrovanText As String
        Set(ByVal value As String)
            Me.Text = value

            FormatText()

        End Set
    End Property

    Public Property EvrovanFormatString As String
        Get
            Return m_EvrovanFormatString
        End Get
        Set(ByVal value As String)
            m_EvrovanFormatString = value
        End Set
    End Property

    Public Property EvrovanFormatEnabled As Boolean
        Get
            Return m_EvrovanFormatEnabled
        End Get
        Set(ByVal value As Boolean)
            m_EvrovanFormatEnabled = value
        End Set
    End Property

    Public Property EvrovanFormatValueTyp As EvrovanFormatValueType
        Get
            Return m_EvrovanFormatValueTyp
        End Get
        Set(ByVal value As EvrovanFormatValueType)
            m_EvrovanFormatValueTyp = value
        End Set
    End Property
#End Region

End Class
