Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Quatero.Artikel.Daten


''' <summary>
''' Text box that edits an order number cell. Typed text starts an article lookup whose result goes
''' into the cell's ArtikelDATA.
''' </summary>
Public Class evrovanDataGridBestellNrBoxEditingctrl
    Inherits Controls.EvrovanTextBox
    Implements IDataGridViewEditingControl
    Private intGridViewRowIndex As Integer
    ''' <summary>
    ''' Reported to the grid through EditingControlValueChanged. Any text change sets it to True.
    ''' </summary>
    Private blnValueChanged As Boolean = False

    Public Sub New()
        MyBase.New()

    End Sub

    ''' <summary>
    ''' Besetzt die Daten aus der Artikelsuch-DB
    ''' </summary>
    ''' <param name="AktuelleZelle">Die aktuelle Zelle</param>
    ''' <param name="SuchBestellNr">Bestellnummer</param>
    ''' <remarks></remarks>
    Private Sub ArtikelDatenBesetzen(ByRef AktuelleZelle As evrovanDataGridBestellNrBoxCell, ByVal SuchBestellNr As String)

        ' A new lookup object is made on every call, so no result carries over from an earlier
        ' search.
        Dim objArtikelSatzVerarbeiten As New ArtikelSatzVerarbeiten

        objArtikelSatzVerarbeiten.BestellNr = SuchBestellNr
        ' The search uses the HKZ of the cell being edited, so cells with different HKZ values can
        ' return different articles.
        objArtikelSatzVerarbeiten.HKZ = AktuelleZelle.Evrovan_HKZ

        If objArtikelSatzVerarbeiten.SucheStarten_Bestellnr Then
            ' Only the first hit is taken, even when several articles share the order number.
            objArtikelSatzVerarbeiten.ReadFirst()
            AktuelleZelle.ArtikelDATA = objArtikelSatzVerarbeiten.m_ArtikelSatz
        Else
            ' Cleared so a failed search does not leave the previous article on the cell.
            AktuelleZelle.ArtikelDATA = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Приложение стилей от ячейки редактирования, если это необходимо.
    ''' </summary>
    ''' <param name="dataGridViewCellStyle"></param>
    ''' <remarks></remarks>
    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle) Implements System.Windows.Forms.IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        ' Only the font comes from the cell style. Colours and alignment stay those of the text
        ' box.
        Me.Font = dataGridViewCellStyle.Font
    End Sub

    ''' <summary>
    ''' Получает или устанавливает <see cref="DataGridView"/>сотовый элемент управления
    ''' Этот элемент управления принадлежит
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EditingControlDataGridView() As System.Windows.Forms.DataGridView Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return Me.objGridView
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridView)
            objGridView = value
        End Set
    End Property
    ''' <summary>
    ''' Set by the grid through EditingControlDataGridView. It stays Nothing until then, which the
    ''' text change handlers check for.
    ''' </summary>
    Dim objGridView As DataGridView

    ''' <summary>
    ''' Получает или устанавливает форматированное значение ячейки <see cref="DataGridView"/>
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EditingControlFormattedValue() As Object Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return Me.Text
        End Get
        Set(ByVal value As Object)
            ' CStr throws when the grid passes a value that cannot be turned into a string.
            Me.Text = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' Receives or sets the index of the current text box inside <see cref="DataGridView"/>,
    ''' to which the element belongs.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EditingControlRowIndex() As Integer Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return intGridViewRowIndex
        End Get
        Set(ByVal value As Integer)
            intGridViewRowIndex = value
        End Set
    End Property


    ''' <summary>
    ''' Returns or sets a value that indicates whether the contents of the text field were changed
    ''' Или нет, с момента, когда InitializeEditingControl был последний вызов.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EditingControlValueChanged() As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return blnValueChanged
        End Get
        Set(ByVal value As Boolean)
            blnValueChanged = value
        End Set
    End Property

    ''' <summary>
    ''' Определяет, являются ли указанные ключ является обычным входом для ячейки 
    '''.
    '''Ввод клавиш, более конкретно, говорят, клавиши, когда нажата любая другая клавиша, 
    '''Зарегистрированные не предотвращают установку фокуса ввода ячейки.
    ''' <see cref="DataGridView"/>
    ''' </summary>
    ''' <param name="keyData"></param>
    ''' <param name="dataGridViewWantsInputKey"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EditingControlWantsInputKey(ByVal keyData As System.Windows.Forms.Keys, _
                                                ByVal dataGridViewWantsInputKey As Boolean) _
                                                As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlWantsInputKey

        'Process all keys. 
        Return True

    End Function

    ''' <summary>
    ''' Returns the cursor to be displayed when the text is inside <see cref="DataGridView"/>.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property EditingPanelCursor() As System.Windows.Forms.Cursor Implements System.Windows.Forms.IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return Me.Cursor
        End Get
    End Property

    ''' <summary>
    ''' Retrieves the formatted text of the contents of an element inside cell <see cref="DataGridView"/>.
    ''' </summary>
    ''' <returns>Formatted content element.</returns>
    ''' <remarks>
    ''' The Text property holds the formatted value. 
    ''' </remarks>
    Public Function GetEditingControlFormattedValue(ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object Implements System.Windows.Forms.IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Me.Text
    End Function


    ''' <summary>
    ''' Gets or sets a value that indicates whether this element should be repositioned 
    ''' In the cell when the value display is changed.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' False keeps the control where it is while the text changes.
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Event, sobald der Wert im Textfeld geändert wurde
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub evrovanDataGridBestellNrBox_TextChanged(sender As Object, e As EventArgs) Handles Me.TextChanged

        blnValueChanged = True

        If Not EditingControlDataGridView Is Nothing Then

            If EditingControlDataGridView.IsCurrentRowDirty = False Then
                EditingControlDataGridView.NotifyCurrentCellDirty(True)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Подготовка данных к ячейке для редактирования.
    ''' </summary>
    ''' <param name="selectAll"></param>
    ''' <remarks></remarks>
    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements System.Windows.Forms.IDataGridViewEditingControl.PrepareEditingControlForEdit

        ' No preparation is needed.

    End Sub

    ''' <summary>
    ''' Used in conjunction with DefaultNewRowValue to set the default text
    ''' value for a new row.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        ' Runs on every text change, including text set in InitializeEditingControl.
        blnValueChanged = True

        If Me.EditingControlDataGridView IsNot Nothing Then
            Debug.Print("OnTextChanged->NotifyCurrentCellDirty")
            ' Marking the cell dirty makes the grid take the value back into the cell when editing
            ' ends.
            Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        End If
    End Sub

    ''' <summary>
    ''' The lookup runs on TextDurchEingabeGeaendert, not on TextChanged.
    ''' </summary>
    Private Sub evrovanDataGridBestellNrBoxEditingctrl_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles Me.TextDurchEingabeGeaendert

        ' AktuelleZelle is Nothing until InitializeEditingControl assigns it, so there is no cell
        ' to fill before then.
        If Not AktuelleZelle Is Nothing Then
            ArtikelDatenBesetzen(AktuelleZelle, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Set by the cell in InitializeEditingControl. It is the cell that gets the lookup result.
    ''' </summary>
    Public Property AktuelleZelle As evrovanDataGridBestellNrBoxCell

End Class
