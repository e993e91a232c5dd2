''' <summary>
''' Keeps a list of trimmed prefix strings that is loaded from and saved to the file at
''' Grunddaten.Allgemein.SpeicherpfadBlacklist. init fills the list line by line through add, add
''' and DeleteItem change it, and SaveToFile writes it back only if blnCHanged shows a change since
''' loading.
''' </summary>
Public Class clsBlackListing
    Private listBlacklist As List(Of String) = New List(Of String)
    Private objutil As clsUtils = New clsUtils()
    Private m_completePath As String
    Private m_Filename As String = ""
    Private m_directory As String = ""
    ''' <summary>
    ''' Set by add and DeleteItem, and cleared at the end of init so that loading alone does not
    ''' cause a save.
    ''' </summary>
    Private blnCHanged As Boolean = False

    Public Sub New()
        m_completePath = Grunddaten.Allgemein.SpeicherpfadBlacklist
        m_Filename = System.IO.Path.GetFileName(m_completePath)
        ' Directory and file name are kept separate, with a trailing backslash on the directory,
        ' because SaveToFile passes them to FileWriteLine as two arguments.
        m_directory = System.IO.Path.GetDirectoryName(m_completePath) & "\"
    End Sub

    Public ReadOnly Property Blacklist() As List(Of String)
        Get
            ' Returns the internal list itself, so edits made through it do not set blnCHanged.
            Blacklist = listBlacklist
        End Get
    End Property


    Public Function add(ByVal Präfix As String) As Boolean
        Try

            If Trim(Präfix) <> "" Then
                listBlacklist.Add(Trim(Präfix))
            End If
            ' Blank input is not stored, but it still marks the list as changed and returns True.
            blnCHanged = True
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function


    Public Sub init()
        Dim I As Integer

        If Grunddaten.Allgemein.SpeicherpfadBlacklist = "" Then Exit Sub
        If System.IO.File.Exists(Grunddaten.Allgemein.SpeicherpfadBlacklist) = False Then Exit Sub

        Dim strBlacklist As String = objutil.FileToString(Grunddaten.Allgemein.SpeicherpfadBlacklist)

        If strBlacklist = "" Then Exit Sub

        ' The text is split on CRLF only. For example, AB and CD each followed by CRLF give AB, CD
        ' and an empty last element, which is skipped.
        Dim strarray() As String = Split(strBlacklist, vbCrLf)
        For I = 0 To strarray.Count - 1
            If strarray(I) IsNot Nothing Then
                If strarray(I) <> "" Then add(strarray(I))
            End If
        Next
        blnCHanged = False
    End Sub

    Public Function DeleteItem(ByVal Präfix As String) As Boolean
        Try
            ' Removes only the first exact, case-sensitive match. The input is not trimmed, and a
            ' missing entry still counts as a change.
            listBlacklist.Remove(Präfix)

            blnCHanged = True
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub SaveToFile()
        Dim strFileContent As String
        Dim zeile As String = ""
        Dim I As Integer

        If blnCHanged = False Then Exit Sub

        strFileContent = ""
        zeile = ""
        For I = 0 To listBlacklist.Count - 1
            zeile = listBlacklist(I)
            If zeile <> "" Then strFileContent &= listBlacklist(I) & vbCrLf
            zeile = ""
        Next
        ' FileMode.Create replaces the file. Nothing is written when no non-empty entries remain.
        If strFileContent <> "" Then objutil.FileWriteLine(m_directory, m_Filename, strFileContent, IO.FileMode.Create)

    End Sub


End Class
