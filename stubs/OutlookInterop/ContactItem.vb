' STAND-IN (continued): Outlook's contact folders and contacts, for the address export. A contact
' is a file of "Name=Value" lines in its folder under %LOCALAPPDATA%\Outlook\, as the
' appointments are; the default contact folder is "Kontakte".
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Global.Microsoft.Office.Interop.Outlook

    Public Enum OlDefaultFolders
        olFolderCalendar = 9
        olFolderContacts = 10
    End Enum

    Public Enum OlItemType
        olAppointmentItem = 1
        olContactItem = 2
    End Enum

    Partial Public Class [NameSpace]
        Public Function GetDefaultFolder(ByVal FolderType As OlDefaultFolders) As MAPIFolder
            Return New MAPIFolder(If(FolderType = OlDefaultFolders.olFolderContacts, "Kontakte", "Kalender"))
        End Function
    End Class

    Partial Public Class MAPIFolder
        Public ReadOnly Property AddressBookName As String
            Get
                Return EntryID
            End Get
        End Property

        Public ReadOnly Property Folders As Folders
            Get
                Return New Folders(EntryID)
            End Get
        End Property
    End Class

    ''' <summary>The subfolders of a folder.</summary>
    Public Class Folders
        Private ReadOnly m_Parent As String

        Friend Sub New(ByVal Parent As String)
            m_Parent = Parent
        End Sub

        ''' <summary>
        ''' Adding a name that already exists gives the existing folder back here, since
        ''' CreateDirectory leaves it as it is; Outlook refuses a second subfolder of the same name.
        ''' </summary>
        Public Function Add(ByVal Name As String, Optional ByVal Type As Object = Nothing) As MAPIFolder
            Return New MAPIFolder(Path.Combine(m_Parent, Name))
        End Function
    End Class

    Partial Public Class Items
        Public Function Add(ByVal ItemType As OlItemType) As Object
            If ItemType <> OlItemType.olContactItem Then Return Add()
            Return New ContactItem With {.File = Path.Combine(m_Dir, Guid.NewGuid().ToString("N"))}
        End Function

        ''' <summary>The first contact that meets each "[Field]='value'" of the filter; Nothing when none.</summary>
        Public Function Find(ByVal Filter As String) As Object
            ' Only "=" conditions on quoted values are read, and other text in the filter is
            ' skipped, so a filter with none of them matches the first contact file. Outlook
            ' applies or rejects the whole filter.
            Dim Bedingungen = Regex.Matches(Filter, "\[(\w+)\]\s*=\s*'((?:[^']|'')*)'").Cast(Of Match).ToList()
            For Each f In Directory.GetFiles(m_Dir)
                Dim c As ContactItem = ContactItem.Load(f)
                If Bedingungen.All(Function(m) String.Equals(CStr(CallByName(c, m.Groups(1).Value, CallType.Get)), m.Groups(2).Value.Replace("''", "'"), StringComparison.OrdinalIgnoreCase)) Then Return c
            Next
            Return Nothing
        End Function
    End Class

    Public Class ContactItem
        Friend File As String
        Public Property Title As String = ""
        Public Property FirstName As String = ""
        Public Property MiddleName As String = ""
        Public Property LastName As String = ""
        Public Property CompanyName As String = ""
        Public Property Department As String = ""
        Public Property Hobby As String = ""
        Public Property Email1Address As String = ""
        Public Property MobileTelephoneNumber As String = ""
        Public Property BusinessAddress As String = ""
        Public Property BusinessAddressStreet As String = ""
        Public Property BusinessAddressPostalCode As String = ""
        Public Property BusinessAddressCity As String = ""
        Public Property BusinessAddressCountry As String = ""
        Public Property BusinessAddressPostOfficeBox As String = ""
        Public Property BusinessTelephoneNumber As String = ""
        Public Property BusinessFaxNumber As String = ""
        Public Property HomeAddressStreet As String = ""
        Public Property HomeAddressPostalCode As String = ""
        Public Property HomeAddressCity As String = ""
        Public Property HomeAddressCountry As String = ""
        Public Property HomeAddressPostOfficeBox As String = ""
        Public Property HomeTelephoneNumber As String = ""
        Public Property HomeFaxNumber As String = ""
        Public Property OtherAddressStreet As String = ""
        Public Property OtherAddressPostalCode As String = ""
        Public Property OtherAddressCity As String = ""
        Public Property OtherAddressCountry As String = ""
        Public Property OtherAddressPostOfficeBox As String = ""
        Public Property OtherTelephoneNumber As String = ""
        Public Property OtherFaxNumber As String = ""
        Public Property Body As String = ""

        ''' <summary>As Outlook shows it: "Last, First".</summary>
        Public ReadOnly Property LastNameAndFirstName As String
            Get
                Return If(FirstName = "", LastName, LastName & ", " & FirstName)
            End Get
        End Property

        Private Shared Function Felder() As IEnumerable(Of System.Reflection.PropertyInfo)
            Return GetType(ContactItem).GetProperties().Where(Function(p) p.CanWrite AndAlso p.PropertyType Is GetType(String))
        End Function

        Public Sub Save()
            IO.File.WriteAllLines(File, Felder().Select(Function(p) p.Name & "=" & If(CStr(p.GetValue(Me)), "").Replace(vbCrLf, vbLf).Replace(vbLf, "\n")))
        End Sub

        Friend Shared Function Load(ByVal File As String) As ContactItem
            Dim c As New ContactItem With {.File = File}
            For Each line In IO.File.ReadAllLines(File)
                Dim i As Integer = line.IndexOf("="c)
                Dim p = If(i > 0, GetType(ContactItem).GetProperty(line.Substring(0, i)), Nothing)
                If p IsNot Nothing AndAlso p.CanWrite Then p.SetValue(c, line.Substring(i + 1).Replace("\n", vbCrLf))
            Next
            Return c
        End Function
    End Class

End Namespace
