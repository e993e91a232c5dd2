' Wraps one DataTable for a simple display that reports the number of rows and the index of the
' selected row, and can export the whole table to a new Excel workbook. The table is either passed
' in directly or taken from the result of an SQL select run through SqlConnect.OpenDataset. Each
' command property returns a UiDelegateCommand that is created once per instance and bound to a
' private method.
Imports System.ComponentModel
Imports Quatero.Basis.Datenbank

'Klasse dient dazu, schnell ein DataDisplay mit Down->Excel zu realisieren.
'Features:
'   Alles nach Excel exportieren
'   Anzeige von RecordCount / Aktueller Record
'   Navigationsknöpfe
Public Class clsEvrovanSimpleDataDisplayModel
  Implements INotifyPropertyChanged

  Public Property Items As DataTable
  Public Property SelectedRow As DataRowView

  Public ReadOnly Property RecordCount As Integer
    Get
      If Not (Items Is Nothing) Then
        Return Items.Rows.Count
      Else
        Return 0
      End If
    End Get
  End Property

  Public Property CurrentRecord As Integer
    Get
      Try
        ' IndexOf looks up the underlying DataRow of the view, so the third row gives 2. A row not
        ' contained in Items gives -1. No selection or any exception gives 0, which is the same
        ' value as for the first row.
        If SelectedRow IsNot Nothing Then Return Items.Rows.IndexOf(SelectedRow.Row)
      Catch ex As Exception
      End Try
      Return 0
    End Get
    Set(value As Integer)

    End Set
  End Property

#Region " Commands "

  Public ReadOnly Property CmdExcel As UiDelegateCommand
    Get
      Return _CmdExcel
    End Get
  End Property
  Dim _CmdExcel As New UiDelegateCommand(AddressOf Exec_CmdExport)
  Private Sub Exec_CmdExport()
    Dim Ecom As New ExcelCon
    Ecom.NewWorkbook(Nothing)
    With Ecom.ExcelApp
      Dim ASheet As Microsoft.Office.Interop.Excel.Worksheet = .ActiveSheet

      Dim iCol As Integer = 1
      'Spaltennamen schreiben ...
      For Each ACol As DataColumn In Items.Columns
        ASheet.Cells(1, iCol) = ACol.ColumnName
        iCol += 1
      Next

      ' The workbook is shown before the data loop, so the rows appear while they are being
      ' written.
      Ecom.Show()

      ' Data starts directly under the header, so ten rows end at sheet row 11. iCol is reset for
      ' each row so every row starts in column A.
      Dim iRow As Integer = 2
      For Each ARow As DataRow In Items.Rows
        iCol = 1
        For Each ACol As DataColumn In Items.Columns
          ' DBNull values are skipped, which leaves the cell empty instead of writing a null value
          ' into it.
          If Not IsDBNull(ARow(ACol.ColumnName)) Then
            ASheet.Cells(iRow, iCol) = ARow(ACol.ColumnName)
          End If
          iCol += 1
        Next
        iRow += 1
      Next
    End With
  End Sub

  Public ReadOnly Property CmdMoveFirst As UiDelegateCommand
    Get
      Return _CmdMoveFirst
    End Get
  End Property
  Dim _CmdMoveFirst As New UiDelegateCommand(AddressOf MoveFirst)
  Private Sub MoveFirst()
  End Sub

  Public ReadOnly Property CmdMovePrev As UiDelegateCommand
    Get
      Return _CmdMovePrev
    End Get
  End Property
  Dim _CmdMovePrev As New UiDelegateCommand(AddressOf MovePrev)
  Private Sub MovePrev()
  End Sub

  Public ReadOnly Property CmdMoveNext As UiDelegateCommand
    Get
      Return _CmdMoveNext
    End Get
  End Property
  Dim _CmdMoveNext As New UiDelegateCommand(AddressOf MoveNext)
  Private Sub MoveNext()

  End Sub

  Public ReadOnly Property CmdMoveLast As UiDelegateCommand
    Get
      Return _CmdMoveLast
    End Get
  End Property
  Dim _CmdMoveLast As New UiDelegateCommand(AddressOf MoveLast)
  Private Sub MoveLast()

  End Sub

#End Region

#Region " Construction et al "

  Public Sub New(ByVal SQLSelect As String)
    ' Only Tables(0) is used, so any further result tables of the select are ignored.
    MyClass.New(SqlConnect.OpenDataset(SQLSelect).Tables(0))
  End Sub
  Public Sub New(ByVal DT As DataTable)

    Me.Items = DT
  End Sub

#End Region

#Region " INotifyPropertyChanged "
  Private Event CallPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
  Public Sub PropertyChanged(ByVal Name As String)
    RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
  End Sub

#End Region

End Class
