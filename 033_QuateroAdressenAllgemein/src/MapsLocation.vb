' Describes one address marker for a generated map page: the address, its coordinates as strings,
' a type id and two HTML fragments. The HTML setters pass text through MapsProvider.Encode before
' storing it. GetTemplateStr writes the fields into a JavaScript object literal, and
' MapsProvider.ShowLocationsOnMap joins these literals into its locations array.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

#Region " MapsLocation "

''' <summary>
''' Adressen-Standort
''' </summary>
Public Class MapsLocation

#Region " Eigenschaften "

    Public Property Adr As Adresse
    Public Property sidebarhtml As String
    Public Property latitude As String
    Public Property longitude As String
    Public Property typid As Integer
    Public Property infohtml As String
    Public Property RefObject As Object

#End Region

#Region " Funktionen "

    Public Function GetTemplateStr() As String
        ' String fields go between single quotes and typid goes in unquoted as a number, so typid
        ' 2 ends the literal with "typid: 2}".
        Return "{sidebarhtml: '" & Me.sidebarhtml & "', latitude: '" & Me.latitude & "', longitude: '" & Me.longitude & "', infohtml: '" & Me.infohtml & "', typid: " & Me.typid & "}"
    End Function

    Public Sub SetSidebarHtml(ByVal Content As String)
        Me.sidebarhtml = MapsProvider.Encode(Content).Replace(vbCrLf, "<br>")
    End Sub

    Public Sub SetInfoHtml(ByVal Adr As Adresse)
        Me.SetInfoHtml(Adr, Nothing)
    End Sub

    Public Sub SetInfoHtml(ByVal Adr As Adresse, ByVal BodyContent As String)
        ' Nothing selects a default body made of street, country-postcode and town, phone and
        ' mobile. Given text is encoded instead, with line breaks turned into <br>.
        If BodyContent Is Nothing Then
            BodyContent = MapsProvider.Encode(Adr.Strasse & ", " & Adr.Land & "-" & Adr.PLZ & " " & Adr.Ort) &
                "<br>Tel: " & MapsProvider.Encode(Adr.Telefon) &
                "<br>Mobil: " & MapsProvider.Encode(Adr.Handy) &
                ""
        Else
            BodyContent = MapsProvider.Encode(BodyContent).Replace(vbCrLf, "<br>")
        End If
        Me.infohtml = "<div id=""content""><div id=""siteNotice""></div><h3 id=""firstHeading"" class=""firstHeading"">" & Adr.Nummer & " - " & MapsProvider.Encode(Adr.Name1) & "</h3><div id=""bodyContent""><p>" & BodyContent & "</p></div></div>"
    End Sub

#End Region

End Class

#End Region
