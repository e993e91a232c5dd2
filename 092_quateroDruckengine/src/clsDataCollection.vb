' Keeps a list of name/value records in a VB Collection with a cursor. AddNew starts a fresh
' record in objCurDataRecord, the Feldname and Wert properties fill it, and Save appends it,
' optionally under a key. MoveFirst, MoveNext, MovePrev and RandomRecordNr copy a stored record
' back into objCurDataRecord by its 1-based position and set the EOF flag when the position is out
' of range.
Option Compare Text

Public Class clsDataCollection

    ''' <summary>
    ''' ListElement is a structure, so Save stores a copy, and later edits through Feldname or Wert
    ''' change only the working record.
    ''' </summary>
    Public objCurDataRecord As ListElement
    Public Structure ListElement
        Dim Feldname As String
        Dim Wert As Object
    End Structure

    Private objDataCol As New Collection
    Private intCurRecord As Integer
    Private blnEOF As Boolean

    Sub AddNew()
        objCurDataRecord = New ListElement
    End Sub
    Sub Save(Optional ByVal RecordKey As Object = "")
        If TypeName(objDataCol) = "Nothing" Then objDataCol = New Collection
        ' A non-empty key that already exists in the collection makes Add raise an error.
        If RecordKey <> "" Then
            objDataCol.Add(objCurDataRecord, RecordKey)
        Else
            objDataCol.Add(objCurDataRecord)
        End If
    End Sub
    Public Property Feldname() As String
        Get
            Return objCurDataRecord.Feldname
        End Get
        Set(ByVal Value As String)
            objCurDataRecord.Feldname = Value
        End Set
    End Property
    ReadOnly Property Feldtyp() As System.Type
        Get
            ' Wert must be set first, because GetType on Nothing raises a NullReferenceException.
            Return objCurDataRecord.Wert.GetType
        End Get
    End Property
    Public Property Wert() As Object
        Get
            Return objCurDataRecord.Wert
        End Get
        Set(ByVal Value As Object)
            objCurDataRecord.Wert = Value
        End Set
    End Property
    Public Function MoveFirst() As Boolean
        Return RandomRecordNr(1)
    End Function
    Public Function MoveNext() As Boolean
        Return RandomRecordNr(intCurRecord + 1)
    End Function
    Public Function MovePrev() As Boolean
        Return RandomRecordNr(intCurRecord - 1)
    End Function
    Public Function EOF() As Boolean
        Return blnEOF
    End Function
    ReadOnly Property CurRow() As ListElement
        Get
            Return objCurDataRecord
        End Get
    End Property
    Public Function RandomRecordNr(ByVal intRecordNr As Integer) As Boolean
        ' Out of range, the record and position stay unchanged and only EOF is set. With 3
        ' records, MoveNext at 3 asks for 4, so EOF becomes True and the position stays 3, and a
        ' later MovePrev lands on 2.
        If intRecordNr > 0 And objDataCol.Count >= intRecordNr Then
            objCurDataRecord = objDataCol.Item(intRecordNr)
            intCurRecord = intRecordNr
            RandomRecordNr = True
            RandomRecordNr = False
            blnEOF = False
        Else
            RandomRecordNr = True
            blnEOF = True
        End If
    End Function
    Public Function RecordCount() As Integer
        Return objDataCol.Count
    End Function
End Class
