' Shared helpers for WinForms controls: checking and filling DataGridView contents, setting and
' counting the "Auswahl" selection column, keeping a number column unique and positive, finding
' tree nodes and grid scrollbars, scrolling a SubFormHolder with the mouse wheel, underlining
' input fields, and detecting design mode. Every member is Shared and none keeps state between
' calls. The Auswahl helpers call EndEdit first so that a checkbox still being edited is included.
' The uniqueness check is meant to be called from a CellValidating handler and uses a private
' lookup that skips the row being edited.
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.VisualBasic
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.IxmeTo

Public Class UtilControls
    Inherits UtilControlsCore

    ''' <summary>
    ''' Each grid column's DataPropertyName must name a column of the bound DataTable. Otherwise the
    ''' column lookup fails. If DataSource is not a DataTable, for example a BindingSource, nothing
    ''' is checked and True is returned. All problems are collected into one text and shown in a
    ''' single message box.
    ''' </summary>
    Public Shared Function ValidateGridValues(ByVal nGrid As DataGridView, ByVal MeldungAusgeben As Boolean, Optional ByVal MeldungsTitel As String = "Unzulässige Daten") As Boolean
        Dim tbl As DataTable
        Dim MeldungsText As String

        Dim ColValid As Boolean

        tbl = TryCast(nGrid.DataSource, DataTable)

        MeldungsText = ""

        ValidateGridValues = True

        If Not tbl Is Nothing Then
            For Each gr As DataGridViewRow In nGrid.Rows
                For Each GridCell As DataGridViewCell In gr.Cells
                    ColValid = False

                    ' Empty is DBNull only. A non-null column holding DBNull is reported once, and
                    ' ColValid then skips the type check for that cell.
                    If Not tbl.Columns(GridCell.OwningColumn.DataPropertyName).AllowDBNull Then
                        If IsDBNull(GridCell.Value) Then
                            MeldungsText = MeldungsText + "Zeile " + CStr(GridCell.RowIndex + 1) + " Spalte " + GridCell.OwningColumn.HeaderText + " darf nicht leer sein." + vbCrLf
                            ColValid = True
                            ValidateGridValues = False
                        End If
                    End If

                    If Not ColValid Then
                        Dim coltype As Type
                        coltype = tbl.Columns(GridCell.OwningColumn.DataPropertyName).DataType

                        If Not IsDBNull(GridCell.Value) OrElse Not tbl.Columns(GridCell.OwningColumn.DataPropertyName).AllowDBNull Then
                            ' The check requires the value's runtime type to equal the column's
                            ' DataType exactly. An Int32 in an Int64 column counts as invalid.
                            If Not coltype Is GridCell.Value.GetType Then
                                MeldungsText = MeldungsText + "Zeile " + CStr(GridCell.RowIndex + 1) + " Spalte " + GridCell.OwningColumn.HeaderText + " unzulässiger Wert." + vbCrLf
                                ColValid = True
                                ValidateGridValues = False
                            End If
                        End If
                    End If
                Next
            Next
        End If

        If MeldungAusgeben AndAlso Not ValidateGridValues Then
            MsgBox(MeldungsText, MsgBoxStyle.Exclamation, MeldungsTitel)
        End If
    End Function

    ''' <summary>
    ''' This is a depth-first, pre-order search that returns the first node whose Name equals Key.
    ''' The roots are handled here and each subtree goes to the TreeNode overload. It returns
    ''' Nothing if no node matches.
    ''' </summary>
    Public Shared Function GetNodeByKey(ByVal trv As TreeView, ByVal Key As String) As TreeNode
        For Each nd As TreeNode In trv.Nodes
            If nd.Name = Key Then
                Return nd
            Else
                Dim tmpnd As TreeNode
                tmpnd = GetNodeByKey(nd, Key)

                If Not tmpnd Is Nothing Then
                    Return tmpnd
                End If
            End If
        Next

        Return Nothing
    End Function

    Public Shared Function GetNodeByKey(ByVal nNode As TreeNode, ByVal Key As String) As TreeNode
        For Each nd As TreeNode In nNode.Nodes
            If nd.Name = Key Then
                Return nd
            Else
                Dim tmpnd As TreeNode
                tmpnd = GetNodeByKey(nd, Key)

                If Not tmpnd Is Nothing Then
                    Return tmpnd
                End If
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first child control of the grid that is a VScrollBar, or Nothing if there is
    ''' none. The HScrollBar variant below works the same way.
    ''' </summary>
    Public Shared Function GetDataGridViewVScrollbar(ByVal dgv As DataGridView) As VScrollBar
        For Each Ctl As Control In dgv.Controls
            If TypeOf Ctl Is VScrollBar Then
                Return CType(Ctl, VScrollBar)
            End If
        Next
        GetDataGridViewVScrollbar = Nothing
    End Function

    Public Shared Function GetDataGridViewHScrollbar(ByVal dgv As DataGridView) As HScrollBar
        For Each Ctl As Control In dgv.Controls
            If TypeOf Ctl Is HScrollBar Then
                Return CType(Ctl, HScrollBar)
            End If
        Next
        GetDataGridViewHScrollbar = Nothing
    End Function

    ''' <summary>
    ''' The step grows with wheel distance. A Delta of 120 gives 2 + 5 = 7 pixels, and -240 gives
    ''' |-4| + 5 = 9. The return value is the negated move of Top. If the sub form is already at its
    ''' 20-pixel limit, or Delta is 0, nothing moves and the default 0 is returned.
    ''' </summary>
    Public Shared Function SubFormHolderSliden(ByVal e As System.Windows.Forms.MouseEventArgs, ByRef sfh As SubFormHolder) As Integer
        Dim nSchritt As Integer

        nSchritt = CInt(((e.Delta / 120) * 2))
        If nSchritt < 0 Then
            nSchritt = nSchritt * -1
        End If
        nSchritt = nSchritt + 5

        If e.Delta > 0 Then 'Hoch
            ' A positive Delta moves the sub form down only while its top is above the holder's
            ' top plus 20.
            If sfh.SubForm.Top < sfh.Top + 20 Then
                sfh.SubForm.Top = sfh.SubForm.Top + nSchritt
                SubFormHolderSliden = nSchritt * -1
                Exit Function
            End If

        ElseIf e.Delta < 0 Then 'Runter

            If sfh.SubForm.Bottom > sfh.Bottom - 20 Then
                sfh.SubForm.Top = sfh.SubForm.Top - nSchritt
                SubFormHolderSliden = nSchritt
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' obj is late bound, so any object with Left, Bottom and Width works. These are parent
    ''' coordinates, so e should come from the parent container's Paint event for the line to sit
    ''' under the field.
    ''' </summary>
    Private Shared Sub FeldUnterstreichen(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal obj As Object)
        Dim apen As New Pen(Brushes.Black)
        Dim p1 As New Point(obj.Left, obj.Bottom)
        Dim p2 As New Point(obj.Left + obj.Width, obj.Bottom)
        e.Graphics.DrawLine(apen, p1, p2)
    End Sub

    Public Shared Sub EingabeFeldUnterstreichen(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal ctlDatum As ctlDatumEingabe)
        FeldUnterstreichen(e, ctlDatum)
    End Sub

    Public Shared Sub EingabeFeldUnterstreichen(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal tbx As EvrovanTextBox)
        FeldUnterstreichen(e, tbx)
    End Sub

    ''' <summary>
    ''' bs.Current must be a DataRowView, or the CType fails. With no current row nothing happens. A
    ''' column name that does not exist produces a message box instead of an exception.
    ''' </summary>
    Public Shared Sub SetPropertyBindingSource(ByVal bs As BindingSource, ByVal PropertyName As String, ByVal Value As Object)
        Dim drv As DataRowView
        If Not bs.Current Is Nothing Then
            drv = CType(bs.Current, DataRowView)
            Try
                drv.Item(PropertyName) = Value
            Catch ex As ArgumentException
                MsgBox("Feld [" + PropertyName + "] wurde nicht gefunden!")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' "  .  ." and "  :" are the texts of an empty date mask and an empty time mask. Both map to
    ''' DefaultValue like an empty string. Any exception also yields DefaultValue.
    ''' </summary>
    Public Shared Function NZMaskedControl(ByVal value As String, ByVal DefaultValue As String) As String
        Try
            If value = "  .  ." Then
                Return DefaultValue
            End If

            If value = "  :" Then
                Return DefaultValue
            End If

            Return UtilString.NZ(value, DefaultValue)

        Catch ex As Exception
            Return DefaultValue
        End Try
    End Function

    ''' <summary>
    ''' Columns are added before rows because Rows.Add(ItemArray) fills cells by position. The grid
    ''' ends up unbound, with one column per DataColumn: its ColumnName becomes the name and its
    ''' Caption the header.
    ''' </summary>
    Public Shared Sub DataGridView_FillData(ByRef gridview As DataGridView, ByVal dt As DataTable)
        For Each datac As DataColumn In dt.Columns
            If Not datac Is Nothing Then
                gridview.Columns.Add(datac.ColumnName, datac.Caption)
            End If
        Next
        For Each dr As DataRow In dt.Rows
            If Not dr Is Nothing Then
                gridview.Rows.Add(dr.ItemArray)
            End If
        Next
    End Sub

    ''' <summary>
    ''' EndEdit commits the open cell first so that the pending edit cannot overwrite the new
    ''' values. DataSource may be a DataTable itself, or an object with its own DataSource property
    ''' that is a DataTable, reached late bound. The table must have an "Auswahl" column.
    ''' </summary>
    Public Shared Sub SetDatenAuswahl(ByRef grdAuswahl As DataGridView, ByVal Auswahl As Boolean)
        Dim dt As DataTable
        grdAuswahl.EndEdit()
        dt = TryCast(grdAuswahl.DataSource, DataTable)

        If dt Is Nothing Then
            dt = TryCast(grdAuswahl.DataSource.DataSource, DataTable)
        End If

        If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows
                dr("Auswahl") = Auswahl
            Next
        End If

        ' RefreshEdit reloads the cell being edited from the changed data, and Refresh repaints
        ' the rest.
        grdAuswahl.RefreshEdit()
        grdAuswahl.Refresh()
    End Sub

    ''' <summary>
    ''' Counts the rows whose "Auswahl" cell converts to True. The result starts at the Integer
    ''' default of 0. EndEdit makes a checkbox click still in edit count.
    ''' </summary>
    Public Shared Function GetAuswahlCount(ByRef grdAuswahl As DataGridView) As Integer
        grdAuswahl.EndEdit()

        For Each dgvr As DataGridViewRow In grdAuswahl.Rows
            If CBool(dgvr.Cells("Auswahl").Value) Then
                GetAuswahlCount = GetAuswahlCount + 1
            End If
        Next
    End Function


    ''' <summary>
    ''' Walks up the Parent chain to the first container whose runtime class name is exactly "Form"
    ''' or "EvrovanForm", and returns its Name. A form class with any other name is passed over.
    ''' When the chain ends, "NO_Form" is returned.
    ''' </summary>
    Public Shared Function GetFormName(ByVal ctl As Control) As String
        If ctl.Parent Is Nothing Then
            Return "NO_Form"
        ElseIf TypeName(ctl.Parent) = "Form" Or TypeName(ctl.Parent) = "EvrovanForm" Then
            Return ctl.Parent.Name
        Else
            Return GetFormName(ctl.Parent)
        End If
    End Function

