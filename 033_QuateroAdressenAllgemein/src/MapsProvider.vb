' Collects map marker types and locations, geocodes addresses, and fills an HTML map template that
' is saved locally and opened with the default handler. Callers fill MapsTypenList, for which
' GetNextMapsTypId and AddMapsTypIfNotExists are available, and pass candidate locations to
' SetLocationsAndGeocode. That method copies only the entries that were geocoded successfully into
' LocationsList. ShowLocationsOnMap then renders both lists, and NeueKarte empties both to start a
' new map.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class MapsProvider

#Region " Eigenschaften "

    Public Property MapsTypenList As MapsTypCollection
    Public Property LocationsList As MapsLocationCollection

#End Region

    Public Sub New()
        Me.MapsTypenList = New MapsTypCollection
        Me.LocationsList = New MapsLocationCollection
    End Sub

#Region " Funktionen "

    ''' <summary>
    ''' Returns True only if the loop finishes without a cancel. For an empty input list the loop
    ''' never runs and Result stays False.
    ''' </summary>
    Public Function SetLocationsAndGeocode(ByVal LocationsListToLoad As MapsLocationCollection) As Boolean
        Dim Result As Boolean
        Dim fm As New MapsGeolocateStatus
        fm.progBarStatus.Maximum = LocationsListToLoad.Count
        fm.Show()
        For Each ml As MapsLocation In LocationsListToLoad
            fm.lblStatusInfo.Text = "Für Adresse " & ml.Adr.Nummer & " " & ml.Adr.Name1 & " werden die Koordinaten ermittelt..."
            ' DoEvents lets the status window repaint and handle the cancel button during this
            ' synchronous loop.
            Application.DoEvents()

            Dim gcr As Adresse.GeocodeResult = ml.Adr.LängengradBreitengradErmitteln()
            ' A failed lookup shows a message and skips the entry, and the loop goes on with the
            ' next address.
            If Not gcr.OK Then
                MsgBox("Beim ermitteln der Koordinaten für Adresse '" & ml.Adr.Nummer & " " & ml.Adr.Name1 & "' ist ein Problem aufgetreten." & vbCrLf & "Überprüfen Sie für diese Adresse die Felder 'Straße', 'Land', 'PLZ' und 'Ort'." & vbCrLf & "Details: " & gcr.ErrorText, MsgBoxStyle.Exclamation, "Hinweis - Koordinaten ermitteln")
            Else
                ' A new object receives the coordinates, so the entries of the input collection
                ' keep their original values.
                Dim newLoc As New MapsLocation
                newLoc.Adr = ml.Adr
                newLoc.RefObject = ml.RefObject()
                newLoc.sidebarhtml = ml.sidebarhtml
                newLoc.latitude = gcr.GetGoogleFormat_Breitengrad()
                newLoc.longitude = gcr.GetGoogleFormat_Längengrad()
                newLoc.infohtml = ml.infohtml
                newLoc.typid = ml.typid
                Me.LocationsList.Add(newLoc)
            End If

            fm.progBarStatus.Value += 1
            Application.DoEvents()

            ' Cancel is checked only after the current address is handled, so that address may
            ' already have been added.
            If fm.CancelClicked Then
                Result = False
                Exit For
            End If
            Result = True
        Next
        ' Fertig must be set before Close, or the window's Closing handler cancels the close.
        fm.Fertig = True
        fm.Close()
        Return Result
    End Function

    Public Sub ShowLocationsOnMap(ByVal MapName As String)
        ' Platzhalter füllen
        Dim html As String = My.Resources.MapsTemplate
        html = html.Replace("{Titelplatzhalter}", String.Format("Quatero - {0}", MapName))

        ' Typen füllen
        Dim i As Integer = 1
        Dim strTypen As String = "var listTypen = ["
        For Each mloc As MapsTyp In Me.MapsTypenList
            strTypen &= mloc.GetTemplateStr()
            ' The counter puts a comma after every entry except the last, so three types give "a,
            ' b, c".
            If i <> Me.MapsTypenList.Count Then strTypen &= ", "
            i += 1
        Next
        strTypen &= "];"
        ' The types are inserted only if the template contains exactly this placeholder text.
        html = html.Replace("var listTypen = []", strTypen)

        ' Locations füllen
        i = 1
        Dim strLocations As String = "var locations = ["
        For Each mloc As MapsLocation In Me.LocationsList
            strLocations &= mloc.GetTemplateStr()
            If i <> Me.LocationsList.Count Then strLocations &= ", "
            i += 1
        Next
        strLocations &= "];"
        html = html.Replace("var locations = []", strLocations)

        ' Datei anlegen
        Dim filename As String = Quatero.Basis.Datentypen.UtilString.BackslashAnhängen(Basis.App.ProgPfad.LokalerPfad) & "Map_" & MapName & ".html"
        Using outfile As New System.IO.StreamWriter(filename)
            outfile.Write(html)
        End Using

        ' öffnen
        Dim url As String = "file:///" & filename.Replace("\", "/")
        Try
            Process.Start(url)
        Catch ex As Exception
            MsgBox("Ungültige URL" & vbCrLf & "Details: " & ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Public Sub NeueKarte()
        Me.MapsTypenList.Clear()
        Me.LocationsList.Clear()
    End Sub

    ''' <summary>
    ''' Looks only at the last entry and returns its id plus one, or 0 for an empty list. Ids 5 then
    ''' 2 therefore yield 3.
    ''' </summary>
    Public Function GetNextMapsTypId() As Integer
        Dim Result As Integer = 0
        If Me.MapsTypenList.Count > 0 Then
            Dim LastOne As MapsTyp = Me.MapsTypenList.Last()
            If LastOne IsNot Nothing Then
                Result = LastOne.id + 1
            End If
        End If
        Return Result
    End Function

    Public Function AddMapsTypIfNotExists(ByVal MapsTyp As MapsTyp) As Boolean
        ' Duplicates are found by id. Returns True only when the type was added.
        If Not Me.MapsTypenList.Contains(MapsTyp.id) Then
            Me.MapsTypenList.Add(MapsTyp)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The value first passes through UtilString.NZ. Single quotes become spaces so they cannot end
    ''' the quoted strings in GetTemplateStr, and the result is HTML-encoded, turning O'Neil &amp;
    ''' Co into O Neil &amp;amp; Co.
    ''' </summary>
    Public Shared Function Encode(ByVal value As String) As String
        value = UtilString.NZ(value)
        value = value.Replace("'", " ")
        value = System.Web.HttpUtility.HtmlEncode(value)
        Return value
    End Function

#End Region

End Class
