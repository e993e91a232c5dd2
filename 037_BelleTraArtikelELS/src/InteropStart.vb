' Exposes a COM-creatable entry point through which a host application opens the ELSFinder form.
' The constructor reads an ODBC connection string from the current user's registry and converts it
' with SqlHilf.GetSQLADOString. setConnectionString can replace that string before the form is
' opened.
Imports Microsoft.Win32
Imports Quatero.Basis.Datenbank

''' <summary>
''' The three attribute identifiers repeat the public constants below and must stay identical to
''' them.
''' </summary>
<Microsoft.VisualBasic.ComClass("0eee1d48-52a6-4e58-b36c-cfb59b6a7a31", "bafcd55f-2654-46e3-94eb-a2575010c547", "7f9848fd-e107-4b59-b397-f79b5f0af84a")>
Public Class InteropStart
    Public Const ClassId As String = "0eee1d48-52a6-4e58-b36c-cfb59b6a7a31"
    Public Const InterfaceId As String = "bafcd55f-2654-46e3-94eb-a2575010c547"
    Public Const EventsId As String = "7f9848fd-e107-4b59-b397-f79b5f0af84a"

    Private strConString As String = "ODBC;Network=DBMSSOCN;Driver=SQL Server;Server=(local)\LiBraS;Database=libras;UID=sa;PWD=<password>"

    Public Sub OpenELS_Finder(ByRef objAc As Object)
        Application.EnableVisualStyles()
        ' Without a host object the form is not created and a message is shown instead.
        If Not objAc Is Nothing Then
            Dim frm As New ELSFinder(strConString)
            frm.setLiBraSObject(objAc)
            frm.Show()
        Else
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Es konnte keine Verbindung zu LiBraS aufgebaut werden. Bitte wenden Sie sich an den Fabrikam Support", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

    Public Sub setConnectionString(ByVal strCon As String)
        strConString = SqlHilf.GetSQLADOString(strCon, False)
    End Sub

    Sub New()
        Try
            Dim key As RegistryKey
            ' If the key is missing, OpenSubKey returns Nothing and the next line throws. The
            ' catch then keeps the field's initial value.
            key = Registry.CurrentUser.OpenSubKey("Software\VB and VBA Program Settings\dordeRel-Buch\System\")
            strConString = SqlHilf.GetSQLADOString(key.GetValue("ODBC_Connect").ToString, False)
        Catch ex As Exception
            MsgBox("Fehler beim Lesen der Einstellungen. Verbindung bitte manuell setzen.")
        End Try
    End Sub
End Class
