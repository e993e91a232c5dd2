' Extends the rich text box with change tracking, a right-click font menu and paragraph alignment
' set through native edit messages. Typing sets a dirty flag, which is reported once as
' TextWurdeGeaendert when focus leaves and then cleared; loading text through FormatText clears
' the flag without raising the event. BeginUpdate and EndUpdate must be called in matched pairs,
' and only the outermost pair suspends and restores redrawing and notifications. Alignment is read
' and written for the current selection by sending a PARAFORMAT structure to the control's window.
Imports System.Runtime.InteropServices
Imports Quatero.Basis.Datentypen

Public Class Evrovan_RichTextBox
    Inherits RichTextBox
    ''' <summary>
    ''' Raised only from LostFocus, and only when the dirty flag is set.
    ''' </summary>
    Public Event TextWurdeGeaendert(ByVal sender As Object, ByVal e As EventArgs)
    Public Property IsRTFText As Boolean
    Friend WithEvents fp As FontDialog
    ''' <summary>
    ''' Set by TextChanged and by font changes, and cleared after the event is raised or when
    ''' FormatText is assigned.
    ''' </summary>
    Private m_Geändert As Boolean = False


    Public Property TextGeändert() As Boolean
        Get
            Return m_Geändert
        End Get
        Set(ByVal value As Boolean)
            m_Geändert = value
        End Set
    End Property
    ''' <summary>
    ''' Returns Rtf when it is not empty, otherwise plain Text, otherwise an empty string; the
    ''' setter chooses Rtf or Text depending on whether UtilString.IsRTFText recognises the value.
    ''' </summary>
    Public Overloads Property FormatText() As String
        Get
            If UtilString.IsStringLeer(Me.Rtf) = False Then
                Return Me.Rtf
            ElseIf UtilString.IsStringLeer(Me.Text) = False Then
                Return Me.Text
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            If UtilString.IsRTFText(value) = True Then
                Me.Rtf = value
            Else
                Me.Text = value
            End If
            ' Assigning Rtf or Text fires TextChanged, which sets the flag, so resetting it here
            ' keeps a programmatic load from counting as an edit.
            Me.m_Geändert = False
        End Set
    End Property
    Private Sub popUp_Textcut()
        ' Passing True keeps the copied text on the clipboard after the application exits.
        Clipboard.SetDataObject(Me.SelectedText, True)
        Me.SelectedText = ""
    End Sub

    Private Sub popUp_Textpaste()
        Dim ClipboardData As IDataObject = Clipboard.GetDataObject()
        ' Only plain text is pasted, and any other clipboard format leaves the selection
        ' unchanged.
        If ClipboardData.GetDataPresent(DataFormats.Text) Then
            Me.SelectedText = CType(ClipboardData.GetData(DataFormats.Text), String)
        End If
    End Sub

    Private Sub popUp_Textcopy()
        Clipboard.SetDataObject(Me.SelectedText, True)
    End Sub

    Private Sub popUp_TextRückgängig()
        Me.Undo()
    End Sub
    Private Sub popUp_TextFormat_Click()
        fp = New Windows.Forms.FontDialog
        fp.ShowDialog()
        Me.SelectionFont = fp.Font
        Me.Refresh()
        ' A font change counts as an edit, so the next LostFocus reports it.
        m_Geändert = True
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Private Sub Evrovan_RichTextBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        ' Only the right button opens the menu, and the menu offers just the formatting entry.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim popup As New Quatero.Basis.FormsCore.PopUpCore(Me)
            popup.AddItem("formatieren", AddressOf popUp_TextFormat_Click)

            popup.Show()
        End If
    End Sub

    Private Sub Evrovan_RichTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles Me.TextChanged
        m_Geändert = True
    End Sub
    Private Sub Evrovan_RichTextBox_LostFocus(sender As Object, e As System.EventArgs) Handles Me.LostFocus
        ' Leaving focus without edits raises nothing, and clearing the flag after raising keeps a
        ' later focus loss silent until the next edit.
        If m_Geändert = True Then
            RaiseEvent TextWurdeGeaendert(Me, e)
            m_Geändert = False
        End If
    End Sub

#Region "API"
    ''' <summary>
    ''' Plain integer overload, used for messages whose arguments are simple numbers.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto)> _
    Public Shared Function SendMessage(ByVal hWnd As HandleRef, _
      ByVal msg As Integer, ByVal wParam As Integer, _
      ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Same entry point, but PARAFORMAT is passed by reference so the control can fill it in on a
    ''' get request.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto)> _
    Public Shared Function SendMessage(ByVal hWnd As HandleRef, _
      ByVal msg As Integer, ByVal wParam As Integer, _
      ByRef lp As PARAFORMAT) As Integer
    End Function

#End Region

