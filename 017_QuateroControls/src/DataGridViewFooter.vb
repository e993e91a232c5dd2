' Keeps a one-row footer grid under an EvrovanDataGridView, with one footer column per grid
' column, and fills it with column sums or free text. Adding a grid column adds a matching footer
' column and a DataGridViewFooterCell settings entry, which is found both by position and by
' column name. Grid events for value changes, binding completion, column width, display order,
' visibility and horizontal scrolling recompute sums, restyle the footer or shift it.
' ReferedDataGridView must be set before Load, because Load attaches the column-collection handler
' and sets the layout only when a grid is present.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class DataGridViewFooter

    Private WithEvents m_DataGridView As EvrovanDataGridView
    ''' <summary>
    ''' Entries are read by integer position as if that equals the grid column index, and by name
    ''' through the keyed collection; both hold only while entries are added in grid column order.
    ''' </summary>
    Private m_DataGridViewFooterCells As New DataGridViewFooterCellCollection

    Dim col As DataGridViewColumn
    Dim dgc As DataGridViewColumn

    ''' <summary>
    ''' The footer grid holds a single row, and every sum and text is written to it.
    ''' </summary>
    Private Const firstRow As Integer = 0


#Region "Voreinstellungen"
    ''' <summary>
    ''' Recomputes one column's sum into the footer row, only when a settings entry exists at that
    ''' position with SummeBilden set and the grid column's ValueType is Integer, Decimal or Double.
    ''' Each region returns after writing, so at most one applies, and other types leave the footer
    ''' cell as it is. Cells holding Nothing or DBNull are skipped, so an Integer column holding 3,
    ''' Nothing and 5 shows 8.
    ''' </summary>
    Private Sub AlleZellenInFooterAddieren(ByVal columnIndex As Integer)

#Region "Adieren für Int-Werte"
        If m_DataGridViewFooterCells.Count > columnIndex AndAlso m_DataGridViewFooterCells(columnIndex).SummeBilden Then
            If m_DataGridView.Columns(columnIndex).ValueType Is GetType(Integer) Then
                Dim summe As Integer = 0
                For Each row As DataGridViewRow In m_DataGridView.Rows
                    Dim o As Object = row.Cells(columnIndex).Value
                    ' The runtime type must equal the column type exactly; a Long stored in an
                    ' Integer column is skipped, not converted.
                    If Not o Is Nothing AndAlso o IsNot System.DBNull.Value AndAlso o.GetType Is GetType(Integer) Then
                        summe += row.Cells(columnIndex).Value
                    End If
                Next
                dgvFoot(columnIndex, firstRow).Value = summe
                Return
            End If
        End If
#End Region

#Region "Adieren für Decimal-Werte"
        If m_DataGridViewFooterCells.Count > columnIndex AndAlso m_DataGridViewFooterCells(columnIndex).SummeBilden Then
            If m_DataGridView.Columns(columnIndex).ValueType Is GetType(Decimal) Then
                Dim summe As Decimal = 0
                For Each row As DataGridViewRow In m_DataGridView.Rows
                    Dim o As Object = row.Cells(columnIndex).Value
                    If Not o Is Nothing AndAlso o IsNot System.DBNull.Value AndAlso o.GetType Is GetType(Decimal) Then
                        summe += row.Cells(columnIndex).Value
                    End If
                Next
                dgvFoot(columnIndex, firstRow).Value = summe
                Return
            End If
        End If
#End Region

#Region "Adieren für Double-Werte"
        If m_DataGridViewFooterCells.Count > columnIndex AndAlso m_DataGridViewFooterCells(columnIndex).SummeBilden Then
            If m_DataGridView.Columns(columnIndex).ValueType Is GetType(Double) Then
                Dim summe As Double
                For Each row As DataGridViewRow In m_DataGridView.Rows
                    Dim o As Object = row.Cells(columnIndex).Value
                    If Not o Is Nothing AndAlso o IsNot System.DBNull.Value AndAlso o.GetType Is GetType(Double) Then
                        summe += row.Cells(columnIndex).Value
                    End If
                Next
                dgvFoot(columnIndex, firstRow).Value = summe
                Return
            End If
        End If
