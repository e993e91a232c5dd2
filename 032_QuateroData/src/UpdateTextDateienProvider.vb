' Reads a list of files to synchronise from an XML resource embedded in the running assembly and
' applies each entry through UpdateTextDatei. The resource is found by file-name suffix and loaded
' into a DataSet. Each row of its UpdateDatei table sets name, folder and flags before
' DateiAbgleichen runs.
Imports System.IO
Imports System.Reflection
Imports Quatero.Basis.Datentypen

Public Class UpdateTextDateienProvider
    Public Const UPDATE_TEXT_DATEIEN_FOLDER As String = "UpdateTextDateien"
    Dim UPDATE_TEXT_DATEIEN_FILENAME As String = "UpdateTextDateien.xml"

    ''' <summary>
    ''' Returns False only when the XML has no UpdateDatei table; the per-file results are not
    ''' checked.
    ''' </summary>
    Public Function KopiereDateienInDatenPfad() As Boolean
        Dim DataSet As New DataSet
        DataSet.ReadXml(GetRessource(UPDATE_TEXT_DATEIEN_FILENAME))
        If Not DataSet.Tables.Contains("UpdateDatei") Then Return False
        Dim dtTextDateien As DataTable = DataSet.Tables("UpdateDatei")

        ' One instance serves all rows, which works because all four properties are reassigned
        ' before each call.
        Dim UpdateTextDatei As New UpdateTextDatei
        For Each dr As DataRow In dtTextDateien.Rows
            UpdateTextDatei.Dateiname = UtilString.NZ(dr("Dateiname"))
            UpdateTextDatei.Verzeichnis = UtilString.NZ(dr("Verzeichnis"))
            UpdateTextDatei.Ueberschreiben = UtilBool.NZ(dr("Ueberschreiben"))
            UpdateTextDatei.Loeschen = UtilBool.NZ(dr("Loeschen"))
            UpdateTextDatei.DateiAbgleichen()
        Next
        Return True
    End Function

    Private Function GetRessource(ByVal Name As String) As Stream
        Dim sm As Stream
        Dim rName As String
        rName = GetResourceName(Name)
        sm = [Assembly].GetExecutingAssembly().GetManifestResourceStream(rName)
        Return sm
    End Function

    ''' <summary>
    ''' Returns the first trimmed resource name ending with the given name, compared lowercase
    ''' unless caseSensitive is set, or Nothing for a blank name or no match. Matching by suffix
    ''' lets callers pass just the file name.
    ''' </summary>
    Private Function GetResourceName(ByVal name As String, Optional ByVal caseSensitive As Boolean = False) As String
        If name Is Nothing OrElse name.Trim().Length = 0 Then Return Nothing
        Dim rNames() As String = [Assembly].GetExecutingAssembly().GetManifestResourceNames()
        If rNames.Length = 0 Then Return Nothing
        name = name.Trim()
        If Not caseSensitive Then name = name.ToLower()
        Dim i As Integer = 0
        While (i <= rNames.GetUpperBound(0))
            If caseSensitive Then
                If rNames(i).Trim().EndsWith(name) Then
                    Return rNames(i).Trim()
                End If
            Else
                If rNames(i).Trim().ToLower().EndsWith(name) Then
                    Return rNames(i).Trim()
                End If
            End If
            i += 1
        End While
        Return Nothing
    End Function
End Class
