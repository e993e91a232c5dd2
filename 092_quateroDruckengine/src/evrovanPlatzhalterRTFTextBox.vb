' A rich text box for text with placeholders: each placeholder listed by the attached
' IntellisenseListBox is shaded grey and write-protected, and input between a placeholder and its
' closing marker turns yellow. Deleting at a protected placeholder removes it whole. Setting
' DatenProvider creates that list and lets the provider fill it; until then HighlightVariablen
' does nothing. DateinamenErzeugung turns the box into a single-line Courier New editor for file
' names with a folder picker. ProcessKeyEventArgs and the KeyPress handler share blnKeyHandled, so
' a key consumed in the first is not typed by the second.
Option Compare Text

Imports quatero.Basis
Imports System.Windows.Forms


Public Class evrovanPlatzhalterRTFTextBox
    Inherits RichTextBox

    ''' <summary>
    ''' Copied into the list box only when DatenProvider creates it, so DateinamenErzeugung must be
    ''' set before DatenProvider to reach the box.
    ''' </summary>
    Private blnDateinameErzeugung As Boolean = False
    Private objDatenProvider As clsBaseLLDatenProvider

#Region "IntellisenseBox"
    ''' <summary>
    ''' The list HighlightVariablen walks; while it is Nothing no highlighting happens and the key
    ''' interception for a visible list is skipped.
    ''' </summary>
    Public Property IntellisenseBox As IntellisenseListBox
#End Region

    'Variable definiert, ob eingegebener Text nur ASCII oder RTF sein soll
    Private blnAsciiMode As Boolean
    Public Property ShowIntellisenseBoxOnKeyPress As Boolean = False

    ''' <summary>
    ''' Declared Shadows, so code holding this control as a RichTextBox or Control reaches the base
    ''' Text and skips both the line-end conversion and the highlighting.
    ''' </summary>
    Public Shadows Property Text() As String
        Get
            If blnAsciiMode = True Then
                Dim strT As String = MyBase.Text
                If strT = "" Then Return strT
                ' Collapsing CR LF to LF first and then expanding every LF keeps existing pairs
                ' from doubling: a LF b and a CR LF b both come back as a CR LF b, while a lone CR
                ' stays as it is.
                strT = Replace(Replace(strT, vbCr + vbLf, vbLf), vbLf, vbCr + vbLf)
                Dim strSeq As String = ""
                For i As Integer = 0 To strT.Length - 1
                    strSeq &= Asc(strT.Substring(i, 1)) & ";"
                Next
                Debug.Print(strSeq)
                Return strT

            Else
                Return Me.Rtf
            End If

        End Get
        Set(ByVal value As String)
            ' The setter stores plain text whatever ASCIIMode says, with CR LF reduced to LF to
            ' match the getter, which expands it again; the loops below only print character codes
            ' to debug output.
            If value <> "" Then
                MyBase.Text = Replace(value, vbCr + vbLf, vbLf)
            Else
                MyBase.Text = value
            End If
            Dim strSeq As String = ""
            For i As Integer = 0 To value.Length - 1
                strSeq &= Asc(value.Substring(i, 1)) & ";"
            Next
            Debug.Print(strSeq)
            strSeq = ""
            For i As Integer = 0 To MyBase.Text.Length - 1
                strSeq &= Asc(MyBase.Text.Substring(i, 1)) & ";"
            Next
            Debug.Print(strSeq)

            'Nun Variablen highlighten
            HighlightVariablen()
        End Set
    End Property


    Property DatenProvider() As clsBaseLLDatenProvider
        Get
            Return objDatenProvider
        End Get
        Set(ByVal value As clsBaseLLDatenProvider)
            Me.objDatenProvider = value

            If IsNothing(value) Then
                IntellisenseBox = Nothing
            Else
                ' Requires a Parent, which shows a wait cursor while the provider fills the list.
                ' The list is built only when none exists, so a later provider reuses the list the
                ' first one filled.
                Me.Parent.Cursor = Cursors.WaitCursor

                If Me.IntellisenseBox Is Nothing Then
                    Me.IntellisenseBox = New IntellisenseListBox()
                    IntellisenseBox.evrovanParentRTFControl = Me
                    Me.IntellisenseBox.VariablenFürDateinameerzeugung = Me.blnDateinameErzeugung
                    objDatenProvider.DruckVariablenDefinieren(IntellisenseBox, True)
                End If

                'Nun Variablen highlighten
                HighlightVariablen()
                Me.Parent.Cursor = Cursors.Default
            End If

        End Set
    End Property

    Property ASCIIMode() As Boolean
        Get
            Return blnAsciiMode

        End Get
        Set(ByVal value As Boolean)
            blnAsciiMode = value
        End Set
    End Property

    Property DateinamenErzeugung() As Boolean
        Get
            Return blnDateinameErzeugung
        End Get
        Set(ByVal value As Boolean)
            blnDateinameErzeugung = value
            ' SelectAll with SelectionFont reformats the text already present, and Font covers
            ' text typed later. The whole text is left selected. Clearing the flag restores
            ' neither font, multiline nor ASCII mode.
            If value = True Then
                ASCIIMode = True
                Me.Multiline = False
                Me.SelectAll()
                Me.SelectionFont = New System.Drawing.Font("Courier New", 8)
                Me.Font = New System.Drawing.Font("Courier New", 8)

            End If
        End Set
    End Property

