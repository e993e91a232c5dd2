' Hosts a combo-style search field as a DataGridView editing control. The grid assigns the grid
' and row through the interface properties and reads the value back as the control's Text. Any
' text change sets the value-changed flag and calls NotifyCurrentCellDirty so the grid commits the
' cell. When focus leaves after a change, or Enter is pressed outside a grid, a project search
' runs; a successful search replaces the text with the chosen order number and records its Art.
Imports Quatero.Controls

''' <summary>
''' Editing control for evrovanProjektRegieWartungGridViewBox cells. Text changes mark the current
''' grid cell dirty so the grid commits the value.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class evrovanGridViewProjektRegieWartungSucheingabe
    Inherits EvrovanMCComboBox
    Implements IDataGridViewEditingControl

    ''' <summary>
    ''' Set by the grid through EditingControlDataGridView; it stays Nothing when the control is
    ''' used outside a grid, and the Enter handling depends on that.
    ''' </summary>
    Private objGridView As DataGridView
    Private intGridViewRowIndex As Integer
    Private blnValueChanged As Boolean
    ''' <summary>
    ''' Set on every text change and cleared after a search, but no shown code reads it.
    ''' </summary>
    Private blnTextWurdeGeändert As Boolean
    ''' <summary>
    ''' Holds the Art of the last successful search result.
    ''' </summary>
    Private strArtGewählt As String

    Public Sub New()
    End Sub

    Public Property ArtGewählt() As String
        Get
            Return strArtGewählt
        End Get
        Set(ByVal value As String)
            strArtGewählt = value
        End Set
    End Property

    Private Sub evrovanProjektRegieWartungSucheingabe_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyClass.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab
                ' Tab only marks the cell dirty so the grid commits the typed text; inside a grid
                ' Enter does not search, and the search runs on leave instead.
                If Not (IsDBNull(EditingControlDataGridView) Or IsNothing(EditingControlDataGridView)) Then
                    EditingControlDataGridView.NotifyCurrentCellDirty(True)
                End If
            Case Keys.Enter
                If IsDBNull(EditingControlDataGridView) Or IsNothing(EditingControlDataGridView) Then
                    SucheStarten()
                End If
        End Select
    End Sub

    Private Sub evrovanProjektRegieWartungSucheingabe_TextChanged(sender As Object, e As System.EventArgs) Handles MyClass.TextChanged
        blnTextWurdeGeändert = True
        ' Setting the flag through the property also writes a debug trace.
        EditingControlValueChanged = True
        If EditingControlDataGridView IsNot Nothing Then
            EditingControlDataGridView.NotifyCurrentCellDirty(True)
        End If
    End Sub

#Region "IDataGridViewEditingControl Interface Implementierung"
    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle) Implements System.Windows.Forms.IDataGridViewEditingControl.ApplyCellStyleToEditingControl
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
            Return Text
        End Get
        Set(ByVal value As Object)
            ' CStr throws on values it cannot convert, such as DBNull, and the cell then shows
            ' empty text.
            Try
                Text = CStr(value)
            Catch ex As Exception
                Text = ""
            End Try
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
            Debug.Print("get EditingControlValueChanged=" & blnValueChanged)
            Return blnValueChanged
        End Get
        Set(ByVal value As Boolean)
            Debug.Print("Set EditingControlValueChanged=" & value)
            blnValueChanged = value
        End Set
    End Property

    ''' <summary>
    ''' Returning True for every key lets this control handle all keys, including navigation keys
    ''' such as Tab and Enter, instead of the grid.
    ''' </summary>
    Public Function EditingControlWantsInputKey(ByVal keyData As System.Windows.Forms.Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlWantsInputKey
        Return True
    End Function

    Public ReadOnly Property EditingPanelCursor() As System.Windows.Forms.Cursor Implements System.Windows.Forms.IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return Cursor
        End Get
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object Implements System.Windows.Forms.IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Text
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements System.Windows.Forms.IDataGridViewEditingControl.PrepareEditingControlForEdit
    End Sub

    ''' <summary>
    ''' False keeps the grid from moving the editing control when the value changes.
    ''' </summary>
    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Runs before the base class raises TextChanged, so the dirty notice goes out once for the
    ''' first change; the TextChanged handler then sets the flag again and sends a further notice.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        If Not blnValueChanged Then
            blnValueChanged = True
            EditingControlDataGridView.NotifyCurrentCellDirty(True)
        End If
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        Debug.Print("OnLeave")
        ' A search runs only when the text changed while editing; leaving without changes keeps
        ' the cell text as it is.
        If blnValueChanged Then
            SucheStarten()
            blnTextWurdeGeändert = False
        End If
    End Sub

    Private Sub SucheStarten()
        With New evrovanProjektRegieSuche()
            .ProgID = "12323"
            ' Passes True for both flags that the sibling text box derives from Art "P" and "R",
            ' with a fixed ProgID. On success the new text raises TextChanged again and keeps the
            ' cell dirty.
            If .SucheStarten(Me.Text, True, True, "ProjektSuche") Then
                ArtGewählt = .GewählterVorgang_Art
                Me.Text = .GewählterVorgang_AuftragNr
                blnTextWurdeGeändert = False
            End If
        End With
    End Sub
End Class
