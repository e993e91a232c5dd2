' Wraps one DataRow of a note table as an object that raises INotifyPropertyChanged events. Each
' data property reads or writes a column of Row directly, and most setters raise the change event
' afterwards. The row and an optional ParentModel come in through the constructor; ParentModel is
' called late-bound through CheckWiedervorlagen whenever Erfasser, Wiedervorlage or
' WiedervorlageDatum is set. The follow-up date column holds 12/31/1899 as its no-date value,
' which WiedervorlageDatum reads as Nothing and EingabeWiedervorlageDatum shows as empty text.
' Option Compare Text makes the table-name and empty-string comparisons ignore case.
Option Compare Text

Imports System.ComponentModel

Public Class clsBaseProjektRegieNotiz
    Implements INotifyPropertyChanged

    Public Property ParentModel As Object
    ''' <summary>
    ''' Derives the origin from the name of the row's table: 1 for Kleinteil_Bemerkung, 2 for
    ''' Auftrag_Bemerkung and 0 for any other table.
    ''' </summary>
    Public Overridable ReadOnly Property Herkunft As Byte
        Get
            Dim b As Byte
            b = 0
            If Row.Table.TableName = "Kleinteil_Bemerkung" Then
                b = 1
            ElseIf Row.Table.TableName = "Auftrag_Bemerkung" Then
                b = 2
            End If
            Return b
        End Get
    End Property

    Public Overridable Property AuftragNr As String
        Get
            Return CType(Row("AuftragNr"), String)
        End Get
        Set(value As String)
            Row("AuftragNr") = value
        End Set
    End Property

    Public Property Row As DataRow

    Public Property LfdNr As Short
        Get
            Return CType(Row("LfdNr"), Short)
        End Get
        Set(value As Short)
            Row("LfdNr") = value
            PropertyChanged("LfdNr")
        End Set
    End Property
    ''' <summary>
    ''' A DBNull column comes back as Nothing instead of failing on the cast.
    ''' </summary>
    Public Property Datum As Date?
        Get
            If IsDBNull(Row("Datum")) Then
                Return Nothing
            Else
                Return CType(Row("Datum"), Date?)
            End If
        End Get
        Set(value As Date?)
            Row("Datum") = value
            PropertyChanged("Datum")
        End Set
    End Property
    ''' <summary>
    ''' ToString turns a DBNull column into an empty string.
    ''' </summary>
    Public Property Bearbeiter As String
        Get
            Return Row("Bearbeiter").ToString()
        End Get
        Set(value As String)
            Row("Bearbeiter") = value
            PropertyChanged("Bearbeiter")
        End Set
    End Property
    ''' <summary>
    ''' Besides writing the column, this notifies ParentModel; the call is resolved at run time
    ''' because ParentModel is typed Object.
    ''' </summary>
    Public Property Erfasser As String
        Get
            Return Row("Erfasser").ToString()
        End Get
        Set(value As String)
            Row("Erfasser") = value
            If ParentModel IsNot Nothing Then
                ParentModel.CheckWiedervorlagen()
            End If
            PropertyChanged("Erfasser")
        End Set
    End Property

    Public Property Wiedervorlage As Boolean
        Get
            ' Any failure reading the column, such as a DBNull that cannot be cast, reads as
            ' False.
            Try
                Return CType(Row("Wiedervorlage"), Boolean)
            Catch ex As Exception
                Return False
            End Try
        End Get
        Set(value As Boolean)
            ' Switching the flag on without a date stamps the current time first, so the date is
            ' never left empty. That setter already notifies ParentModel, which is notified again
            ' below.
            If value = True AndAlso Not Me.WiedervorlageDatum.HasValue Then
                Me.WiedervorlageDatum = DateTime.Now
            End If
            Row("Wiedervorlage") = value
            If ParentModel IsNot Nothing Then
                ParentModel.CheckWiedervorlagen()
            End If
            ' All three names are raised because the text form depends on both the flag and the
            ' date.
            PropertyChanged("Wiedervorlage")
            PropertyChanged("WiedervorlageDatum")
            PropertyChanged("EingabeWiedervorlageDatum")
        End Set
    End Property

    ''' <summary>
    ''' Text form of the follow-up date: empty while the flag is off or no real date is stored,
    ''' otherwise the date converted by CType to String.
    ''' </summary>
    Public Property EingabeWiedervorlageDatum As String
        Get
            If Not Me.Wiedervorlage OrElse IsDBNull(Row("WiedervorlageDatum")) OrElse
               Not WiedervorlageDatum.HasValue Then
                Return ""
            Else
                Return CType(WiedervorlageDatum.Value, String)
            End If
        End Get
        Set(value As String)
            ' Empty input stores the 12/31/1899 marker, which reads back as Nothing. Any other
            ' text must convert to Date with CType, or the assignment throws.
            If value = "" Then
                WiedervorlageDatum = #12/31/1899#
            Else
                WiedervorlageDatum = CType(value, Date)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Both DBNull and 12/31/1899 read as Nothing. The setter writes that marker for Nothing, so
    ''' this property never stores DBNull.
    ''' </summary>
    Public Property WiedervorlageDatum As Date?
        Get
            If (IsDBNull(Row("WiedervorlageDatum")) OrElse
                Row("WiedervorlageDatum") = #12/31/1899#) Then
                Return Nothing
            Else
                Return CType(Row("WiedervorlageDatum"), Date?)
            End If
        End Get
        Set(value As Date?)
            If (value Is Nothing) Then
                value = #12/31/1899#
            End If
            Row("WiedervorlageDatum") = value
            If ParentModel IsNot Nothing Then
                ParentModel.CheckWiedervorlagen()
            End If
            PropertyChanged("WiedervorlageDatum")
            PropertyChanged("EingabeWiedervorlageDatum")
        End Set
    End Property

    Public Property Notiz As String
        Get
            Return Row("Notiz").ToString()
        End Get
        Set(value As String)
            Row("Notiz") = value
            PropertyChanged("Notiz")
        End Set
    End Property

    ''' <summary>
    ''' The event is kept private under its own name so the public Sub PropertyChanged can use that
    ''' name; listeners still attach through INotifyPropertyChanged.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the change event for any given name; the setters above call it after writing their
    ''' column.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' ParentModel may be Nothing; each setter checks for that before calling it.
    ''' </summary>
    Public Sub New(ParentModel As Object, R As DataRow)
        Me.Row = R
        Me.ParentModel = ParentModel
    End Sub
End Class
