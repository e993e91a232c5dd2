' Keeps a keyed collection of variables, each a VariablenListViewItem with display text, value and
' placeholder strings, and offers them as an autocomplete popup for the attached rich text
' control. The SetVariable overloads fill objColItems. Key handlers on evrovanParentRTFControl
' refilter the popup list from the word before the caret on each key press, and PreviewKeyDown
' drives selection and insertion. PreviewKeyDown sets blnSetHandled, which the KeyDown and
' KeyPress handlers that follow for the same key read to swallow it. evrovanParentRTFControl must
' be assigned before any of this runs, since every handler and insertion works on it.
Option Compare Text
Option Strict On

Partial Public Class IntellisenseListBox
    Inherits clsVariablenTreeView
    Implements Generic.IEnumerable(Of IntellisenseListBox.VariablenListViewItem)
    Implements Generic.IEnumerator(Of IntellisenseListBox.VariablenListViewItem)
#Region "Eigenschaften"
    ''' <summary>
    ''' WithEvents makes assigning this field attach the LostFocus, PreviewKeyDown, KeyDown and
    ''' KeyPress handlers below to the new control.
    ''' </summary>
    Private WithEvents objParentRTFControl As evrovanPlatzhalterRTFTextBox
    Public Property evrovanParentRTFControl() As evrovanPlatzhalterRTFTextBox
        Get
            Return objParentRTFControl
        End Get
        Set(ByVal Value As evrovanPlatzhalterRTFTextBox)
            objParentRTFControl = Value
            ' The popup form gets the same control, so its double-click insertion targets the text
            ' being edited.
            objFrmListBox.ParentRTFControl = Value
        End Set
    End Property
    ''' <summary>
    ''' Items are keyed "$" &amp; AnzeigeText. A VB Collection is 1-based, which FillListBox and the
    ''' enumerator rely on.
    ''' </summary>
    Private objColItems As New Collection
    Private objListBox As System.Windows.Forms.ListBox
    Private objFrmListBox As frmShowIntellisenseListBox = New frmShowIntellisenseListBox()
    ''' <summary>
    ''' Set in PreviewKeyDown and read by KeyDown and KeyPress for the same key, so a key consumed
    ''' by the popup does not reach the text.
    ''' </summary>
    Private blnSetHandled As Boolean = False
    ''' <summary>
    ''' Cleared by F4 so the next insertion goes in at the caret instead of replacing the word
    ''' before it; InsertPlatzhalter sets it back.
    ''' </summary>
    Private blnReplacePlatzhalterWord As Boolean = True
    ''' <summary>
    ''' True while ShowListBox moves focus, so the LostFocus handler does not hide the popup that is
    ''' being shown.
    ''' </summary>
    Private blnIgnoreLostFocus As Boolean = False
    Private blnDirty As Boolean
    Private objTimer As System.Windows.Forms.Timer

    Public Overrides Sub SetVariable(ByVal AnzeigeText As String, ByVal Wert As String, ByVal FürTextWählbar As Boolean)
        ' The default placeholder is the display text in square brackets, e.g. "Kunde" gives
        ' "[Kunde]".
        SetVariable(AnzeigeText, Wert, "[" & AnzeigeText & "]", FürTextWählbar, False)

    End Sub

    Public Overrides Sub SetVariable(ByVal AnzeigeText As String, ByVal Wert As String, ByVal Platzhalter As String, ByVal FürTextWählbar As Boolean, ByVal FürDateiname As Boolean)
        ' With Resume Next, a runtime error in Remove or Add is skipped and the method returns
        ' without raising it.
        On Error Resume Next
        ' The same key is used in Contains, Remove and Add, so setting a name again replaces the
        ' old entry; the new one goes to the end of the collection and so to the end of the popup
        ' list.
        If objColItems.Contains("$" & AnzeigeText) Then
            objColItems.Remove("$" & AnzeigeText)
        End If

        ' An empty Platzhalter falls back to "[" & AnzeigeText & "]"; AnzeigeText becomes the
        ' item's text.
        objColItems.Add(New VariablenListViewItem(AnzeigeText, Wert, CStr(IIf(Platzhalter = "", "[" & AnzeigeText & "]", Platzhalter)), FürTextWählbar, FürDateiname), "$" & AnzeigeText, Nothing, Nothing)
        On Error GoTo 0
    End Sub
    Public Overrides Sub SetVariable(ByVal AnzeigeText As String, ByVal Wert As String, _
    ByVal Platzhalter As String, ByVal INLLAnzeigen As Boolean, ByVal FürTextWählbar As Boolean, ByVal FürDateiname As Boolean)
        On Error Resume Next
        If objColItems.Contains("$" & AnzeigeText) Then
            objColItems.Remove("$" & AnzeigeText)
        End If

        objColItems.Add(New VariablenListViewItem(AnzeigeText, Wert, CStr(IIf(Platzhalter = "", "[" & AnzeigeText & "]", Platzhalter)), FürTextWählbar, FürDateiname), "$" & AnzeigeText, Nothing, Nothing)
        On Error GoTo 0
    End Sub
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Date, _
            ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        ' The date becomes two-digit day, two-digit month and four-digit year separated by dots.
        SetVariable(VariablenName, Format(Wert, "dd.MM.yyyy"), PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Double, _
            ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        ' Two decimals with thousands grouping, separators following the current culture; e.g.
        ' 1234.5 becomes 1,234.50 with English separators.
        SetVariable(VariablenName, Format(Wert, "#,##0.00"), PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Integer, _
            ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        ' Format "0" writes the integer without grouping, e.g. 12345 stays "12345".
        SetVariable(VariablenName, Format(Wert, "0"), PlatzhalterFürText, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Overloads Sub SetVariable(ByVal AnzeigeText As String, ByVal Wert As String, _
            ByVal Platzhalter As String, ByVal DefaultEingabeWert As String, _
            ByVal PlatzhalterAbschluß As String, ByVal FürTextWählbar As Boolean, ByVal FürDateiname As Boolean)
        On Error Resume Next
        If objColItems.Contains("$" & AnzeigeText) Then
            objColItems.Remove("$" & AnzeigeText)
        End If
        ' Uses the five-argument constructor, so IsPlatzhalterMitEingabe stays False for this
        ' item.
        objColItems.Add(New VariablenListViewItem(AnzeigeText, Wert, CStr(IIf(Platzhalter = "", "[" & AnzeigeText & "]", Platzhalter)), FürTextWählbar, FürDateiname), "$" & AnzeigeText, Nothing, Nothing)
        On Error GoTo 0
    End Sub

    Public Overrides Sub SetVariableMitEingabe(ByVal AnzeigeText As String, ByVal Wert As String, _
                                      ByVal Platzhalter As String, ByVal FürTextWählbar As Boolean, ByVal FürDateiname As Boolean, _
                                      ByVal DefaultEingabeWert As String, ByVal PlatzhalterAbschluß As String)
        On Error Resume Next
        If objColItems.Contains("$" & AnzeigeText) Then
            objColItems.Remove("$" & AnzeigeText)
        End If
        ' Error trapping ends before Add here, so an error while adding is raised to the caller
        ' rather than skipped.
        On Error GoTo 0
        ' The seven-argument constructor marks the item as a placeholder with input, which makes
        ' InsertPlatzhalter write an opening placeholder, the default text and a closing
        ' placeholder.
        objColItems.Add(New VariablenListViewItem(AnzeigeText, Wert, CStr(IIf(Platzhalter = "", "[" & AnzeigeText & "]", Platzhalter)), FürTextWählbar, FürDateiname, DefaultEingabeWert, PlatzhalterAbschluß), "$" & AnzeigeText, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' ListViewItem subclass carrying the placeholder data; the same instances sit in objColItems
    ''' and in the popup's ListBox.
    ''' </summary>
    Public Class VariablenListViewItem
        Inherits System.Windows.Forms.ListViewItem
        Public Property FürDateinameWählbar() As Boolean
        Public Property FürTextWählbar() As Boolean
        Public Property Platzhalter() As String
        Public Property IsPlatzhalterMitEingabe() As Boolean
        Public Property PlatzhalterDefaultWert() As String
        Public Property PlatzhalterAbschluß() As String
        Public Property Wert() As String
        ''' <summary>
        ''' Wraps ListViewItem.Text, so the prefix match in FillListBox on .Text tests the display
        ''' text.
        ''' </summary>
        Public Property AnzeigeText() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal Value As String)
                MyBase.Text = Value
            End Set
        End Property
        ''' <summary>
        ''' Short form: selectable for text, not for file names.
        ''' </summary>
        Public Sub New(ByVal AnzeigeText As String, ByVal Wert As String, ByVal Platzhalter As String)
            Me.New(AnzeigeText, Wert, Platzhalter, True, False)
        End Sub

        Public Sub New(ByVal AnzeigeText As String, ByVal Wert As String, ByVal Platzhalter As String, ByVal FürTextWählbar As Boolean, ByVal FürDateinameWählbar As Boolean)
            MyBase.New(AnzeigeText)
            Me.Wert = Wert
            Me.Platzhalter = Platzhalter
            Me.FürTextWählbar = FürTextWählbar
            Me.FürDateinameWählbar = FürDateinameWählbar
        End Sub
        Public Sub New(ByVal AnzeigeText As String, ByVal Wert As String, ByVal Platzhalter As String, _
                       ByVal FürTextWählbar As Boolean, ByVal FürDateinameWählbar As Boolean, ByVal DefaultEingabeWert As String, _
                       ByVal PlatzhalterAbschluß As String)
            MyBase.New(AnzeigeText)
            Me.Wert = Wert
            Me.Platzhalter = Platzhalter
            Me.FürTextWählbar = FürTextWählbar
            Me.FürDateinameWählbar = FürDateinameWählbar
            Me.IsPlatzhalterMitEingabe = True
            Me.PlatzhalterDefaultWert = DefaultEingabeWert
            Me.PlatzhalterAbschluß = PlatzhalterAbschluß
        End Sub
    End Class


#End Region

#Region "Interne Methoden"
    ''' <summary>
    ''' Writes the item's placeholder at the caret. Unless the caret is at the start or F4 turned
    ''' replacement off, it first deletes the partial word before the caret, found by scanning back
    ''' to a separator.
    ''' </summary>
    Private Sub InsertPlatzhalter(ByVal objH As VariablenListViewItem)
        Dim strTemp As String = ""
        Dim lngPos As Integer
        Dim lngPosOrg As Integer

        ' strTemp is the text before the caret; lngPos is the caret as a 1-based position, e.g.
        ' caret 4 gives 5.
        strTemp = Microsoft.VisualBasic.Left(objParentRTFControl.Text, objParentRTFControl.SelectionStart)
        lngPos = objParentRTFControl.SelectionStart + 1

        If lngPos = 1 Or Not blnReplacePlatzhalterWord Then
            If objH.IsPlatzhalterMitEingabe Then
                objParentRTFControl.PlatzhalterEinfügen(objH.Platzhalter)
                objParentRTFControl.TextEinfügen(objH.PlatzhalterDefaultWert)
                objParentRTFControl.PlatzhalterEinfügen(objH.PlatzhalterAbschluß)
            Else
                objParentRTFControl.PlatzhalterEinfügen(objH.Platzhalter)
            End If
        Else
            lngPosOrg = lngPos - 1
            ' Steps back from the character before the caret until it reaches one of the listed
            ' separators or position 1; e.g. "a Ku" with caret 4 stops at 2, the space. Position 1
            ' itself is not tested.
            Do While lngPosOrg > 1 AndAlso Not InStr("" & vbCrLf & vbTab & " .,;:-*+!?/\%&=#'^°|<>", Mid(strTemp, lngPosOrg, 1), vbTextCompare) > 0
                lngPosOrg -= 1
            Loop

            Dim lngPosNeu As Integer
            ' No separator was found, so the deletion starts at index 0.
            If lngPosOrg = 1 Then
                'Word wird komplett ersetzt
                objParentRTFControl.SelectionStart = lngPosOrg - 1
                objParentRTFControl.SelectionLength = lngPos
                objParentRTFControl.SelectedText = ""
                lngPosNeu = lngPosOrg - 1 + Len(objH.Platzhalter)
                objParentRTFControl.PlatzhalterEinfügen(objH.Platzhalter)
            Else
                'Word wird nach dem trenner ersetzt
                objParentRTFControl.SelectionStart = lngPosOrg
                objParentRTFControl.SelectionLength = lngPos - lngPosOrg
                objParentRTFControl.SelectedText = ""
                ' lngPosNeu is the index after the inserted placeholder, e.g. lngPosOrg 2 and
                ' "[Datum]" (7 characters) give 9; the input parts are placed from there.
                lngPosNeu = lngPosOrg + Len(objH.Platzhalter)
                objParentRTFControl.PlatzhalterEinfügen(objH.Platzhalter)
            End If
            ' Items with input get the default text and the closing placeholder right after the
            ' opening placeholder.
            If objH.IsPlatzhalterMitEingabe Then
                objParentRTFControl.SelectionStart = lngPosNeu
                objParentRTFControl.SelectionLength = 1
                'Point zur ersten Target stellen
                objParentRTFControl.TextEinfügen(objH.PlatzhalterDefaultWert)
                'Point zur zweiten Target stellen
                objParentRTFControl.SelectionStart = lngPosNeu + Len(objH.PlatzhalterDefaultWert)
                ' The default text's length shifts the closing placeholder, e.g. 9 plus the 4
                ' characters of "Text" gives 13.
                objParentRTFControl.SelectionLength = 1
                objParentRTFControl.PlatzhalterEinfügen(objH.PlatzhalterAbschluß)
            End If
        End If
        ' Restores word replacement after an F4 insertion.
        blnReplacePlatzhalterWord = True
    End Sub

    ''' <summary>
    ''' Returns the word being typed: the text from after the last separator up to the caret, the
    ''' whole text before the caret when no separator is found, or empty when the caret is at the
    ''' start.
    ''' </summary>
    Private Function GetActWord() As String
        Dim strTemp As String = ""
        Dim lngPos As Integer
        Dim lngPosOrg As Integer

        strTemp = Microsoft.VisualBasic.Left(objParentRTFControl.Text, objParentRTFControl.SelectionStart)
        lngPos = objParentRTFControl.SelectionStart + 1


        If lngPos = 1 Then
            GetActWord = ""
            Exit Function
        End If
        lngPosOrg = lngPos - 1
        ' Same backward scan as in InsertPlatzhalter; "a Ku" with caret 4 ends at 2.
        Do While lngPosOrg > 1 AndAlso Not InStr("" & vbCrLf & vbTab & " .,;:-*+!?", Mid(strTemp, lngPosOrg, 1), vbTextCompare) > 0
            lngPosOrg -= 1
        Loop

        If lngPosOrg = 1 Then
            Return Mid(strTemp, 1, lngPos)
        Else
            ' Takes the text after the separator: Mid("a Ku", 3, 3) gives "Ku", since Mid stops at
            ' the end of the string.
            Return Mid(strTemp, lngPosOrg + 1, lngPos - lngPosOrg)
        End If
    End Function


    ''' <summary>
    ''' Rebuilds the popup list from objColItems, then shows or hides the popup depending on whether
    ''' anything matched.
    ''' </summary>
    Private Sub FillListBox(ByVal AktWord As String)
        objListBox.Items.Clear()
        ' VariablenFürDateinameerzeugung comes from the base class; in that mode AktWord is not
        ' used and the list holds every item selectable for both text and file names.
        If VariablenFürDateinameerzeugung Then
            'nur variablen die für den Dateinamen erlaubt sind
            For i As Integer = 1 To objColItems.Count
                If CType(objColItems.Item(i), VariablenListViewItem).FürTextWählbar AndAlso _
                CType(objColItems.Item(i), VariablenListViewItem).FürDateinameWählbar Then
                    objListBox.Items.Add(objColItems.Item(i))
                End If
            Next
        Else
            'alle Variablen die als Text erlaubt sind
            For i As Integer = 1 To objColItems.Count
                If CType(objColItems.Item(i), VariablenListViewItem).FürTextWählbar AndAlso _
                InStr(CType(objColItems.Item(i), VariablenListViewItem).Text, AktWord, vbTextCompare) = 1 Then
                    objListBox.Items.Add(objColItems.Item(i))
                End If
            Next
        End If

        ShowListBox()
    End Sub
    Public ReadOnly Property ListBoxControl() As ListBox
        Get
            ListBoxControl = objListBox
        End Get
    End Property

    ''' <summary>
    ''' Shows the popup under the caret with the first entry selected, or hides it when the list is
    ''' empty; focus goes back to the text either way so typing continues.
    ''' </summary>
    Public Sub ShowListBox()
        If objListBox.Items.Count > 0 Then
            blnIgnoreLostFocus = True
            Dim p As System.Drawing.Point
            ' Takes the caret position in client coordinates and converts it to screen
            ' coordinates, because the popup is a separate form.
            p = objParentRTFControl.GetPositionFromCharIndex(objParentRTFControl.SelectionStart)

            p = objParentRTFControl.PointToScreen(p)
            objListBox.Font = objParentRTFControl.SelectionFont
            ' Top is one line height below the caret; Left is shifted by the font size in points.
            objFrmListBox.Top = objParentRTFControl.SelectionFont.Height + p.Y
            objFrmListBox.Left = CInt(objParentRTFControl.SelectionFont.SizeInPoints + p.X)
            ' The height fits the item count plus one row, capped at 20 rows; e.g. 3 items with
            ' ItemHeight 13 give 52, and 50 items give 260.
            objFrmListBox.Height = Math.Min(20, objListBox.Items.Count + 1) * objListBox.ItemHeight
            ' Preselects the first match so Enter inserts it right away.
            objListBox.SelectedItem = objListBox.Items(0)
            objFrmListBox.Visible = True
            ' Focus returns while blnIgnoreLostFocus is still True, so a LostFocus raised while
            ' the form appears does not hide it.
            objParentRTFControl.Focus()
            blnIgnoreLostFocus = False
        Else
            objParentRTFControl.Focus()
            objFrmListBox.Visible = False
        End If
    End Sub

    Private Sub evrovanPlatzhalterRTFTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles objParentRTFControl.LostFocus
        ' Hides the popup when the text loses focus, except while ShowListBox runs or when focus
        ' moved into the list itself, e.g. a click on an entry before a double-click.
        If blnIgnoreLostFocus Then Exit Sub
        If objFrmListBox IsNot Nothing Then
            If objFrmListBox.Visible AndAlso Not objFrmListBox.ListBox1.Focused Then objFrmListBox.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Runs before KeyDown and KeyPress for the same key. With the popup open it consumes Enter,
    ''' Escape and the navigation keys; with it closed, F4 opens the full list.
    ''' </summary>
    Private Sub RTFText_KeyPreview(ByVal Sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) _
            Handles objParentRTFControl.PreviewKeyDown
        blnSetHandled = False
        If objFrmListBox.Visible Then
            Select Case e.KeyCode
                Case Keys.Enter, Keys.Return
                    Dim objH As VariablenListViewItem
                    ' Enter inserts the selected entry and closes the popup.
                    objH = TryCast(objListBox.SelectedItem, VariablenListViewItem)
                    InsertPlatzhalter(objH)
                    blnSetHandled = True
                    objFrmListBox.Visible = False
                Case Keys.Escape
                    objFrmListBox.Visible = False
                    blnSetHandled = True
                Case Keys.Down
                    If objListBox.SelectedIndex < objListBox.Items.Count - 1 Then objListBox.SelectedItem = objListBox.Items(objListBox.SelectedIndex + 1)
                    blnSetHandled = True
                Case Keys.PageUp
                    ' A page is Height / ItemHeight rows, e.g. 130 / 13 = 10; from index 3 that
                    ' would go below 0, so the first entry is taken instead.
                    If objListBox.SelectedIndex - objListBox.Height / objListBox.ItemHeight >= 0 Then
                        objListBox.SelectedItem = objListBox.Items(CInt(objListBox.SelectedIndex - objListBox.Height / objListBox.ItemHeight))
                    Else
                        objListBox.SelectedItem = objListBox.Items(0)
                    End If

                    blnSetHandled = True
                Case Keys.PageDown
                    ' PageDown moves one page forward or stops at the last entry, e.g. index 35 of
                    ' 40 with a 10-row page selects index 39.
                    If objListBox.SelectedIndex < objListBox.Items.Count - objListBox.Height / objListBox.ItemHeight Then
                        objListBox.SelectedItem = objListBox.Items(CInt(objListBox.SelectedIndex + objListBox.Height / objListBox.ItemHeight))
                    Else
                        objListBox.SelectedItem = objListBox.Items(objListBox.Items.Count - 1)
                    End If
                    blnSetHandled = True
                Case Keys.Up
                    If objListBox.SelectedIndex > 0 Then objListBox.SelectedItem = objListBox.Items(objListBox.SelectedIndex - 1)
                    blnSetHandled = True
            End Select

        Else
            ' F4 lists every text variable regardless of the typed word and turns off word
            ' replacement, so the chosen placeholder goes in at the caret.
            If e.KeyCode = Keys.F4 Then
                blnSetHandled = True
                FillListBox("")
                ShowListBox()
                blnReplacePlatzhalterWord = False
            End If
        End If
    End Sub
    Private Sub RTFText_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
            Handles objParentRTFControl.KeyDown
        ' Swallows the key that PreviewKeyDown already handled.
        If blnSetHandled Then e.Handled = True

    End Sub
    Private Sub RTFText_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles objParentRTFControl.KeyPress
        ' Also swallows the character for that key, e.g. no line break is typed after Enter.
        If blnSetHandled Then e.Handled = True : Exit Sub
        ' Filtering runs only when the text control asks for it on key press or when this control
        ' is visible; the constructor hides it.
        If objParentRTFControl.ShowIntellisenseBoxOnKeyPress Or Me.Visible Then
            ' No filtering happens inside protected text.
            If Not objParentRTFControl.SelectionProtected Then
                blnDirty = True
                ' KeyPress comes before the character reaches the text, so the character is
                ' appended to the current word, e.g. "Ku" plus n filters on "Kun".
                FillListBox(GetActWord() & e.KeyChar)
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' objListBox is the popup form's ListBox1, so the filtering and key navigation here act on the
    ''' list the form shows.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        objFrmListBox = New frmShowIntellisenseListBox()
        objListBox = objFrmListBox.ListBox1
        Me.Visible = False
    End Sub

#Region "Implement Generic.IEnumerable for VariablenListViewItem"

    ''' <summary>
    ''' Returns this instance, so the enumeration position is intCurItem on the object itself and is
    ''' set back only by Reset.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of VariablenListViewItem) Implements System.Collections.Generic.IEnumerable(Of VariablenListViewItem).GetEnumerator
        Return Me
    End Function
    Private intCurItem As Integer = 0
    ReadOnly Property Current() As VariablenListViewItem Implements System.Collections.Generic.IEnumerator(Of VariablenListViewItem).Current
        Get
            Return CType(objColItems(intCurItem), VariablenListViewItem)
        End Get
    End Property

    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return Me
    End Function

    Private ReadOnly Property Current1() As System.Object Implements System.Collections.IEnumerator.Current
        Get
            Return objColItems.Item(intCurItem)
        End Get
    End Property

    ''' <summary>
    ''' Advances first, so Current reads positions 1 to Count of the 1-based collection; with 2
    ''' items MoveNext gives True, True, then False.
    ''' </summary>
    Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
        If intCurItem < objColItems.Count Then
            intCurItem += 1
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub Reset() Implements System.Collections.IEnumerator.Reset
        intCurItem = 0
    End Sub

#End Region

End Class