#Region "Intellisense"
    Public Property Variablen As clsVariablenTreeView
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' The placeholder is shaded and protected in a throwaway box so its RTF carries that
    ''' formatting, then inserted at the caret with zero selection length, so nothing is
    ''' overwritten; with the caret at 5 and placeholder [Name], the caret ends at 11.
    ''' </summary>
    Public Sub PlatzhalterEinfügen(ByVal strPH As String)
        Dim lngPos As Integer = Me.SelectionStart
        Dim rtfTemp As New evrovanPlatzhalterRTFTextBox
        rtfTemp.Multiline = False
        If DateinamenErzeugung Then
            rtfTemp.Font = New System.Drawing.Font("Courier New", 8)
        Else
            rtfTemp.Font = Me.SelectionFont
        End If

        rtfTemp.Text = strPH
        rtfTemp.SelectionStart = 0
        rtfTemp.SelectionLength = Len(strPH)
        rtfTemp.SelectionBackColor = Drawing.Color.LightGray
        rtfTemp.SelectionProtected = True

        Me.SelectionStart = lngPos
        Me.SelectionLength = 0
        'HINWEIS: Nur so funktioniert es, SelectedRtf mit dem - angepassten - Rtf zu überschreiben. Alternativ muss (wie ich mich erinnere)
        '         das Rtf Element komplett ersetzt werden, was zu neuem Zeichensatzverhalten und fehlendem Zeichensatz führt. 
        Dim strRtf2 As String = rtfTemp.Rtf.Replace("\protect0\par", "\protect0")
        Me.SelectedRtf = strRtf2
        HighlightVariablen()

        'Cursor nach PH setzen
        Me.SelectionStart = lngPos + rtfTemp.TextLength
    End Sub

    ''' <summary>
    ''' Same throwaway-box approach as PlatzhalterEinfügen but without shading or protection. In
    ''' file-name mode the font is Courier New 10, and afterwards every \par is stripped from the
    ''' whole RTF to keep one line. The caret ends Len(strT) past the insertion point.
    ''' </summary>
    Public Sub TextEinfügen(ByVal strT As String)
        Dim lngPos As Integer = Me.SelectionStart
        Dim rtfTemp As New evrovanPlatzhalterRTFTextBox
        If DateinamenErzeugung() Then
            rtfTemp.Multiline = False
            rtfTemp.Font = New System.Drawing.Font("Courier New", 10)
        Else

            'Damit das Zeichensatzformat bei "SelectedRtf" übernommen wird, muss es vorher für die temporäre Box "rtfTemp"
            'so eingerichtet werden.
            rtfTemp.Font = Me.SelectionFont
        End If
        rtfTemp.Text = strT
        ' An Akt. Position einfügen 
        Me.SelectionStart = lngPos
        Me.SelectionLength = 0

        Me.SelectedRtf = rtfTemp.Rtf
        If DateinamenErzeugung() Then Me.Rtf = Replace(Me.Rtf, "\par ", "")
        HighlightVariablen()

        Me.SelectionStart = lngPos + Len(strT)

    End Sub
