' Produces a docbox working file by filling a text template from the resources with this object's
' properties and writing it as UTF-8 into a chosen directory. Callers set the public properties
' and lists, then call WriteFile. WriteFile checks FileName and the directory, derives the output
' name and asks GenerateFileContent for the text. GenerateFileContent escapes each single value,
' builds the keyword and metadata XML fragments, and hands everything as one DataTable row to
' Platzhalter. The DocboxVersion given at construction decides the file extension.
Imports System.IO
Imports System.Text
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports System.Xml

''' <summary>
''' This class generates the working docbox files
''' </summary>
Public Class FileGenerator
#Region " Classs Declarations "
    Public Property FileName As String
    Public Property DocBoxUserId As Integer
    Public Property TargetDocumentName As String
    Public Property TargetMandator As String
    Public Property TargetFolderPath As String
    Public Property DocumentType As String
    Public Property Keywords As New List(Of String)
    ''' <summary>
    ''' Key/value pair that GetMetadataTemplate renders as a metadata element with key and value
    ''' children, escaping both parts.
    ''' </summary>
    Public Class MetaDataElement
        Public Property Key As String
        Public Property Value As String
        Public Sub New(ByVal Key As String, ByVal Value As String)
            Me.Key = Key
            Me.Value = Value
        End Sub
    End Class
    Public Property MetaDataElements As New List(Of MetaDataElement)
    Private _Template As String
    Private _DocboxVersion As DocboxConfig.DocboxVersion
    ''' <summary>
    ''' Set by WriteFile as soon as FileName passes its check, even if the directory check then
    ''' fails.
    ''' </summary>
    Private _OutputFilename As String
    Public ReadOnly Property OutputFilename As String
        Get
            Return _OutputFilename
        End Get
    End Property
#End Region

    Public Sub New(ByVal DocboxVersion As DocboxConfig.DocboxVersion)
        _DocboxVersion = DocboxVersion
        LoadNewTemplate()
    End Sub

    ''' <summary>
    ''' Lädt den Standardtemplate File aus Ressources
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadNewTemplate()
        ' Strings are immutable, so GenerateFileContent never alters this template, and repeated
        ' WriteFile calls start from the same text.
        _Template = My.Resources.FileTemplate
    End Sub

    Private Function GenerateFileContent() As String
        Dim FileContent As String = _Template
        ' All values travel as one row of a DataTable, together with the template text, to
        ' Platzhalter.PlatzhalterErsetzen.
        Dim DataTable As New DataTable
        DataTable.Columns.Add("filename", GetType(String))
        DataTable.Columns.Add("docbox-user-id", GetType(Integer))
        DataTable.Columns.Add("target-document-name", GetType(String))
        DataTable.Columns.Add("target-mandator", GetType(String))
        DataTable.Columns.Add("target-folder-path", GetType(String))
        DataTable.Columns.Add("document-type", GetType(String))
        DataTable.Columns.Add("keywords", GetType(String))
        DataTable.Columns.Add("external", GetType(String))
        Dim MyDataRow As DataRow = DataTable.NewRow
        MyDataRow.Item("filename") = XmlEscape(FileName)
        MyDataRow.Item("docbox-user-id") = XmlEscape(CStr(DocBoxUserId))
        MyDataRow.Item("target-document-name") = XmlEscape(TargetDocumentName)
        MyDataRow.Item("target-mandator") = XmlEscape(TargetMandator)
        MyDataRow.Item("target-folder-path") = XmlEscape(TargetFolderPath)
        MyDataRow.Item("document-type") = XmlEscape(DocumentType)
        ' These two columns receive ready-made XML fragments whose values are already escaped, so
        ' they are not escaped again here.
        MyDataRow.Item("keywords") = GetKeywordsTemplate()
        MyDataRow.Item("external") = GetMetadataTemplate()
        DataTable.Rows.Add(MyDataRow)
        Dim Platzhalter As New Platzhalter(DataTable)
        FileContent = Platzhalter.PlatzhalterErsetzen(FileContent)
        Return FileContent
    End Function
    Private Function GetKeywordsTemplate() As String
        Dim KeywordsTemplate As String = ""
        For Each keyword As String In Keywords
            ' Each keyword starts on a new line indented four spaces; e.g. Keywords {"A&B"} yields
            ' CRLF plus "    <keyword>A&amp;B</keyword>". An empty list yields an empty string.
            KeywordsTemplate &= vbCrLf & "    <keyword>" & XmlEscape(keyword) & "</keyword>"
        Next
        Return KeywordsTemplate
    End Function
    Private Function GetMetadataTemplate() As String
        Dim MetadataTemplate As String = ""
        For Each element As MetaDataElement In MetaDataElements
            MetadataTemplate &= vbCrLf & "    <metadata>" & vbCrLf & "      <key>" & XmlEscape(element.Key) & "</key>" & vbCrLf & "      <value>" & XmlEscape(element.Value) & "</value>" & vbCrLf & "    </metadata>"
        Next
        Return MetadataTemplate
    End Function

    ''' <summary>
    ''' Schreibt das Docbox File
    ''' </summary>
    ''' <param name="OutputPath">Zielverzeichnis</param>
    ''' <param name="OutputFilename">Zieldateiname. Wenn keine Extension existiert, wird das entsprechende .aaxml oder .xml angehängt. Ansonsten landet die Extension im Dateinamen.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function WriteFile(ByVal OutputPath As String, ByVal OutputFilename As String) As Boolean
        ' Checked first, so nothing is derived or written when FileName is empty.
        If UtilString.IsStringLeer(FileName) Then
            MsgBox("FileName nicht definiert!", MsgBoxStyle.Critical, "Achtung")
            Return False
        End If

        ' Get outputfilename
        Dim fiFile As New FileInfo(OutputFilename)
        ' With no extension, the version extension is appended to the name as given, e.g. "beleg"
        ' becomes "beleg.aaxml" for Version451 or later.
        If UtilString.IsStringLeer(fiFile.Extension) Then
            _OutputFilename = OutputFilename & GetFileExtension()
        Else
            ' With an extension, only the file name part is kept and its extension is swapped,
            ' e.g. "beleg.pdf" becomes "beleg.xml" before Version451.
            _OutputFilename = fiFile.Name.Replace(fiFile.Extension, GetFileExtension())
        End If

        ' Build Filecontent
        If Not Directory.Exists(OutputPath) Then
            MsgBox("Das Ausgabe Verzeichnis '" & OutputPath & "' existiert nicht.", MsgBoxStyle.Exclamation, "Hinweis")
            Return False
        End If

        Try
            ' Create File
            Dim OutputFilePath As String = UtilString.BackslashAnhängen(OutputPath) & _OutputFilename
            ' Content is generated inside the Try, so substitution errors reach the error box just
            ' like write errors.
            Dim Inhalt As String = GenerateFileContent()
            ' Append False overwrites an existing file, and Encoding.UTF8 writes a byte order mark
            ' first.
            Using sw As New StreamWriter(OutputFilePath, False, System.Text.Encoding.UTF8)
                sw.Write(Inhalt)
                sw.Close()
            End Using
        Catch ex As Exception
            EvrovanErrorBox.Show("FileGenerator", "WriteFile", ex)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Escapes by letting XmlDocument serialise the text of a throwaway element: &amp;, &lt; and
    ''' &gt; become entity references, e.g. "a&lt;b" gives "a&amp;lt;b".
    ''' </summary>
    Private Function XmlEscape(ByVal unescaped As String) As String
        Dim doc As New XmlDocument()
        Dim node As XmlNode = doc.CreateElement("root")
        node.InnerText = unescaped
        Return node.InnerXml
    End Function

    Private Function GetFileExtension() As String
        ' Relies on the enum's ordering: Version451 and every later value get .aaxml, and earlier
        ' values get .xml.
        If _DocboxVersion >= DocboxConfig.DocboxVersion.Version451 Then
            Return ".aaxml"
        End If
        Return ".xml"
    End Function

End Class
