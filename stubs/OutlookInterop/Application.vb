' STAND-IN: the Outlook application object (Outlook can't be had here), with only the members
' that the project calls. It is no mail program: its explorer shows the mail items that were put
' into its selection, and a mail item saves itself as a plain text file.
' CreateObject("Outlook.Application") finds it by its ProgId under Mono.
Namespace Global.Microsoft.Office.Interop.Outlook

    Public Enum OlSaveAsType
        olTXT = 0
        olMSG = 3
    End Enum

    <System.Runtime.InteropServices.ProgId("Outlook.Application")>
    Public Class Application

        Private ReadOnly m_Explorer As New Explorer

        ''' <summary>The window in front; here always the one explorer of this application.</summary>
        Public Function ActiveExplorer() As Explorer
            Return m_Explorer
        End Function

    End Class

    Public Class Explorer
        Public ReadOnly Property Selection As New Selection
    End Class

    ''' <summary>The selected items; as in Outlook, the first has index 1.</summary>
    Public Class Selection
        Inherits List(Of Object)

        Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Object
            Get
                Return MyBase.Item(Index - 1)
            End Get
        End Property
    End Class

    Public Class MailItem
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property SenderName As String = ""
        Public Property Sent As Boolean
        Public Property SentOn As Date
        Public Property ReceivedTime As Date

        ''' <summary>Writes sender, subject and body as text, whatever the type asks for.</summary>
        Public Sub SaveAs(ByVal Path As String, Optional ByVal Type As OlSaveAsType = OlSaveAsType.olMSG)
            System.IO.File.WriteAllText(Path, "From: " & SenderName & vbCrLf & "Subject: " & Subject & vbCrLf & vbCrLf & Body)
        End Sub
    End Class

End Namespace
