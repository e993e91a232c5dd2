''' <summary>
''' Wraps one typed BestellKopf row and writes its changes back through the table adapter passed in
''' at construction; deletion also raises a change notification for "Row".
''' </summary>
Public Class clsDaten_BestellKopf_Row
    Inherits clsDaten_BestellKopf_Row_Definition


    ''' <summary>
    ''' Stops Speichern from starting another adapter update while one is running.
    ''' </summary>
    Dim BeimSpeichern As Boolean = False
    Dim objKopTableAdapter As BestellKopfTableAdapters.BestellKopfTableAdapter

    Public Sub Löschen()
        ' Delete only marks the row as deleted; the following Update sends the deletion to the
        ' database.
        Row.Delete()
        objKopTableAdapter.Update(Row)
        PropertyChanged("Row")
    End Sub

    Public Sub Speichern()
        If BeimSpeichern = False Then
            BeimSpeichern = True
            objKopTableAdapter.Update(Row)
            BeimSpeichern = False
        End If
    End Sub

    Sub New(ByVal R As BestellKopf.BestellKopfRow, ByVal objKopfTableAdapter As BestellKopfTableAdapters.BestellKopfTableAdapter)
        MyBase.New(R)
        Row = R
        objKopTableAdapter = objKopfTableAdapter
    End Sub

    Sub New()
        ' Leaves both the row and the adapter as Nothing.
        Me.New(Nothing, Nothing)
    End Sub
End Class
