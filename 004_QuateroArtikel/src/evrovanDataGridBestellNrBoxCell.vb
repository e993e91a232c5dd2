Imports System.Windows.Forms
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datentypen

''' <summary>
''' Для представления <see cref="evrovanDataGridBestellNrBoxEditingctrl"/> в DataGridView'ах, для ввода данных по артикулу.
''' </summary>
''' <remarks></remarks>
Public Class evrovanDataGridBestellNrBoxCell

    Inherits DataGridViewTextBoxCell

    ''' <summary>
    ''' Used as HKZ for the article lookup on this cell.
    ''' </summary>
    Public Property Evrovan_HKZ As String

    ''' <summary>
    ''' Filled by the editing control when text is typed, and set to Nothing when no article
    ''' matches.
    ''' </summary>
    Public Property ArtikelDATA As Sätze.ArtikelSuchSatz

    Public Sub New()
        MyBase.new()

        ' Default HKZ until the caller sets another one.
        _Evrovan_HKZ = "0001"

    End Sub

    ''' <summary>
    ''' Метод, в котором вы можете получить доступ к элементу управления, 
    ''' что данные clel будут выбраны.
    ''' </summary>
    ''' <param name="rowIndex"></param>
    ''' <remarks></remarks>
    Overrides Sub InitializeEditingControl(rowIndex As Integer, _
                                           initialFormattedValue As Object, _
                                           dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle)

        ' The base call runs first, so the text set below is what the control shows.
        Call MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)

        ' This cast assumes the grid created the control from EditType. Any other editing control
        ' throws here.
        Dim ctl As evrovanDataGridBestellNrBoxEditingctrl = _
            CType(DataGridView.EditingControl, evrovanDataGridBestellNrBoxEditingctrl)

        'Если MaskedTextBox будет по-прежнему в скрое после таблицы,
        'это будет означать, что мы добавили новую строку контролируют.
        'Отображение данных по умолчанию для нового ряда
        If IsDBNull(Value) Then
            ' CStr on DBNull would throw, so a null cell shows empty text.
            ctl.Text = ""
        Else
            ctl.Text = CStr(Value)
        End If

        'Высота элемента управления равна высоте строки
        ctl.Height = DataGridView.Rows(Me.RowIndex).Height

        'Назначить текущую ячейку контроля текстового поля
        ctl.AktuelleZelle = Me

    End Sub

    ''' <summary>
    ''' Add "Cell" using the control type <see cref="evrovanDataGridBestellNrBoxEditingctrl"/>
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Overrides ReadOnly Property EditType() As Type
        Get

            'Возвращает тип созданного ранее элемента управления 
            'Для введения значений в ячейку
            Return GetType(evrovanDataGridBestellNrBoxEditingctrl)

        End Get
    End Property

    ''' <summary>
    ''' Returns of the object type "Cell"
    ''' Я думаю, вам нужно сделать это для любой товар. 
    ''' Так как система значение типа Объект.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Overrides ReadOnly Property ValueType() As Type
        Get
            'Возвращает тип текста
            Return GetType(String)
        End Get
    End Property

    ''' <summary>
    ''' Empty string so new rows fit ValueType String.
    ''' </summary>
    Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            'Возвращает значение по умолчанию 
            'Для новых добавленных ячеек в таблице
            Return ""
        End Get
    End Property
End Class
