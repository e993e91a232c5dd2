' Rich text box for letter templates that inserts placeholders as protected text and deletes them
' only as whole bracketed units. PlatzhalterEinfügen builds the protected RTF in a temporary
' instance and splices it in at the caret. ProcessKeyEventArgs intercepts deleting keys near
' protected text. Every text or font change stores a full RTF snapshot, and Ctrl+Z and Ctrl+Y step
' through these snapshots.
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Public Class evrovanPlatzhalterBriefRTFTextBox
    Inherits Quatero.Controls.Evrovan_RichTextBox

#Region "Declarations and Properties"
    Private blnAsciiMode As Boolean
    Private blnDateinameErzeugung As Boolean = False
    Private blnKeyHandled As Boolean
    Public Property ASCIIMode() As Boolean
        Get
            Return Me.blnAsciiMode
        End Get
        Set(ByVal value As Boolean)
            Me.blnAsciiMode = value
        End Set
    End Property
    ''' <summary>
    ''' Switching on forces ASCII mode, a single line and Courier New 8 for both the text and the
    ''' control; switching off changes nothing else.
    ''' </summary>
    Public Property DateinamenErzeugung() As Boolean
        Get
            Return Me.blnDateinameErzeugung
        End Get
        Set(ByVal value As Boolean)
            Me.blnDateinameErzeugung = value
            If value = True Then
                Me.ASCIIMode = True
                Me.Multiline = False
                Me.SelectAll()
                Me.SelectionFont = New Font("Courier New", 8)
                Me.Font = New Font("Courier New", 8)
            End If
        End Set
    End Property
#End Region
#Region "Platzhalter einfügen Funktion"

    ''' <summary>
    ''' Inserts strPH as one protected run at the caret, then moves the caret after it. Nothing is
    ''' replaced, because the selection length is set to 0 first.
    ''' </summary>
    Public Sub PlatzhalterEinfügen(ByVal strPH As String)
        Dim intAnfang As Integer = Me.SelectionStart
        Dim fragesx As New evrovanPlatzhalterBriefRTFTextBox
        fragesx.Multiline = False
        If Me.DateinamenErzeugung Then
            fragesx.Font = New Font("Courier New", 8)
        Else
            fragesx.Font = Me.SelectionFont
        End If
        fragesx.Text = strPH
        fragesx.SelectAll()
        fragesx.SelectionProtected = True
        Me.SelectionStart = intAnfang
        Me.SelectionLength = 0
        Dim astrPH As String

        ' Dropping \par keeps the temporary box's closing paragraph mark from adding a line break
        ' after the placeholder.
        astrPH = fragesx.Rtf.Replace("\protect0\par", "\protect0")
        Me.SelectedRtf = astrPH
        astrPH = Me.Rtf
        Me.SelectionStart = intAnfang + fragesx.TextLength

    End Sub

#End Region
    ''' <summary>
    ''' Example: for the text ab[Name]c with the caret after ] (SelectionStart 8), the backward scan
    ''' stops at [ (1-based 3) and the forward scan at ] (8). So 0-based start 2 and length 8-3+1=6
    ''' select [Name] for deletion. Selections longer than one character are unprotected and deleted
    ''' as they are.
    ''' </summary>
    Protected Overrides Function ProcessKeyEventArgs(ByRef m As System.Windows.Forms.Message) As Boolean
        Dim intMyCursor As Integer
        Dim blnSelectionProtectedNext As Boolean
        Dim intMyCursor2 As Integer
        Dim intMyCursorA As Integer


        Dim intMyLen As Integer

        ' blnKeyHandled is set after a deletion here and swallows every key message until one of
        ' the listed key-up combinations clears it.
        If Me.blnKeyHandled = True Then
            If m.Msg = &H101 Then
                If ((m.LParam = -1051525119) And (m.WParam = 46)) Then
                    Me.blnKeyHandled = False
                ElseIf ((m.LParam = -1072824319) Or (m.LParam = -1071906815)) And ((m.WParam = 8) Or (m.WParam = 13)) Then
                    Me.blnKeyHandled = False
                End If
            End If
            Return True
        End If

        If (m.LParam = 917505 Or m.WParam = 46) AndAlso (m.Msg = &H100 OrElse m.Msg = &H101) Then
            If Me.SelectionLength > 1 Then
                Me.SelectionProtected = False
                Me.SelectedRtf = ""
                Me.blnKeyHandled = True
                Return True
            End If
            intMyCursor = Me.SelectionStart
            ' Reads the protection of the character left of the caret, then restores the caret;
            ' this is skipped at positions 0 and 1.
            If intMyCursor > 1 Then
                Me.SelectionLength = 1
                Me.SelectionStart = intMyCursor - 1
                blnSelectionProtectedNext = Me.SelectionProtected
                Me.SelectionStart = intMyCursor
                Me.SelectionLength = 0
            End If
            If Me.SelectionProtected Or blnSelectionProtectedNext Then
                intMyCursor = Me.SelectionStart
                intMyCursor2 = intMyCursor
                intMyCursorA = intMyCursor
                intMyLen = Me.Text.Length
                ' Mid$ is 1-based, so the scan starts on the character left of the caret and ends
                ' on an opening bracket, or at 0 if there is none.
                Do Until intMyCursor2 <= 0 OrElse Mid$(Me.Text, intMyCursor2, 1) = "[" OrElse Mid$(Me.Text, intMyCursor2, 1) = "<" OrElse Mid$(Me.Text, intMyCursor2, 1) = "{"
                    intMyCursor2 -= 1
                Loop


                Do Until intMyCursor2 <= 0 OrElse intMyCursorA >= intMyLen OrElse Mid$(Me.Text, intMyCursorA, 1) = "]" OrElse Mid$(Me.Text, intMyCursorA, 1) = ">" OrElse Mid$(Me.Text, intMyCursorA, 1) = "}"
                    intMyCursorA += 1
                Loop


                If intMyCursor2 > 0 Then
                    Me.SelectionStart = intMyCursor2 - 1
                    Me.SelectionLength = intMyCursorA - intMyCursor2 + 1
                    Me.SelectionProtected = False
                    Me.SelectedRtf = ""
                    Me.blnKeyHandled = True
                End If
                ' The key is consumed even when no opening bracket was found, in which case
                ' nothing is deleted.
                Return True
            End If
        Else
            Me.blnKeyHandled = False
        End If
        Return MyBase.ProcessKeyEventArgs(m)
    End Function

