' The drop-down is built on demand: ShowDropDown wraps the one EvrovanIntelliSenseDropDown
' instance in a ToolStripControlHost inside a new ToolStripDropDown. Throughout the class,
' _CurrentDropDown being Nothing means no drop-down exists. An ordinary key press builds it
' without calling DropDownAufklappen, and text changes then filter it. A double-click builds and
' shows it, or closes it. Escape, Up, Down and Enter are routed to the drop-down or its view, and
' moving the form or the box, leaving the form, or losing focus to anything outside the drop-down
' closes it.
Imports Quatero.Basis.Datentypen

''' <summary>
''' Text box that opens a drop-down hosting an EvrovanIntelliSenseDropDown, filters it by the typed
''' text and hands selections and data requests on through the two callbacks.
''' </summary>
Public Class EvrovanIntelliSenseTextBox
    Inherits EvrovanTextBox

#Region "Private Constants"
    ''' <summary>
    ''' Shifts the drop-down 2 pixels left of the box's left edge, in both the below and the above
    ''' placement.
    ''' </summary>
    Private Const DROPDOWN_X_POSITION As Integer = -2
#End Region

#Region "Privatye Variables"
    Private _EvrovanDropDownYPosition As Integer
    Private _EvrovanDropDownHeight As Integer
    Private _EvrovanDropDownWidth As Integer
    Private _EvrovanShowDropDownOnKeyDown As Boolean
    ''' <summary>
    ''' True from construction until the box first gets focus. While it is set, KeyDown and
    ''' TextChanged do nothing, so text assigned during form setup neither builds nor filters the
    ''' drop-down.
    ''' </summary>
    Private _ControlInit As Boolean
    ''' <summary>
    ''' One view instance is created in the constructor and reused each time a new ToolStripDropDown
    ''' is built.
    ''' </summary>
    Private _CurrentIntelliView As EvrovanIntelliSenseDropDown
    Private _TextChangedCallback As DelTextFromDropDownChanged
    Private _DataSourceNeededCallback As DelDataSourceNeeded
#End Region

#Region "Public Properties"
    Public Property EvrovanDropDownYPosition() As Integer
        Get
            Return Me._EvrovanDropDownYPosition
        End Get
        Set(ByVal value As Integer)
            Me._EvrovanDropDownYPosition = value
        End Set
    End Property
    Public Property EvrovanDropDownHeight() As Integer
        Get
            Return Me._EvrovanDropDownHeight
        End Get
        Set(ByVal value As Integer)
            Me._EvrovanDropDownHeight = value
        End Set
    End Property
    Public Property EvrovanDropDownWidth() As Integer
        Get
            Return Me._EvrovanDropDownWidth
        End Get
        Set(ByVal value As Integer)
            Me._EvrovanDropDownWidth = value
        End Set
    End Property
    Public Property EvrovanShowDropDownOnKeyDown() As Boolean
        Get
            Return Me._EvrovanShowDropDownOnKeyDown
        End Get
        Set(ByVal value As Boolean)
            Me._EvrovanShowDropDownOnKeyDown = value
        End Set
    End Property
    ''' <summary>
    ''' A new view takes effect only when ShowDropDown next builds a drop-down; an open drop-down
    ''' keeps hosting the old one.
    ''' </summary>
    Public Property EvrovanIntelliDropDown() As EvrovanIntelliSenseDropDown
        Get
            Return Me._CurrentIntelliView
        End Get
        Set(ByVal value As EvrovanIntelliSenseDropDown)
            Me._CurrentIntelliView = value
        End Set
    End Property
    Public Property EvrovanTextChangedCallback() As DelTextFromDropDownChanged
        Get
            Return Me._TextChangedCallback
        End Get
        Set(ByVal value As DelTextFromDropDownChanged)
            Me._TextChangedCallback = value
        End Set
    End Property
    Public Property EvrovanDataSourceNeededCallback() As DelDataSourceNeeded
        Get
            Return Me._DataSourceNeededCallback
        End Get
        Set(ByVal value As DelDataSourceNeeded)
            Me._DataSourceNeededCallback = value
        End Set
    End Property
#End Region

#Region "Public Delegates"
    Public Delegate Sub DelTextFromDropDownChanged(ByVal SelectedText As String,
                                                      ByVal SelectedRowData As List(Of Object))
    ''' <summary>
    ''' DataSource is passed ByRef so the handler can assign a DataTable that the caller then sees.
    ''' </summary>
    Public Delegate Sub DelDataSourceNeeded(ByVal TabIndex As Integer, ByRef DataSource As DataTable)

