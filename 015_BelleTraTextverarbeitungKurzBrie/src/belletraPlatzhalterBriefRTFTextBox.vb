' A rich text box that inserts placeholders as protected runs and deletes a whole placeholder at
' once when Delete or a matching key touches protected text. PlatzhalterEinfügen sets the
' protection. ProcessKeyEventArgs finds the surrounding bracket pair ([ ], < >, { }), deletes it
' and sets blnKeyHandled, so later key messages are swallowed until a matching key-up arrives.
' DateinamenErzeugung switches to a single-line, fixed-font mode that inserted placeholders also
' follow.
Imports Quatero.Controls

Public Class belletraPlatzhalterBriefRTFTextBox

    Inherits Evrovan_RichTextBox

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()
    End Sub

    'Overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    Private blnAsciiMode As Boolean
    Private blnDateinameErzeugung As Boolean = False
    ''' <summary>
    ''' Set after a deletion made here. While it is true every key message is consumed, and only
    ''' certain key-up messages for Delete, Back or Enter clear it.
    ''' </summary>
    Private blnKeyHandled As Boolean

    Public Property ASCIIMode() As Boolean
        Get
            Return blnAsciiMode
        End Get
        Set(ByVal Value As Boolean)
            blnAsciiMode = Value
        End Set
    End Property

    Public Property DateinamenErzeugung() As Boolean
        Get
            Return blnDateinameErzeugung
        End Get
        Set(ByVal Value As Boolean)
            blnDateinameErzeugung = Value
            ' Only turning the mode on changes anything else; setting it false leaves ASCIIMode,
            ' Multiline and the fonts as they are.
            If Value Then
                ASCIIMode = True
                Multiline = False
                SelectAll()

                Me.SelectionFont = New Font("Courier New", 8)
                Font = New Font("Courier New", 8)
            End If
        End Set
    End Property

    Public Sub PlatzhalterEinfügen(ByVal strPH As String)
        Dim lngStart As Integer
        lngStart = SelectionStart
        ' A temporary box of the same type produces the placeholder's RTF with its protection and
        ' font already applied.
        Dim txtW As New belletraPlatzhalterBriefRTFTextBox
        txtW.Multiline = False

        If DateinamenErzeugung Then
            txtW.Font = New Font("Courier New", 8)
        Else
            txtW.Font = SelectionFont
        End If

        txtW.Text = strPH
        txtW.SelectAll()

        txtW.SelectionProtected = True
        ' Collapsing the selection at the saved caret makes the insertion go in at the caret
        ' without replacing any selected text.
        SelectionStart = lngStart
        SelectionLength = 0
        ' The temporary box's RTF has a paragraph mark after \protect0; removing it keeps the
        ' placeholder inline rather than starting a new line.
        SelectedRtf = txtW.Rtf.Replace("\protect0\par", "\protect0")
        Dim strW As String = Rtf

        SelectionStart = lngStart + txtW.TextLength

    End Sub

    Protected Overloads Overrides Function ProcessKeyEventArgs(ByRef m As System.Windows.Forms.Message) As Boolean
        Dim intStart As Integer
        Dim blnPosInProtected As Boolean

        If blnKeyHandled Then
            ' 256 and 257 are the Windows key-down and key-up messages. Only these key-up
            ' combinations end the swallowing phase, and the message is consumed either way.
            If m.Msg = 257 Then
                If m.LParam = New IntPtr(-1051525119) And m.WParam = New IntPtr(Keys.Delete) Then
                    blnKeyHandled = False
                ElseIf (m.LParam = New IntPtr(-1072824319) Or m.LParam = New IntPtr(-1071906815)) And _
                   (m.WParam = New IntPtr(Keys.Back) Or m.WParam = New IntPtr(Keys.Enter)) Then
                    blnKeyHandled = False
                End If
            End If

            Return True
        End If

        If (m.LParam = New IntPtr(917505) Or m.WParam = New IntPtr(Keys.Delete)) AndAlso _
           (m.Msg = 256 OrElse m.Msg = 257) Then

            ' Markierter Bereich?
            If SelectionLength > 1 Then
                ' A selection longer than one character is deleted outright after its protection
                ' is lifted, because protected text would otherwise block the deletion.
                SelectionProtected = False
                SelectedRtf = ""
                blnKeyHandled = True
                Return True
            End If

            ' Cursor vor geschütztem Text?
            intStart = SelectionStart

            ' Temporarily selects the character before the caret to read its protection, then
            ' restores the caret, so a caret sitting just after a placeholder also counts.
            If intStart > 1 Then
                SelectionLength = 1
                SelectionStart = intStart - 1
                blnPosInProtected = SelectionProtected
                SelectionStart = intStart
                SelectionLength = 0
            End If

            If SelectionProtected OrElse blnPosInProtected Then
                Dim intP1 As Integer
                Dim intP2 As Integer
                Dim intLen As Integer

                intStart = SelectionStart
                intP1 = intStart
                intP2 = intStart
                ' Mid is 1-based, so intP1 starts on the character before the caret and walks back
                ' to an opening bracket, or to 0 if none is found.
                intLen = Text.Length()

                ' Suche nach [ ] < > { }
                Do While intP1 > 0 AndAlso
                    Not Mid(Text, intP1, 1) = "[" AndAlso
                    Not Mid(Text, intP1, 1) = "<" AndAlso
                    Not Mid(Text, intP1, 1) = "{"
                    intP1 = intP1 - 1
                Loop

                Do While intP1 > 0 AndAlso intP2 < intLen AndAlso
                    Not Mid(Text, intP2, 1) = "]" AndAlso
                    Not Mid(Text, intP2, 1) = ">" AndAlso
                    Not Mid(Text, intP2, 1) = "}"
                    intP2 = intP2 + 1
                Loop

                ' Example: for Text "ab[X]c" with the caret at 4, intP1 stops at 3 ("[") and intP2
                ' at 5 ("]"), giving SelectionStart 2 and length 3, which selects "[X]".
                If intP1 > 0 Then
                    SelectionStart = intP1 - 1
                    SelectionLength = intP2 - intP1 + 1
                    SelectionProtected = False

                    SelectedRtf = ""
                    blnKeyHandled = True
                End If

                ' The key is consumed even when no opening bracket was found, so protected text
                ' without one is left unchanged.
                Return True
            End If
        Else
            ' Any other key ends the swallowing state before normal handling.
            blnKeyHandled = False
        End If

        Return MyBase.ProcessKeyEventArgs(m)
    End Function

End Class
