Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports Quatero.Basis.FormsCore

''' <summary>
''' Kann in der Column und der Comobinzwischen Column vererbt werden und stellt die Eigenschaften zur Anzeige einer weiteren Zeile in einer Spalte zur Verfügung
''' </summary>
Public Class evrovanDataGridViewMultiColumnColumn
    Inherits DataGridViewColumn

    Private strDisplayColumns(MaxAnzeigeZeilen)() As String
    Private intDisplayColumnWidths(MaxAnzeigeZeilen)() As Integer
    Private strIconName(MaxAnzeigeZeilen) As String
    Private intCurrentRow As Integer
    Private intMaxZeilen As Short = 1

    Public Overridable ReadOnly Property MaxAnzeigeZeilen As Short
        Get
            Return 1
        End Get
    End Property

    ''' <summary>
    ''' The cell's Paint sets this to the row index being drawn, or -1 for the header, and it keeps
    ''' the last painted row afterwards.
    ''' </summary>
    Public Property CurrentRow() As Integer
        Get
            Return intCurrentRow
        End Get
        Set(ByVal value As Integer)
            intCurrentRow = value
        End Set
    End Property

    Public Overridable Property IconName() As String
        Get
            Return Me.IconName(0)
        End Get
        Set(ByVal value As String)
            Me.IconName(0) = value
        End Set
    End Property

    Public Overridable Property IconName(ByVal AnzeigeZeilenNr As Short) As String
        Get
            Return strIconName(AnzeigeZeilenNr)
        End Get
        Set(ByVal value As String)
            If UBound(strIconName) < AnzeigeZeilenNr Then
                ReDim Preserve strIconName(AnzeigeZeilenNr)
            End If
            strIconName(AnzeigeZeilenNr) = value
        End Set
    End Property

    <Browsable(True)> _
    Public Overridable Property DisplayColumns() As String()
        Get
            Return Me.DisplayColumns(0)
        End Get
        Set(ByVal value As String())
            Me.DisplayColumns(0) = value
        End Set
    End Property
    <Browsable(True)> _
    Public Overridable Property DisplayColumns(ByVal AnzeigeFürZeilenNr As Short) As String()
        Get
            Return strDisplayColumns(AnzeigeFürZeilenNr)
        End Get
        Set(ByVal value As String())
            If UBound(strDisplayColumns) < AnzeigeFürZeilenNr Then
                ReDim Preserve strDisplayColumns(AnzeigeFürZeilenNr)
            End If
            strDisplayColumns(AnzeigeFürZeilenNr) = value
        End Set
    End Property

    <Browsable(True)> _
    Public Overridable Property DisplayColumnWidths() As Integer()
        Get
            Return Me.DisplayColumnWidths(0)
        End Get
        Set(ByVal value As Integer())
            Me.DisplayColumnWidths(0) = value
        End Set
    End Property
    <Browsable(True)> _
    Public Overridable Property DisplayColumnWidths(ByVal AnzeigeFürZeilenNr As Short) As Integer()
        Get
            Return intDisplayColumnWidths(AnzeigeFürZeilenNr)
        End Get
        Set(ByVal value As Integer())
            If UBound(intDisplayColumnWidths) < AnzeigeFürZeilenNr Then
                ReDim Preserve intDisplayColumnWidths(AnzeigeFürZeilenNr)
            End If
            intDisplayColumnWidths(AnzeigeFürZeilenNr) = value
        End Set
    End Property

    Public Overrides Function Clone() As Object
        Dim dataGridViewColumn As evrovanDataGridViewMultiColumnColumn
        dataGridViewColumn = CType(MyBase.Clone, evrovanDataGridViewMultiColumnColumn)
        dataGridViewColumn.DisplayColumns = Me.DisplayColumns
        dataGridViewColumn.DisplayColumnWidths = Me.DisplayColumnWidths
        Return dataGridViewColumn
    End Function

    Public Sub New()
        MyBase.New(New evrovanDataGridViewMultiColumnCell())
    End Sub
    Public Sub New(ByVal cellTemplate As DataGridViewCell)
        MyBase.New(cellTemplate)
    End Sub
    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)
            If Not value Is Nothing AndAlso Not value.GetType().IsAssignableFrom(GetType(evrovanDataGridViewMultiColumnCell)) Then
                Throw New System.InvalidCastException("evrovanDataGridViewMultiColumnCell erwartet")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property
End Class


Public Class evrovanDataGridViewMultiColumnCell
    Inherits DataGridViewTextBoxCell

    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' New rows start with an empty string rather than with no value.
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Bei Überschreiben dieser Funktion wird bestimmt, ob von den Eigenschaften Displaycolumns und DisplayColumnsWidths etwas in der DataGridView Zelle ausgegeben werden soll
    ''' </summary>
    ''' <returns>Rückgabewert muss für sichtbare Anzeigen true sein</returns>
    ''' <remarks>Nur in Display Klassen abgeleitet</remarks>
    Public Overridable Function ZeileAusgeben(ByVal DataGridViewRow As Integer, ByVal AnzeigeFürZeilenNr As Short) As Boolean
        ' The base shows every line.
        Return True
    End Function

    ''' <summary>
    ''' Bei überschreiben dieser Eigenschaft wird bestimmt, wieviel Anzeigezeilen ausgegeben werden sollen
    ''' </summary>
    ''' <returns>Muss größer 1 sein, wenn mehrfachanzeige aktiv sein soll</returns>
    ''' <remarks>Nur in Display Klassen abgeleitet</remarks>
    Public Overridable ReadOnly Property AnzahlZeilen(ByVal DataGridViewRow As Integer) As Short
        Get
            Return 1
        End Get
    End Property


    Protected Overrides Sub Paint(ByVal graphics As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal cellBounds As System.Drawing.Rectangle, ByVal rowIndex As Integer, ByVal cellState As System.Windows.Forms.DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)
        ' Row index -1 is the header, which only records -1 in CurrentRow.
        If rowIndex > -1 Then
            ' Any exception in this block, for instance a shown line without DisplayColumns, stops
            ' the rest of this cell's drawing and is discarded.
            Try
                If AnzahlZeilen(rowIndex) > 1 Then
                    Dim i, y As Integer
                    Dim sngHeight As Single
                    Dim sngRowHeight As Single = 0
                    With Me.DataGridView.Columns(Me.ColumnIndex)
                        ' Counts the lines that ZeileAusgeben allows; hidden lines take no height.
                        For i = 0 To CType(Me.AnzahlZeilen(rowIndex) - 1, Short)
                            If Me.ZeileAusgeben(rowIndex, i) Then
                                sngRowHeight = sngRowHeight + 1
                            End If
                        Next
                    End With

                    ' Line height is the font's height of "W", but at least 16, the icon size.
                    ' Example: a height of 13 becomes 16, and with 3 shown lines the row needs (16
                    ' + 4) * 3 = 60, so a row 22 high is raised to 60. Rows are only enlarged,
                    ' never shrunk.
                    sngHeight = graphics.MeasureString("W", cellStyle.Font).Height
                    If sngHeight < 16 Then sngHeight = 16

                    If Me.DataGridView.Rows(rowIndex).Height < (sngHeight + 4) * sngRowHeight Then
                        Me.DataGridView.Rows(rowIndex).Height = CType((sngHeight + 4) * sngRowHeight, Integer)
                    End If
                End If
                ' The base draws background, border and the cell's own formatted value first, so
                ' the extra lines appear on top of it.
                MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)

                Dim sngTexthöhe As Single
                Dim intLeft As Integer = 1
                sngTexthöhe = CType(graphics.MeasureString("W", cellStyle.Font).Height, Single)
                If sngTexthöhe < 16 Then sngTexthöhe = 16

                With CType(Me.DataGridView.Columns(Me.ColumnIndex), evrovanDataGridViewMultiColumnColumn)
                    .CurrentRow = rowIndex
                    Dim i As Integer
                    For i = 0 To CType(Me.AnzahlZeilen(rowIndex) - 1, Short)
                        If Me.ZeileAusgeben(rowIndex, i) Then
                            intLeft = cellBounds.Left + 1
                            If .IconName(CType(i, Short)) <> "" Then
                                graphics.DrawImage(FormsCoreApp.Bilder.GetMenueImage(.IconName(CType(i, Short))), New Rectangle(intLeft, CType(cellBounds.Y + 1 + ((cellBounds.Height - 16) / 2) + (i * (2 + sngTexthöhe)), Integer), 16, 16))
                                intLeft = cellBounds.Left + 18
                            End If

                            Dim j As Integer
                            For j = 0 To .DisplayColumns(CType(i, Short)).Count - 1
                                ' Each value gets a box of its configured width and the full cell
                                ' height, drawn without wrapping. The next box starts 2 further
                                ' right, even when a DBNull value is skipped. Example: widths 50
                                ' and 80 starting at Left + 1 = 11 put the second value at 63.
                                Dim mSize As New System.Drawing.Rectangle(intLeft, CType(cellBounds.Y + ((cellBounds.Height - 16) / 2) + 3 + (i * (2 + sngTexthöhe)), Integer), .DisplayColumnWidths(CType(i, Short))(j), cellBounds.Height)
                                If Not IsDBNull(Me.DataGridView.Rows(rowIndex).Cells(.DisplayColumns(CType(i, Short))(j)).Value) Then
                                    graphics.DrawString(Me.DataGridView.Rows(rowIndex).Cells(.DisplayColumns(CType(i, Short))(j)).Value, cellStyle.Font, New SolidBrush(SystemColors.ControlText), mSize, New System.Drawing.StringFormat(System.Drawing.StringFormatFlags.NoWrap))
                                End If
                                intLeft = intLeft + mSize.Width + 2
                            Next
                        End If
                    Next
                End With
            Catch ex As Exception

            End Try

        Else
            With CType(Me.DataGridView.Columns(Me.ColumnIndex), evrovanDataGridViewMultiColumnColumn)
                .CurrentRow = rowIndex
            End With
        End If

    End Sub
End Class