#End Region


#Region "Private Properties"
    ''' <summary>
    ''' WithEvents lets _CurrentDropDown_LocationChanged follow whichever drop-down is current.
    ''' </summary>
    Private WithEvents _CurrentDropDown As ToolStripDropDown
    ''' <summary>
    ''' Captured when the drop-down is first built, so that the form's Leave and LocationChanged
    ''' events close the drop-down.
    ''' </summary>
    Private WithEvents _ParentForm As Form
#End Region


#Region "Constructor"
    Public Sub New()
        MyBase.New()
        Me.EvrovanDropDownYPosition = 0
        Me.EvrovanShowDropDownOnKeyDown = True
        Me._ControlInit = True
        Me._CurrentIntelliView = New EvrovanIntelliSenseDropDown()
        Me.EvrovanIntelliSenseTextBoxDoubleClicked = False
        Me._LocationCorrected = False
        Me.EvrovanDropDownHeight = 200
        ' Uses the width at construction time, so the drop-down stays at that doubled width after
        ' the box is resized unless the property is set again.
        Me.EvrovanDropDownWidth = Me.Width * 2
        Me.EvrovanOnFocusTextSelected = False


    End Sub
#End Region


#Region "Public Methods"
    ''' <summary>
    ''' Does nothing while a drop-down already exists. With MitFilter True the drop-down is built
    ''' but not shown; with False it is also shown at once.
    ''' </summary>
    Public Sub ShowDropDown(ByVal MitFilter As Boolean)
        Dim controlHost As ToolStripControlHost

        If Me._CurrentDropDown Is Nothing Then
            Me._ParentForm = Me.FindForm()

            Me._CurrentIntelliView.TopLevel = False
            ' View and host are 2 pixels narrower than the drop-down, for example 198 inside a
            ' 200-pixel drop-down.
            Me._CurrentIntelliView.Width = (Me.EvrovanDropDownWidth - 2)
            Me._CurrentIntelliView.Height = Me.EvrovanDropDownHeight

            Me._CurrentIntelliView.EvrovanParentTextBox = Me
            Me._CurrentIntelliView.LoadTabs()

            'Configure the control host as desired and add to the drop down.
            controlHost = New ToolStripControlHost(Me._CurrentIntelliView)
            controlHost.AutoSize = False
            controlHost.Margin = New Padding(0, 0, 0, 0)
            controlHost.Width = (Me.EvrovanDropDownWidth - 2)
            controlHost.Height = Me.EvrovanDropDownHeight

            Me._CurrentDropDown = New ToolStripDropDown
            Me._CurrentDropDown.Items.Add(controlHost)
            ' With AutoClose off, clicks elsewhere do not close the drop-down; the Escape, focus
            ' and location handlers in this class close it instead.
            Me._CurrentDropDown.AutoClose = False
            Me._CurrentDropDown.AutoSize = False
            Me._CurrentDropDown.Height = Me.EvrovanDropDownHeight
            Me._CurrentDropDown.Width = Me.EvrovanDropDownWidth
            If Not MitFilter Then Me.DropDownAufklappen()
            ' The Closed handler resets _CurrentDropDown, so a drop-down closed by any route is
            ' rebuilt on the next ShowDropDown call.
            AddHandler Me._CurrentDropDown.Closed,
                        AddressOf DropDown_Closed
        End If
    End Sub
    ''' <summary>
    ''' Does nothing until ShowDropDown has built a drop-down.
    ''' </summary>
    Public Sub DropDownAufklappen()
        If Me._CurrentDropDown IsNot Nothing Then
            ' Placed directly below the text box, shifted down by EvrovanDropDownYPosition.
            Me._CurrentDropDown.Show(Me, DROPDOWN_X_POSITION, Me.Height + Me.EvrovanDropDownYPosition)
        End If
    End Sub
    ''' <summary>
    ''' KeyDown runs before TextChanged, so an ordinary key press builds the drop-down first and
    ''' this filter then sees the new text. Delete and Back do not build it, so they filter only a
    ''' drop-down that already exists.
    ''' </summary>
    Private Sub FilterDropDown(ByVal FilterText As String)
        If Me._CurrentDropDown IsNot Nothing Then
            Me._CurrentIntelliView.FilterCurrentTabGrid(FilterText)
        End If
    End Sub
    Public Sub CloseDropDown()
        If Me._CurrentDropDown IsNot Nothing Then
            Me._CurrentDropDown.Close()
            ' Cleared here as well as in DropDown_Closed, so the field is Nothing as soon as this
            ' method returns.
            Me._CurrentDropDown = Nothing
        End If
    End Sub


#End Region

#Region "Private Events"
    Private Sub DropDown_Closed(ByVal sender As Object,
                                ByVal e As ToolStripDropDownClosedEventArgs)
        Me._CurrentDropDown = Nothing
    End Sub

    Private Sub EvrovanIntelliSenseTextBox_GotFocus(ByVal sender As Object,
                                                 ByVal e As System.EventArgs) Handles Me.GotFocus
        ' The first focus ends the setup phase; from then on key and text events act on the
        ' drop-down.
        Me._ControlInit = False
        If Me.Text IsNot Nothing Then Me.SelectAll()
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' With a drop-down open, Enter makes the view push its selection into the box, and the
        ' caret moves past the last character. The key is still passed on to the base class.
        If keyData = Keys.Enter AndAlso Me._CurrentDropDown IsNot Nothing Then
            Me._CurrentIntelliView.PushSelectedText()
            If Not UtilString.IsStringLeer(Me.Text) Then
                Me.SelectionStart = Me.Text.Length
            End If

        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub EvrovanIntelliSenseTextBox_KeyDown(ByVal sender As Object,
                                                ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the drop-down, and Up and Down move the view's selected row. Any other key
        ' except Enter, Tab, Delete, Back, Left and Right builds the drop-down, when
        ' EvrovanShowDropDownOnKeyDown allows it.
        If Not Me._ControlInit Then
            If e.KeyCode = Keys.Escape Then
                Me.CloseDropDown()
            ElseIf e.KeyCode = Keys.Up Then
                ' Up and Down reach the view even when no drop-down is open, since the view
                ' instance always exists.
                Me._CurrentIntelliView.MoveSelectedRow(EvrovanIntelliSenseDropDown.SelectedRowMoveOption.Up)
            ElseIf e.KeyCode = Keys.Down Then
                Me._CurrentIntelliView.MoveSelectedRow(EvrovanIntelliSenseDropDown.SelectedRowMoveOption.Down)
            ElseIf e.KeyCode <> Keys.Enter AndAlso _
            e.KeyCode <> Keys.Tab AndAlso _
            e.KeyCode <> Keys.Delete AndAlso _
            e.KeyCode <> Keys.Back AndAlso _
            e.KeyCode <> Keys.Left AndAlso _
            e.KeyCode <> Keys.Right AndAlso Me.EvrovanShowDropDownOnKeyDown Then
                ' Builds without showing, and returns at once if a drop-down already exists.
                Me.ShowDropDown(True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Set to False in the constructor and to True on a double-click; nothing in this class sets it
    ''' back.
    ''' </summary>
    Property EvrovanIntelliSenseTextBoxDoubleClicked() As Boolean
    Private Sub EvrovanIntelliSenseTextBox_DoubleClick(ByVal sender As Object,
                                                    ByVal e As System.EventArgs) Handles Me.DoubleClick
        Me.EvrovanIntelliSenseTextBoxDoubleClicked = True
        Debug.Print("EvrovanIntelliSenseTextBox_DoubleClick")

        ' A double-click toggles: it builds and shows the drop-down when none exists, and closes
        ' it otherwise.
        If Me._CurrentDropDown Is Nothing Then
            Me.ShowDropDown(False)
        Else
            Me.CloseDropDown()
        End If


    End Sub

    Private Sub EvrovanIntelliSenseTextBox_TextChanged(ByVal sender As Object,
                                                    ByVal e As System.EventArgs) Handles Me.TextChanged
        If Not Me._ControlInit Then
            Me.FilterDropDown(Me.Text)
        End If
    End Sub

    Private Sub _ParentForm_Leave(ByVal sender As Object,
                                  ByVal e As System.EventArgs) Handles _ParentForm.Leave
        Me.CloseDropDown()
    End Sub

    Private Sub _ParentForm_LocationChanged(ByVal sender As Object,
                                            ByVal e As System.EventArgs) Handles _ParentForm.LocationChanged
        Me.CloseDropDown()
    End Sub

    Private Sub EvrovanIntelliSenseTextBox_LocationChanged(ByVal sender As Object,
                                                        ByVal e As System.EventArgs) Handles Me.LocationChanged
        Me.CloseDropDown()
    End Sub

    Private Sub EvrovanIntelliSenseTextBox_LostFocus(ByVal sender As Object,
                                                  ByVal e As System.EventArgs) Handles Me.LostFocus
        ' Keeps the drop-down open when focus moved into it, for example to its grid, and closes
        ' it otherwise.
        If Me._CurrentDropDown Is Nothing OrElse Not Me._CurrentDropDown.ContainsFocus Then
            Me.CloseDropDown()
        End If
    End Sub


    Private Sub _CurrentDropDown_LocationChanged(ByVal sender As Object,
                                                 ByVal e As System.EventArgs) Handles _CurrentDropDown.LocationChanged
        If Me._CurrentDropDown IsNot Nothing Then
            ' Holds the box's top-left corner in screen coordinates; adding Height gives its
            ' bottom edge.
            Dim myParentBottom As Point = Me.PointToScreen(New Point(0, 0))
            ' When the drop-down's top ends up above the box's bottom edge, it is shown again
            ' directly above the box: with a height of 200 it goes to y = -206 relative to the
            ' box. The flag keeps the relocation caused by that second Show from being corrected
            ' again, and the next location change clears it.
            If (Me._CurrentDropDown.Top < (myParentBottom.Y + Me.Height)) AndAlso Not Me._LocationCorrected Then
                Me._LocationCorrected = True
                Me._CurrentDropDown.Show(Me, DROPDOWN_X_POSITION, ((Me._CurrentDropDown.Height + 6) * -1))
            Else
                Me._LocationCorrected = False
            End If
        End If
    End Sub
    Private _LocationCorrected As Boolean
#End Region

#Region "CurrentIntelliView Events"
    'Reichen die Events von IntelliDropDown nach oben durch
    Public Sub TextFromDropDownChanged(ByVal SelectedText As String,
                                       ByVal SelectedRowData As Generic.List(Of Object))
        Debug.Print("EvrovanIntelliSenseTextBox.TextFromDropDownChanged SelectedText: " & UtilString.NZ(SelectedText))

        ' Without a callback the selection is dropped without notice.
        If Me._TextChangedCallback IsNot Nothing Then
            Me._TextChangedCallback(SelectedText, SelectedRowData)
        End If
    End Sub
    Public Sub DataSourceNeeded(ByVal TabIndex As Integer,
                                ByRef DataSource As DataTable)
        Debug.Print("EvrovanIntelliSenseTextBox.DataSourceNeeded")
        ' DataSource passes through ByRef, so a table assigned by the owner's callback reaches the
        ' original caller. With no callback it stays as it was passed in.
        If Me._DataSourceNeededCallback IsNot Nothing Then
            Me._DataSourceNeededCallback(TabIndex, DataSource)
        End If
    End Sub
#End Region

End Class
