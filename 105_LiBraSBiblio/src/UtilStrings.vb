' Provides string and file helpers. Name cleaning maps forbidden characters through two parallel
' constant strings, and GetNextWord extracts words using the character test in Satzzeichen.
' DoesFieldExist probes a column with a query through OpenRecordset and treats any failure as
' absence. The remaining members read a file into a string, test for blank text, take the text
' after a semicolon and write an object as XML.
Imports System.Xml.Serialization
Imports System.IO

Module UtilStrings
    ''' <summary>
    ''' The two strings are parallel: the character at position n of the first is replaced by the
    ''' character at position n of the second, so "a/b:c" becomes "a_b_c".
    ''' </summary>
    Private Const ForbiddenDirChars As String = "\/:*?""<>|"
    Private Const ReplaceForbiddenDirChars As String = "__________"

    ''' <summary>
    ''' File names and directory names are cleaned by the same character table.
    ''' </summary>
    Public Function MakeValidFileName(ByVal strFilename As String) As String
        Return MakeValidDirName(strFilename)
    End Function

    Public Function MakeValidDirName(ByVal strDir As String) As String
        Dim shtCounter As Integer
        Dim bakstrDir As String

        bakstrDir = strDir
        For shtCounter = 1 To Len(ForbiddenDirChars)
            strDir = Replace(strDir, Mid(ForbiddenDirChars, shtCounter, 1), _
                Mid(ReplaceForbiddenDirChars, shtCounter, 1))
        Next shtCounter
        MakeValidDirName = strDir
    End Function

    ''' <summary>
    ''' Any failure, such as a missing or locked file, yields an empty string instead of an
    ''' exception.
    ''' </summary>
    Public Function FileToString(ByVal strFileName As String) As String
        Try
            Dim fsMyFile As New FileStream(strFileName, FileMode.Open, FileAccess.Read)
            Dim srMyFileReader As New StreamReader(fsMyFile)
            FileToString = srMyFileReader.ReadToEnd
            srMyFileReader.Close()
            fsMyFile.Close()
        Catch exc As Exception
            FileToString = ""
        End Try
    End Function

    ''' <summary>
    ''' VB's Trim returns an empty string for Nothing, so Nothing also counts as empty.
    ''' </summary>
    Public Function StringLeer(ByVal st As String) As Boolean
        StringLeer = (Trim(st) = "")
    End Function

    ''' <summary>
    ''' Skips leading separators, then takes characters up to the next one. For example, "
    ''' ,Haus-Tür" trims to ",Haus-Tür"; AnfXPos moves past the comma to 2, EndXPos stops at 6 on
    ''' the hyphen, and Mid returns "Haus". For ",,," AnfXPos halts at 3 and the result is empty.
    ''' </summary>
    Public Function GetNextWord(ByVal AZeile As String) As String
        Dim Zeile As String
        Dim AnfXPos As Integer
        Dim EndXPos As Integer

        Zeile = Trim(AZeile)
        If Len(Zeile) > 0 Then
            AnfXPos = 1
            EndXPos = 1
            While (Satzzeichen(Mid(Zeile, AnfXPos, 1)) And _
                               (AnfXPos < Len(Zeile)))
                AnfXPos = AnfXPos + 1
            End While
            EndXPos = AnfXPos
            ' VB's And evaluates both sides, so at EndXPos = Len + 1 Satzzeichen still receives an
            ' empty string; its error handler returns False, and the position check ends the loop.
            Do While Not Satzzeichen(Mid(Zeile, EndXPos, 1)) And _
                     (EndXPos <= Len(Zeile))
                EndXPos = EndXPos + 1
            Loop
            GetNextWord = Mid(Zeile, AnfXPos, EndXPos - AnfXPos)
        Else
            GetNextWord = ""
        End If
    End Function

    ''' <summary>
    ''' By Asc code, characters below 48, from 58 to 64, from 91 to 96 and from 123 upward count as
    ''' separators, leaving digits and ASCII letters as word characters. The German umlauts and ß
    ''' are then excluded from the separators. An empty string makes Asc raise an error, and the
    ''' handler returns False.
    ''' </summary>
    Public Function Satzzeichen(ByVal ch As String) As Boolean
        On Error GoTo fehler

        Dim i As Integer
        Dim IsItSatz As Boolean

        IsItSatz = False
        i = Asc(ch)
        If Not IsItSatz Then
            IsItSatz = ((i < 48) Or _
            ((i >= 58) And (i <= 64)) Or _
            ((i >= 91) And (i <= 96)) Or (i >= 123)) And _
            (InStr("äöüÄÖÜß", ch) = 0)
        End If
        Satzzeichen = IsItSatz
        Exit Function

fehler:
        IsItSatz = False
        Satzzeichen = IsItSatz
    End Function

    ''' <summary>
    ''' Returns the text after the last semicolon that still has text behind it. For example,
    ''' "a;b;c" gives "c" and "a;b;" gives "b"; a string without a semicolon comes back whole, and
    ''' an empty string gives "".
    ''' </summary>
    Public Function getPropertyName(ByVal str As String) As String
        Dim pn As String = ""
        If str.Equals(String.Empty) Then
            Return pn
        End If

        pn = str
        Dim intLen As Integer = Len(str)
        For i As Integer = 1 To intLen Step 1
            If Mid(str, i, 1).ToString.Equals(";") Then
                If Not (Mid(str, i + 1) = String.Empty) Then
                    pn = Replace(Mid(str, i + 1), ";", "")
                End If
            End If
        Next

        Return pn
    End Function

    ''' <summary>
    ''' FileMode.Create replaces any existing file of that name.
    ''' </summary>
    Public Sub XMLSerialize(ByVal Obj As Object, ByVal aType As System.Type, ByVal FileName As String)
        Dim objSerXml As New XmlSerializer(aType)
        Dim fs As New FileStream(FileName, FileMode.Create)

        objSerXml.Serialize(fs, Obj)
        fs.Close()
    End Sub

    ''' <summary>
    ''' Returns True as soon as the query yields a result set, even one with no rows, since only the
    ''' table count is checked. Any exception, such as from an unknown table or column, gives False,
    ''' as does a Nothing result.
    ''' </summary>
    Public Function DoesFieldExist(ByVal tblName As String, ByVal fldName As String) As Boolean
        Try
            Dim MyTestDS As DataSet = OpenRecordset("SELECT TOP 1 " & _
                                                    fldName & " " & _
                                                    "FROM " & tblName)
            If MyTestDS Is Nothing Then
                DoesFieldExist = False
            Else
                If MyTestDS.Tables.Count > 0 Then
                    DoesFieldExist = True
                Else
                    DoesFieldExist = False
                End If
            End If
        Catch exc As Exception
            DoesFieldExist = False
        End Try
    End Function

End Module