#Region "Undo/Redo"


    ''' <summary>
    ''' When True, each text or font change appends a full RTF snapshot.
    ''' </summary>
    Public Property UndoRedoON() As Boolean = True

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)

        If UndoRedoON Then AddRtf()
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnFontChanged(ByVal e As System.EventArgs)

        If UndoRedoON Then AddRtf()
        MyBase.OnFontChanged(e)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Z And e.Modifiers = Keys.Control Then
            EvrovanUndo()
        ElseIf e.KeyCode = Keys.Y And e.Modifiers = Keys.Control Then
            EvrovanRedo()
        End If


        MyBase.OnKeyDown(e)

    End Sub

    Private Property UndoStack() As Stack(Of String) = New Stack(Of String)
    Private Property RedoStack() As Stack(Of String) = New Stack(Of String)
    ''' <summary>
    ''' Snapshot slots 0 to 10000, indexed by StackCount; recording past slot 10000 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public RTBRedoUndo(10000) As String
    Public StackCount As Integer = 0
    Private OldLength As Integer = 0
    Private ChangeToSave As Object = 5
    Private IsRedoUndo As Boolean = False

    Protected Overrides Sub OnCreateControl()

        ' Slot 0 holds an empty string, so Undo, which needs a non-Nothing previous slot, can go
        ' back from the first snapshot to empty text.
        RTBRedoUndo(0) = ""
        MyBase.OnCreateControl()
    End Sub

    Private Sub AddRtf()
        ' IsRedoUndo stops recording while Undo or Redo assigns Rtf, which itself raises
        ' TextChanged.
        If IsRedoUndo = False And IsNothing(Me.Rtf) = False Then
            StackCount = StackCount + 1
            RTBRedoUndo(StackCount) = Me.Rtf

            OldLength = NZ(Me.Rtf.Length, 0)
        End If
    End Sub


    Public Sub EvrovanUndo()
        Me.Refresh()
        IsRedoUndo = True
        If StackCount > 0 AndAlso RTBRedoUndo(StackCount - 1) IsNot Nothing Then
            StackCount = StackCount - 1
            Me.Rtf = RTBRedoUndo(StackCount)
        End If
        IsRedoUndo = False
    End Sub

    Public Sub EvrovanRedo()
        Me.Refresh()
        IsRedoUndo = True
        ' Steps forward only while a later snapshot exists, as after Undo; a new edit overwrites
        ' the slot after the current one.
        If StackCount > 0 And RTBRedoUndo(StackCount + 1) IsNot Nothing Then
            StackCount = StackCount + 1
            Me.Rtf = RTBRedoUndo(StackCount)
        End If
        IsRedoUndo = False
    End Sub

    Public Sub ClearUndoRedo()
        StackCount = 0
        OldLength = 0
        ' ReDim discards all snapshots and leaves slot 0 as Nothing, so Undo afterwards stops at
        ' slot 1.
        ReDim RTBRedoUndo(10000)
    End Sub

#End Region

End Class