#End Region

    End Sub

    ''' <summary>
    ''' Mirrors changes to the grid's column set into the footer. A column added at index 0 starts a
    ''' new column set, so the settings entries are cleared first; each added column gets a footer
    ''' column with the same Name and DataPropertyName and a settings entry with summation off.
    ''' </summary>
    Private Sub Columns_CollectionChanged(ByVal sender As Object, ByVal e As CollectionChangeEventArgs)
        Select Case e.Action
            Case CollectionChangeAction.Add
                dgc = TryCast(e.Element, DataGridViewColumn)
                If dgc IsNot Nothing Then
                    If dgc.Index = 0 Then Me.DataGridViewFooterCells.Clear()
                    ' Check box and combo columns get a plain text footer column of type String,
                    ' so the footer shows text rather than an editor-style cell.
                    If TypeOf dgc.CellTemplate Is DataGridViewCheckBoxCell OrElse TypeOf dgc.CellTemplate Is DataGridViewMultiColumnComboCell OrElse TypeOf dgc.CellTemplate Is DataGridViewComboBoxCell Then
                        Dim x As New DataGridViewTextBoxCell
                        col = New DataGridViewColumn(x)
                        col.ValueType = GetType(String)
                    Else
                        col = New DataGridViewColumn(dgc.CellTemplate)
                        col.ValueType = dgc.ValueType
                    End If
                    col.Name = dgc.Name
                    col.DataPropertyName = dgc.DataPropertyName
                    Me.dgvFoot.Columns.Add(col)
                    ' The style is a clone, so format changes made later through
                    ' SetFooterColumnBetragFormat leave the column template's style as it is.
                    Dim st As New DataGridViewFooterCell(col.CellTemplate.Style.Clone)
                    st.SummeBilden = False
                    st.ColumnIndex = col.Index
                    st.ColumnName = col.Name
                    ' A second column with the same Name makes the keyed collection raise an
                    ' ArgumentException.
                    Me.DataGridViewFooterCells.Add(st)
                End If
            Case CollectionChangeAction.Remove
                dgc = TryCast(e.Element, DataGridViewColumn)
                ' The footer column is looked up by the removed column's DataPropertyName.
                col = dgvFoot.Columns(dgc.DataPropertyName)
                If col IsNot Nothing Then Me.dgvFoot.Columns.Remove(col)
            Case Else
                Me.dgvFoot.Invalidate()
        End Select
    End Sub

    ''' <summary>
    ''' The footer is display-only, so any selection is cleared at once.
    ''' </summary>
    Private Sub dgvFoot_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvFoot.SelectionChanged
        If dgvFoot.SelectedCells IsNot Nothing AndAlso dgvFoot.SelectedCells.Count > 0 Then
            dgvFoot.ClearSelection()
        End If
    End Sub

#End Region

