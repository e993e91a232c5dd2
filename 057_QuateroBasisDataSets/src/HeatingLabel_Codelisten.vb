Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' A heating-label code list kept in the database table of its name (ID, Code, Beschreibung),
''' read on construction on the connection of setting DBConnect.
''' </summary>
Public MustInherit Class HeatingLabelCodeliste
    Inherits Collections.ObjectModel.Collection(Of HeatingLabelConst)

    Protected Sub New(ByVal Tabelle As String)
        MyBase.New()
        Using con As New SqlConnection(My.MySettings.Default.DBConnect), da As New SqlDataAdapter("SELECT ID, Code, Beschreibung FROM " & Tabelle & " ORDER BY ID", con)
            Dim table As New DataTable
            da.Fill(table)
            For Each row As DataRow In table.Rows
                Add(New HeatingLabelConst(CInt(row("ID")), row("Code").ToString, row("Beschreibung").ToString))
            Next
        End Using
    End Sub

    ''' <summary>The ID of the code as it stands in the XML (case ignored); 0 for an unknown code.</summary>
    Public Function GetIDFromXMLWert(ByVal XMLWert As String) As Integer
        For Each Eintrag As HeatingLabelConst In Me
            If Eintrag.Code = XMLWert Then Return Eintrag.ID
        Next
        Return 0
    End Function

End Class

Public Class HeatingLabel_Anlagenfunktionen
    Inherits HeatingLabelCodeliste
    Public Sub New()
        MyBase.New("HeatingLabel_Anlagenfunktionen")
    End Sub
End Class

Public Class HeatingLabel_Anlagetypen
    Inherits HeatingLabelCodeliste
    Public Sub New()
        MyBase.New("HeatingLabel_Anlagetypen")
    End Sub
End Class

Public Class HeatingLabel_Lastprofile
    Inherits HeatingLabelCodeliste
    Public Sub New()
        MyBase.New("HeatingLabel_Lastprofile")
    End Sub
End Class

Public Class HeatingLabel_Einbausituationen
    Inherits HeatingLabelCodeliste
    Public Sub New()
        MyBase.New("HeatingLabel_Einbausituationen")
    End Sub
End Class
