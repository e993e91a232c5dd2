' Implements an editable combo box that replaces the native drop-down list with a popup hosting a
' child control, by default a data grid that is configured on the first open and handed to
' listeners through a load event. WndProc, F4 and mouse clicks route control to ShowDropDown,
' which builds the popup through AddControl when no child is set and then shows it through
' LoadChildControl. The grid's row events record the row the user moves to, and DataSupplied later
' writes that row's value member into EvrovanJITSelectedValue. That setter looks up the display
' text in the grid's memory cache. IsDropDownOpened, the objDG_ flags and objChildControl are the
' state these paths share. Typed text is resolved back to a value through EvrovanJITDataTable, and
' keystrokes can optionally reload auto-complete entries from a database table.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.FormsCore
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
Imports System.Runtime.InteropServices

Public Class EvrovanComboBoxJustInTime


    Inherits EvrovanComboBox


    ''' <summary>
    ''' Wraps the child control so it can be placed as an item in the ToolStripDropDown popup; it is
    ''' recreated on every AddControl call.
    ''' </summary>
    Private objControlHost As ToolStripControlHost
    Private cmbDropDown As ToolStripDropDown

    ''' <summary>
    ''' Nothing means the popup has not been built yet, so the next ShowDropDown configures the grid
    ''' and raises the load event again; ResetDropDown sets it back to Nothing.
    ''' </summary>
    Protected objChildControl As IEvrovanComboJustInTimeChildControl

    ''' <summary>
    ''' Raised with the grid before it is hosted, so listeners can set its columns and data source
    ''' before the popup is shown.
    ''' </summary>
    Public Event EvrovanDataGridViewJustInTimeComboCtl_Load(JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl)
    Public Event EvrovanJITSelectedTextChanged(sender As Object, EvrovanJITSelectedText As String)

    ''' <summary>
    ''' One grid instance lives for the whole life of the combo; ResetDropDown rebuilds only the
    ''' popup around it, never the grid.
    ''' </summary>
    Private WithEvents objDG As New EvrovanDataGridViewJustInTimeComboCtl
    ''' <summary>
    ''' Set on show and cleared by the popup's Closed event, by F4 and by a second mouse click;
    ''' WndProc uses it to toggle the popup instead of opening it twice.
    ''' </summary>
    Private IsDropDownOpened As Boolean = False

    ''' <summary>
    ''' Row index recorded by RowEnter and consumed by DataSupplied; -1 means no pending selection.
    ''' </summary>
    Private objDG_RowIndexNewSelected As Integer = -1
    ''' <summary>
    ''' Guards against re-entry while EvrovanJITSelectedValue is being set from a grid row.
    ''' </summary>
    Private objDG_IsInWork As Boolean = False
    ''' <summary>
    ''' While True, DataSupplied ignores rows, so the row the grid enters automatically on first
    ''' load is not taken as a user choice.
    ''' </summary>
    Private objDG_IsFirstClick As Boolean = True
    Private objDG_RowEnterCount As Integer = 0

    Public Sub New()
        DropDownHeight = 200
        ' Uses the width the control has at construction time, so a later resize does not change
        ' the popup width unless DropDownWidth is set again.
        DropDownWidth = Me.Width * 2
    End Sub

    ''' <summary>
    ''' Wraps the child in a fresh host and popup; the child must be a Control for DirectCast to
    ''' succeed. Any exception is only printed to debug output, leaving the previous popup in place.
    ''' </summary>
    Public Sub AddControl(AChildControl As IEvrovanComboJustInTimeChildControl)
        Try

            objChildControl = AChildControl
            objControlHost = New ToolStripControlHost(DirectCast(objChildControl, Control))
            objControlHost.AutoSize = False
            objControlHost.Margin = New Padding(0, 0, 0, 0)

            cmbDropDown = New ToolStripDropDown
            cmbDropDown.Items.Add(objControlHost)
            ' AutoClose lets the popup close itself on an outside click, which raises Closed and
            ' clears IsDropDownOpened.
            cmbDropDown.AutoClose = True
            cmbDropDown.AutoSize = False
            cmbDropDown.Height = Me.DropDownHeight
            cmbDropDown.Width = Me.DropDownWidth

            AddHandler cmbDropDown.Closed, AddressOf ComboDropDown_Closed
            ' Keeps the text portion editable, so typing still reaches TextDurchEingabeGeaendert
            ' and the auto-complete reload in OnKeyDown.
            Me.DropDownStyle = ComboBoxStyle.DropDown

        Catch ex As Exception
            Debug.Print("#EvrovanComboBoxJustInTime.AddControl#: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sizes host, child and popup to the current DropDownWidth and DropDownHeight, then shows the
    ''' popup with its top-left corner at the combo's bottom-left corner; the width assignment on
    ''' the child is late-bound through CObj.
    ''' </summary>
    Public Overridable Sub LoadChildControl()
        objControlHost.Width = Me.DropDownWidth
        objControlHost.Height = Me.DropDownHeight
        CObj(objChildControl).Width = Me.DropDownWidth
        cmbDropDown.Width = Me.DropDownWidth
        cmbDropDown.Show(Me, 0, Me.Height)
    End Sub

    Private Sub ComboDropDown_Closed()
        IsDropDownOpened = False
    End Sub

    ''' <summary>
    ''' Clearing objDG_IsFirstClick here means that after the first close, rows entered in the grid
    ''' are accepted as selections by DataSupplied.
    ''' </summary>
    Private Sub CloseCombo()
        objDG_IsFirstClick = False
        If cmbDropDown IsNot Nothing Then cmbDropDown.Close()
    End Sub

    Private Sub ShowDropDown()
        ' The grid is configured only when no child is hosted, so settings changed by load-event
        ' listeners persist until ResetDropDown forces a rebuild.
        If objChildControl Is Nothing Then
            objDG.RowHeadersVisible = False
            objDG.ScrollBars = ScrollBars.Both
            objDG.Height = Me.DropDownHeight
            objDG.AutoSize = False
            objDG.EditMode = DataGridViewEditMode.EditProgrammatically
            objDG.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            objDG.MultiSelect = False
            objDG.AllowUserToResizeRows = False
            objDG.AllowUserToDeleteRows = False
            objDG.AllowUserToAddRows = False
            objDG.ShowCellToolTips = False
            objDG.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
            objDG.RowTemplate.Height = 16
            objDG.RowTemplate.DefaultCellStyle.Padding = New Padding(0)
            objDG.CellBorderStyle = DataGridViewCellBorderStyle.None
            objDG.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
            objDG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize

            ' Raised before AddControl so a listener can fill the grid while it is not yet hosted.
            RaiseEvent EvrovanDataGridViewJustInTimeComboCtl_Load(objDG)

            AddControl(objDG)
        End If

        LoadChildControl()

        If objDG IsNot Nothing AndAlso objDG.Visible Then
            objDG.Focus()
        End If

        IsDropDownOpened = True
    End Sub

    Public Sub Raise_EvrovanDataGridViewJustInTimeComboCtl_Load()
        If objDG IsNot Nothing Then
            RaiseEvent EvrovanDataGridViewJustInTimeComboCtl_Load(objDG)
        End If
    End Sub

    ''' <summary>
    ''' Uses the grid's own source table; does nothing when no grid data source is set.
    ''' </summary>
    Public Sub LoadAutoCompleteCustomSource(SourceColumnName As String)
        If objDG IsNot Nothing AndAlso objDG.DataSourceJITDataTable IsNot Nothing AndAlso objDG.DataSourceJITDataTable.SourceDataTable IsNot Nothing Then
            LoadAutoCompleteCustomSource(objDG.DataSourceJITDataTable.SourceDataTable, SourceColumnName)
        End If
    End Sub

    ''' <summary>
    ''' Appends one string per row to the auto-complete list, with null column values turned into
    ''' strings by UtilString.NZ. The counter starts at 0 by default, and existing entries are kept,
    ''' so repeated calls add to the list.
    ''' </summary>
    Public Sub LoadAutoCompleteCustomSource(SourceDataTable As DataTable, SourceColumnName As String)
        Dim obj(SourceDataTable.Rows.Count - 1) As String

        Dim I As Integer
        For Each Row As DataRow In SourceDataTable.Rows
            obj(I) = UtilString.NZ(Row(SourceColumnName))
            I += 1
        Next

        AutoCompleteCustomSource.AddRange(obj)
    End Sub

    Protected Overrides Sub OnKeyDown(e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)

        ' The database reload runs only when a reload option is set and Ctrl is not held. The key
        ' codes allowed are the digits 48–57, the letters 65–89, the numeric keypad 96–111 except
        ' 108, and the punctuation keys 186, 188–190, 192 and 222.
        If EvrovanJITAutoCompleteReloadOption IsNot Nothing Then
            If e.Control = False Then
                If (e.KeyValue >= 48 AndAlso e.KeyValue <= 57) _
                OrElse (e.KeyValue >= 65 AndAlso e.KeyValue <= 89) _
                OrElse (e.KeyValue >= 96 AndAlso e.KeyValue <= 105) _
                OrElse e.KeyValue = 106 _
                OrElse e.KeyValue = 107 _
                OrElse e.KeyValue = 109 _
                OrElse e.KeyValue = 110 _
                OrElse e.KeyValue = 111 _
                OrElse e.KeyValue = 186 _
                OrElse e.KeyValue = 188 _
                OrElse e.KeyValue = 189 _
                OrElse e.KeyValue = 190 _
                OrElse e.KeyValue = 192 _
                OrElse e.KeyValue = 222 Then

                    ' An empty or missing extra filter is left out; otherwise it is joined with
                    ' AND after the fixed WHERE 1=1.
                    Dim sWhereClause As String = IIf(EvrovanJITAutoCompleteReloadOption.WhereClause Is Nothing OrElse EvrovanJITAutoCompleteReloadOption.WhereClause = "", "", " AND " & EvrovanJITAutoCompleteReloadOption.WhereClause)
                    ' On KeyDown the pressed key is not yet part of Text, so its character is
                    ' appended before the LIKE wildcard. For example, Text "Ber" and key L with
                    ' ReloadCount 25 give TOP 25 … LIKE 'BerL%'. Single quotes in Text are
                    ' doubled.
                    Dim dtInner As DataTable = SqlConnect.GetData("SELECT DISTINCT TOP " & EvrovanJITAutoCompleteReloadOption.ReloadCount & " " & EvrovanJITAutoCompleteReloadOption.ColumnName _
                                                           & " FROM " & EvrovanJITAutoCompleteReloadOption.TableName _
                                                           & " WHERE 1=1 " _
                                                           & sWhereClause & " AND " _
                                                           & EvrovanJITAutoCompleteReloadOption.ColumnName _
                                                           & " LIKE '" & UtilString.NZ(Text).Replace("'", "''") & GetKeyText(e) & "%'  ORDER BY " & EvrovanJITAutoCompleteReloadOption.ColumnName & " ASC")

                    If dtInner IsNot Nothing AndAlso dtInner.Rows.Count > 0 Then
                        LoadAutoCompleteCustomSource(dtInner, EvrovanJITAutoCompleteReloadOption.ColumnName)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts the pressed key to the character appended to the LIKE pattern. For a digit or
    ''' keypad digit, the last character of the key name is used: D5 gives "5" and NumPad7 gives
    ''' "7". Letters fall through to the key name, so A gives "A".
    ''' </summary>
    Private Function GetKeyText(e As KeyEventArgs) As String
        If (e.KeyValue >= 48 AndAlso e.KeyValue <= 57) _
        OrElse (e.KeyValue >= 96 AndAlso e.KeyValue <= 105) Then
            Return Strings.Right(e.KeyCode.ToString(), 1)
        Else
            Select Case e.KeyValue
                Case 106
                    Return "*"
                Case 107
                    Return "+"
                Case 109, 189
                    Return "-"
                Case 110, 188
                    Return ","
                Case 111
                    Return "/"
                ' These three OEM key codes are mapped to umlauts, matching the characters this
                ' code expects them to type.
                Case 186
                    Return "Ü"
                Case 190
                    Return "."
                Case 192
                    Return "Ö"
                Case 222
                    Return "Ä"
                Case Else
                    Return e.KeyCode.ToString()
            End Select
        End If
    End Function

    ''' <summary>
    ''' After user input, the typed text becomes the selected text; the value is resolved only when
    ''' display and value members differ, because otherwise the text already is the value.
    ''' </summary>
    Private Sub EvrovanComboBoxJustInTime_TextDurchEingabeGeaendert(sender As Object, e As System.EventArgs) Handles Me.TextDurchEingabeGeaendert
        EvrovanJITSelectedText = Me.Text
        If UtilString.NZ(Me.DisplayMember) <> UtilString.NZ(Me.ValueMember) Then
            EvrovanJITSelectedValue = GetSelectedValueToDisplayText(Me.Text)
        End If
    End Sub

    Private Sub EvrovanComboBoxJustInTime_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F4 Then
            ' F4 toggles the custom popup; e.Handled stops the key from reaching default
            ' processing.
            If Not IsDropDownOpened Then
                ShowDropDown()
            Else
                CloseCombo()
                IsDropDownOpened = False
            End If
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a DataTable.Select filter literal that matches the display column's type, then
    ''' returns the value member of the first matching row, or Nothing if nothing matches. For
    ''' example, text O'Brien in a string column gives Name='O''Brien', and for a Boolean column
    ''' "True" gives Name=1.
    ''' </summary>
    Private Function GetSelectedValueToDisplayText(ByVal nDisplayText As String) As Object
        If EvrovanJITDataTable IsNot Nothing AndAlso UtilString.IsStringLeer(Me.DisplayMember) = False AndAlso UtilString.IsStringLeer(Me.ValueMember) = False Then
            Dim sDisplayText As String
            If EvrovanJITDataTable.Columns(Me.DisplayMember).DataType Is GetType(String) Then
                sDisplayText = "'" & UtilString.NZ(nDisplayText).Replace("'", "''") & "'"
            ElseIf EvrovanJITDataTable.Columns(Me.DisplayMember).DataType Is GetType(Date) Then
                sDisplayText = "'" & UtilDate.DateToSQLFormat(UtilDate.NZ(nDisplayText)) & "'"
            ElseIf EvrovanJITDataTable.Columns(Me.DisplayMember).DataType Is GetType(Boolean) Then
                sDisplayText = CStr(IIf(CBool(nDisplayText), "1", "0"))
            Else
                sDisplayText = UtilString.NZ(nDisplayText)
            End If

            Dim dts() As DataRow = EvrovanJITDataTable.Select(Me.DisplayMember & "=" & sDisplayText)
            If dts IsNot Nothing AndAlso dts.Count > 0 Then
                Return dts(0).Item(Me.ValueMember)
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Has effect only while the popup is closed; the next open then reconfigures the grid and
    ''' raises the load event again.
    ''' </summary>
    Public Sub ResetDropDown()
        If IsDropDownOpened = False Then
            objChildControl = Nothing
        End If
    End Sub

    Private Sub objDG_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles objDG.CellDoubleClick
        CloseCombo()
    End Sub

    ''' <summary>
    ''' In one-click mode, a click on a data row both selects and closes; RowIndex -1 is a header
    ''' click and is ignored.
    ''' </summary>
    Private Sub ObjDG_Click(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles objDG.CellClick
        If EvrovanJITOneClickClose AndAlso e.RowIndex >= 0 Then
            If UtilString.IsStringLeer(Me.DisplayMember) = False AndAlso UtilString.IsStringLeer(Me.ValueMember) = False Then
                objDG_IsInWork = True
                EvrovanJITSelectedValue = objDG.Rows(e.RowIndex).Cells(Me.ValueMember).Value
                objDG_IsInWork = False
            End If

            CloseCombo()
        End If
    End Sub

    Private Sub objDG_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles objDG.KeyDown
        ' Enter and F4 only close the popup; the selected value comes from the DataSupplied path
        ' for the row last entered.
        If e.KeyCode = Keys.Enter Then
            CloseCombo()
            e.Handled = True
        ElseIf e.KeyCode = Keys.F4 Then
            CloseCombo()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' RowEnterCount lets DataSupplied tell the grid's first automatic row entry apart from later
    ''' ones.
    ''' </summary>
    Private Sub objDG_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles objDG.RowEnter
        objDG_RowIndexNewSelected = e.RowIndex
        objDG_RowEnterCount += 1
        Debug.Print("objDG_RowEnter RowIndex:" & e.RowIndex)
    End Sub

    ''' <summary>
    ''' Applies a pending selection only once the grid reports data for that exact row, outside a
    ''' running update and after the first-load phase. The pending index is then reset to -1, so
    ''' each row entry is applied only once.
    ''' </summary>
    Private Sub objDG_DataSupplied(RowIndex As Integer, ColumnIndex As Integer) Handles objDG.DataSupplied
        If objDG_IsInWork = False _
        AndAlso objDG_IsFirstClick = False _
        AndAlso objDG_RowIndexNewSelected <> -1 _
        AndAlso objDG_RowIndexNewSelected = RowIndex Then
            Try
                If Not UtilString.IsStringLeer(Me.DisplayMember) AndAlso Not UtilString.IsStringLeer(Me.ValueMember) Then
                    objDG_IsInWork = True
                    Debug.Print("objDG_DataSupplied RowIndex:" & RowIndex)
                    EvrovanJITSelectedValue = objDG.Rows(RowIndex).Cells(Me.ValueMember).Value
                    objDG_IsInWork = False
                End If
            Catch ex As Exception
                Debug.Print("#EvrovanComboBoxJustInTime.objDG_DataSupplied#: " & ex.Message & vbNewLine & ex.StackTrace)
            End Try

            objDG_RowIndexNewSelected = -1
        End If

        ' Data supplied for cell 0,0 after more than one row entry ends the first-load phase even
        ' if the popup has not been closed yet.
        If RowIndex = 0 AndAlso ColumnIndex = 0 AndAlso objDG_RowEnterCount > 1 Then
            objDG_IsFirstClick = False
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' A reflected WM_COMMAND carrying CBN_DROPDOWN is not passed to the base class, so the
        ' native list never opens and the custom popup is shown instead.
        If (m.Msg = (WM_REFLECT + WM_COMMAND)) Then
            If (HIWORD(CInt(m.WParam)) = CBN_DROPDOWN) Then
                If (Me.IsDropDownOpened) Then
                    Exit Sub
                End If
                ShowDropDown()
                Exit Sub
            End If
        ElseIf (m.Msg = WM_CLICK) Then
            If (Not Me.IsDropDownOpened) Then
                ShowDropDown()
                Exit Sub
            Else
                IsDropDownOpened = False
                Exit Sub
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Returns bits 16–31 of n. For example, &amp;H00070000 gives 7, which is CBN_DROPDOWN.
    ''' </summary>
    Public Function HIWORD(ByVal n As Integer) As Integer
        Return ((n >> 16) And &HFFFF)
    End Function

    Private Const WM_USER As Integer = &H400
    Private Const WM_REFLECT As Integer = (WM_USER + &H1C00)
    Private Const WM_COMMAND As Integer = &H111
    Private Const WM_CLICK As Integer = &H201
    Private Const WM_KEYDOWN As Integer = &H290
    Private Const CBN_DROPDOWN As Integer = 7
    Private Const CBN_CLOSEUP As Integer = 8

    Private m_EvrovanJITSelectedText As String
    Public Property EvrovanJITSelectedText As String
        Get
            Return m_EvrovanJITSelectedText
        End Get
        Set(value As String)
            ' Only a changed value updates Text and raises EvrovanJITSelectedTextChanged, so
            ' setting the same text twice raises the event once.
            If value <> m_EvrovanJITSelectedText Then
                m_EvrovanJITSelectedText = value
                Me.Text = value
                RaiseEvent EvrovanJITSelectedTextChanged(Me, value)
            End If
        End Set
    End Property

    Private m_EvrovanJITSelectedValue As Object
    Public Property EvrovanJITSelectedValue As Object
        Get
            Return m_EvrovanJITSelectedValue
        End Get
        Set(value As Object)
            m_EvrovanJITSelectedValue = value

            ' A non-null value looks up its row in the grid's memory cache and shows that row's
            ' display member. If no row is found, the text stays unchanged. A null value clears
            ' the text directly, without raising EvrovanJITSelectedTextChanged.
            If m_EvrovanJITSelectedValue IsNot Nothing Then
                If objDG IsNot Nothing AndAlso objDG.MemoryCache IsNot Nothing Then
                    If UtilString.IsStringLeer(Me.DisplayMember) = False AndAlso UtilString.IsStringLeer(Me.ValueMember) = False Then
                        Dim drRow As DataRow = objDG.MemoryCache.GetSingleRow(Me.ValueMember, m_EvrovanJITSelectedValue)
                        If drRow IsNot Nothing Then
                            EvrovanJITSelectedText = UtilString.NZ(drRow.Item(Me.DisplayMember))
                        End If
                    End If
                End If
            Else
                m_EvrovanJITSelectedText = ""
                Me.Text = ""
            End If
            m_EvrovanJITSelectedValue = value

            ' The base text-changed notification is raised on every assignment, even when the
            ' value is unchanged.
            MyBase.OnTextWurdeGeaendert(Me, EventArgs.Empty)
        End Set
    End Property

    Private _EvrovanJITOneClickClose As Boolean = False
    Public Property EvrovanJITOneClickClose As Boolean
        Get
            Return _EvrovanJITOneClickClose
        End Get
        Set(value As Boolean)
            _EvrovanJITOneClickClose = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing disables the database auto-complete reload in OnKeyDown.
    ''' </summary>
    Private _EvrovanJITAutoCompleteReloadOption As JITAutoCompleteOption = Nothing
    Public Property EvrovanJITAutoCompleteReloadOption As JITAutoCompleteOption
        Get
            Return _EvrovanJITAutoCompleteReloadOption
        End Get
        Set(value As JITAutoCompleteOption)
            _EvrovanJITAutoCompleteReloadOption = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the table, column, optional extra filter and row limit that OnKeyDown puts into its
    ''' auto-complete query; ReloadCount defaults to 25 rows.
    ''' </summary>
    Public Class JITAutoCompleteOption
        Private _TableName As String
        Private _ColumnName As String
        Private _WhereClause As String
        Private _ReloadCount As Integer = 25

        Public Sub New()
            MyBase.New()
        End Sub

        Public Property TableName As String
            Get
                Return _TableName
            End Get
            Set(value As String)
                _TableName = value
            End Set
        End Property

        Public Property ColumnName As String
            Get
                Return _ColumnName
            End Get
            Set(value As String)
                _ColumnName = value
            End Set
        End Property

        Public Property WhereClause As String
            Get
                Return _WhereClause
            End Get
            Set(value As String)
                _WhereClause = value
            End Set
        End Property

        Public Property ReloadCount As Integer
            Get
                Return _ReloadCount
            End Get
            Set(value As Integer)
                _ReloadCount = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Used only to resolve typed display text back to a value; when it is Nothing, typing leaves
    ''' the selected value as Nothing.
    ''' </summary>
    Private _EvrovanJITDataTable As DataTable
    Public Property EvrovanJITDataTable As DataTable
        Get
            Return _EvrovanJITDataTable
        End Get
        Set(value As DataTable)
            _EvrovanJITDataTable = value
        End Set
    End Property
End Class

''' <summary>
''' Grid type hosted in the popup; its implementation of IEvrovanComboJustInTimeChildControl lets
''' AddControl accept it like any other child.
''' </summary>
Public Class EvrovanDataGridViewJustInTimeComboCtl
    Inherits EvrovanDataGridViewJustInTime


    Implements IEvrovanComboJustInTimeChildControl

End Class
