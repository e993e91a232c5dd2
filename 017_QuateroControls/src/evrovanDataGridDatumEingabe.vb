' Hosts the date entry box as a DataGridView editing control. The grid hands over itself and the
' row index through the interface properties. Every key press and text change then sets the
' changed flag and marks the current cell dirty, so the grid knows there is an edit to commit. The
' grid reads the edit back through EditingControlFormattedValue, which runs the text through
' FormatAsDate.
Imports System.Windows.Forms
Imports System.Diagnostics.Debug
Imports Quatero.Basis.Datentypen

Partial Public Class evrovanDataGridDatumEingabe
    Inherits ctlDatumEingabe
    Implements IDataGridViewEditingControl

    Private objGridView As DataGridView
    Private intGridViewRowIndex As Integer
    Private blnValueChanged As Boolean = False

    ''' <summary>
    ''' The inherited constructor runs first, so date and time entry are both on and empty text is
    ''' refused until the flags are changed.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Every KeyDown the control receives marks the cell dirty, but only while the row isn't dirty
    ''' yet, so repeated keys notify the grid once.
    ''' </summary>
    Private Sub evrovanDataGridDatumEingabe_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If Not (IsDBNull(EditingControlDataGridView) Or IsNothing(EditingControlDataGridView)) Then
            If Not EditingControlDataGridView.IsCurrentRowDirty Then
                Debug.Print("evrovanDataGridDatumEingabe_KeyDown->NotifyCurrentCellDirty")
                EditingControlDataGridView.NotifyCurrentCellDirty(True)
            End If
        End If
    End Sub

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle) Implements System.Windows.Forms.IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        ' Only the font is taken over; colours and alignment from the cell style are not applied.
        Font = dataGridViewCellStyle.Font
    End Sub

    Public Property EditingControlDataGridView() As System.Windows.Forms.DataGridView Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return objGridView
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridView)
            objGridView = value
        End Set
    End Property

    Public Property EditingControlFormattedValue() As Object Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' Always parses as date and time, whatever EvrovanDatumEingabe and
            ' EvrovanUhrzeitEingabe say.
            Return UtilString.FormatAsDate(Me.Text, Date.Today, True, True)
        End Get
        Set(ByVal value As Object)
            Debug.Print("EditingControlFormattedValue = " & value)
            ' Writing MyBase.Text raises TextChanged, so loading a cell value also sets the
            ' changed flag and notifies the grid once it is attached.
            MyBase.Text = UtilString.FormatAsDate(CStr(value), Date.Today, True, True)
        End Set
    End Property

    Public Property EditingControlRowIndex() As Integer Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return intGridViewRowIndex
        End Get
        Set(ByVal value As Integer)
            intGridViewRowIndex = value
        End Set
    End Property

    Public Property EditingControlValueChanged() As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Debug.Print("EditingControlValueChanged=" & blnValueChanged)
            Return blnValueChanged
        End Get
        Set(ByVal value As Boolean)
            blnValueChanged = value
        End Set
    End Property

    Public Function EditingControlWantsInputKey(ByVal keyData As System.Windows.Forms.Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Returns True for every key the grid asks about, so keys such as the arrows stay with
        ' this control instead of moving to another cell.
        Dim blnWantsInputKey As Boolean = True
        Return blnWantsInputKey
    End Function

    Public ReadOnly Property EditingPanelCursor() As System.Windows.Forms.Cursor Implements System.Windows.Forms.IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return Me.Cursor
        End Get
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object Implements System.Windows.Forms.IDataGridViewEditingControl.GetEditingControlFormattedValue
        ' Returns the raw text, unlike EditingControlFormattedValue, which returns the parsed
        ' value. The context argument is ignored.
        Return Me.Text
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements System.Windows.Forms.IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' No preparation necessary.
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property

    Private Sub evrovanDataGridDatum_TextChanged(sender As Object, e As System.EventArgs) Handles MyBase.TextChanged
        blnValueChanged = True
        If Not (EditingControlDataGridView Is Nothing) Then
            If Not EditingControlDataGridView.IsCurrentRowDirty Then
                Debug.Print("evrovanDataGridDatum_TextChanged->NotifyCurrentCellDirty")
                EditingControlDataGridView.NotifyCurrentCellDirty(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Notifies the grid unconditionally before the base call raises TextChanged. The handler above
    ''' then runs, and its IsCurrentRowDirty check skips a second notification once the row is
    ''' dirty.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(e As System.EventArgs)
        blnValueChanged = True
        If Not (EditingControlDataGridView Is Nothing) Then
            Debug.Print("OnTextChanged->NotifyCurrentCellDirty")
            EditingControlDataGridView.NotifyCurrentCellDirty(True)
        End If
        MyBase.OnTextChanged(e)
    End Sub

End Class
