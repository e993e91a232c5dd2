Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports ComTypes = System.Runtime.InteropServices.ComTypes

Namespace Global.Quatero.Basis.WPFC

    ''' <summary>
    ''' The data of a drag from Outlook (mails, attachments): "FileGroupDescriptor" gives the file
    ''' names (String()), "FileContents" one MemoryStream per file, in the same order. Any other
    ''' format is read from the dropped data as it is. Outlook hands the contents of the n-th file
    ''' only through the COM data object (FORMATETC.lindex = n), which WPF keeps inside its
    ''' DataObject.
    ''' </summary>
    Public Class OutlookDataObject

        Private ReadOnly m_Data As System.Windows.IDataObject

        Public Sub New(ByVal data As System.Windows.IDataObject)
            m_Data = data
        End Sub

        Public Function GetData(ByVal format As String) As Object
            Select Case format
                Case "FileGroupDescriptor"
                    Return FileNames()
                Case "FileContents"
                    Dim names = FileNames()
                    Dim streams(names.Length - 1) As MemoryStream
                    For i As Integer = 0 To names.Length - 1
                        streams(i) = FileContents(i)
                    Next
                    Return streams
                Case Else
                    Return m_Data.GetData(format)
            End Select
        End Function

        ''' <summary>
        ''' FILEGROUPDESCRIPTOR: the count, then one FILEDESCRIPTOR a file, its name (260 chars)
        ''' after 72 bytes of flags, sizes and times; the Unicode form where Outlook offers it.
        ''' </summary>
        Private Function FileNames() As String()
            Dim unicode As Boolean = m_Data.GetDataPresent("FileGroupDescriptorW")
            Dim ms = CType(m_Data.GetData(If(unicode, "FileGroupDescriptorW", "FileGroupDescriptor")), MemoryStream)
            Dim bytes = ms.ToArray
            Dim charSize As Integer = If(unicode, 2, 1)
            Dim size As Integer = 72 + 260 * charSize
            Dim names(BitConverter.ToInt32(bytes, 0) - 1) As String
            For i As Integer = 0 To names.Length - 1
                Dim start As Integer = 4 + i * size + 72
                Dim text = If(unicode, System.Text.Encoding.Unicode.GetString(bytes, start, 520), System.Text.Encoding.Default.GetString(bytes, start, 260))
                names(i) = text.Substring(0, If(text.IndexOf(ChrW(0)) < 0, text.Length, text.IndexOf(ChrW(0))))
            Next
            Return names
        End Function

        ''' <summary>The contents of file index, given as an IStream or as global memory.</summary>
        Private Function FileContents(ByVal index As Integer) As MemoryStream
            Dim inner = FieldValue(m_Data, "_innerData")
            Dim com = TryCast(FieldValue(inner, "_innerData"), ComTypes.IDataObject)
            If com Is Nothing Then Return TryCast(m_Data.GetData("FileContents"), MemoryStream)
            Dim fmt As New ComTypes.FORMATETC With {
                .cfFormat = CShort(System.Windows.DataFormats.GetDataFormat("FileContents").Id),
                .dwAspect = ComTypes.DVASPECT.DVASPECT_CONTENT, .lindex = index, .ptd = IntPtr.Zero,
                .tymed = ComTypes.TYMED.TYMED_ISTREAM Or ComTypes.TYMED.TYMED_HGLOBAL}
            Dim medium As ComTypes.STGMEDIUM
            com.GetData(fmt, medium)
            Dim result As New MemoryStream
            Try
                If medium.tymed = ComTypes.TYMED.TYMED_ISTREAM Then
                    Dim stream = CType(Marshal.GetObjectForIUnknown(medium.unionmember), ComTypes.IStream)
                    Dim stat As ComTypes.STATSTG
                    stream.Stat(stat, 1)
                    Dim buffer(CInt(stat.cbSize) - 1) As Byte
                    stream.Read(buffer, buffer.Length, IntPtr.Zero)
                    result.Write(buffer, 0, buffer.Length)
                    Marshal.ReleaseComObject(stream)
                Else
                    Dim size As Integer = CInt(GlobalSize(medium.unionmember))
                    Dim buffer(size - 1) As Byte
                    Marshal.Copy(GlobalLock(medium.unionmember), buffer, 0, size)
                    GlobalUnlock(medium.unionmember)
                    result.Write(buffer, 0, size)
                End If
            Finally
                ReleaseStgMedium(medium)
            End Try
            result.Position = 0
            Return result
        End Function

        Private Shared Function FieldValue(ByVal obj As Object, ByVal name As String) As Object
            If obj Is Nothing Then Return Nothing
            Dim field = obj.GetType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
            Return If(field Is Nothing, Nothing, field.GetValue(obj))
        End Function

        <DllImport("kernel32.dll")> Private Shared Function GlobalLock(ByVal hMem As IntPtr) As IntPtr
        End Function
        <DllImport("kernel32.dll")> Private Shared Function GlobalUnlock(ByVal hMem As IntPtr) As Boolean
        End Function
        <DllImport("kernel32.dll")> Private Shared Function GlobalSize(ByVal hMem As IntPtr) As IntPtr
        End Function
        <DllImport("ole32.dll")> Private Shared Sub ReleaseStgMedium(ByRef pmedium As ComTypes.STGMEDIUM)
        End Sub

    End Class

End Namespace
