' STAND-IN (continued): Outlook's MAPI namespace with its calendar, and the sending of mail.
' Folders and appointments are files under %LOCALAPPDATA%\Outlook\ (a folder per calendar, a
' file of "Name=Value" lines per appointment), so an EntryID stays valid from one instance of
' the application to the next. Sent mail goes as a text file into the folder "Gesendet".
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Global.Microsoft.Office.Interop.Outlook

    Public Enum OlBodyFormat
        olFormatPlain = 1
        olFormatHTML = 2
    End Enum

    Partial Public Class Application
        Private ReadOnly m_Namespace As New [NameSpace]

        ''' <summary>Only "MAPI" is known.</summary>
        Public Function GetNamespace(ByVal Type As String) As [NameSpace]
            ' Type is not checked: any string gives the same namespace, where Outlook accepts only
            ' "MAPI".
            Return m_Namespace
        End Function

        Public ReadOnly Property Session As [NameSpace]
            Get
                Return m_Namespace
            End Get
        End Property

        ''' <summary>Item type 0 is a mail.</summary>
        Public Function CreateItem(ByVal ItemType As Integer) As MailItem
            ' ItemType is ignored and the result is always a mail, where Outlook creates an item
            ' of the type asked for.
            Return New MailItem
        End Function
    End Class

    Partial Public Class [NameSpace]
        Friend Shared ReadOnly Property Root As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Outlook")

        Public Sub Logon()
        End Sub

        ''' <summary>No dialog here: the pick is always the calendar "Kalender".</summary>
        Public Function PickFolder() As MAPIFolder
            Return New MAPIFolder("Kalender")
        End Function

        Public Function GetFolderFromID(ByVal EntryIDFolder As String, Optional ByVal EntryIDStore As String = Nothing) As MAPIFolder
            If Not Directory.Exists(Path.Combine(Root, EntryIDFolder)) Then Throw New ArgumentException("Ordner nicht gefunden: " & EntryIDFolder)
            Return New MAPIFolder(EntryIDFolder)
        End Function

        ''' <summary>Nothing when no folder holds the item.</summary>
        Public Function GetItemFromID(ByVal EntryIDItem As String) As AppointmentItem
            ' An unknown ID gives Nothing here, where Outlook raises an error; any file found is
            ' read as an appointment.
            If Not Directory.Exists(Root) Then Return Nothing
            For Each f In Directory.GetFiles(Root, EntryIDItem, SearchOption.AllDirectories)
                Return AppointmentItem.Load(f)
            Next
            Return Nothing
        End Function
    End Class

    Partial Public Class MAPIFolder
        Friend Sub New(ByVal Name As String)
            EntryID = Name
            Directory.CreateDirectory(Path.Combine([NameSpace].Root, Name))
        End Sub

        Public ReadOnly Property EntryID As String
        Public ReadOnly Property StoreID As String = "Lokal"
        ''' <summary>1: the folder holds appointments.</summary>
        Public ReadOnly Property DefaultItemType As Integer = 1

        Public ReadOnly Property Items As Items
            Get
                Return New Items(Path.Combine([NameSpace].Root, EntryID), Nothing)
            End Get
        End Property
    End Class

    ''' <summary>The appointments of a folder; as in Outlook, the first has index 1.</summary>
    Partial Public Class Items
        Private ReadOnly m_Dir As String
        Private ReadOnly m_List As List(Of AppointmentItem)

        Friend Sub New(ByVal Dir As String, ByVal List As List(Of AppointmentItem))
            m_Dir = Dir
            m_List = If(List, Directory.GetFiles(Dir).Select(AddressOf AppointmentItem.Load).ToList())
        End Sub

        Public Function Add() As AppointmentItem
            Return New AppointmentItem With {.File = Path.Combine(m_Dir, Guid.NewGuid().ToString("N"))}
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Function Item(ByVal Index As Integer) As AppointmentItem
            Return m_List(Index - 1)
        End Function

        ''' <summary>
        ''' Keeps the items that meet each "[Field] op 'value'" of the filter, joined by And
        ''' (op is =, &lt;, &gt;, &lt;= or &gt;=; dates compare as dates).
        ''' </summary>
        Public Function Restrict(ByVal Filter As String) As Items
            ' All conditions are joined by And even where the filter says Or, and text not of the
            ' form [Field] op 'value' is skipped.
            Dim result = m_List
            For Each m As Match In Regex.Matches(Filter, "\[(\w+)\]\s*(<=|>=|<>|=|<|>)\s*'((?:[^']|'')*)'")
                Dim field = m.Groups(1).Value, op = m.Groups(2).Value, wert = m.Groups(3).Value.Replace("''", "'")
                result = result.Where(Function(a)
                                          Dim v As Object = CallByName(a, field, CallType.Get)
                                          Dim c As Integer = If(TypeOf v Is Date, CDate(v).CompareTo(CDate(wert)), String.Compare(CStr(v), wert, True))
                                          Select Case op
                                              Case "=" : Return c = 0
                                              Case "<" : Return c < 0
                                              Case ">" : Return c > 0
                                              Case "<=" : Return c <= 0
                                              Case ">=" : Return c >= 0
                                              Case Else : Return c <> 0
                                          End Select
                                      End Function).ToList()
            Next
            Return New Items(m_Dir, result)
        End Function
    End Class

    Public Class AppointmentItem
        Friend File As String
        Public Property Start As Date
        Public Property Duration As Double
        Public Property ReminderSet As Boolean
        Public Property AllDayEvent As Boolean
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property Location As String = ""
        Public Property Categories As String = ""

        Public ReadOnly Property EntryID As String
            Get
                Return Path.GetFileName(File)
            End Get
        End Property

        Public Sub Save()
            IO.File.WriteAllLines(File, {"Start=" & Start.ToString("o"), "Duration=" & Duration.ToString(Globalization.CultureInfo.InvariantCulture),
                                         "ReminderSet=" & ReminderSet, "AllDayEvent=" & AllDayEvent, "Subject=" & Subject, "Location=" & Location,
                                         "Categories=" & Categories, "Body=" & Body.Replace(vbCrLf, vbLf).Replace(vbLf, "\n")})
        End Sub

        Public Sub Delete()
            IO.File.Delete(File)
        End Sub

        Friend Shared Function Load(ByVal File As String) As AppointmentItem
            Dim a As New AppointmentItem With {.File = File}
            For Each line In IO.File.ReadAllLines(File)
                Dim i As Integer = line.IndexOf("="c)
                Dim wert As String = line.Substring(i + 1)
                Select Case line.Substring(0, i)
                    Case "Start" : a.Start = Date.Parse(wert, Nothing, Globalization.DateTimeStyles.RoundtripKind)
                    Case "Duration" : a.Duration = Double.Parse(wert, Globalization.CultureInfo.InvariantCulture)
                    Case "ReminderSet" : a.ReminderSet = CBool(wert)
                    Case "AllDayEvent" : a.AllDayEvent = CBool(wert)
                    Case "Subject" : a.Subject = wert
                    Case "Location" : a.Location = wert
                    Case "Categories" : a.Categories = wert
                    Case "Body" : a.Body = wert.Replace("\n", vbCrLf)
                End Select
            Next
            Return a
        End Function
    End Class

    Partial Public Class MailItem
        Public Property [To] As String = ""
        Public Property HTMLBody As String = ""
        Public Property BodyFormat As OlBodyFormat = OlBodyFormat.olFormatPlain
        Public ReadOnly Property Attachments As New Attachments

        ''' <summary>No window here; the mail stays as it is.</summary>
        Public Sub Display()
        End Sub

        ''' <summary>Files the mail as text in the folder "Gesendet".</summary>
        Public Sub Send()
            Dim dir As String = Path.Combine([NameSpace].Root, "Gesendet")
            Directory.CreateDirectory(dir)
            Sent = True
            SentOn = Date.Now
            IO.File.WriteAllText(Path.Combine(dir, Guid.NewGuid().ToString("N") & ".txt"),
                                 "To: " & [To] & vbCrLf & "Subject: " & Subject & vbCrLf & "Attachments: " & String.Join("; ", Attachments) & vbCrLf & vbCrLf &
                                 If(BodyFormat = OlBodyFormat.olFormatHTML, HTMLBody, Body))
        End Sub
    End Class

    ''' <summary>
    ''' Attachments here are path strings in a list counted from 0, whereas Outlook's Attachments
    ''' hold Attachment objects counted from 1.
    ''' </summary>
    Public Class Attachments
        Inherits List(Of String)
    End Class

End Namespace
