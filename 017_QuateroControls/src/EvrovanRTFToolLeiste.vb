Imports System.Drawing.Text
Imports System.Windows
Imports Quatero.Basis.FormsCore

''' <summary>
''' Toolbar bound to an Evrovan_RichTextBox through EvrovanRichTextBox; every handler does nothing
''' while no box is assigned.
''' </summary>
Public Class EvrovanRTFToolLeiste
    ''' <summary>
    ''' Filled only by rtext, and with the box's plain Text rather than its RTF.
    ''' </summary>
    Public rtbtext As String
    ''' <summary>
    ''' Backing field of propVerändert; the formatting handlers and the Leave handler set it to
    ''' True, and nothing in this class sets it back.
    ''' </summary>
    Public m_verändert As Boolean 'definiert das der Editor verändert wurde
    ''' <summary>
    ''' Backing field of YouMustSave; set to True only in the Leave handler, when the RTF differs
    ''' from the snapshot taken on Enter.
    ''' </summary>
    Public m_YouMustSave As Boolean = False
    Dim start As Boolean = True
    ''' <summary>
    ''' While False, the SelectionChanged handler skips syncing the toolbar; ChangeFont clears it
    ''' for the length of its per-character loop.
    ''' </summary>
    Dim ifont As Boolean = True
    ''' <summary>
    ''' Holds the font name most recently painted by ComboBoxFont_DrawItem; ChangeFont applies this
    ''' name, so the font it uses comes from the last painted item, not from the combo's selected
    ''' index.
    ''' </summary>
    Dim sItem As String = "Arial"
    ''' <summary>
    ''' True while FontStyleToComboBox writes the combo texts, so the ComboBoxFont commit handler
    ''' does not call ChangeFont during that time.
    ''' </summary>
    Dim stopChange As Boolean = False
    ''' <summary>
    ''' RTF snapshot taken when the box gains focus, compared with TextLeave when it loses focus.
    ''' </summary>
    Dim TextEnter As String
    Dim TextLeave As String
    ''' <summary>
    ''' Makes the tab setup in the TextChanged handler run only once per toolbar instance.
    ''' </summary>
    Dim tabyes As Boolean = False
    ''' <summary>
    ''' Replaced by a new dialog on each call of popUp_TextFormat_Click.
    ''' </summary>
    Friend WithEvents fp As FontDialog
    ''' <summary>
    ''' Declared WithEvents, so the Handles clauses below follow whichever box is assigned through
    ''' the EvrovanRichTextBox property.
    ''' </summary>
    Private WithEvents m_EvrovanRichTextBox As Quatero.Controls.Evrovan_RichTextBox

    Public Sub New()

        ' Dieser Aufruf ist für den Designer.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' The lists are filled first, so the default names chosen below can be found among the combo
    ''' items.
    ''' </summary>
    Private Sub frmEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim col As System.Drawing.Color

        '**************************************************************************
        'Attaches all Font-Items to the Font ComboBox-------------------------|
        '**************************************************************************

        With ComboBoxFont.Items
            ' Every installed font family is added by its name string, which later serves both as
            ' the display text and as the name passed to New Font.
            For Each oFontFamily As FontFamily In FontFamily.Families
                .Add(oFontFamily.Name)
            Next
        End With
        '---Makes the font easy to read by setting the ComboBoxFont.DrawMode---|
        ComboBoxFont.DrawMode = DrawMode.OwnerDrawFixed
        '**************************************************************************


        '**************************************************************************
        'Attaches font sizes to font sizes combo box--------------------------|
        '**************************************************************************

        With ComboBoxSize.Items
            ' Sizes are stored as strings; when a Font is built, SelectedItem is converted
            ' implicitly, so "11" becomes 11 points.
            .Add("4")
            .Add("5")
            .Add("6")
            .Add("7")
            .Add("8")
            .Add("9")
            .Add("10")
            .Add("11")
            .Add("12")
            .Add("14")
            .Add("16")
            .Add("18")
            .Add("20")
            .Add("22")
            .Add("24")
            .Add("26")
            .Add("28")
            .Add("30")
            .Add("32")
            .Add("36")
            .Add("48")
            .Add("72")
        End With
        '**************************************************************************


        '**************************************************************************
        'Attaches all color fonts to the color combo box----------------------|
        '**************************************************************************

        For Each sKnown As String In [Enum].GetNames(GetType(KnownColor))
            ' FromName turns each KnownColor name back into a Color; system colours are dropped,
            ' so only the named colours remain, stored as Color values that ComboBoxColor_DrawItem
            ' casts back.
            col = Color.FromName(sKnown)
            If col.IsSystemColor = False Then
                ComboBoxColor.Items.Add(col)
            End If
        Next
        '**************************************************************************

        If Me.StartFont Is Nothing = True Then
            Me.ComboBoxFont.SelectedItem = "Arial"
        Else
            Me.ComboBoxFont.SelectedItem = Me.StartFont
        End If
        If Me.StartColor Is Nothing = True Then
            Me.ComboBoxColor.SelectedText = "Black"
            ' Writing "Black" back into StartColor gives Color.FromName below a name to read.
            Me.StartColor = "Black"
        Else
            Me.ComboBoxColor.SelectedText = Me.StartColor
        End If
        If Me.StartSize Is Nothing = True Then
            ' Without a StartSize the list shows 11.
            Me.ComboBoxSize.SelectedItem = "11"
        Else
            Me.ComboBoxSize.SelectedItem = Me.StartSize
        End If

        If m_EvrovanRichTextBox IsNot Nothing Then
            m_EvrovanRichTextBox.SelectAll()
            Try
                ' Sets the box-wide Font from the two combos; an ArgumentException, such as a
                ' family without a Regular style, is swallowed and the box keeps its previous
                ' font.
                m_EvrovanRichTextBox.Font = New Font(ComboBoxFont.SelectedItem.ToString, ComboBoxSize.SelectedItem)
            Catch ex As ArgumentException

            End Try
            ' The start colour is applied to the whole box by name, e.g. "Black" gives
            ' Color.Black.
            m_EvrovanRichTextBox.ForeColor = Color.FromName(Me.StartColor)

        End If


    End Sub

    ''' <summary>
    ''' Paints each colour entry as a filled swatch followed by the colour's name.
    ''' </summary>
    Private Sub ComboBoxColor_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBoxColor.DrawItem

        e.DrawBackground()

        e.DrawFocusRectangle()

        ' When the index is negative there is no item, and only the background and focus rectangle
        ' are drawn.
        If e.Index >= 0 Then

            Dim col As System.Drawing.Color = DirectCast(DirectCast(sender, ComboBox).Items(e.Index), System.Drawing.Color)

            ' The swatch is as wide as the item is high and 5 pixels shorter, starting at x 2 and
            ' two pixels below the item top; a 20-pixel item gives a 20 by 15 box at (2, top+2).
            Dim rect As New System.Drawing.Rectangle(2, e.Bounds.Top + 2, e.Bounds.Height, e.Bounds.Height - 5)


            Dim sBrush As Brush = Brushes.White

            e.DrawBackground()
            e.DrawFocusRectangle()

            ' The state is compared by equality, so white text appears only when the state is
            ' exactly Selected or ComboBoxEdit; any combined state falls through to black.
            If (e.State = DrawItemState.Selected OrElse e.State = DrawItemState.ComboBoxEdit) Then

                sBrush = Brushes.White


            Else
                sBrush = Brushes.Black

            End If

            e.Graphics.DrawRectangle(New Pen(col), rect)

            e.Graphics.FillRectangle(New SolidBrush(col), rect)

            ' Inflate(1, 1) grows the rectangle by one pixel on each side, so the black frame sits
            ' just outside the filled swatch.
            rect.Inflate(1, 1)
            e.Graphics.DrawRectangle(Pens.Black, rect)

            Dim info As String = col.Name

            ' The text starts 5 pixels past the swatch width and is centred vertically; an item
            ' height of 20 with a font height of 13 gives (20 - 13) \ 2 = 3, so y = top + 3.
            e.Graphics.DrawString(info, DirectCast(sender, ComboBox).Font, sBrush, e.Bounds.Height + 5, (e.Bounds.Height - DirectCast(sender, ComboBox).Font.Height) \ 2 + e.Bounds.Top)

        End If
    End Sub

    ''' <summary>
    ''' Paints each font entry in its own family, which gives the list a preview of each typeface.
    ''' </summary>
    Private Sub ComboBoxFont_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBoxFont.DrawItem
        Dim fFont As Font 'Deklariert die Variable als Font
        Dim fBrush As Brush 'Deklariert die Variable als Brush

        If e.Index < 0 Then Exit Sub

        ' Besides drawing, this stores the name in the shared sItem field that ChangeFont later
        ' applies.
        sItem = ComboBoxFont.Items(e.Index) 'Weißt den gezeichneten String
        'Variable zu
        Dim iFontSize As Integer = ComboBoxSize.Text 'Fontgröße wird vom ComboBoxSize 
        'Textfeld zugewiesen
        Dim myFont As FontFamily  'Objekt von FontFamily 
        myFont = New FontFamily(sItem) 'Festlegung Schriften
        ' Picks the first style the family supports, in the order Regular, Italic, Bold,
        ' Underline, else Strikeout, because building a Font with an unsupported style throws
        ' ArgumentException; the size is the combo's own font size, not the chosen point size.
        If myFont.IsStyleAvailable(FontStyle.Regular) = True Then 'Normal
            fFont = New Font(sItem, ComboBoxFont.Font.Size, FontStyle.Regular)
        ElseIf myFont.IsStyleAvailable(FontStyle.Italic) = True Then  'Kursiv
            fFont = New Font(sItem, ComboBoxFont.Font.Size, FontStyle.Italic)
        ElseIf myFont.IsStyleAvailable(FontStyle.Bold) = True Then  'Fett
            fFont = New Font(sItem, ComboBoxFont.Font.Size, FontStyle.Bold)
        ElseIf myFont.IsStyleAvailable(FontStyle.Underline) = True Then  'Unterstrichen
            fFont = New Font(sItem, ComboBoxFont.Font.Size, FontStyle.Underline)
        Else
            fFont = New Font(sItem, ComboBoxFont.Font.Size, FontStyle.Strikeout)
        End If
        '--Zeichnet den Schrifttyp----------------------------------------------|
        fBrush = New SolidBrush(e.ForeColor)
        e.DrawBackground()

        '--Zeichnet den Schrifttyp bzw. den Namen der aktuellen Schrift--------|
        e.Graphics.DrawString(sItem, fFont, fBrush, e.Bounds.X, e.Bounds.Y)
        fBrush.Dispose()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a choice made by the user, so the programmatic text
    ''' changes in FontStyleToComboBox do not recolour the selection; the chosen item is a Color
    ''' value.
    ''' </summary>
    Private Sub ComboBoxColor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxColor.SelectionChangeCommitted
        If m_EvrovanRichTextBox IsNot Nothing Then
            m_EvrovanRichTextBox.SelectionColor = ComboBoxColor.SelectedItem
            Me.propVerändert = True
            m_EvrovanRichTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the selection's family and style and changes only the size; when SelectionFont is
    ''' Nothing, as with mixed fonts, nothing changes but focus still goes back to the box.
    ''' </summary>
    Private Sub ComboBoxSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxSize.SelectionChangeCommitted

        'wird aufgerufen, wenn man die Schriftgröße in dem ComboBox auswählt 
        If m_EvrovanRichTextBox IsNot Nothing Then
            If Not m_EvrovanRichTextBox.SelectionFont Is Nothing Then
                Dim currentFont As System.Drawing.Font = m_EvrovanRichTextBox.SelectionFont
                m_EvrovanRichTextBox.SelectionFont = New Font(currentFont.FontFamily, ComboBoxSize.SelectedItem, m_EvrovanRichTextBox.SelectionFont.Style)
                Me.propVerändert = True
            End If
            m_EvrovanRichTextBox.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Xor flips only the bold bit: Bold|Italic Xor Bold gives Italic, and Italic Xor Bold gives
    ''' Bold|Italic, so the other styles survive the toggle.
    ''' </summary>
    Private Sub cmdBolt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBolt2.Click

        If m_EvrovanRichTextBox IsNot Nothing Then
            If m_EvrovanRichTextBox.SelectionFont IsNot Nothing Then

                Try
                    m_EvrovanRichTextBox.SelectionFont = New Font( _
                    m_EvrovanRichTextBox.SelectionFont, _
                    m_EvrovanRichTextBox.SelectionFont.Style Xor FontStyle.Bold)
                Catch ex As ArgumentException
                    ' An ArgumentException here means the family lacks the resulting style; the
                    ' message is shown and the selection keeps its font.
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Hinweis")
                End Try

                ' The button colour is read back from the selection after the change, with Azure
                ' meaning bold is now on.
                If m_EvrovanRichTextBox.SelectionFont.Bold = True Then
                    cmdBolt2.BackColor = Color.Azure
                Else
                    cmdBolt2.BackColor = Color.Empty
                End If
                m_EvrovanRichTextBox.Focus()
                Me.propVerändert = True
                m_EvrovanRichTextBox.Focus() 'Nimmt den Fokus

            End If
        End If

    End Sub

    ''' <summary>
    ''' currentFont is the font from before the toggle, so the colour test below is inverted: a
    ''' selection that was italic is now not italic and gets Color.Empty.
    ''' </summary>
    Private Sub cmdItalic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdItalic.Click

        If m_EvrovanRichTextBox IsNot Nothing Then
            If m_EvrovanRichTextBox.SelectionFont IsNot Nothing Then
                Dim currentFont As Font = m_EvrovanRichTextBox.SelectionFont

                ' the program uses the XOR operator (^) for setting this
                ' instead of a logical OR (|), because each time the button
                ' is pressed, the FontStyle should be toggled between 
                ' the appropriate setting
                m_EvrovanRichTextBox.SelectionFont = New Font( _
                  m_EvrovanRichTextBox.SelectionFont, _
                  m_EvrovanRichTextBox.SelectionFont.Style Xor FontStyle.Italic)

                ' change to background color of the button to show
                ' if Italic is ON or OFF
                If currentFont.Italic Then
                    cmdItalic.BackColor = Color.Empty
                Else
                    cmdItalic.BackColor = Color.Azure
                End If
                m_EvrovanRichTextBox.Focus()
                Me.propVerändert = True
                m_EvrovanRichTextBox.Focus() 'Nimmt den Fokus

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same Xor toggle as bold, but with no catch around the Font constructor.
    ''' </summary>
    Private Sub cmdUnderline_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUnderline.Click

        If m_EvrovanRichTextBox IsNot Nothing Then
            If m_EvrovanRichTextBox.SelectionFont IsNot Nothing Then
                ' the program uses the XOR operator (^) for setting this
                ' instead of a logical OR (|), because each time the button
                ' is pressed, the FontStyle should be toggled between 
                ' the appropriate setting
                m_EvrovanRichTextBox.SelectionFont = New Font( _
                  m_EvrovanRichTextBox.SelectionFont, _
                  m_EvrovanRichTextBox.SelectionFont.Style Xor FontStyle.Underline)

                ' change to background color of the button to show
                ' if Underline is ON or OFF
                If m_EvrovanRichTextBox.SelectionFont.Underline = True Then
                    cmdUnderline.BackColor = Color.Azure
                Else
                    cmdUnderline.BackColor = Color.Empty
                End If
                m_EvrovanRichTextBox.Focus()
                Me.propVerändert = True
                m_EvrovanRichTextBox.Focus()

            End If
        End If

    End Sub

    ''' <summary>
    ''' SelectionAlignment acts on every paragraph the selection touches.
    ''' </summary>
    Private Sub cmdLinks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLinks.Click
        If m_EvrovanRichTextBox IsNot Nothing Then
            m_EvrovanRichTextBox.SelectionAlignment = HorizontalAlignment.Left
            m_EvrovanRichTextBox.Focus()
            Me.propVerändert = True
            m_EvrovanRichTextBox.Focus() 'Nimmt den Fokus
        End If
    End Sub

    Private Sub cmdZentriert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdZentriert.Click
        If m_EvrovanRichTextBox IsNot Nothing Then
            m_EvrovanRichTextBox.SelectionAlignment = HorizontalAlignment.Center
            m_EvrovanRichTextBox.Focus()
            Me.propVerändert = True
            m_EvrovanRichTextBox.Focus() 'Nimmt den Fokus
        End If
    End Sub

    Private Sub cmdRechts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRechts.Click
        If m_EvrovanRichTextBox IsNot Nothing Then
            m_EvrovanRichTextBox.SelectionAlignment = HorizontalAlignment.Right
            m_EvrovanRichTextBox.Focus()
            Me.propVerändert = True
            m_EvrovanRichTextBox.Focus() 'Nimmt den Fokus
        End If
    End Sub

    ''' <summary>
    ''' Marks the text as changed even when there is nothing to undo.
    ''' </summary>
    Private Sub cmdZurück_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdZurück.Click
        If m_EvrovanRichTextBox IsNot Nothing Then
            m_EvrovanRichTextBox.Undo()
            Me.propVerändert = True
            m_EvrovanRichTextBox.Focus() 'Nimmt den Fokus
        End If
    End Sub

    Private Sub cmdVor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVor.Click
        If m_EvrovanRichTextBox IsNot Nothing Then
            m_EvrovanRichTextBox.Redo()
            Me.propVerändert = True
            m_EvrovanRichTextBox.Focus() 'Nimmt den Fokus
        End If
    End Sub

    ''' <summary>
    ''' Toggles bullets for the selected paragraphs; switching on also sets the left indent to 15,
    ''' the hanging indent to 3 and the right indent to 12 pixels, and switching off resets all
    ''' three to 0, which also drops any indent added with cmdEinrücken.
    ''' </summary>
    Private Sub cmdAufzählen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAufzählen.Click
        If m_EvrovanRichTextBox IsNot Nothing Then
            If m_EvrovanRichTextBox.SelectionBullet = True Then
                m_EvrovanRichTextBox.SelectionBullet = False
                m_EvrovanRichTextBox.SelectionIndent = 0
                m_EvrovanRichTextBox.SelectionHangingIndent = 0
                m_EvrovanRichTextBox.SelectionRightIndent = 0
            Else
                m_EvrovanRichTextBox.SelectionBullet = True
                m_EvrovanRichTextBox.SelectionIndent = 15
                m_EvrovanRichTextBox.SelectionHangingIndent = 3
                m_EvrovanRichTextBox.SelectionRightIndent = 12
                m_EvrovanRichTextBox.Focus()
            End If
            Me.propVerändert = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the selection's bold, underline, italic and bullet state into the button colours,
    ''' Azure for on and Empty for off; when SelectionFont is Nothing, all four buttons, the bullet
    ''' button included, keep their previous colours.
    ''' </summary>
    Private Sub checkStyle()

        If m_EvrovanRichTextBox IsNot Nothing Then
            If m_EvrovanRichTextBox.SelectionFont IsNot Nothing Then
                Dim currentFont As System.Drawing.Font = m_EvrovanRichTextBox.SelectionFont

                'possible styles are regular, bold, italic, strikeout, and underline
                If currentFont.Bold Then
                    cmdBolt2.BackColor = Color.Azure
                Else
                    cmdBolt2.BackColor = Color.Empty
                End If

                If currentFont.Underline Then
                    cmdUnderline.BackColor = Color.Azure
                Else
                    cmdUnderline.BackColor = Color.Empty
                End If

                If currentFont.Italic Then
                    cmdItalic.BackColor = Color.Azure
                Else
                    cmdItalic.BackColor = Color.Empty
                End If

                'checks and sets the bullet style of a paragraph
                If m_EvrovanRichTextBox.SelectionBullet = True Then
                    cmdAufzählen.BackColor = Color.Azure
                Else
                    cmdAufzählen.BackColor = Color.Empty
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Syncs the buttons on every text change; the first change also allows the Tab key in the box
    ''' and sets tab stops at 1, 10, 20, 50, 100 and 200 pixels for the current selection, and
    ''' tabyes keeps this from happening again.
    ''' </summary>
    Private Sub m_EvrovanRichTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_EvrovanRichTextBox.TextChanged
        If m_EvrovanRichTextBox IsNot Nothing Then
            checkStyle()
            If tabyes = False Then
                m_EvrovanRichTextBox.AcceptsTab = True
                Dim tabStops() As Integer = {1, 10, 20, 50, 100, 200}
                m_EvrovanRichTextBox.SelectionTabs = tabStops
                tabyes = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' No null check here: the event is raised by the assigned box itself.
    ''' </summary>
    Private Sub m_EvrovanRichTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_EvrovanRichTextBox.Click
        checkStyle()
    End Sub


    ''' <summary>
    ''' Skipped while ifont is False, so the one-character selections made inside ChangeFont do not
    ''' rewrite the buttons and combos.
    ''' </summary>
    Private Sub m_EvrovanRichTextBox_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_EvrovanRichTextBox.SelectionChanged
        If ifont = True Then
            checkStyle()
            FontStyleToComboBox()
        End If
    End Sub
    ''' <summary>
    ''' Adds 15 pixels of left indent; the If converts the Integer to Boolean, where any nonzero
    ''' value is True, so going from 0 to 15 enables the outdent button.
    ''' </summary>
    Private Sub cmdEinrücken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEinrücken.Click

        If m_EvrovanRichTextBox IsNot Nothing Then
            m_EvrovanRichTextBox.SelectionIndent += 15

            If m_EvrovanRichTextBox.SelectionIndent Then
                cmdAusrücken.Enabled = True
            Else
                cmdAusrücken.Enabled = False
            End If

            m_EvrovanRichTextBox.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Removes 15 pixels and disables itself when the indent reaches exactly 0, e.g. going from 15
    ''' to 0.
    ''' </summary>
    Private Sub cmdAusrücken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAusrücken.Click

        If m_EvrovanRichTextBox IsNot Nothing Then
            m_EvrovanRichTextBox.SelectionIndent -= 15

            If m_EvrovanRichTextBox.SelectionIndent = 0 Then
                cmdAusrücken.Enabled = False
            End If
            m_EvrovanRichTextBox.Focus()
        End If

    End Sub

    'wird benötigt wenn der Text aus der Datenbank auf der erstellten RichtextBox angezeigt werden soll
    Public Sub rtext()


        If m_EvrovanRichTextBox IsNot Nothing Then
            rtbtext = m_EvrovanRichTextBox.Text
            'Hier nach kann man in einem TextBox z.B. einen Eventmethode 
            'auslösen der sagt das man das Projekt speichern soll
        End If

    End Sub

    ''' <summary>
    ''' Compares the RTF at Leave with the snapshot from Enter; any difference, formatting alone
    ''' included, sets both flags, and an unchanged text leaves the flags as they were.
    ''' </summary>
    Private Sub m_EvrovanRichTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_EvrovanRichTextBox.Leave
        If m_EvrovanRichTextBox IsNot Nothing Then
            TextLeave = m_EvrovanRichTextBox.Rtf.ToString
            If Not TextEnter = TextLeave Then
                Me.propVerändert = True
                Me.YouMustSave = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Dirty flag for callers; this class only ever sets it to True, so resetting it is left to the
    ''' caller.
    ''' </summary>
    Public Property propVerändert() As Boolean

        Get
            propVerändert = m_verändert
        End Get

        Set(ByVal Value As Boolean)
            'Wert setzen
            m_verändert = Value
        End Set
    End Property

    Public Property YouMustSave() As Boolean

        Get
            YouMustSave = m_YouMustSave
        End Get

        Set(ByVal Value As Boolean)
            'Wert setzen
            m_YouMustSave = Value
        End Set
    End Property

    ''' <summary>
    ''' Switches the edit state and the background: white when editable, &amp;HF0F0F0 when
    ''' read-only; that value has the same byte in every channel, so the BGR order that FromWin32
    ''' reads makes no difference.
    ''' </summary>
    Public Sub RTBEditorReadOnly(ByVal RTBEReadOnly As Boolean)
        If m_EvrovanRichTextBox IsNot Nothing Then
            m_EvrovanRichTextBox.ReadOnly = RTBEReadOnly
            If RTBEReadOnly = False Then
                m_EvrovanRichTextBox.BackColor = Color.White
            Else
                m_EvrovanRichTextBox.BackColor = ColorTranslator.FromWin32(&HF0F0F0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The size box accepts digits, Backspace and Space; Enter applies the typed size with the
    ''' selection's family and style, and any other key is swallowed through Handled.
    ''' </summary>
    Private Sub ComboBoxSize_KeyPress(ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                            Handles ComboBoxSize.KeyPress
        If m_EvrovanRichTextBox IsNot Nothing Then
            Select Case Asc(e.KeyChar)
                Case 48 To 57
                Case 8, 32
                Case 13 'wird betätigt wenn die enter-taste gedrückt wird

                    Dim currentFont As System.Drawing.Font = m_EvrovanRichTextBox.SelectionFont
                    ' The text is converted to Integer, so only whole point sizes can be typed.
                    Dim iFontSize As Integer = ComboBoxSize.Text
                    m_EvrovanRichTextBox.Focus()
                    m_EvrovanRichTextBox.SelectionFont = New Font(currentFont.FontFamily, iFontSize, m_EvrovanRichTextBox.SelectionFont.Style)
                Case Else
                    e.Handled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The font box accepts ASCII letters, character 223, Backspace and Space; Enter reapplies the
    ''' number in ComboBoxSize to the selection, keeping its family and style, exactly as the size
    ''' box does.
    ''' </summary>
    Private Sub ComboBoxFont_KeyPress(ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles ComboBoxFont.KeyPress
        If m_EvrovanRichTextBox IsNot Nothing Then
            Select Case Asc(e.KeyChar)
                Case 8, 32
                Case 65 To 90
                Case 97 To 122
                Case 223
                Case 13 'wird betätigt wenn die enter-taste gedrückt wird

                    Dim currentFont As System.Drawing.Font = m_EvrovanRichTextBox.SelectionFont
                    Dim iFontSize As Integer = ComboBoxSize.Text
                    m_EvrovanRichTextBox.Focus()
                    m_EvrovanRichTextBox.SelectionFont = New Font(currentFont.FontFamily, iFontSize, m_EvrovanRichTextBox.SelectionFont.Style)
                Case Else
                    e.Handled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key filter and the same Enter action as the font box.
    ''' </summary>
    Private Sub ComboBoxColor_KeyPress(ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles ComboBoxColor.KeyPress
        If m_EvrovanRichTextBox IsNot Nothing Then
            Select Case Asc(e.KeyChar)
                Case 8, 32
                Case 65 To 90
                Case 97 To 122
                Case 223
                Case 13 'wird betätigt wenn die enter-taste gedrückt wird

                    Dim currentFont As System.Drawing.Font = m_EvrovanRichTextBox.SelectionFont
                    Dim iFontSize As Integer = ComboBoxSize.Text
                    m_EvrovanRichTextBox.Focus()
                    m_EvrovanRichTextBox.SelectionFont = New Font(currentFont.FontFamily, iFontSize, m_EvrovanRichTextBox.SelectionFont.Style)

                Case Else
                    e.Handled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Enter pressed while the toolbar itself receives the key sends focus back to the box.
    ''' </summary>
    Private Sub frmEditor_KeyPress(ByVal sender As Object, _
                       ByVal e As System.Windows.Forms.KeyPressEventArgs) _
       Handles MyBase.KeyPress
        If m_EvrovanRichTextBox IsNot Nothing Then

            Select Case Asc(e.KeyChar)
                Case 13 'wird betätigt wenn die enter-taste gedrückt wird

                    m_EvrovanRichTextBox.Focus()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Applies sItem one character at a time, so each character keeps its own size and style, which
    ''' one SelectionFont over a mixed selection could not keep.
    ''' </summary>
    Private Sub ChangeFont()
        'geht dem TextBox entlang, pick von Zeichen und setzt den Font
        'zu der selber wie ausgewählt von den ComboBoxFont
        If m_EvrovanRichTextBox IsNot Nothing Then

            Dim iCursor As Integer = m_EvrovanRichTextBox.SelectionStart
            Dim iLŠnge As Integer = m_EvrovanRichTextBox.SelectionLength
            Dim iEndPos As Integer = iCursor + iLŠnge
            Dim i As Integer

            m_EvrovanRichTextBox.SuspendLayout()     'Stoppt die Update des Formularen
            ' Clearing ifont stops the SelectionChanged handler from resyncing the toolbar on
            ' every one-character selection below.
            ifont = False

            ' The end bound is inclusive: start 5 with length 3 visits positions 5 through 8,
            ' which is four one-character selections.
            For i = iCursor To iEndPos

                m_EvrovanRichTextBox.SelectionStart = i
                m_EvrovanRichTextBox.SelectionLength = 1

                ' Codieren für Schriftversuch einstellen
                Dim FontFamily As FontFamily
                FontFamily = New FontFamily(sItem)

                ' Keeps each character's style; if the family rejects that style, the catch falls
                ' back to the first available style, in the same order ComboBoxFont_DrawItem uses.
                Try
                    Dim currentFontStyle = m_EvrovanRichTextBox.SelectionFont.Style
                    m_EvrovanRichTextBox.SelectionFont = New Font(sItem, m_EvrovanRichTextBox.SelectionFont.Size, currentFontStyle)
                Catch ex As ArgumentException

                    If FontFamily.IsStyleAvailable(FontStyle.Regular) = True Then
                        m_EvrovanRichTextBox.SelectionFont = New Font(sItem, m_EvrovanRichTextBox.SelectionFont.Size, FontStyle.Regular)
                    ElseIf FontFamily.IsStyleAvailable(FontStyle.Italic) = True Then
                        m_EvrovanRichTextBox.SelectionFont = New Font(sItem, m_EvrovanRichTextBox.SelectionFont.Size, FontStyle.Italic)
                    ElseIf FontFamily.IsStyleAvailable(FontStyle.Bold) = True Then
                        m_EvrovanRichTextBox.SelectionFont = New Font(sItem, m_EvrovanRichTextBox.SelectionFont.Size, FontStyle.Bold)
                    ElseIf FontFamily.IsStyleAvailable(FontStyle.Underline) = True Then
                        m_EvrovanRichTextBox.SelectionFont = New Font(sItem, m_EvrovanRichTextBox.SelectionFont.Size, FontStyle.Underline)
                    Else
                        m_EvrovanRichTextBox.SelectionFont = New Font(sItem, m_EvrovanRichTextBox.SelectionFont.Size, FontStyle.Strikeout)
                    End If

                End Try
            Next

            ' The flag is restored before the selection, so the SelectionChanged raised by the
            ' restore resyncs the combos with the new font.
            ifont = True
            m_EvrovanRichTextBox.SelectionStart = iCursor
            m_EvrovanRichTextBox.SelectionLength = iLŠnge
            m_EvrovanRichTextBox.ResumeLayout()     'update wieder anfangen
            m_EvrovanRichTextBox.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Copies the selection's font name, colour name and size into the combo texts; any exception,
    ''' e.g. SelectionFont being Nothing on a mixed-font selection, abandons the remaining
    ''' assignments, and stopChange is reset after the Try either way.
    ''' </summary>
    Private Sub FontStyleToComboBox()
        If m_EvrovanRichTextBox IsNot Nothing Then
            Try

                stopChange = True

                ComboBoxFont.Text = m_EvrovanRichTextBox.SelectionFont.Name.ToString

                ComboBoxColor.Text = m_EvrovanRichTextBox.SelectionColor.Name.ToString

                ' Size is a Single, so the text can read "11" or "10.5".
                ComboBoxSize.Text = m_EvrovanRichTextBox.SelectionFont.Size.ToString


            Catch ex As Exception

            End Try
            stopChange = False
        End If
    End Sub
    ''' <summary>
    ''' Ignores commits while FontStyleToComboBox is writing the combo texts.
    ''' </summary>
    Private Sub ComboBoxFont_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFont.SelectionChangeCommitted


        If stopChange = False Then
            ChangeFont()
            Me.propVerändert = True
        End If
    End Sub

    Private Sub m_EvrovanRichTextBox_MouseClick(sender As Object, e As MouseEventArgs) Handles m_EvrovanRichTextBox.MouseClick
        ' A right click opens the context menu.
        If (e.Button = Windows.Forms.MouseButtons.Right) Then

            CreatePopUpMenue()

        End If
    End Sub

    Private Sub m_EvrovanRichTextBox_Enter(sender As Object, e As EventArgs) Handles m_EvrovanRichTextBox.Enter
        If m_EvrovanRichTextBox IsNot Nothing Then
            ' Snapshot compared by the Leave handler to detect edits.
            TextEnter = m_EvrovanRichTextBox.Rtf.ToString
        End If
    End Sub

    ''' <summary>
    ''' Inserts a JPEG by putting the image on the clipboard and pasting it, so whatever the
    ''' clipboard held before is replaced.
    ''' </summary>
    Private Sub ImgEinfuegen()
        If m_EvrovanRichTextBox IsNot Nothing Then
            With OpenFileDialog1
                .Filter = "Bild (*.jpg)|*.jpg"
                .FileName = ""
                If .ShowDialog = DialogResult.OK Then
                    Clipboard.SetImage(System.Drawing.Image.FromFile(.FileName))
                    m_EvrovanRichTextBox.Paste()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds a new PopUpCore for this control on every call; each item runs a lambda that calls
    ''' one of the private helpers of this class.
    ''' </summary>
    Private Sub CreatePopUpMenue()

        Dim pupC As New PopUpCore(Me)
        Dim pupM As PopUpCoreMenuItem

        pupM = New PopUpCoreMenuItem("Formatierung")

        pupC.AddItem("Ausschneiden", _
                     Sub() cut())
        pupC.AddItem("Kopieren", "kopieren", _
                     Sub() copy())
        pupC.AddItem("Einfügen", _
                     Sub() paste())
        pupC.AddItem("Formatieren", _
                     Sub() popUp_TextFormat_Click())
        pupC.AddItem("Bild einfügen", _
                     Sub() ImgEinfuegen())
        ' The separator sets the undo entry apart from the clipboard and format entries.
        pupC.AddItemSeperator()
        pupC.AddItem("Rückgängig", _
                     Sub() undo())

        pupC.Show()

    End Sub

    Private Sub m_EvrovanRichTextBox_MouseDown(sender As Object, e As MouseEventArgs) Handles m_EvrovanRichTextBox.MouseDown
        ' Pressing the right button also opens the context menu.
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            Me.CreatePopUpMenue()
        End If
    End Sub

    ''' <summary>
    ''' Any dialog result other than Cancel applies the chosen font to the selection; a new dialog
    ''' is created each time, so the previous choice is not preselected.
    ''' </summary>
    Private Sub popUp_TextFormat_Click()
        If m_EvrovanRichTextBox IsNot Nothing Then
            fp = New FontDialog
            If fp.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                m_EvrovanRichTextBox.SelectionFont = fp.Font
                m_EvrovanRichTextBox.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the defaults from Load, but StartColor is not written back and no ForeColor is set,
    ''' and a font error is shown in a message box instead of being ignored.
    ''' </summary>
    Private Sub SetFont()
        If Me.StartFont Is Nothing = True Then
            Me.ComboBoxFont.SelectedItem = "Arial"
        Else
            Me.ComboBoxFont.SelectedItem = Me.StartFont
        End If

        If Me.StartColor Is Nothing = True Then
            Me.ComboBoxColor.SelectedText = "Black"
        Else
            Me.ComboBoxColor.SelectedText = Me.StartColor
        End If
        If Me.StartSize Is Nothing = True Then
            Me.ComboBoxSize.SelectedItem = "11"
        Else
            Me.ComboBoxSize.SelectedItem = Me.StartSize
        End If

        If m_EvrovanRichTextBox IsNot Nothing Then
            m_EvrovanRichTextBox.SelectAll()
            Try
                m_EvrovanRichTextBox.Font = New System.Drawing.Font(ComboBoxFont.SelectedItem.ToString, ComboBoxSize.SelectedItem)
            Catch ex As ArgumentException
                MsgBox(ex.ToString)


            End Try
        End If

    End Sub

    Public Property EvrovanRichTextBox() As Evrovan_RichTextBox
        Get
            Return m_EvrovanRichTextBox
        End Get
        Set(ByVal value As Evrovan_RichTextBox)
            ' Assigning a WithEvents field moves all the m_EvrovanRichTextBox handlers to the new
            ' box. The start values are applied only if the box is set before Load.
            m_EvrovanRichTextBox = value
        End Set
    End Property

    ''' <summary>
    ''' Read in Load and SetFont; Nothing selects Arial, Black and 11, and a StartSize is matched
    ''' against the string items, e.g. "12".
    ''' </summary>
    Public Property StartFont As String
    Public Property StartColor As String
    Public Property StartSize As String
    ''' <summary>
    ''' No null check; these helpers are reached only through the context menu, which opens only
    ''' from mouse events of the assigned box.
    ''' </summary>
    Private Sub undo()
        m_EvrovanRichTextBox.Undo()
    End Sub

    Private Sub cut()
        m_EvrovanRichTextBox.Cut()
    End Sub

    Private Sub copy()
        m_EvrovanRichTextBox.Copy()
    End Sub

    Private Sub paste()
        m_EvrovanRichTextBox.Paste()
    End Sub

End Class
