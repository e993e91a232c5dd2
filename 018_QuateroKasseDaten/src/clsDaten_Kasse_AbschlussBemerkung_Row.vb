' Wraps one Kasse_AbschlussBemerkung row for binding. Text edits go straight to the database
' through the table adapter the wrapper is given, and assigning Row or Text raises
' PropertyChanged.
Imports System.ComponentModel

Imports Quatero.Basis.Datentypen

Public Class clsDaten_Kasse_AbschlussBemerkung_Row
    Implements INotifyPropertyChanged
    Private m_Row As Kasse_AbschlussBemerkung.Kasse_AbschlussBemerkungRow
    Private BeimSpeichern As Boolean = False
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


    Public Property Row() As Kasse_AbschlussBemerkung.Kasse_AbschlussBemerkungRow
        Get
            Return m_Row
        End Get
        Set(value As Kasse_AbschlussBemerkung.Kasse_AbschlussBemerkungRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property
    ''' <summary>
    ''' Needs Row to be set; unlike Text, there is no fallback when Row is Nothing.
    ''' </summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return Row.ID
        End Get
    End Property


    Public Property Text() As String
        Get
            If Not Row Is Nothing Then Return UtilString.NZ(Row.Text)
            Return ""
        End Get
        Set(ByVal value As String)
            ' Without a row the value is dropped, but PropertyChanged for Text is still raised.
            If Not Row Is Nothing Then
                Row.Text = UtilString.NZ(value)
                Speichern()
            End If
            PropertyChanged("Text")
        End Set
    End Property
    ''' <summary>
    ''' Delete marks the row as deleted, and the adapter update then removes it from the database.
    ''' </summary>
    Public Sub Löschen()
        Row.Delete()
        objTableAdapter.Update(Row)
        PropertyChanged("Row")
    End Sub
    Public Sub Speichern()
        ' The flag stops a nested call from saving again while an update is in progress.
        If BeimSpeichern Then Exit Sub
        BeimSpeichern = True
        objTableAdapter.Update(Row)
        BeimSpeichern = False
    End Sub
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
    Public Property objTableAdapter() As Kasse_AbschlussBemerkungTableAdapters.Kasse_AbschlussBemerkungTableAdapter
    Public Sub New(ByVal R As Kasse_AbschlussBemerkung.Kasse_AbschlussBemerkungRow, ByVal objTableAdapter As Kasse_AbschlussBemerkungTableAdapters.Kasse_AbschlussBemerkungTableAdapter)
        Row = R
        Me.objTableAdapter = objTableAdapter
    End Sub
    ''' <summary>
    ''' Leaves Row and the adapter as Nothing; the owning collection supplies both when the wrapper
    ''' is added to it.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub
End Class