#Region "LoadingImage.vb - ein Ladeimage berechnen"

    Public Shared Function CreateBitmap(ByVal Col As Color) As Bitmap
        Dim img As Bitmap
        Dim x, y, bv As Integer
        Dim bmX As Integer = 300
        Dim bmY As Integer = 30
        img = New Bitmap(bmX, bmY)

        For x = 0 To bmX - 1
            For y = 0 To bmY - 1

                ' The alpha rises by 5 per row, from 40 in row 0 to 40 + 29 * 5 = 185 in row 29.
                ' Each column gets the same top-to-bottom gradient of Col.
                bv = 40 + (y * 5)
                If bv >= 255 Then
                    x = 255
                End If
                img.SetPixel(x, y, Color.FromArgb(bv, Col))
            Next
        Next

        Return img

    End Function
#End Region

    Public Shared ReadOnly Property IsDesignMode() As Boolean
        Get
            ' Design mode is assumed whenever the runtime has neither a database connection string
            ' nor an Access application set.
            If Not UtilString.IsStringLeer(CtlConnect.SqlConnector.ConnectionString) OrElse UtilDienst.AccessApplication IsNot Nothing Then
                Return False
            End If
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The maximum starts at 0, so an empty grid, or one holding only values of 0 or less, returns
    ''' 0. Cell values go through UtilInt.NZ before comparison.
    ''' </summary>
    Public Shared Function DataGridView_GetMaxIntValue(ByVal DataGrid As DataGridView, ByVal ColumnName As String) As Integer
        Dim Lng As Integer
        DataGridView_GetMaxIntValue = 0

        For Each dr As DataGridViewRow In DataGrid.Rows
            If Not dr Is Nothing Then
                Lng = UtilInt.NZ(dr.Cells(ColumnName).Value)
                If Lng > DataGridView_GetMaxIntValue Then
                    DataGridView_GetMaxIntValue = Lng
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Call this from CellValidating. It acts only when the edited cell is in the named column.
    ''' Setting e.Cancel keeps the user in the cell until the value is non-empty, at least 1, and
    ''' not used in another row.
    ''' </summary>
    Public Shared Sub DataGridView_ValidateNummerCellUnique(ByVal DataGrid As DataGridView, ByVal ColumnName As String, ByRef e As DataGridViewCellValidatingEventArgs)
        Dim nZeilenNummer As Integer

        If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 AndAlso DataGrid.Columns.Count > 0 AndAlso _
            DataGrid.Columns.Contains(ColumnName) AndAlso e.ColumnIndex = DataGrid.Columns(ColumnName).Index Then

            If UtilString.IsStringLeer(e.FormattedValue) Then
                MsgBox("Die " + ColumnName + " darf nicht leer sein!" + vbCrLf + "Bitte geben Sie einen Wert ein.", MsgBoxStyle.Exclamation, "Quatero Hinweis")
                e.Cancel = True
            Else
                nZeilenNummer = UtilInt.NZ(e.FormattedValue)

                If nZeilenNummer <= 0 Then
                    MsgBox("Die " + ColumnName + " darf nicht kleiner als 1 sein!" + vbCrLf + "Bitte geben Sie eine andere " + ColumnName + " ein.", MsgBoxStyle.Exclamation, "Quatero Hinweis")
                    e.Cancel = True
                ElseIf CheckZeilenNummerExists(DataGrid, ColumnName, UtilInt.NZ(e.FormattedValue), e.RowIndex) Then
                    MsgBox("Die " + ColumnName + " " + UtilString.NZ(e.FormattedValue) + " ist bereits vergeben!" + vbCrLf + "Bitte geben Sie eine andere " + ColumnName + " ein.", MsgBoxStyle.Exclamation, "Quatero Hinweis")
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The edited row is excluded by index, so a row keeping its current number is not reported as
    ''' a duplicate of itself.
    ''' </summary>
    Private Shared Function CheckZeilenNummerExists(ByVal DataGrid As DataGridView, ByVal ColumnName As String, ByVal nZeilenNummer As Integer, ByVal RowIndex As Integer) As Boolean
        For Each dr As DataGridViewRow In DataGrid.Rows
            If Not dr Is Nothing AndAlso dr.Index <> RowIndex AndAlso UtilInt.NZ(dr.Cells(ColumnName).Value) = nZeilenNummer Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Climbs the parent chain and returns True as soon as any control's Site is in design mode. It
    ''' returns False once the top control's Nothing parent is reached.
    ''' </summary>
    Public Shared Function IsControlDesignerHosted(ByVal ctrl As Control) As Boolean
        If ctrl IsNot Nothing Then

            If ctrl.Site IsNot Nothing Then

                If ctrl.Site.DesignMode Then

                    Return True

                Else

                    'Check recursivly the parrent control
                    Return IsControlDesignerHosted(ctrl.Parent)

                End If

            Else

                'Check recursivly the parrent control
                Return IsControlDesignerHosted(ctrl.Parent)

            End If

        Else

            Return False

        End If
    End Function
End Class