#Region "Ebenegrößen anpassen"
    Private Sub DataGridViewFooter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.m_DataGridView IsNot Nothing Then

            If Not Me.DesignMode Then
                lbFootTitel.Visible = False
            End If

            lblSumme.Left = 0
            lblSumme.Top = 0

            dgvFoot.Left = 0
            dgvFoot.Top = 0
            ' The column-collection handler is attached only here, so columns added to the grid
            ' before Load get no footer column.
            AddHandler m_DataGridView.Columns.CollectionChanged, AddressOf Columns_CollectionChanged
            AddHandler m_DataGridView.ColumnWidthChanged, AddressOf m_DataGridView_ColumnWidthChanged
            AddHandler m_DataGridView.CellValueChanged, AddressOf m_DataGridView_CellValueChanged
            AddHandler m_DataGridView.DataBindingComplete, AddressOf m_DataGridView_DataBindingComplete
            AddHandler m_DataGridView.EvrovanHScrollBarValueChanged, AddressOf m_DataGridView_EvrovanHScrollBarValueChanged

            AddHandler dgvFoot.SelectionChanged, AddressOf dgvFoot_SelectionChanged
            Me.Height = lblSumme.Height

            ' With the label shown, the grid's row headers are shown and fixed in width so that
            ' the label, sized through SummenLabelWidht, lines up under them.
            If SummenLabelVisible Then
                Me.m_DataGridView.RowHeadersVisible = True
                Me.m_DataGridView.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            Else
                Me.m_DataGridView.RowHeadersVisible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shifts the footer grid with the grid's horizontal scroll. Example: a label width of 50 and a
    ''' scrollbar with Minimum 0 and Value 120 put the footer grid at Left -71 and make it 120
    ''' pixels wider than the grid, so its columns sit under the scrolled grid columns.
    ''' </summary>
    Private Sub DataGridViewFooter_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If m_DataGridView Is Nothing Then Return

        Dim sliderhs As HScrollBar = m_DataGridView.EvrovanHorizontalScrollBar
        Dim w As Integer
        If SummenLabelVisible Then
            w = lblSumme.Width
        Else
            w = 0
        End If
        Dim slid As Integer = sliderhs.Value - sliderhs.Minimum

        Me.Width = m_DataGridView.Width

        dgvFoot.Left = w - slid - 1
        dgvFoot.Width = m_DataGridView.Width + slid
        ' Clamps the scroll value so Value plus LargeChange stays within Maximum; with Maximum 500
        ' and LargeChange 100, a Value of 450 becomes 400.
        If sliderhs.LargeChange + sliderhs.Value > sliderhs.Maximum Then
            sliderhs.Value = sliderhs.Maximum - sliderhs.LargeChange
        End If
    End Sub

    ''' <summary>
    ''' Only numeric columns are summed again; the summing method still checks SummeBilden.
    ''' </summary>
    Private Sub m_DataGridView_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles m_DataGridView.CellValueChanged
        If Not m_DataGridView Is Nothing Then
            If m_DataGridView.Columns(e.ColumnIndex).ValueType Is GetType(Integer) OrElse m_DataGridView.Columns(e.ColumnIndex).ValueType Is GetType(Decimal) OrElse m_DataGridView.Columns(e.ColumnIndex).ValueType Is GetType(Double) Then
                Me.AlleZellenInFooterAddieren(e.ColumnIndex)
            End If
        End If
    End Sub

    Private Sub m_DataGridView_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles m_DataGridView.ColumnWidthChanged
        ' Widths are copied only while footer and grid have the same column count, and the footer
        ' column is found by the grid column's DataPropertyName.
        If Me.dgvFoot.Columns.Count > 0 AndAlso Me.dgvFoot.Columns.Count = Me.m_DataGridView.Columns.Count Then
            Me.dgvFoot.Columns(e.Column.DataPropertyName).Width = e.Column.Width
        End If
    End Sub

    ''' <summary>
    ''' Creates the single footer row on the first binding that finds footer columns, then sums
    ''' every grid column again.
    ''' </summary>
    Private Sub m_DataGridView_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles m_DataGridView.DataBindingComplete
        If Me.m_DataGridView IsNot Nothing AndAlso Me.dgvFoot.Columns IsNot Nothing AndAlso Me.dgvFoot.Columns.Count <> 0 Then
            If Me.dgvFoot.Rows.Count = 0 Then
                Me.dgvFoot.Rows.Add()
            End If

            For Each column As DataGridViewColumn In Me.m_DataGridView.Columns
                Me.AlleZellenInFooterAddieren(column.Index)
            Next
        End If
    End Sub

    Private Sub m_DataGridView_EvrovanHScrollBarValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.EvrovanHScrollBarValueChanged
        Me.DataGridViewFooter_SizeChanged(Me, EventArgs.Empty)
    End Sub

    Private Sub m_DataGridView_EvrovanColumnVisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.EvrovanColumnVisibleChanged
        Me.RefreshStyle()
    End Sub


    Private Sub m_DataGridView_RowHeadersWidthChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.RowHeadersWidthChanged
        Me.DataGridViewFooter_SizeChanged(Me, EventArgs.Empty)
    End Sub

    Private Sub m_DataGridView_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles m_DataGridView.ColumnDisplayIndexChanged
        RefreshStyle()
    End Sub

#End Region

