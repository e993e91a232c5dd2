' Observable list of text block rows that keeps one data table for its lifetime: the constructor
' fetches it and adds every row, and Reload fills the same table again without clearing it. On
' reload, rows already in the list raise PropertyChanged with the row itself as sender, and rows
' new to the list are appended.
Imports Quatero.Basis.DataSets

Public Class clsTextbausteine
    Inherits System.Collections.ObjectModel.ObservableCollection(Of tblTextbausteine.TextBausteineRow)
    Implements ComponentModel.INotifyPropertyChanged
    Private objTable As tblTextbausteine.TextBausteineDataTable
    Private Event MyPropertyChanged As ComponentModel.PropertyChangedEventHandler Implements ComponentModel.INotifyPropertyChanged.PropertyChanged


    Public ReadOnly Property Table As tblTextbausteine.TextBausteineDataTable
        Get
            Return objTable
        End Get
    End Property

    Public Function Reload() As Integer
        Dim Count As Integer
        Using da As New tblTextbausteineTableAdapters.TextBausteineTableAdapter
            da.ClearBeforeFill = False
            ' Count is what Fill reports; when it is zero no notification or add happens and 0 is
            ' returned.
            Count = da.Fill(objTable)
            If Count > 0 Then
                For Each R As tblTextbausteine.TextBausteineRow In objTable
                    If Me.Contains(R) Then
                        ' The sender is the row R, not the collection, so handlers of this event
                        ' receive the affected row.
                        RaiseEvent MyPropertyChanged(R, New System.ComponentModel.PropertyChangedEventArgs("Bezeichnung"))
                        RaiseEvent MyPropertyChanged(R, New System.ComponentModel.PropertyChangedEventArgs("Kuerzel"))
                        RaiseEvent MyPropertyChanged(R, New System.ComponentModel.PropertyChangedEventArgs("Nummer"))
                        RaiseEvent MyPropertyChanged(R, New System.ComponentModel.PropertyChangedEventArgs("Text"))
                    Else
                        Me.Add(R)
                    End If
                Next
            End If
        End Using
        Return Count
    End Function
    Public Sub New()
        Using da As New tblTextbausteineTableAdapters.TextBausteineTableAdapter
            objTable = da.GetData
        End Using
        For Each R As tblTextbausteine.TextBausteineRow In objTable
            Me.Add(R)
        Next
        Debug.Print(Me.GetType.ToString & ".New")

    End Sub
End Class