#Region "Deklarationen"
    ''' <summary>
    ''' Sequential layout and the fixed 32-element tab array make Marshal.SizeOf produce the size
    ''' the control expects in cbSize.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure PARAFORMAT
        Dim cbSize As Int32
        Dim dwMask As UInt32
        Dim wNumbering As Int16
        Dim wReserved As Int16
        Dim dxStartIndent As Int32
        Dim dxRightIndent As Int32
        Dim dxOffset As Int32
        Dim wAlignment As Int16
        Dim cTabCount As Int16
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=32)> _
        Dim rgxTabs() As Int32
        Dim dySpaceBefore As Int32
        Dim dySpaceAfter As Int32
        Dim dyLineSpacing As Int32
        Dim sStyle As Int16
        Dim bLineSpacingRule As Byte
        Dim bOutlineLevel As Byte
        Dim wShadingWeight As Int16
        Dim wShadingStyle As Int16
        Dim wNumberingStart As Int16
        Dim wNumberingStyle As Int16
        Dim wNumberingTab As Int16
        Dim wBorderSpace As Int16
        Dim wBorderWidth As Int16
        Dim wBorders As Int16
    End Structure

    ''' <summary>
    ''' Implicit numbering gives Right 2, Center 3, Justify 4 and CenterJustify 5, and these values
    ''' go straight into wAlignment and come back out through a cast.
    ''' </summary>
    Public Enum TextAlign As Integer
        Left = 1
        Right
        Center
        Justify
        CenterJustify
    End Enum

    Private Const EM_SETEVENTMASK As Integer = &H431 '0x0400 + 49
    Private Const EM_GETPARAFORMAT As Integer = &H43D '0x0400 + 61
    Private Const EM_SETPARAFORMAT As Integer = &H447 '0x0400 + 71
    Private Const EM_SETTYPOGRAPHYOPTIONS As Integer = &H4CA '0x0400 + 202
    Private Const WM_SETREDRAW As Integer = &HB

    Private Const TO_ADVANCEDTYPOGRAPHY As Integer = 1

    Private Const PFM_ALIGNMENT As Integer = 8

    Private Const SCF_SELECTION As Integer = &H1
#End Region

#Region "Properties / Methoden"
    ''' <summary>
    ''' Nesting depth of BeginUpdate calls.
    ''' </summary>
    Dim updating As Integer = 0
    ''' <summary>
    ''' Event mask saved by the outermost BeginUpdate so EndUpdate can restore it.
    ''' </summary>
    Dim oldEventMask As Integer = 0

    Public Sub BeginUpdate()
        updating += 1

        ' For example, two BeginUpdate calls raise the counter to 1 and then 2, and only the first
        ' call sends messages.
        If updating > 1 Then
            Return
        End If

        ' Setting the mask to 0 stops notifications and returns the previous mask, which is kept
        ' here.
        oldEventMask = SendMessage(New HandleRef(Me, Me.Handle), EM_SETEVENTMASK, 0, 0)
        SendMessage(New HandleRef(Me, Me.Handle), WM_SETREDRAW, 0, 0)
    End Sub

    Public Sub EndUpdate()
        updating -= 1
        ' For example, after two BeginUpdate calls the first EndUpdate leaves 1 and returns, and
        ' the second reaches 0 and re-enables everything.
        If updating > 0 Then
            Return
        End If

        SendMessage(New HandleRef(Me, Me.Handle), WM_SETREDRAW, 1, 0)
        SendMessage(New HandleRef(Me, Me.Handle), EM_SETEVENTMASK, 0, oldEventMask)
    End Sub

    Public Property EvrovanSelectionAlignment() As TextAlign
        Get
            Dim pf As New PARAFORMAT

            ' cbSize tells the control which structure size it is receiving.
            pf.cbSize = Marshal.SizeOf(pf)
            SendMessage(New HandleRef(Me, Me.Handle), EM_GETPARAFORMAT, SCF_SELECTION, pf)

            ' The alignment bit is cleared when the selected paragraphs do not share one
            ' alignment, in which case Left is returned.
            If pf.dwMask And PFM_ALIGNMENT Then
                Return CType(pf.wAlignment, TextAlign)
            Else
                Return TextAlign.Left 'Also, ein default usw....
            End If
        End Get
        Set(ByVal value As TextAlign)
            Dim pf As New PARAFORMAT

            pf.cbSize = Marshal.SizeOf(pf)
            ' Only the alignment bit is set, so the selection's other paragraph attributes stay
            ' unchanged.
            pf.dwMask = PFM_ALIGNMENT
            pf.wAlignment = CShort(value)
            SendMessage(New HandleRef(Me, Me.Handle), EM_SETPARAFORMAT, SCF_SELECTION, pf)
        End Set
    End Property
#End Region

    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)

        MyBase.OnHandleCreated(e)
        ' This runs after the base class has created the window, so Handle is valid; advanced
        ' typography is what lets Justify take effect.
        SendMessage(New HandleRef(Me, Me.Handle), EM_SETTYPOGRAPHYOPTIONS, _
          TO_ADVANCEDTYPOGRAPHY, TO_ADVANCEDTYPOGRAPHY)
    End Sub
End Class