#Region "Öffentliche Funktionen zur Steuerung"
    ''' <summary>
    ''' Sums by each settings entry's ColumnIndex, so entries must still match grid column
    ''' positions.
    ''' </summary>
    Public Sub RefreshSummen()
        For Each sts As DataGridViewFooterCell In Me.DataGridViewFooterCells
            Me.AlleZellenInFooterAddieren(sts.ColumnIndex)
        Next
    End Sub

    ''' <summary>
    ''' Copies each settings entry's style to the footer cell at the same position and forces a
    ''' light gray background, then mirrors visibility, width and display index from the grid column
    ''' at that index. Does nothing until the footer row exists.
    ''' </summary>
    Public Sub RefreshStyle()
        If Not Me.m_DataGridView Is Nothing AndAlso Me.dgvFoot.Rows.Count > 0 Then
            For Each cell As DataGridViewCell In dgvFoot.Rows(0).Cells
                If Me.m_DataGridViewFooterCells.Count > cell.ColumnIndex Then
                    cell.Style = m_DataGridViewFooterCells(cell.ColumnIndex).Style
                    cell.Style.BackColor = Drawing.Color.LightGray
                End If

                If Not Me.m_DataGridView Is Nothing AndAlso Me.m_DataGridView.Columns.Count > cell.ColumnIndex Then
                    cell.OwningColumn.Visible = Me.m_DataGridView.Columns(cell.ColumnIndex).Visible
                    cell.OwningColumn.Width = Me.m_DataGridView.Columns(cell.ColumnIndex).Width
                    cell.OwningColumn.DisplayIndex = Me.m_DataGridView.Columns(cell.ColumnIndex).DisplayIndex
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sums come before styling and layout, so the row is complete before it is restyled and
    ''' shifted.
    ''' </summary>
    Public Overrides Sub Refresh()
        MyBase.Refresh()
        Me.RefreshSummen()
        Me.RefreshStyle()
        Me.DataGridViewFooter_SizeChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Turns on summation for the named column and shows it right-aligned with digit grouping and
    ''' two decimals, for example 1234.5 as 1,234.50 under an English culture. An unknown name makes
    ''' the keyed collection raise KeyNotFoundException; the change shows after RefreshSummen and
    ''' RefreshStyle.
    ''' </summary>
    Public Sub SetFooterColumnBetragFormat(ByVal ColumnName As String)
        If Me.m_DataGridViewFooterCells.Count > 0 Then
            m_DataGridViewFooterCells(ColumnName).SummeBilden = True
            m_DataGridViewFooterCells(ColumnName).Style.Alignment = DataGridViewContentAlignment.MiddleRight
            m_DataGridViewFooterCells(ColumnName).Style.Format = "#,##0.00"
        End If
    End Sub

    ''' <summary>
    ''' An unknown column name is caught and only written to debug output. A later sum for a column
    ''' with SummeBilden set overwrites this text.
    ''' </summary>
    Public Sub SetFooterCellText(ByVal ColumnName As String, ByVal ValueText As String)
        If Me.dgvFoot.Columns.Count > 0 AndAlso Me.dgvFoot.Rows.Count > 0 Then
            Try
                Me.dgvFoot.Rows(0).Cells(ColumnName).Value = ValueText
            Catch ex As Exception
                Debug.WriteLine("DatagridviewFooter.SetFooterCellText: " & ColumnName + " existeiert nicht!" & ex.Message)
            End Try
        End If
    End Sub

#End Region

#Region "Properties"

    Public Property ReferedDataGridView() As DataGridView
        Get
            Return m_DataGridView
        End Get
        Set(ByVal value As DataGridView)
            ' Accepts only an EvrovanDataGridView; any other grid raises InvalidCastException.
            m_DataGridView = CType(value, EvrovanDataGridView)
        End Set
    End Property

    Public Property DataGridViewFooterCells() As DataGridViewFooterCellCollection
        Get
            Return Me.m_DataGridViewFooterCells
        End Get
        Set(ByVal value As DataGridViewFooterCellCollection)
            Me.m_DataGridViewFooterCells = value
        End Set
    End Property

    Public Property SummenLabelText() As String
        Get
            Return Me.lblSumme.Text
        End Get
        Set(ByVal value As String)
            Me.lblSumme.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Also sets the grid's row header width, so the label and the row headers keep the same width.
    ''' </summary>
    Public Property SummenLabelWidht() As Integer
        Get
            Return Me.lblSumme.Width
        End Get
        Set(ByVal value As Integer)
            Me.lblSumme.Width = value
            If Me.m_DataGridView IsNot Nothing Then
                Me.m_DataGridView.RowHeadersWidth = value
            End If
        End Set
    End Property

    Public Property SummenLabelVisible() As Boolean
        Get
            Return Me.lblSumme.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lblSumme.Visible = value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Settings for one footer column: the style RefreshStyle applies, the position RefreshSummen sums,
''' the name used as collection key, and whether the column is summed.
''' </summary>
Public Class DataGridViewFooterCell
    Private m_ColumnIndex As Integer
    Private m_ColumnName As String
    Private m_Style As DataGridViewCellStyle
    Private m_SummeBilden As Boolean

    Public Sub New(ByVal Style As DataGridViewCellStyle)
        m_Style = Style
    End Sub

    Public Property ColumnIndex() As Integer
        Get
            Return m_ColumnIndex
        End Get
        Set(ByVal value As Integer)
            m_ColumnIndex = value
        End Set
    End Property

    Public Property ColumnName() As String
        Get
            Return m_ColumnName
        End Get
        Set(ByVal value As String)
            m_ColumnName = value
        End Set
    End Property

    Public Property Style() As DataGridViewCellStyle
        Get
            Return m_Style
        End Get
        Set(ByVal value As DataGridViewCellStyle)
            m_Style = value
        End Set
    End Property

    Public Property SummeBilden() As Boolean
        Get
            Return Me.m_SummeBilden
        End Get
        Set(ByVal value As Boolean)
            Me.m_SummeBilden = value
        End Set
    End Property

End Class

''' <summary>
''' Entries are keyed by ColumnName, so each name may appear once; the inherited integer indexer
''' returns entries in insertion order.
''' </summary>
Public Class DataGridViewFooterCellCollection
    Inherits Collections.ObjectModel.KeyedCollection(Of String, DataGridViewFooterCell)
    ''' <summary>
    ''' Changing ColumnName after an entry is added does not change its key in the collection.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(ByVal item As DataGridViewFooterCell) As String
        Return item.ColumnName
    End Function
End Class