#End Region

#Region "Highlighting"

    ''' <summary>
    ''' Searches a snapshot of the plain text with 1-based, case-insensitive InStr for each
    ''' non-empty placeholder and turns each hit into a 0-based selection with Pos - 1: in Hallo
    ''' [Name], [Name] is found at 7 and shaded from index 6 for 6 characters. Formatting never
    ''' changes the text, so the snapshot positions stay valid. The selection moves as a side
    ''' effect, so callers that need the caret set it afterwards.
    ''' </summary>
    Private Sub HighlightVariablen()
        If MyBase.Text <> "" AndAlso Not IsNothing(IntellisenseBox) Then
            Dim Pos As Integer
            Dim Pos2 As Integer
            Dim strSourceText As String = MyBase.Text
            IntellisenseBox.Reset()
            For Each i As IntellisenseListBox.VariablenListViewItem In IntellisenseBox
                If i.Platzhalter <> "" Then
                    Pos = 1
                    While Pos > 0
                        Pos = InStr(Pos, strSourceText, i.Platzhalter, vbTextCompare)
                        If Pos > 0 Then
                            Debug.Print(i.Platzhalter)
                            Me.SelectionStart = Pos - 1
                            Me.SelectionLength = Len(i.Platzhalter)
                            Me.SelectionBackColor = Drawing.Color.LightGray
                            Me.SelectionProtected = True
                            If i.IsPlatzhalterMitEingabe Then
                                ' For a placeholder with input, the closing marker is searched
                                ' after the placeholder: with the placeholder at 1 of length 4 and
                                ' the marker at 9, indexes 4 to 7 turn yellow and the marker from
                                ' index 8 is shaded and protected.
                                Pos2 = InStr(Pos + Len(i.Platzhalter), strSourceText, i.PlatzhalterAbschluß, vbTextCompare)

                                If Pos2 > 0 Then
                                    Me.SelectionStart = Pos + Len(i.Platzhalter) - 1
                                    Me.SelectionLength = Pos2 - Me.SelectionStart - 1
                                    Me.SelectionBackColor = Drawing.Color.Yellow

                                    Me.SelectionStart = Pos2 - 1
                                    Me.SelectionLength = Len(i.PlatzhalterAbschluß)
                                    Me.SelectionBackColor = Drawing.Color.LightGray
                                    Me.SelectionProtected = True
                                    Pos = Pos2
                                End If
                            End If

                            Pos = Pos + Len(i.Platzhalter)
                        End If
                    End While
                End If
            Next

            Me.SelectionLength = 0
        End If
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' While the list is visible, Enter and Escape are swallowed here so they never reach the text.
    ''' Otherwise the flag left by ProcessKeyEventArgs decides whether the character is suppressed,
    ''' and it is cleared so it affects one key press only.
    ''' </summary>
    Private Sub RTFText_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Not IsNothing(IntellisenseBox) AndAlso IntellisenseBox.Visible Then
            If Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 27 Then
                e.KeyChar = ChrW(0)
                e.Handled = True
                Exit Sub
            End If
        End If

        e.Handled = blnKeyHandled
        blnKeyHandled = False

        ' In file-name mode a backslash is refused directly after $Daten$: with text $Daten$ and
        ' the caret at 7, Mid from position 1 returns $Daten$ and the key is blocked, ignoring
        ' case under Option Compare Text.
        If DateinamenErzeugung Then
            If e.KeyChar = "\" Then
                Dim lngPos As Integer = Me.SelectionStart
                If lngPos >= 7 Then
                    If Mid(MyBase.Text, lngPos - 7 + 1, Len("$Daten$")) = "$Daten$" Then
                        MsgBox("$Daten$ enthält bereits einen abschließenden \")
                        e.Handled = True
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' The dropped text goes in as a placeholder at the caret, not at the drop point, because
    ''' PlatzhalterEinfügen uses SelectionStart.
    ''' </summary>
    Private Sub RTFText_DropElement(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
                            Handles Me.DragDrop
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim strText As String = CStr(e.Data.GetData(DataFormats.Text))
            PlatzhalterEinfügen(strText)
            e.Data.SetData("")
        End If
    End Sub

    Private Sub VerzeichnisWählen()
        Dim objFolderDialog As New Windows.Forms.FolderBrowserDialog
        If objFolderDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim strPfad As String = objFolderDialog.SelectedPath
            ' The chosen folder goes through ProgVars.MakePathnameAllgemein and is inserted as
            ' plain text, not as a placeholder.
            TextEinfügen(ProgVars.MakePathnameAllgemein(objFolderDialog.SelectedPath))
        End If
    End Sub

    Private Sub TextBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles Me.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim objPopUp As New Basis.Forms.PopUp(Me)
            If blnDateinameErzeugung Then objPopUp.AddItem("Verzeichnis wählen", "Drucken", AddressOf VerzeichnisWählen)
            objPopUp.Show()
        End If
    End Sub

    ''' <summary>
    ''' Set when ProcessKeyEventArgs consumes a key, read and reset by the KeyPress handler, and
    ''' also reset on the key-up messages checked below.
    ''' </summary>
    Private blnKeyHandled As Boolean
    ''' <summary>
    ''' Messages 256 and 257 are key-down and key-up, and WParam 46, 8 and 13 are the Delete,
    ''' Backspace and Enter key codes. While a visible list has already taken a key, the listed
    ''' key-up messages are consumed and clear the flag, and others pass to the base. Otherwise one
    ''' particular Enter message is consumed for a non-empty list so the list, not the text, gets
    ''' it.
    ''' </summary>
    Protected Overrides Function ProcessKeyEventArgs(ByRef m As Message) As Boolean
        Debug.Print("m.LParam = " & m.LParam.ToString & ", m.WParam = " & m.WParam.ToString)

        If Not IsNothing(IntellisenseBox) AndAlso IntellisenseBox.Visible Then

            If blnKeyHandled Then
                If m.Msg = 257 Then
                    If m.LParam = CType(-1051525119, IntPtr) And m.WParam = CType(46, IntPtr) Then
                        blnKeyHandled = False
                    ElseIf (m.LParam = CType(-1072824319, IntPtr) Or m.LParam = CType(-1071906815, IntPtr)) And
                            (m.WParam = CType(8, IntPtr) Or m.WParam = CType(13, IntPtr)) Then
                        blnKeyHandled = False
                    Else
                        Return MyBase.ProcessKeyEventArgs(m)
                    End If
                    Return True
                Else

                    Return MyBase.ProcessKeyEventArgs(m)
                End If
            Else
                If m.LParam = CType(1835009, IntPtr) AndAlso m.WParam = CType(13, IntPtr) Then
                    If IntellisenseBox.Visible AndAlso IntellisenseBox.Nodes.Count > 0 Then
                        blnKeyHandled = True
                        Return True
                    End If
                End If
            End If
        End If

        Dim lngPos As Integer
        Dim lngEndePos As Integer
        Dim blnEndeGeschützt As Boolean

        ' Selection start and length are captured first because GetAnfang and GetEnde move the
        ' selection.
        Dim iLen As Integer = SelectionLength
        Dim iPos As Integer = Me.SelectionStart

        ' For this Delete message GetAnfang and GetEnde find the protected run around the caret,
        ' and it is removed whole. Protection is cleared first because a RichTextBox refuses to
        ' change protected text. The message is consumed even when nothing is removed.
        If m.LParam = CType(22216705, IntPtr) AndAlso m.WParam = CType(46, IntPtr) Then

            Dim lngBlockAnfang As Integer = GetAnfang(Me.SelectionStart)
            Dim lngBlockEnde As Integer

            Dim lngTextLänge As Integer = MyBase.Text.Length


            If iLen = 0 Then
                lngBlockEnde = GetEnde(lngBlockAnfang + iLen)
            Else
                lngBlockEnde = GetEnde(lngBlockAnfang + iLen - 1)
            End If


            If lngBlockAnfang >= 0 Then
                Me.SelectionStart = lngBlockAnfang
                Me.SelectionLength = lngBlockEnde - lngBlockAnfang + 1
                Me.SelectionProtected = False
                Me.SelectedRtf = ""
                Me.SelectionBackColor = Drawing.Color.White
                blnKeyHandled = True
            End If
            Return True

        ElseIf (m.LParam = CType(917505, IntPtr) Or m.WParam = CType(46, IntPtr)) AndAlso (m.Msg = 256 OrElse m.Msg = 257) Then
            iPos = Me.SelectionStart
            If iPos > 1 Then

                SelectionLength = 1
                Me.SelectionStart = iPos - 1
                blnEndeGeschützt = SelectionProtected
                Me.SelectionStart = iPos
                SelectionLength = 0
            End If

            ' From a protected position the text is scanned left to an opening [, < or { and right
            ' to a closing ], > or }, both 1-based with Mid; in ab[Name]cd with the caret at 8 the
            ' opening is found at 3 and the closing at 8, so index 2 with length 6 removes [Name].
            If Me.SelectionProtected OrElse blnEndeGeschützt Then
                iPos = Me.SelectionStart
                lngPos = iPos
                lngEndePos = iPos
                Dim iPosMax = MyBase.Text.Length

                While lngPos > 0 AndAlso
                        Mid(MyBase.Text, lngPos, 1) <> "[" AndAlso
                        Mid(MyBase.Text, lngPos, 1) <> "<" AndAlso
                        Mid(MyBase.Text, lngPos, 1) <> "{"
                    lngPos -= 1
                End While

                While lngPos > 0 AndAlso lngEndePos < iPosMax AndAlso
                        Mid(MyBase.Text, lngEndePos, 1) <> "]" AndAlso
                        Mid(MyBase.Text, lngEndePos, 1) <> ">" AndAlso
                        Mid(MyBase.Text, lngEndePos, 1) <> "}"
                    lngEndePos += 1
                End While

                If lngPos > 0 Then
                    Me.SelectionStart = lngPos - 1
                    Me.SelectionLength = lngEndePos - lngPos + 1
                    Me.SelectionProtected = False
                    Me.SelectedRtf = ""
                    Me.SelectionBackColor = Drawing.Color.White
                    blnKeyHandled = True
                End If
                Return True
            End If
        Else
            blnKeyHandled = False
        End If

        Return MyBase.ProcessKeyEventArgs(m)
    End Function

    ''' <summary>
    ''' Selects one character at AktPos; if it is protected, steps back while characters stay
    ''' protected and returns the index after the first unprotected one. With protected indexes 2 to
    ''' 7 and AktPos 5, the walk stops at 1 and returns 2.
    ''' </summary>
    Private Function GetAnfang(ByVal AktPos As Integer) As Integer
        Me.SelectionStart = AktPos
        Me.SelectionLength = 1

        If Me.SelectionProtected = True Then
            While Me.SelectionStart > 0 AndAlso Me.SelectionProtected = True
                Me.SelectionStart -= 1
            End While
            Return Me.SelectionStart + 1
        Else
            Return Me.SelectionStart
        End If

    End Function

    ''' <summary>
    ''' Mirror of GetAnfang stepping forward: with protected indexes 2 to 7 and AktPos 5, the walk
    ''' stops at 8 and returns 7, the last protected index; both leave the selection moved.
    ''' </summary>
    Private Function GetEnde(ByVal AktPos As Integer) As Integer
        Me.SelectionStart = AktPos
        Me.SelectionLength = 1

        If Me.SelectionProtected = True Then
            While Me.SelectionStart > 0 AndAlso Me.SelectionProtected = True
                Me.SelectionStart += 1
            End While
            Return Me.SelectionStart - 1
        Else
            Return Me.SelectionStart
        End If

    End Function

#End Region
End Class
